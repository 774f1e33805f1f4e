Imports System.IO.File
Imports Localization
Namespace WordCount_Mini
Partial Public Class frmMain
    Inherits Form


    ''' <summary>
    ''' Adds the selected document's figures to the overall labels and to exactly one category tab's
    ''' list row and labels. Statsgroup is compared with StringTable strings, so callers must pass a
    ''' value from the same table or the row lands in the fallback list.
    ''' </summary>
    Private Sub UpdateTabTotals(ByVal statsgroup As String)
        ' Stays True only when no category string matched; the fallback block at the end then uses
        ' GetListView5 and its labels.
        Dim tb As Boolean = True
        Dim CurrWC As Double = 0
        Try
            SetControlText2(ErrorLabel, _selectedItem.SubItems(2), CStr(_totalWords))
            ' CDbl parses the label text with the current culture and throws on empty or
            ' non-numeric text. The outer Catch then shows the message, and every label already
            ' updated above keeps its new total, so a failure leaves totals partly applied.
            SetControlText2(ErrorLabel, ErrorLabel, CStr(_totalWords + CDbl(ErrorLabel.Text)))
            SetControlText2(EncodingLabel, _selectedItem.SubItems(3), CStr(_averageWordsPerPage))
            SetControlText2(EncodingLabel, EncodingLabel, CStr(_averageWordsPerPage + CDbl(EncodingLabel.Text)))
            SetControlText2(SizeLabel, _selectedItem.SubItems(5), CStr(_averageCharsPerPage))
            SetControlText2(SizeLabel, SizeLabel, CStr(_averageCharsPerPage + CDbl(SizeLabel.Text)))
            SetControlText2(LineCountLabel, _selectedItem.SubItems(6), CStr(_charactersNoSpaces))
            SetControlText2(LineCountLabel, LineCountLabel, CStr(_charactersNoSpaces + CDbl(LineCountLabel.Text)))
            SetControlText2(ResultLabel, _selectedItem.SubItems(8), CStr(_charCount2))
            SetControlText2(ResultLabel, ResultLabel, CStr(_charCount2 + CDbl(ResultLabel.Text)))
            ' Column 7 is read only after this call, so moving UpdateRowTotal below the reads
            ' changes the word count added to the totals.
            UpdateRowTotal(_selectedItem)
            SetControlText2(ProgressLabel, ProgressLabel, CStr(CDbl(_selectedItem.SubItems(7).Text) + CDbl(ProgressLabel.Text)))
            ' CurrWC holds the column 7 value so each category block can add it to its own
            ' word-count label.
            CurrWC = CDbl(_selectedItem.SubItems(7).Text)
            Dim nm As String = _selectedItem.Name
            If statsgroup = StringTable.GetString776() Then
                SetItemValue(GetListView1, nm, 2, _totalWords)
                SetItemValue(GetListView1, nm, 3, _averageWordsPerPage)
                SetItemValue(GetListView1, nm, 5, _averageCharsPerPage)
                SetItemValue(GetListView1, nm, 6, _charactersNoSpaces)
                SetItemValue(GetListView1, nm, 8, _charCount2)
                UpdateTotalsColumn(GetListView1, nm)
                ' A failure writing column 4 is swallowed so the label totals below are still
                ' accumulated for this category.
                Try
                    SetItemText(GetListView1, nm, 4, StringTable.GetString929())
                Catch ex As Exception

                End Try
                SetControlText2(GetStatLabel07, GetStatLabel07, CStr(_totalWords + CDbl(GetStatLabel07.Text)))
                SetControlText2(GetStatLabel02, GetStatLabel02, CStr(_averageWordsPerPage + CDbl(GetStatLabel02.Text)))
                SetControlText2(GetStatLabel05, GetStatLabel05, CStr(_averageCharsPerPage + CDbl(GetStatLabel05.Text)))
                SetControlText2(GetStatLabel04, GetStatLabel04, CStr(_charactersNoSpaces + CDbl(GetStatLabel04.Text)))
                SetControlText2(GetStatLabel03, GetStatLabel03, CStr(_charCount2 + CDbl(GetStatLabel03.Text)))
                SetControlText2(GetStatLabel09, GetStatLabel09, CStr(CurrWC + CDbl(GetStatLabel09.Text)))
                tb = False
            End If
            If statsgroup = StringTable.GetString777() Then
                SetItemValue(GetListView2, nm, 2, _totalWords)
                SetItemValue(GetListView2, nm, 3, _averageWordsPerPage)
                SetItemValue(GetListView2, nm, 5, _averageCharsPerPage)
                SetItemValue(GetListView2, nm, 6, _charactersNoSpaces)
                SetItemValue(GetListView2, nm, 8, _charCount2)
                UpdateTotalsColumn(GetListView2, nm)
                Try
                    SetItemText(GetListView2, nm, 4, StringTable.GetString929())
                Catch ex As Exception

                End Try
                SetControlText2(GetStatLabel21, GetStatLabel21, CStr(_totalWords + CDbl(GetStatLabel21.Text)))
                SetControlText2(GetStatLabel16, GetStatLabel16, CStr(_averageWordsPerPage + CDbl(GetStatLabel16.Text)))
                SetControlText2(GetStatLabel19, GetStatLabel19, CStr(_averageCharsPerPage + CDbl(GetStatLabel19.Text)))
                SetControlText2(GetStatLabel18, GetStatLabel18, CStr(_charactersNoSpaces + CDbl(GetStatLabel18.Text)))
                SetControlText2(GetStatLabel17, GetStatLabel17, CStr(_charCount2 + CDbl(GetStatLabel17.Text)))
                SetControlText2(GetStatLabel23, GetStatLabel23, CStr(CurrWC + CDbl(GetStatLabel23.Text)))
                tb = False
            End If
            If statsgroup = StringTable.GetString778() Then
                SetItemValue(GetListView3, nm, 2, _totalWords)
                SetItemValue(GetListView3, nm, 3, _averageWordsPerPage)
                SetItemValue(GetListView3, nm, 5, _averageCharsPerPage)
                SetItemValue(GetListView3, nm, 6, _charactersNoSpaces)
                SetItemValue(GetListView3, nm, 8, _charCount2)
                UpdateTotalsColumn(GetListView3, nm)
                Try
                    SetItemText(GetListView3, nm, 4, StringTable.GetString929())
                Catch ex As Exception

                End Try
                SetControlText2(GetStatLabel35, GetStatLabel35, CStr(_totalWords + CDbl(GetStatLabel35.Text)))
                SetControlText2(GetStatLabel35, GetStatLabel30, CStr(_averageWordsPerPage + CDbl(GetStatLabel30.Text)))
                SetControlText2(GetStatLabel35, GetStatLabel33, CStr(_averageCharsPerPage + CDbl(GetStatLabel33.Text)))
                SetControlText2(GetStatLabel35, GetStatLabel32, CStr(_charactersNoSpaces + CDbl(GetStatLabel32.Text)))
                SetControlText2(GetStatLabel35, GetStatLabel31, CStr(_charCount2 + CDbl(GetStatLabel31.Text)))
                SetControlText2(GetStatLabel35, GetStatLabel37, CStr(CurrWC + CDbl(GetStatLabel37.Text)))
                tb = False
            End If
            If statsgroup = StringTable.GetString779() Then
                SetItemValue(GetListView35, nm, 2, _totalWords)
                SetItemValue(GetListView35, nm, 3, _averageWordsPerPage)
                SetItemValue(GetListView35, nm, 5, _averageCharsPerPage)
                SetItemValue(GetListView35, nm, 6, _charactersNoSpaces)
                SetItemValue(GetListView35, nm, 8, _charCount2)
                UpdateTotalsColumn(GetListView35, nm)
                Try
                    SetItemText(GetListView35, nm, 4, StringTable.GetString929())
                Catch ex As Exception

                End Try
                SetControlText2(GetLabel23, GetLabel23, CStr(_totalWords + CDbl(GetLabel23.Text)))
                SetControlText2(GetLabel23, GetLabel18, CStr(_averageWordsPerPage + CDbl(GetLabel18.Text)))
                SetControlText2(GetLabel23, GetLabel21, CStr(_averageCharsPerPage + CDbl(GetLabel21.Text)))
                SetControlText2(GetLabel23, GetLabel20, CStr(_charactersNoSpaces + CDbl(GetLabel20.Text)))
                SetControlText2(GetLabel23, GetLabel19, CStr(_charCount2 + CDbl(GetLabel19.Text)))
                SetControlText2(GetLabel23, GetLabel25, CStr(CurrWC + CDbl(GetLabel25.Text)))
                tb = False
            End If
            If statsgroup = StringTable.GetString780() Then
                SetItemValue(GetListView4, nm, 2, _totalWords)
                SetItemValue(GetListView4, nm, 3, _averageWordsPerPage)
                SetItemValue(GetListView4, nm, 5, _averageCharsPerPage)
                SetItemValue(GetListView4, nm, 6, _charactersNoSpaces)
                SetItemValue(GetListView4, nm, 8, _charCount2)
                UpdateTotalsColumn(GetListView4, nm)
                Try
                    SetItemText(GetListView4, nm, 4, StringTable.GetString929())
                Catch ex As Exception

                End Try
                SetControlText2(GetResultLabel8, GetResultLabel8, CStr(_totalWords + CDbl(GetResultLabel8.Text)))
                SetControlText2(GetResultLabel3, GetResultLabel3, CStr(_averageWordsPerPage + CDbl(GetResultLabel3.Text)))
                SetControlText2(GetResultLabel6, GetResultLabel6, CStr(_averageCharsPerPage + CDbl(GetResultLabel6.Text)))
                SetControlText2(GetResultLabel5, GetResultLabel5, CStr(_charactersNoSpaces + CDbl(GetResultLabel5.Text)))
                SetControlText2(GetResultLabel4, GetResultLabel4, CStr(_charCount2 + CDbl(GetResultLabel4.Text)))
                SetControlText2(GetResultLabel10, GetResultLabel10, CStr(CurrWC + CDbl(GetResultLabel10.Text)))
                tb = False
            End If
            If tb = True Then
                SetItemValue(GetListView5, nm, 2, _totalWords)
                SetItemValue(GetListView5, nm, 3, _averageWordsPerPage)
                SetItemValue(GetListView5, nm, 5, _averageCharsPerPage)
                SetItemValue(GetListView5, nm, 6, _charactersNoSpaces)
                SetItemValue(GetListView5, nm, 8, _charCount2)
                UpdateTotalsColumn(GetListView5, nm)
                Try
                    SetItemText(GetListView5, nm, 4, StringTable.GetString929())
                Catch ex As Exception

                End Try
                SetControlText2(GetResultLabel22, GetResultLabel22, CStr(_totalWords + CDbl(GetResultLabel22.Text)))
                SetControlText2(GetResultLabel17, GetResultLabel17, CStr(_averageWordsPerPage + CDbl(GetResultLabel17.Text)))
                SetControlText2(GetResultLabel20, GetResultLabel20, CStr(_averageCharsPerPage + CDbl(GetResultLabel20.Text)))
                SetControlText2(GetResultLabel19, GetResultLabel19, CStr(_charactersNoSpaces + CDbl(GetResultLabel19.Text)))
                SetControlText2(GetResultLabel18, GetResultLabel18, CStr(_charCount2 + CDbl(GetResultLabel18.Text)))
                SetControlText2(GetResultLabel24, GetResultLabel24, CStr(CurrWC + CDbl(GetResultLabel24.Text)))
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Clears only the per-document values that UpdateTabTotals adds; _selectedItem and the label
    ''' totals are left as they are.
    ''' </summary>
    Private Sub ResetTotals()
        _totalWords = 0
        _averageWordsPerPage = 0
        _averageCharsPerPage = 0
        _charactersNoSpaces = 0
        _charCount2 = 0
    End Sub

    ''' <summary>
    ''' With an empty ResultsList only a message is shown and the layout stays enabled. Otherwise
    ''' the main layout is disabled until OnRunExportClick re-enables it.
    ''' </summary>
    Public Sub expRep()
        If ResultsList.Items.Count = 0 Then
            MsgBox(StringTable.GetString930(), vbInformation + vbOKOnly, StringTable.GetString931())
        Else
            GetTableLayoutPanel52.Enabled = False
            GetProgressBar1.Value = 0
            GetProgressBar1.Visible = True
            ' Width / 2 is a Double that is rounded into the Integer Left, e.g. width 800 gives
            ' Left 250.
            GetPanel1.Left = (Me.Width / 2) - 150
            GetPanel1.Top = (Me.Height / 2) - 150
            GetPanel1.BringToFront()
            GetPanel1.Visible = True
        End If
    End Sub

    Private Sub OnExportReportClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        expRep()
    End Sub

    ''' <summary>
    ''' Words and the two input fields must parse as numbers. On any failure the message is shown
    ''' and the text box keeps whatever text it had before.
    ''' </summary>
    Private Sub BuildReportText(ByVal title As String, ByVal stat1 As String, ByVal stat2 As String, ByVal stat3 As String, ByVal stat4 As String, ByVal stat5 As String, ByVal words As String)
        Try
            ' Both fields are percentages of words, e.g. words 2000 with field 46 = 15 gives 300
            ' per hour, and field 45 = 10 gives 200 per day.
            Dim TotalWordsPerHr As Double = CDbl(words) * (CDbl(GetInputField46.Text) / 100)
            Dim TotalWordsPerDay As Double = CDbl(words) * (CDbl(GetInputField45.Text) / 100)
            ' The last figure is words + per-hour - per-day; with the numbers above that is 2000 +
            ' 300 - 200 = 2100.
            GetRichTextBox1.Text = StringTable.GetString932() + title + StringTable.GetString933() + stat1 + StringTable.GetString934() + stat2 + StringTable.GetString935() + stat3 + StringTable.GetString936() + stat4 + StringTable.GetString937() + stat5 + StringTable.GetString938() + words + StringTable.GetString939() + GetInputField46.Text + StringTable.GetString940() + CStr(TotalWordsPerHr) + StringTable.GetString941() + CStr(CDbl(words) + TotalWordsPerHr) + StringTable.GetString942() + GetInputField45.Text + StringTable.GetString940() + CStr(TotalWordsPerDay) + StringTable.GetString943() + CStr(CDbl(words) + TotalWordsPerHr - TotalWordsPerDay)
        Catch ex As Exception
            MsgBox(StringTable.GetString944())
        End Try
    End Sub

    ''' <summary>
    ''' The radio buttons choose the format: RadioButton5 gives Unicode plain text, RadioButton3
    ''' gives rich text, and anything else gives wrapped markup. Each file goes under the user's
    ''' local application data folder and is then opened with its associated program.
    ''' </summary>
    Private Sub OnSaveReportClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GetPanel172.Visible = False
        GetTableLayoutPanel52.Enabled = True
        Dim Pt As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        If GetRadioButton5.Checked Then
            If Exists(Pt + StringTable.GetString945()) Then Delete(Pt + StringTable.GetString945())
            GetRichTextBox1.SaveFile(Pt + StringTable.GetString945(), RichTextBoxStreamType.UnicodePlainText)
            Process.Start(Pt + StringTable.GetString945())
        Else
            If GetRadioButton3.Checked Then
                Try
                    If Exists(Pt + StringTable.GetString946()) Then Delete(Pt + StringTable.GetString947())
                Catch
                    MsgBox(StringTable.GetString948(), vbCritical)
                    Try
                        Delete(Pt + StringTable.GetString949())
                    Catch
                        MsgBox(StringTable.GetString950(), vbCritical)
                    End Try
                End Try
                Try
                    ' SaveFile without a stream type writes rich text format.
                    GetRichTextBox1.SaveFile(Pt + StringTable.GetString946())
                    Process.Start(Pt + StringTable.GetString946())
                Catch
                    MsgBox(StringTable.GetString951(), vbCritical)
                End Try
            Else
                ' OpenOrCreate below does not truncate, so this delete keeps a shorter report from
                ' leaving the old file's trailing bytes behind.
                If Exists(Pt + StringTable.GetString952()) Then Delete(Pt + StringTable.GetString952())
                ' The wrapper is written into the text box itself, so the on-screen report keeps
                ' it after saving.
                GetRichTextBox1.Text = StringTable.GetString953() + GetRichTextBox1.Text + StringTable.GetString954()
                Dim out As IO.FileStream = New System.IO.FileStream(Pt + StringTable.GetString952(), System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Write)
                Dim fileOutStream As IO.StreamWriter = New System.IO.StreamWriter(out)
                ' The replacement runs after wrapping, so it also applies to the added prefix and
                ' suffix.
                GetRichTextBox1.Text = GetRichTextBox1.Text.Replace(StringTable.GetString955(), StringTable.GetString956())
                fileOutStream.Write(GetRichTextBox1.Text)
                fileOutStream.Close()
                out.Close()
                Process.Start(Pt + StringTable.GetString952())
            End If
        End If
    End Sub

    ' Export stats in the specific tab selected
    Public Sub exportStats()
        ' The report text is reset first, so a tab name that matches no case leaves the reset text
        ' as the report.
        If ResultsList.Items.Count = 0 Then
            MsgBox(StringTable.GetString930(), vbInformation + vbOKOnly, StringTable.GetString957())
            GetTableLayoutPanel52.Enabled = True
        Else
            GetTableLayoutPanel52.Enabled = False
            GetRichTextBox1.Text = StringTable.GetString81()
            Dim tabname As String = GetTabControl2.SelectedTab.Text
            Select Case tabname
                Case StringTable.GetString521()
                    ' Each tab passes its labels in this order: total words, characters without
                    ' spaces, _charCount2, average words per page, average characters per page,
                    ' then the column 7 total as words.
                    Me.BuildReportText(GetStatLabel10.Text, GetStatLabel07.Text, GetStatLabel04.Text, GetStatLabel03.Text, GetStatLabel02.Text, GetStatLabel05.Text, GetStatLabel09.Text)
                Case StringTable.GetString524()
                    Me.BuildReportText(GetStatLabel24.Text, GetStatLabel21.Text, GetStatLabel18.Text, GetStatLabel17.Text, GetStatLabel16.Text, GetStatLabel19.Text, GetStatLabel23.Text)
                Case StringTable.GetString527()
                    Me.BuildReportText(GetStatLabel38.Text, GetStatLabel35.Text, GetStatLabel32.Text, GetStatLabel31.Text, GetStatLabel30.Text, GetStatLabel33.Text, GetStatLabel37.Text)
                Case StringTable.GetString530()
                    Me.BuildReportText(GetLabel27.Text, GetLabel23.Text, GetLabel20.Text, GetLabel19.Text, GetLabel18.Text, GetLabel21.Text, GetLabel25.Text)
                Case StringTable.GetString533()
                    Me.BuildReportText(GetResultLabel11.Text, GetResultLabel8.Text, GetResultLabel5.Text, GetResultLabel4.Text, GetResultLabel3.Text, GetResultLabel6.Text, GetResultLabel10.Text)
                Case StringTable.GetString536()
                    Me.BuildReportText(GetResultLabel25.Text, GetResultLabel22.Text, GetResultLabel19.Text, GetResultLabel18.Text, GetResultLabel17.Text, GetResultLabel20.Text, GetResultLabel24.Text)
                Case StringTable.GetString501()
                    Me.BuildReportText(HintLabel.Text, ErrorLabel.Text, LineCountLabel.Text, ResultLabel.Text, EncodingLabel.Text, SizeLabel.Text, ProgressLabel.Text)
            End Select
            ' Lets pending window messages run so the text box shows the new report before the
            ' panel appears.
            Application.DoEvents()
            ' GetCheckBox10 is cleared for every tab except the one matching
            ' StringTable.GetString501().
            If GetTabControl2.SelectedTab.Text <> StringTable.GetString501() Then
                GetCheckBox10.Checked = False
            End If
            GetPanel172.Left = (Me.Width / 2) - 150
            GetPanel172.Top = (Me.Height / 2) - 150
            GetPanel172.BringToFront()
            GetPanel172.Visible = True
        End If
    End Sub
    Private Sub OnExportStatsClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        exportStats()
    End Sub

    Private Sub OnExportReportMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        expRep()
    End Sub

    Private Sub OnExportReportToolClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        expRep()
    End Sub

    Private Sub OnExportReportButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        expRep()
    End Sub

    ''' <summary>
    ''' Maps the tab name to its list and labels; a name that matches no case exports nothing.
    ''' Labels here go in a different order than in BuildReportText: total words, average words per
    ''' page, average characters per page, characters without spaces, then _charCount2.
    ''' </summary>
    Private Sub WriteTabReport(ByVal isDupe As Boolean, ByVal lstname As String)
        Select Case lstname
            Case StringTable.GetString521()
                ' CDbl throws on non-numeric label text, and nothing in this method catches it.
                Me.exportProjectStats(isDupe, GetListView1, CDbl(GetStatLabel09.Text), GetStatLabel07.Text, GetStatLabel02.Text, GetStatLabel05.Text, GetStatLabel04.Text, GetStatLabel03.Text)
            Case StringTable.GetString524()
                Me.exportProjectStats(isDupe, GetListView2, CDbl(GetStatLabel23.Text), GetStatLabel21.Text, GetStatLabel16.Text, GetStatLabel19.Text, GetStatLabel18.Text, GetStatLabel17.Text)
            Case StringTable.GetString527()
                Me.exportProjectStats(isDupe, GetListView3, CDbl(GetStatLabel37.Text), GetStatLabel35.Text, GetStatLabel30.Text, GetStatLabel33.Text, GetStatLabel32.Text, GetStatLabel31.Text)
            Case StringTable.GetString530()
                Me.exportProjectStats(isDupe, GetListView35, CDbl(GetLabel25.Text), GetLabel23.Text, GetLabel18.Text, GetLabel21.Text, GetLabel20.Text, GetLabel19.Text)
            Case StringTable.GetString533()
                Me.exportProjectStats(isDupe, GetListView4, CDbl(GetResultLabel10.Text), GetResultLabel8.Text, GetResultLabel3.Text, GetResultLabel6.Text, GetResultLabel5.Text, GetResultLabel4.Text)
            Case StringTable.GetString536()
                Me.exportProjectStats(isDupe, GetListView5, CDbl(GetResultLabel24.Text), GetResultLabel22.Text, GetResultLabel17.Text, GetResultLabel20.Text, GetResultLabel19.Text, GetResultLabel18.Text)
            Case StringTable.GetString501()
                Me.exportProjectStats(isDupe, ResultsList, CDbl(ProgressLabel.Text), ErrorLabel.Text, EncodingLabel.Text, SizeLabel.Text, LineCountLabel.Text, ResultLabel.Text)
        End Select
    End Sub

    ''' <summary>
    ''' The status label and panel are shown, and DoEvents lets them paint before the export runs.
    ''' Both are cleared at the end.
    ''' </summary>
    Private Sub OnRunExportClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GetPanel1.Visible = False
        GetTableLayoutPanel52.Enabled = True
        GetLabel2.Text = StringTable.GetString958()
        GetPanel58.Visible = True
        Application.DoEvents()
        ' RadioButton2 exports with isDupe False and RadioButton1 with isDupe True. The two checks
        ' are independent, so each checked button runs its own export.
        If GetRadioButton2.Checked Then
            ' With GetCheckBox1 checked, the overall ResultsList totals are exported whatever tab
            ' is selected.
            If GetCheckBox1.Checked Then
                Me.exportProjectStats(False, ResultsList, CDbl(ProgressLabel.Text), ErrorLabel.Text, EncodingLabel.Text, SizeLabel.Text, LineCountLabel.Text, ResultLabel.Text)
            Else
                Me.WriteTabReport(False, GetTabControl2.SelectedTab.Text)
            End If
        End If
        If GetRadioButton1.Checked Then
            If GetCheckBox1.Checked Then
                Me.exportProjectStats(True, ResultsList, CDbl(ProgressLabel.Text), ErrorLabel.Text, EncodingLabel.Text, SizeLabel.Text, LineCountLabel.Text, ResultLabel.Text)
            Else
                Me.WriteTabReport(True, GetTabControl2.SelectedTab.Text)
            End If
        End If
        GetLabel2.Text = StringTable.GetString81()
        GetPanel58.Visible = False
        GetProgressBar1.Visible = False
    End Sub
End Class
End Namespace
