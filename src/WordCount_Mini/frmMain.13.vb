' Keeps running totals for counted files and exports them. After a file is counted,
' UpdateTabTotals writes the five count fields into the selected result row, adds them to the
' overall labels and puts them into one category list and that tab's labels. The labels' text
' serves as the running sums, so every later step reads it back with CDbl. exportStats and
' BuildReportText build a stats text in txtTemp from the selected tab's labels, and
' OnSaveStatsClick writes it out. expRep and OnRunExportClick export per-file rows through
' exportProjectStats, either directly or through WriteTabReport. tblMain is disabled while a panel
' is shown and re-enabled by that panel's button handler, and every file goes to the local
' application data folder and is opened with OpenWithDesktop.
Imports System.IO.File
Imports Localization
Namespace WordCount_Mini
Partial Public Class frmMain
    Inherits Form


    ''' <summary>
    ''' Pushes the five running count fields into the selected result row and the overall labels,
    ''' then into the row with the same key in one category list and that tab's labels; statsgroup
    ''' picks the category. Each label is a running sum, so calling this twice for one file counts
    ''' it twice. Every label read goes through CDbl, so a label holding non-numeric text throws;
    ''' the outer Catch then shows the message, and steps already taken stay applied.
    ''' </summary>
    Private Sub UpdateTabTotals(ByVal statsgroup As String)
        ' Stays True only when no category string matched; the fallback block at the end then uses
        ' lstOtherFiles and its labels.
        Dim isOther As Boolean = True
        Dim rowAmount As Double = 0
        Try
            ' Each pair first writes a count into a column of the selected row, then adds it to
            ' the overall label. With lblWords at 1500 and _totalWords at 200, column 2 becomes
            ' 200 and lblWords becomes 1700. Columns 2, 3, 5, 6 and 8 are the same ones written
            ' into the category list below.
            SetControlText(lblWords, _selectedItem.SubItems(2), CStr(_totalWords))
            SetControlText(lblWords, lblWords, CStr(_totalWords + CDbl(lblWords.Text)))
            SetControlText(lblLines, _selectedItem.SubItems(3), CStr(_totalLines))
            SetControlText(lblLines, lblLines, CStr(_totalLines + CDbl(lblLines.Text)))
            SetControlText(lblPages, _selectedItem.SubItems(5), CStr(_totalPages))
            SetControlText(lblPages, lblPages, CStr(_totalPages + CDbl(lblPages.Text)))
            SetControlText(lblChars, _selectedItem.SubItems(6), CStr(_charactersNoSpaces))
            SetControlText(lblChars, lblChars, CStr(_charactersNoSpaces + CDbl(lblChars.Text)))
            SetControlText(lblCharsSp, _selectedItem.SubItems(8), CStr(_charactersWithSpaces))
            SetControlText(lblCharsSp, lblCharsSp, CStr(_charactersWithSpaces + CDbl(lblCharsSp.Text)))
            ' UpdateRowTotal runs on the row before column 7 is read, so the amount added to
            ' lblAmount, and later to the tab's amount label, is whatever that call leaves in
            ' column 7.
            UpdateRowTotal(_selectedItem)
            SetControlText(lblAmount, lblAmount, CStr(CDbl(_selectedItem.SubItems(7).Text) + CDbl(lblAmount.Text)))
            ' rowAmount holds the column 7 value so each category block can add it to its own
            ' word-count label.
            rowAmount = CDbl(_selectedItem.SubItems(7).Text)
            ' The row's Name is the key. SetItemValue and SetItemText receive this key, not the
            ' item itself, to find the matching row in the category list.
            Dim key As String = _selectedItem.Name
            ' Each category string is tested in its own If rather than ElseIf, and each block
            ' clears isOther.
            If statsgroup = StringTable.GetString776() Then
                SetItemValue(lstWordFiles, key, 2, _totalWords)
                SetItemValue(lstWordFiles, key, 3, _totalLines)
                SetItemValue(lstWordFiles, key, 5, _totalPages)
                SetItemValue(lstWordFiles, key, 6, _charactersNoSpaces)
                SetItemValue(lstWordFiles, key, 8, _charactersWithSpaces)
                ' UpdateTotalsColumn is called only after the five count columns are set, so it
                ' sees this file's new values.
                UpdateTotalsColumn(lstWordFiles, key)
                ' Writing the status text into column 4 has its own Try with an empty Catch. A
                ' failure there is ignored, and the tab's labels below are still updated.
                Try
                    SetItemText(lstWordFiles, key, 4, StringTable.GetString929())
                Catch ex As Exception

                End Try
                ' Same running-sum pattern as the overall labels, but for this tab only; rowAmount
                ' carries the column 7 value read above.
                SetControlText(lblWordsDoc, lblWordsDoc, CStr(_totalWords + CDbl(lblWordsDoc.Text)))
                SetControlText(lblLinesDoc, lblLinesDoc, CStr(_totalLines + CDbl(lblLinesDoc.Text)))
                SetControlText(lblPagesDoc, lblPagesDoc, CStr(_totalPages + CDbl(lblPagesDoc.Text)))
                SetControlText(lblCharactersDoc, lblCharactersDoc, CStr(_charactersNoSpaces + CDbl(lblCharactersDoc.Text)))
                SetControlText(lblCharsSpDoc, lblCharsSpDoc, CStr(_charactersWithSpaces + CDbl(lblCharsSpDoc.Text)))
                SetControlText(lblAmountDoc, lblAmountDoc, CStr(rowAmount + CDbl(lblAmountDoc.Text)))
                isOther = False
            End If
            If statsgroup = StringTable.GetString777() Then
                SetItemValue(lstExcelFiles, key, 2, _totalWords)
                SetItemValue(lstExcelFiles, key, 3, _totalLines)
                SetItemValue(lstExcelFiles, key, 5, _totalPages)
                SetItemValue(lstExcelFiles, key, 6, _charactersNoSpaces)
                SetItemValue(lstExcelFiles, key, 8, _charactersWithSpaces)
                UpdateTotalsColumn(lstExcelFiles, key)
                Try
                    SetItemText(lstExcelFiles, key, 4, StringTable.GetString929())
                Catch ex As Exception

                End Try
                SetControlText(lblWordsXls, lblWordsXls, CStr(_totalWords + CDbl(lblWordsXls.Text)))
                SetControlText(lblLinesXls, lblLinesXls, CStr(_totalLines + CDbl(lblLinesXls.Text)))
                SetControlText(lblPagesXls, lblPagesXls, CStr(_totalPages + CDbl(lblPagesXls.Text)))
                SetControlText(lblCharsXls, lblCharsXls, CStr(_charactersNoSpaces + CDbl(lblCharsXls.Text)))
                SetControlText(lblCharsSpXls, lblCharsSpXls, CStr(_charactersWithSpaces + CDbl(lblCharsSpXls.Text)))
                SetControlText(lblAmountXls, lblAmountXls, CStr(rowAmount + CDbl(lblAmountXls.Text)))
                isOther = False
            End If
            If statsgroup = StringTable.GetString778() Then
                SetItemValue(lstPowerPointFiles, key, 2, _totalWords)
                SetItemValue(lstPowerPointFiles, key, 3, _totalLines)
                SetItemValue(lstPowerPointFiles, key, 5, _totalPages)
                SetItemValue(lstPowerPointFiles, key, 6, _charactersNoSpaces)
                SetItemValue(lstPowerPointFiles, key, 8, _charactersWithSpaces)
                UpdateTotalsColumn(lstPowerPointFiles, key)
                Try
                    SetItemText(lstPowerPointFiles, key, 4, StringTable.GetString929())
                Catch ex As Exception

                End Try
                SetControlText(lblWordsPpt, lblWordsPpt, CStr(_totalWords + CDbl(lblWordsPpt.Text)))
                SetControlText(lblWordsPpt, lblLinesPpt, CStr(_totalLines + CDbl(lblLinesPpt.Text)))
                SetControlText(lblWordsPpt, lblPagesPpt, CStr(_totalPages + CDbl(lblPagesPpt.Text)))
                SetControlText(lblWordsPpt, lblCharsPpt, CStr(_charactersNoSpaces + CDbl(lblCharsPpt.Text)))
                SetControlText(lblWordsPpt, lblCharsSpPpt, CStr(_charactersWithSpaces + CDbl(lblCharsSpPpt.Text)))
                SetControlText(lblWordsPpt, lblAmountPpt, CStr(rowAmount + CDbl(lblAmountPpt.Text)))
                isOther = False
            End If
            If statsgroup = StringTable.GetString779() Then
                SetItemValue(lstPublisherFiles, key, 2, _totalWords)
                SetItemValue(lstPublisherFiles, key, 3, _totalLines)
                SetItemValue(lstPublisherFiles, key, 5, _totalPages)
                SetItemValue(lstPublisherFiles, key, 6, _charactersNoSpaces)
                SetItemValue(lstPublisherFiles, key, 8, _charactersWithSpaces)
                UpdateTotalsColumn(lstPublisherFiles, key)
                Try
                    SetItemText(lstPublisherFiles, key, 4, StringTable.GetString929())
                Catch ex As Exception

                End Try
                SetControlText(lblWordsPub, lblWordsPub, CStr(_totalWords + CDbl(lblWordsPub.Text)))
                SetControlText(lblWordsPub, lblLinesPub, CStr(_totalLines + CDbl(lblLinesPub.Text)))
                SetControlText(lblWordsPub, lblPagesPub, CStr(_totalPages + CDbl(lblPagesPub.Text)))
                SetControlText(lblWordsPub, lblCharsPub, CStr(_charactersNoSpaces + CDbl(lblCharsPub.Text)))
                SetControlText(lblWordsPub, lblCharsSpPub, CStr(_charactersWithSpaces + CDbl(lblCharsSpPub.Text)))
                SetControlText(lblWordsPub, lblAmountPub, CStr(rowAmount + CDbl(lblAmountPub.Text)))
                isOther = False
            End If
            If statsgroup = StringTable.GetString780() Then
                SetItemValue(lstPDFFiles, key, 2, _totalWords)
                SetItemValue(lstPDFFiles, key, 3, _totalLines)
                SetItemValue(lstPDFFiles, key, 5, _totalPages)
                SetItemValue(lstPDFFiles, key, 6, _charactersNoSpaces)
                SetItemValue(lstPDFFiles, key, 8, _charactersWithSpaces)
                UpdateTotalsColumn(lstPDFFiles, key)
                Try
                    SetItemText(lstPDFFiles, key, 4, StringTable.GetString929())
                Catch ex As Exception

                End Try
                SetControlText(lblWordsPdf, lblWordsPdf, CStr(_totalWords + CDbl(lblWordsPdf.Text)))
                SetControlText(lblLinesPdf, lblLinesPdf, CStr(_totalLines + CDbl(lblLinesPdf.Text)))
                SetControlText(lblPagesPdf, lblPagesPdf, CStr(_totalPages + CDbl(lblPagesPdf.Text)))
                SetControlText(lblCharsPdf, lblCharsPdf, CStr(_charactersNoSpaces + CDbl(lblCharsPdf.Text)))
                SetControlText(lblCharsSpPdf, lblCharsSpPdf, CStr(_charactersWithSpaces + CDbl(lblCharsSpPdf.Text)))
                SetControlText(lblAmountPdf, lblAmountPdf, CStr(rowAmount + CDbl(lblAmountPdf.Text)))
                isOther = False
            End If
            ' Reached only when none of the five category strings matched statsgroup, so a file
            ' with an unmatched group is still counted in a tab.
            If isOther = True Then
                SetItemValue(lstOtherFiles, key, 2, _totalWords)
                SetItemValue(lstOtherFiles, key, 3, _totalLines)
                SetItemValue(lstOtherFiles, key, 5, _totalPages)
                SetItemValue(lstOtherFiles, key, 6, _charactersNoSpaces)
                SetItemValue(lstOtherFiles, key, 8, _charactersWithSpaces)
                UpdateTotalsColumn(lstOtherFiles, key)
                Try
                    SetItemText(lstOtherFiles, key, 4, StringTable.GetString929())
                Catch ex As Exception

                End Try
                SetControlText(lblWordsOther, lblWordsOther, CStr(_totalWords + CDbl(lblWordsOther.Text)))
                SetControlText(lblLinesOther, lblLinesOther, CStr(_totalLines + CDbl(lblLinesOther.Text)))
                SetControlText(lblPagesOther, lblPagesOther, CStr(_totalPages + CDbl(lblPagesOther.Text)))
                SetControlText(lblCharsOther, lblCharsOther, CStr(_charactersNoSpaces + CDbl(lblCharsOther.Text)))
                SetControlText(lblCharsSpOther, lblCharsSpOther, CStr(_charactersWithSpaces + CDbl(lblCharsSpOther.Text)))
                SetControlText(lblAmountOther, lblAmountOther, CStr(rowAmount + CDbl(lblAmountOther.Text)))
            End If
        Catch ex As Exception
            ' Only the exception text is shown. Columns and labels updated before the failure keep
            ' their new values.
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Zeroes the five fields UpdateTabTotals reads. After this, an UpdateTabTotals call writes
    ''' zeros into the row's columns and adds nothing to any label.
    ''' </summary>
    Private Sub ResetTotals()
        _totalWords = 0
        _totalLines = 0
        _totalPages = 0
        _charactersNoSpaces = 0
        _charactersWithSpaces = 0
    End Sub

    ''' <summary>
    ''' Opens the report dialog only when ResultsList has rows. It disables tblMain, which
    ''' OnRunExportClick enables again, and shows the progress bar at 0. panelReport is placed with
    ''' its corner 150 pixels left of and above the form's middle: a form 900 wide gives Left = 450
    ''' - 150 = 300.
    ''' </summary>
    Public Sub expRep()
        If ResultsList.Items.Count = 0 Then
            MsgBox(StringTable.GetString930(), vbInformation + vbOKOnly, StringTable.GetString931())
        Else
            tblMain.Enabled = False
            pb1.Value = 0
            pb1.Visible = True
            ' Me.Width / 2 is a Double, and assigning it to Left rounds to even. A width of 901
            ' gives 300.5, so Left becomes 300.
            panelReport.Left = (Me.Width / 2) - 150
            panelReport.Top = (Me.Height / 2) - 150
            panelReport.BringToFront()
            panelReport.Visible = True
        End If
    End Sub

    Private Sub OnExportReportClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        expRep()
    End Sub

    ''' <summary>
    ''' Fills txtTemp with the stats text for one tab. Caption strings are interleaved with the
    ''' title and the five stats in the order exportStats passes them, then words, the tax and
    ''' discount percentages from the text boxes, their amounts, words plus tax, and the final
    ''' figure. Any failed conversion, for example an empty txtTax, jumps to the Catch before
    ''' txtTemp is assigned. txtTemp then keeps what exportStats put in it.
    ''' </summary>
    Private Sub BuildReportText(ByVal title As String, ByVal stat1 As String, ByVal stat2 As String, ByVal stat3 As String, ByVal stat4 As String, ByVal stat5 As String, ByVal words As String)
        Try
            ' Both fields are percentages of words, e.g. words 2000 with txtTax = 15 gives 300 and
            ' txtDiscount = 10 gives 200.
            Dim taxWords As Double = CDbl(words) * (CDbl(txtTax.Text) / 100)
            Dim discountWords As Double = CDbl(words) * (CDbl(txtDiscount.Text) / 100)
            ' The last figure is words + tax - discount; with the numbers above that is 2000 +
            ' 300 - 200 = 2100.
            txtTemp.Text = StringTable.GetString932() + title + StringTable.GetString933() + stat1 + StringTable.GetString934() + stat2 + StringTable.GetString935() + stat3 + StringTable.GetString936() + stat4 + StringTable.GetString937() + stat5 + StringTable.GetString938() + words + StringTable.GetString939() + txtTax.Text + StringTable.GetString940() + CStr(taxWords) + StringTable.GetString941() + CStr(CDbl(words) + taxWords) + StringTable.GetString942() + txtDiscount.Text + StringTable.GetString940() + CStr(discountWords) + StringTable.GetString943() + CStr(CDbl(words) + taxWords - discountWords)
        Catch ex As Exception
            MsgBox(StringTable.GetString944())
        End Try
    End Sub

    ''' <summary>
    ''' The radio buttons choose the format: optNotepadStats gives Unicode plain text, optWordStats
    ''' gives rich text, and anything else gives wrapped markup. Each file goes under the user's
    ''' local application data folder and is then opened with its associated program.
    ''' </summary>
    Private Sub OnSaveStatsClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Hiding the panel and re-enabling tblMain come first and undo what exportStats set, so
        ' the form is usable again even if a save below throws.
        panelStats.Visible = False
        tblMain.Enabled = True
        ' Each format writes to a fixed name in this folder, so a save replaces the earlier file
        ' of that format.
        Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        If optNotepadStats.Checked Then
            If Exists(folder + StringTable.GetString945()) Then Delete(folder + StringTable.GetString945())
            ' UnicodePlainText writes the box's text without formatting, in Unicode encoding.
            txtTemp.SaveFile(folder + StringTable.GetString945(), RichTextBoxStreamType.UnicodePlainText)
            OpenWithDesktop(folder + StringTable.GetString945())
        Else
            If optWordStats.Checked Then
                Try
                    ' A failed delete is reported, and one more delete is tried with its own
                    ' message. Either way, the save below is still attempted.
                    If Exists(folder + StringTable.GetString946()) Then Delete(folder + StringTable.GetString947())
                Catch
                    MsgBox(StringTable.GetString948(), vbCritical)
                    Try
                        Delete(folder + StringTable.GetString949())
                    Catch
                        MsgBox(StringTable.GetString950(), vbCritical)
                    End Try
                End Try
                Try
                    ' SaveFile given only a path writes rich text, which keeps the box's
                    ' formatting. A failure in saving or opening shows one message.
                    txtTemp.SaveFile(folder + StringTable.GetString946())
                    OpenWithDesktop(folder + StringTable.GetString946())
                Catch
                    MsgBox(StringTable.GetString951(), vbCritical)
                End Try
            Else
                If Exists(folder + StringTable.GetString952()) Then Delete(folder + StringTable.GetString952())
                ' This changes txtTemp.Text itself. Saving this format twice without a new
                ' exportStats wraps the text twice.
                txtTemp.Text = StringTable.GetString953() + txtTemp.Text + StringTable.GetString954()
                ' OpenOrCreate does not truncate an existing file. The delete above is what stops
                ' a shorter report from leaving old bytes at its end.
                Dim out As IO.FileStream = New System.IO.FileStream(folder + StringTable.GetString952(), System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Write)
                Dim fileOutStream As IO.StreamWriter = New System.IO.StreamWriter(out)
                ' Each occurrence of GetString955, the string exportProjectStats puts between
                ' report lines, is replaced with GetString956 before writing.
                txtTemp.Text = txtTemp.Text.Replace(StringTable.GetString955(), StringTable.GetString956())
                fileOutStream.Write(txtTemp.Text)
                ' Closing the writer flushes its buffered text to the file before the stream is
                ' closed.
                fileOutStream.Close()
                out.Close()
                OpenWithDesktop(folder + StringTable.GetString952())
            End If
        End If
    End Sub

    ' Export stats in the specific tab selected
    Public Sub exportStats()
        ' Builds the selected tab's stats text in txtTemp through BuildReportText, then shows
        ' panelStats, whose save button writes it out. With no results, it only shows a message
        ' and leaves tblMain enabled. Otherwise tblMain stays disabled until OnSaveStatsClick.
        If ResultsList.Items.Count = 0 Then
            MsgBox(StringTable.GetString930(), vbInformation + vbOKOnly, StringTable.GetString957())
            tblMain.Enabled = True
        Else
            tblMain.Enabled = False
            ' txtTemp is reset first. A tab whose text matches no case leaves it as GetString81,
            ' and that is what the stats panel would save.
            txtTemp.Text = StringTable.GetString81()
            Dim tabname As String = tabMain.SelectedTab.Text
            Select Case tabname
                Case StringTable.GetString521()
                    ' Each tab passes its labels in this order: files, words, characters without
                    ' spaces, characters with spaces, lines, pages, then the column 7 total as words.
                    Me.BuildReportText(lblFilesDoc.Text, lblWordsDoc.Text, lblCharactersDoc.Text, lblCharsSpDoc.Text, lblLinesDoc.Text, lblPagesDoc.Text, lblAmountDoc.Text)
                Case StringTable.GetString524()
                    Me.BuildReportText(lblFilesXls.Text, lblWordsXls.Text, lblCharsXls.Text, lblCharsSpXls.Text, lblLinesXls.Text, lblPagesXls.Text, lblAmountXls.Text)
                Case StringTable.GetString527()
                    Me.BuildReportText(lblFilesPpt.Text, lblWordsPpt.Text, lblCharsPpt.Text, lblCharsSpPpt.Text, lblLinesPpt.Text, lblPagesPpt.Text, lblAmountPpt.Text)
                Case StringTable.GetString530()
                    Me.BuildReportText(lblFilesPub.Text, lblWordsPub.Text, lblCharsPub.Text, lblCharsSpPub.Text, lblLinesPub.Text, lblPagesPub.Text, lblAmountPub.Text)
                Case StringTable.GetString533()
                    Me.BuildReportText(lblFilesPdf.Text, lblWordsPdf.Text, lblCharsPdf.Text, lblCharsSpPdf.Text, lblLinesPdf.Text, lblPagesPdf.Text, lblAmountPdf.Text)
                Case StringTable.GetString536()
                    Me.BuildReportText(lblFilesOther.Text, lblWordsOther.Text, lblCharsOther.Text, lblCharsSpOther.Text, lblLinesOther.Text, lblPagesOther.Text, lblAmountOther.Text)
                Case StringTable.GetString501()
                    Me.BuildReportText(lblFiles.Text, lblWords.Text, lblChars.Text, lblCharsSp.Text, lblLines.Text, lblPages.Text, lblAmount.Text)
            End Select
            ' DoEvents lets the form handle pending messages, such as repainting, before the panel
            ' appears.
            Application.DoEvents()
            ' chkAllFilesStats is cleared for every tab except the one matching
            ' StringTable.GetString501().
            If tabMain.SelectedTab.Text <> StringTable.GetString501() Then
                chkAllFilesStats.Checked = False
            End If
            ' Centered the same way as panelReport in expRep.
            panelStats.Left = (Me.Width / 2) - 150
            panelStats.Top = (Me.Height / 2) - 150
            panelStats.BringToFront()
            panelStats.Visible = True
        End If
    End Sub
    Private Sub OnExportStatsClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        exportStats()
    End Sub

    ''' <summary>
    ''' The menu, tool and button handlers all just call expRep, so the empty-list check and the
    ''' panel setup live in one place.
    ''' </summary>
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
    ''' Labels here go in a different order than in BuildReportText: words, lines, pages, characters
    ''' without spaces, then characters with spaces.
    ''' </summary>
    Private Sub WriteTabReport(ByVal asSpreadsheet As Boolean, ByVal lstname As String)
        ' CDbl on an amount label throws on non-numeric text. Nothing here catches it, so it
        ' passes out through OnRunExportClick.
        Select Case lstname
            Case StringTable.GetString521()
                Me.exportProjectStats(asSpreadsheet, lstWordFiles, CDbl(lblAmountDoc.Text), lblWordsDoc.Text, lblLinesDoc.Text, lblPagesDoc.Text, lblCharactersDoc.Text, lblCharsSpDoc.Text)
            Case StringTable.GetString524()
                Me.exportProjectStats(asSpreadsheet, lstExcelFiles, CDbl(lblAmountXls.Text), lblWordsXls.Text, lblLinesXls.Text, lblPagesXls.Text, lblCharsXls.Text, lblCharsSpXls.Text)
            Case StringTable.GetString527()
                Me.exportProjectStats(asSpreadsheet, lstPowerPointFiles, CDbl(lblAmountPpt.Text), lblWordsPpt.Text, lblLinesPpt.Text, lblPagesPpt.Text, lblCharsPpt.Text, lblCharsSpPpt.Text)
            Case StringTable.GetString530()
                Me.exportProjectStats(asSpreadsheet, lstPublisherFiles, CDbl(lblAmountPub.Text), lblWordsPub.Text, lblLinesPub.Text, lblPagesPub.Text, lblCharsPub.Text, lblCharsSpPub.Text)
            Case StringTable.GetString533()
                Me.exportProjectStats(asSpreadsheet, lstPDFFiles, CDbl(lblAmountPdf.Text), lblWordsPdf.Text, lblLinesPdf.Text, lblPagesPdf.Text, lblCharsPdf.Text, lblCharsSpPdf.Text)
            Case StringTable.GetString536()
                Me.exportProjectStats(asSpreadsheet, lstOtherFiles, CDbl(lblAmountOther.Text), lblWordsOther.Text, lblLinesOther.Text, lblPagesOther.Text, lblCharsOther.Text, lblCharsSpOther.Text)
            Case StringTable.GetString501()
                Me.exportProjectStats(asSpreadsheet, ResultsList, CDbl(lblAmount.Text), lblWords.Text, lblLines.Text, lblPages.Text, lblChars.Text, lblCharsSp.Text)
        End Select
    End Sub

    Private Sub OnRunExportClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Hides the report panel, re-enables the tblMain that expRep disabled and shows the
        ' processing status. DoEvents lets that status paint before the export runs on this same
        ' thread.
        panelReport.Visible = False
        tblMain.Enabled = True
        lblProcessStatus.Text = StringTable.GetString958()
        panelFileProcessing.Visible = True
        Application.DoEvents()
        ' optDocReport exports with asSpreadsheet False and optXlReport with asSpreadsheet True. The two
        ' checks are independent, so each checked button runs its own export.
        If optDocReport.Checked Then
            ' With chkAllFilesReport checked, the overall ResultsList totals are exported whatever tab
            ' is selected.
            If chkAllFilesReport.Checked Then
                Me.exportProjectStats(False, ResultsList, CDbl(lblAmount.Text), lblWords.Text, lblLines.Text, lblPages.Text, lblChars.Text, lblCharsSp.Text)
            Else
                Me.WriteTabReport(False, tabMain.SelectedTab.Text)
            End If
        End If
        If optXlReport.Checked Then
            If chkAllFilesReport.Checked Then
                Me.exportProjectStats(True, ResultsList, CDbl(lblAmount.Text), lblWords.Text, lblLines.Text, lblPages.Text, lblChars.Text, lblCharsSp.Text)
            Else
                Me.WriteTabReport(True, tabMain.SelectedTab.Text)
            End If
        End If
        ' Resets the status and hides the processing panel and the progress bar that expRep
        ' showed. An exception from either export skips these steps, because nothing in this
        ' method catches it.
        lblProcessStatus.Text = StringTable.GetString81()
        panelFileProcessing.Visible = False
        pb1.Visible = False
    End Sub

    ''' <summary>
    ''' Writes every row of the list (each column) and the totals passed in to a file under the
    ''' local application data folder and opens it: rich text for Word (asSpreadsheet False), or
    ''' comma-separated values for Excel (asSpreadsheet True).
    ''' </summary>
    Private Sub exportProjectStats(ByVal asSpreadsheet As Boolean, ByVal list As ListView, ByVal amount As Double, ByVal words As String, ByVal lines As String, ByVal pages As String, ByVal characters As String, ByVal charactersWithSpaces As String)
        Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        ' Both follow the list's columns; the totals have no path and no status.
        Dim captions As String() = {StringTable.GetString963(), StringTable.GetString964(), StringTable.GetString965(), StringTable.GetString966(), StringTable.GetString967(), StringTable.GetString968(), StringTable.GetString969(), StringTable.GetString971(), StringTable.GetString973()}
        ' Indices match the list columns as UpdateTabTotals fills them: 2 words, 3 lines, 5 pages,
        ' 6 characters without spaces, 7 amount, 8 characters with spaces.
        Dim totals As String() = {StringTable.GetString974(), StringTable.GetString81(), words, lines, StringTable.GetString81(), pages, characters, CStr(amount), charactersWithSpaces}
        Dim report As String
        Dim fileName As String
        If asSpreadsheet Then
            ' One quoted line per row: the captions, each row's nine columns (a row holds one more,
            ' empty), then the totals.
            Dim sep As String = StringTable.GetString977()
            report = StringTable.GetString976() + String.Join(sep, captions) + StringTable.GetString976() + StringTable.GetString975()
            For Each row As ListViewItem In list.Items
                ' Take(captions.Length) keeps at most nine subitems. A row with ten gives nine
                ' fields, while a row with seven gives only seven, so its line is shorter than the
                ' caption line.
                report = report + StringTable.GetString976() + String.Join(sep, row.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Take(captions.Length).Select(Function(cell) cell.Text)) + StringTable.GetString976() + StringTable.GetString975()
            Next
            report = report + StringTable.GetString976() + String.Join(sep, totals) + StringTable.GetString976() + StringTable.GetString975()
            fileName = folder + StringTable.GetString961()
        Else
            ' A title, then a block per row (file name, then a caption and value per column) and a
            ' block of the totals.
            report = StringTable.GetString962()
            For Each row As ListViewItem In list.Items
                report = report + StringTable.GetString955() + StringTable.GetString955() + row.Text
                ' Reading SubItems(1) through SubItems(8) needs at least nine subitems per row. A
                ' shorter row throws ArgumentOutOfRangeException here, outside the Try below, so
                ' the exception reaches the caller.
                For c As Integer = 1 To 8
                    report = report + StringTable.GetString955() + captions(c) + StringTable.GetString972() + StringTable.GetString878() + row.SubItems(c).Text
                Next
            Next
            report = report + StringTable.GetString955() + StringTable.GetString955() + totals(0)
            ' The loop start skips index 1 and the test skips index 4, both of which hold
            ' GetString81 in totals. That leaves six lines, for indices 2, 3, 5, 6, 7 and 8.
            For c As Integer = 2 To 8
                If c <> 4 Then report = report + StringTable.GetString955() + captions(c) + StringTable.GetString972() + StringTable.GetString878() + totals(c)
            Next
            fileName = folder + StringTable.GetString960()
        End If
        Try
            If asSpreadsheet Then
                ' With Encoding.UTF8, WriteAllText writes a byte order mark before the text.
                WriteAllText(fileName, report, System.Text.Encoding.UTF8)
            Else
                ' A temporary RichTextBox turns the plain report into rich text, since SaveFile
                ' given only a path writes RTF. Using disposes the control afterwards.
                Using rtf As New RichTextBox
                    rtf.Text = report
                    rtf.SaveFile(fileName)
                End Using
            End If
            ' Opening is inside the same Try, so a failure in either writing or opening shows the
            ' one message.
            OpenWithDesktop(fileName)
        Catch
            MsgBox(StringTable.GetString978(), vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a file or web address with the program the desktop gives it. Mono cannot hand either to
    ''' the desktop itself (it throws), so there the desktop's opener is started with it.
    ''' </summary>
    Friend Shared Sub OpenWithDesktop(ByVal target As String)
        Try
            ' Only a Win32Exception switches to the fallback; any other exception from
            ' Process.Start leaves this method.
            Process.Start(target)
        Catch ex As System.ComponentModel.Win32Exception
            ' The target is wrapped in GetString976 on both sides and passed as the argument
            ' string to the program named by GetString979.
            Process.Start(StringTable.GetString979(), StringTable.GetString976() + target + StringTable.GetString976())
        End Try
    End Sub
End Class
End Namespace
