' Drives the main form's user interface outside the counting itself: stats panels chosen by tab
' text, paired checkbox toggles, totals recomputed from list columns, overlay panels, and
' shutdown. Most handlers hand off to a few shared routines. UpdateTotals and UpdateRowTotal turn
' per-row list columns into label sums for ResultsList and the six per-type lists, and allFileOff
' with the all-files and load-only handlers keeps the file-type checkboxes exclusive. Overlay
' panels disable tblMain while open, and the matching Hide handler enables it again. Every Close
' call passes through ConfirmClose, which sets _cancelRequested and runs releaseObjects before the
' form may close.
Imports System.ComponentModel
Imports App.Licensing
Imports LicenseManager = App.Licensing.LicenseManager
Imports Localization

Namespace WordCount_Mini
Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Typed as Object so its members are called by name through CallByName. releaseObjects closes
    ''' it, releases it and sets it to Nothing.
    ''' </summary>
    Private _comWorksheet As Object

    ''' <summary>
    ''' Delegate types for callbacks that set, read or add list and control text.
    ''' SetItemValueCallback matches SetItemTextCallback except that its value is a Double rather
    ''' than a String.
    ''' </summary>
    Delegate Sub SetItemTextCallback(iControl As ListView, lstKeys As String, subIndex As Integer, textStr As String)
    Delegate Sub SetItemValueCallback(iControl As ListView, lstKeys As String, subIndex As Integer, textStr As Double)
    Delegate Function ReadControlTextCallback(iControl As Object) As String
    Delegate Sub AddSubItemCallback(des_ctrl As Object, i As Integer, text As String)
    Delegate Sub AddRowCallback(des_ctrl As Object, i As Integer, Filename As String, Filepath As String)
    Delegate Sub SetControlTextCallback(iControl As Object, temp As Object, text As String)

    Private Sub OnExportStatsMenuClick(sender As Object, e As EventArgs)
        exportStats()
    End Sub

    ''' <summary>
    ''' Compares the selected tab's caption with string-table entries, so a tab whose caption
    ''' matches none of them brings no group forward. The file-count label is filled from the list's
    ''' item count through implicit conversion to text. The GetString501 case shows grpStats without
    ''' updating any count.
    ''' </summary>
    Private Sub ShowTabStatsPanel()

        Dim selectedTab As String

        selectedTab = Me.tabMain.SelectedTab.Text

        Select Case selectedTab

            Case Is = StringTable.GetString521
                lblFilesDoc.Text = lstWordFiles.Items.Count
                grpStatsDoc.BringToFront()
                grpStatsDoc.Visible = True

            Case Is = StringTable.GetString524
                lblFilesXls.Text = lstExcelFiles.Items.Count
                grpStatsXls.BringToFront()
                grpStatsXls.Visible = True

            Case Is = StringTable.GetString527
                lblFilesPpt.Text = lstPowerPointFiles.Items.Count
                grpStatsPpt.BringToFront()
                grpStatsPpt.Visible = True

            Case Is = StringTable.GetString530
                lblFilesPub.Text = lstPublisherFiles.Items.Count
                grpStatsPub.BringToFront()
                grpStatsPub.Visible = True

            Case Is = StringTable.GetString533
                lblFilesPdf.Text = lstPDFFiles.Items.Count
                grpStatsPdf.BringToFront()
                grpStatsPdf.Visible = True

            Case Is = StringTable.GetString536
                lblFilesOther.Text = lstOtherFiles.Items.Count
                grpStatsOther.BringToFront()
                grpStatsOther.Visible = True

            Case Is = StringTable.GetString501
                grpStats.BringToFront()
                grpStats.Visible = True


        End Select

    End Sub


    ''' <summary>
    ''' Tab text must match the string table. Any tab but GetString501 checks chkActiveListStats and
    ''' chkActiveListReport, whose partners chkAllFilesStats and chkAllFilesReport are kept opposite
    ''' by the Sync handlers. GetString501 checks those two instead.
    ''' </summary>
    Private Sub SelectedTabChanged(sender As Object, e As EventArgs)
        'view actives
        chkActiveListStats.Text = Me.tabMain.SelectedTab.Text & StringTable.GetString990

        ' The caption follows the selected tab, so the active-list options always name the list
        ' they refer to.
        chkActiveListReport.Text = Me.tabMain.SelectedTab.Text & StringTable.GetString990

        If Not Me.tabMain.SelectedTab.Text = StringTable.GetString501 Then
            chkActiveListStats.Checked = True
            chkActiveListReport.Checked = True
        Else
            chkAllFilesReport.Checked = True
            chkAllFilesStats.Checked = True
        End If

        ' Runs after the checkbox changes so the group shown matches the tab that is now selected.
        ShowTabStatsPanel()
    End Sub


    ''' <summary>
    ''' Keeps chkAllFilesStats opposite to chkActiveListStats. Unchecking the active-list box checks
    ''' the all-files box, whose handler then moves tabMain to its first tab.
    ''' </summary>
    Private Sub SyncActiveListStats(sender As Object, e As EventArgs)
        If chkActiveListStats.Checked Then
            chkAllFilesStats.Checked = False
        Else
            chkAllFilesStats.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Checking chkAllFilesStats clears chkActiveListStats and jumps to the first tab. Setting Checked to its current value
    ''' raises no CheckedChanged, so the two handlers settle after one round.
    ''' </summary>
    Private Sub SyncAllFilesStats(sender As Object, e As EventArgs)
        If chkAllFilesStats.Checked Then
            chkActiveListStats.Checked = False
            tabMain.SelectedIndex = 0
        Else
            chkActiveListStats.Checked = True
        End If


    End Sub

    ''' <summary>
    ''' Report counterpart of SyncActiveListStats, with the same opposite-pair rule for
    ''' chkActiveListReport and chkAllFilesReport.
    ''' </summary>
    Private Sub SyncActiveListReport(sender As Object, e As EventArgs)
        If chkActiveListReport.Checked Then
            chkAllFilesReport.Checked = False
        Else
            chkAllFilesReport.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Report counterpart of SyncAllFilesStats. Checking chkAllFilesReport also returns tabMain to
    ''' index 0.
    ''' </summary>
    Private Sub SyncAllFilesReport(sender As Object, e As EventArgs)
        If chkAllFilesReport.Checked Then
            chkActiveListReport.Checked = False
            tabMain.SelectedIndex = 0
        Else
            chkActiveListReport.Checked = True
        End If


    End Sub

    ''' <summary>
    ''' Recomputes column 3 (lines) and column 5 (pages) for each row, then sums them into the two
    ''' labels. For example, with cmbLineUnit on GetString216, column 6 = 1100 and txtLine =
    ''' 55, column 3 becomes 20.00 and 20 is added to linesLabel.
    ''' </summary>
    Private Overloads Sub UpdateTotals(ByVal lst As ListView, ByVal linesLabel As Label, ByVal pagesLabel As Label)
        'return the total lines and pages from the listview/counts
        linesLabel.Text = 0
        ' Both labels start at 0 and act as running sums: each row's value is parsed back from the
        ' label text, added, and written again as text.
        pagesLabel.Text = 0

        ' Any statement that throws here is skipped and the loop carries on, so a row with a bad
        ' cell keeps its old column text and the sums continue.
        On Error Resume Next
        Dim lstitem As ListViewItem

        For Each lstitem In lst.Items
            '/* Lines
            If Not lstitem.SubItems.Item(3).Text = StringTable.GetString81 Then
                If cmbLineUnit.Text = StringTable.GetString216 Then
                    lstitem.SubItems.Item(3).Text = FormatNumber(lstitem.SubItems.Item(6).Text / CType(txtLine.Text, Double), 2, , , TriState.False)
                ElseIf cmbLineUnit.Text = StringTable.GetString196 Then
                    lstitem.SubItems.Item(3).Text = FormatNumber(lstitem.SubItems.Item(8).Text / CType(txtLine.Text, Double), 2, , , TriState.False)
                ElseIf cmbLineUnit.Text = StringTable.GetString190 Then
                    lstitem.SubItems.Item(3).Text = FormatNumber(lstitem.SubItems.Item(2).Text / CType(txtLine.Text, Double), 2, , , TriState.False)
                End If

                linesLabel.Text = CType(linesLabel.Text, Double) + CType(lstitem.SubItems.Item(3).Text, Double)
            End If

            '/* Pages
            If Not lstitem.SubItems.Item(5).Text = StringTable.GetString81 Then
                ' Lines are computed before pages, so the GetString220 branch below divides the
                ' column 3 value just written for the same row. For example, if column 3 became
                ' 20.00 and txtPage is 4, column 5 becomes 5.00.
                If cmbPageUnit.Text = StringTable.GetString216 Then
                    lstitem.SubItems.Item(5).Text = FormatNumber(lstitem.SubItems.Item(6).Text / CType(txtPage.Text, Double), 2, , , TriState.False)
                ElseIf cmbPageUnit.Text = StringTable.GetString196 Then
                    lstitem.SubItems.Item(5).Text = FormatNumber(lstitem.SubItems.Item(8).Text / CType(txtPage.Text, Double), 2, , , TriState.False)
                ElseIf cmbPageUnit.Text = StringTable.GetString190 Then
                    lstitem.SubItems.Item(5).Text = FormatNumber(lstitem.SubItems.Item(2).Text / CType(txtPage.Text, Double), 2, , , TriState.False)
                ElseIf cmbPageUnit.Text = StringTable.GetString220 Then
                    lstitem.SubItems.Item(5).Text = FormatNumber(lstitem.SubItems.Item(3).Text / CType(txtPage.Text, Double), 2, , , TriState.False)
                End If
                ' If cmbPageUnit matches none of the four entries, column 5 is not recomputed but
                ' its existing value is still added to the sum.
                pagesLabel.Text = CType(pagesLabel.Text, Double) + CType(lstitem.SubItems.Item(5).Text, Double)
            End If


        Next

    End Sub

    ''' <summary>
    ''' Sums column 7 over all rows into amountLabel. Rows whose column 7 equals GetString81 are
    ''' skipped.
    ''' </summary>
    Private Overloads Sub UpdateRowTotal(ByVal lst As ListView, ByVal amountLabel As Label)
        'return the total sum from the listview/counts
        On Error Resume Next
        amountLabel.Text = 0

        Dim row As ListViewItem
        For Each row In lst.Items
            If Not row.SubItems.Item(7).Text = StringTable.GetString81 Then

                ' The per-row overload runs before column 7 is read, so the sum uses column 7 as
                ' that call leaves it.
                UpdateRowTotal(row)

                amountLabel.Text = CType(amountLabel.Text, Double) + CType(row.SubItems.Item(7).Text, Double)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Refreshes ResultsList and each of the six per-type lists, each into its own amount label.
    ''' </summary>
    Private Sub RefreshAllTotals(ByVal sender As Object, ByVal e As System.EventArgs)
        UpdateRowTotal(ResultsList, lblAmount)
        UpdateRowTotal(lstWordFiles, lblAmountDoc)
        UpdateRowTotal(lstExcelFiles, lblAmountXls)
        UpdateRowTotal(lstPowerPointFiles, lblAmountPpt)
        UpdateRowTotal(lstPDFFiles, lblAmountPdf)
        UpdateRowTotal(lstOtherFiles, lblAmountOther)
        UpdateRowTotal(lstPublisherFiles, lblAmountPub)
    End Sub

    ''' <summary>
    ''' Same fan-out as RefreshAllTotals, but for the line and page labels through UpdateTotals.
    ''' </summary>
    Private Sub RefreshAllStats(ByVal sender As Object, ByVal e As System.EventArgs)
        UpdateTotals(ResultsList, lblLines, lblPages)
        UpdateTotals(lstWordFiles, lblLinesDoc, lblPagesDoc)
        UpdateTotals(lstExcelFiles, lblLinesXls, lblPagesXls)
        UpdateTotals(lstPowerPointFiles, lblLinesPpt, lblPagesPpt)
        UpdateTotals(lstPDFFiles, lblLinesPdf, lblPagesPdf)
        UpdateTotals(lstOtherFiles, lblLinesOther, lblPagesOther)
        UpdateTotals(lstPublisherFiles, lblLinesPub, lblPagesPub)

    End Sub

    ''' <summary>
    ''' Only lstWordFiles is sorted by this handler.
    ''' </summary>
    Private Sub OnWordListColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        SortListByColumn(e, lstWordFiles)
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, so this goes through the ConfirmClose prompt.
    ''' </summary>
    Private Sub CloseFormClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub OnHomePageClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LicenseManager.OpenHomePage()
    End Sub

    Private Sub OnHomePageMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LicenseManager.OpenHomePage()
    End Sub

    Private Sub OnSupportClick(sender As System.Object, e As System.EventArgs)
        LicenseManager.OpenSupportPage()
    End Sub

    ''' <summary>
    ''' Same route as CloseFormClick: Close raises FormClosing, which ConfirmClose handles.
    ''' </summary>
    Private Sub CloseAppClick(sender As System.Object, e As System.EventArgs)
        Close()
    End Sub



    ''' <summary>
    ''' Shows the exit panel as a modal-style overlay. Panel8 is hidden and tblMain is disabled, so
    ''' only panelExit takes input until HideExitPanel enables tblMain again.
    ''' </summary>
    Public Sub showExit()
        On Error Resume Next
        If Panel8.Visible Then
            Panel8.Visible = False
        End If
        tblMain.Enabled = False

        ' Centres the panel on the form. For example, a form 800 wide with a panel 300 wide gives
        ' Left = 400 - 150 = 250.
        panelExit.Left = CType(((MyBase.Width / 2) - (panelExit.Width / 2)), Integer)
        panelExit.Top = CType(((MyBase.Height / 2) - (panelExit.Height / 2)), Integer)
        panelExit.BringToFront()
        panelExit.Visible = True
        ' The COM objects are released while the exit panel is showing. Because releaseObjects
        ' sets each field to Nothing, a later call from ConfirmClose skips objects already
        ' released.
        releaseObjects()
    End Sub

    Private Sub OpenSelectedLink(sender As Object, e As MouseEventArgs)
        On Error Resume Next
        ' Opens column 1 of the first selected row. With nothing selected, SelectedIndices.Item(0)
        ' throws and On Error Resume Next skips the call.
        OpenWithDesktop(ResultsList.Items.Item(ResultsList.SelectedIndices.Item(0)).SubItems.Item(1).Text)
    End Sub

    Private Sub ShowSettingsTab(sender As System.Object, e As System.EventArgs)
        tabControl1.SelectedIndex = 1
    End Sub

    Private Sub OnCountMenuClick(sender As System.Object, e As System.EventArgs)
        StartProcessing()
    End Sub

    Private Sub ShowSettingsTabMenu(sender As System.Object, e As System.EventArgs)
        tabControl1.SelectedIndex = 1
    End Sub

    Private Sub ShowFilesTab(sender As System.Object, e As System.EventArgs)
        tabControl1.SelectedIndex = 0
    End Sub

    Private Sub HideReportPanel(sender As Object, e As EventArgs)
        panelReport.Visible = False
        tblMain.Enabled = True
    End Sub

    Private Sub HideStatsPanel(sender As Object, e As EventArgs)
        panelStats.Visible = False
        tblMain.Enabled = True
    End Sub

    Private Sub HideExitPanel(ByVal sender As Object, e As EventArgs)
        panelExit.Visible = False
        tblMain.Enabled = True
    End Sub

    Private Sub ConfirmClose(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' OK sets the same _cancelRequested flag that OnStopClick sets, then releases the COM
        ' objects. A failure in releaseObjects is swallowed so the close still goes ahead.
        If MessageBox.Show(StringTable.GetString991, StringTable.GetString992, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            _cancelRequested = True
            Try
                releaseObjects()
            Catch ex As Exception

            End Try
            e.Cancel = False
        Else
            ' Cancel keeps the form open, whatever started the close.
            e.Cancel = True
        End If

    End Sub

    Private Sub ForceQuitApp(sender As Object, e As EventArgs)
        Try
            tblMain.Enabled = True
            ' Killing the process skips FormClosing, so ConfirmClose and its releaseObjects call
            ' do not run on this path.
            Process.GetCurrentProcess.Kill()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Refills txtTax with 0 whenever it is left empty, so the field always holds a number as text.
    ''' </summary>
    Private Sub ResetTaxIfEmpty(sender As Object, e As EventArgs)
        If txtTax.TextLength = 0 Then
            txtTax.Text = CType(0, String)
        End If

    End Sub

    Private Sub ResetDiscountIfEmpty(ByVal sender As Object, ByVal e As System.EventArgs)
        If txtDiscount.TextLength = 0 Then
            txtDiscount.Text = CType(0, String)
        End If

    End Sub

    Private Sub OnGiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles Me.GiveFeedback

    End Sub

    ''' <summary>
    ''' SelectedIndex = 0 throws if a combo box has no items, so each box must be filled before
    ''' Load. cmbLineUnit and cmbPageUnit pick the column UpdateTotals divides.
    ''' </summary>
    Private Sub ResetComboBoxes(sender As Object, e As EventArgs) Handles MyBase.Load

        ' These four lines rely on each combo box having items before Load runs.
        cmbLoadOnly.SelectedIndex = 0
        cmbRateUnit.SelectedIndex = 0
        cmbPageUnit.SelectedIndex = 0
        cmbLineUnit.SelectedIndex = 0
        ' Visibility is applied once at load, and again after each buy dialog.
        ApplyLicenseVisibility()


    End Sub

    ''' <summary>
    ''' Acts only while AppState.IsOffline is true, and only hides items (apart from showing
    ''' MenuItem6). OnConfirmResetClick is what makes MenuItem3 and OpenToolButton visible again.
    ''' </summary>
    Private Sub ApplyLicenseVisibility()
        If AppState.IsOffline Then
            MenuItem3.Visible = False
            MenuItem6.Visible = True

            MenuItem4.Visible = False
            OpenToolButton.Visible = False
        End If
    End Sub

    Private Sub ShowHelpWindow(ByVal sender As Object, e As EventArgs)
        My.Forms.HelpForm.Show()
    End Sub

    ''' <summary>
    ''' Restores txtRate to the string-table default when it is left empty.
    ''' </summary>
    Private Sub ResetRateIfEmpty(sender As Object, e As EventArgs)
        If txtRate.TextLength = 0 Then
            txtRate.Text = StringTable.GetString293
        End If

    End Sub

    ''' <summary>
    ''' Refills txtLine with 55 when it is left empty. txtLine is the divisor UpdateTotals uses for
    ''' column 3.
    ''' </summary>
    Private Sub ResetLineIfEmpty(sender As Object, e As EventArgs)
        If txtLine.TextLength = 0 Then
            txtLine.Text = CType(55, String)
        End If

    End Sub

    Private Sub ResetPageIfEmpty(sender As Object, e As EventArgs)
        If txtPage.TextLength = 0 Then
            ' Same for the page divisor, which is reset to 1024 when empty.
            txtPage.Text = CType(1024, String)
        End If


    End Sub

    Private Sub OnCountButtonClick(sender As Object, e As EventArgs)
        StartProcessing()
    End Sub

    'releases objects upon closing
    Public Sub releaseObjects()
        ' The whole sequence shares one Try, so an exception in any block skips the objects after
        ' it. Each object is asked to quit by name through the GetString821 member, released, set
        ' to Nothing, and then GC.Collect with WaitForPendingFinalizers finalizes the released
        ' wrappers.
        Try

            If Not _wordApp Is Nothing Then
                ' _wordApp is the only object whose GetString821 call is given an argument, False.
                CallByName(_wordApp, StringTable.GetString821, CallType.Method, False)
                System.Runtime.InteropServices.Marshal.ReleaseComObject(_wordApp)
                _wordApp = Nothing
                GC.Collect()
                GC.WaitForPendingFinalizers()
            End If

            If Not _comWorksheet Is Nothing Then
                CallByName(_comWorksheet, StringTable.GetString821, CallType.Method)
                System.Runtime.InteropServices.Marshal.ReleaseComObject(_comWorksheet)
                _comWorksheet = Nothing
                GC.Collect()
                GC.WaitForPendingFinalizers()
            End If

            If Not _publisherApp Is Nothing Then
                CallByName(_publisherApp, StringTable.GetString821, CallType.Method)
                System.Runtime.InteropServices.Marshal.ReleaseComObject(_publisherApp)
                _publisherApp = Nothing
                GC.Collect()
                GC.WaitForPendingFinalizers()
            End If

            If Not _excelApp Is Nothing Then
                ' Before quitting, _excelApp has a property assigned False through CallType.Let.
                CallByName(_excelApp, StringTable.GetString888, CallType.Let, False)
                CallByName(_excelApp, StringTable.GetString821, CallType.Method)
                System.Runtime.InteropServices.Marshal.ReleaseComObject(_excelApp)
                _excelApp = Nothing
                GC.Collect()
                GC.WaitForPendingFinalizers()
            End If

            If Not _pdfStripper Is Nothing Then
                ' _pdfStripper is only dropped, never passed to ReleaseComObject.
                _pdfStripper = Nothing
            End If

            If Not _powerPointApp Is Nothing Then
                CallByName(_powerPointApp, StringTable.GetString821, CallType.Method)
                System.Runtime.InteropServices.Marshal.ReleaseComObject(_powerPointApp)
                _powerPointApp = Nothing
                GC.Collect()
                GC.WaitForPendingFinalizers()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A Yes sets _cancelRequested and a No clears it, so answering No also withdraws any earlier
    ''' stop request.
    ''' </summary>
    Private Sub OnStopClick(ByVal sender As Object, ByVal e As System.EventArgs)

        lblProcessStatus.Text = StringTable.GetString993

        Dim result As MsgBoxResult = MsgBox(StringTable.GetString994, MsgBoxStyle.YesNo, StringTable.GetString995)

        If result = MsgBoxResult.Yes Then
            _cancelRequested = True

        Else
            _cancelRequested = False
        End If

    End Sub

    ''' <summary>
    ''' Hides the folder-search panel and enables the buttons again through SetButtonsEnabled.
    ''' </summary>
    Private Sub OnCancelScanClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        panelSearchDir.Visible = False
        SetButtonsEnabled(True)
    End Sub

    Private Sub OnWordFilesChecked(sender As Object, e As EventArgs)
        allFileOff(chkWordFiles)
    End Sub

    ''' <summary>
    ''' A checked per-type box clears both chkAllFilesSerOn and chkLoadOnly. Unchecking it changes nothing.
    ''' </summary>
    Public Sub allFileOff(chkAll As CheckBox)
        'Called when All file check box is checked
        If chkAll.Checked Then
            chkAllFilesSerOn.Checked = False
            chkLoadOnly.Checked = False
        End If

    End Sub

    Private Sub OnExcelFilesChecked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        allFileOff(chkExcelFiles)
    End Sub

    Private Sub OnPowerPointFilesChecked(sender As Object, e As EventArgs)
        allFileOff(chkPowerpointFiles)
    End Sub

    Private Sub OnPdfFilesChecked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        allFileOff(chkPDFFiles)
    End Sub

    Private Sub OnPublisherFilesChecked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        allFileOff(chkPublisherFiles)
    End Sub


    Private Sub OnTextFilesChecked(sender As Object, e As EventArgs)
        allFileOff(chkTextFiles)
    End Sub

    ''' <summary>
    ''' chkLoadOnly is exclusive with every per-type box, and cmbLoadOnly is enabled only while
    ''' chkLoadOnly is checked.
    ''' </summary>
    Private Sub OnLoadOnlyChecked(ByVal sender As Object, ByVal e As EventArgs)
        ' Clearing the other boxes gives load-only mode sole control of the file selection.
        ' cmbLoadOnly is enabled only in this branch.
        If chkLoadOnly.Checked Then
            chkAllFilesSerOn.Checked = False
            chkWordFiles.Checked = False
            chkExcelFiles.Checked = False
            chkPowerpointFiles.Checked = False
            chkPublisherFiles.Checked = False
            chkTextFiles.Checked = False
            chkPDFFiles.Checked = False
            cmbLoadOnly.Enabled = True
        Else
            cmbLoadOnly.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' chkAllFilesSerOn is exclusive with every other file-type box.
    ''' </summary>
    Private Sub OnAllFilesChecked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chkAllFilesSerOn.Checked Then
            chkLoadOnly.Checked = False
            chkWordFiles.Checked = False
            chkExcelFiles.Checked = False
            chkPowerpointFiles.Checked = False
            chkPublisherFiles.Checked = False
            chkTextFiles.Checked = False
            chkPDFFiles.Checked = False
        End If
    End Sub

    Private Sub OnChangeFolderClick(ByVal sender As System.Object, ByVal e As EventArgs)
        panelSearchDir.Visible = False
        SelectFolder()
    End Sub

    ''' <summary>
    ''' Uses the same default of 0 as ResetTaxIfEmpty, so the mirrored tax fields agree after either
    ''' one is emptied.
    ''' </summary>
    Private Sub ResetTaxStatsIfEmpty(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If txtTaxStats.TextLength = 0 Then
            txtTaxStats.Text = CType(0, String)
        End If
    End Sub

    ''' <summary>
    ''' This and CopyTaxToTaxStats mirror the two fields in both directions; CopyDiscountStatsToDiscount and
    ''' CopyDiscountToDiscountStats do the same for the other pair.
    ''' </summary>
    Private Sub CopyTaxStatsToTax(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtTax.Text = txtTaxStats.Text
    End Sub

    ''' <summary>
    ''' Uses the same default of 0 as ResetDiscountIfEmpty, for the mirrored discount pair.
    ''' </summary>
    Private Sub ResetDiscountStatsIfEmpty(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If txtDiscountStats.TextLength = 0 Then
            txtDiscountStats.Text = CType(0, String)
        End If
    End Sub

    Private Sub CopyDiscountStatsToDiscount(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtDiscount.Text = txtDiscountStats.Text
    End Sub

    Private Sub CopyTaxToTaxStats(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtTaxStats.Text = txtTax.Text
    End Sub

    Private Sub CopyDiscountToDiscountStats(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtDiscountStats.Text = txtDiscount.Text
    End Sub

    ''' <summary>
    ''' Sizes ResultsList columns as shares of the form width. For example, a form 1000 wide gives
    ''' column 0 a width of 320 and column 4 a width of 80. On Error Resume Next skips a column
    ''' index that does not exist.
    ''' </summary>
    Public Sub lstViewResize()
        On Error Resume Next
        ResultsList.Columns(0).Width = CInt(Me.Width * 32 / 100)
        ResultsList.Columns(4).Width = CInt(Me.Width * 8 / 100)
    End Sub

    Private Sub OnResizeForm(sender As Object, e As EventArgs) Handles Me.Resize
        lstViewResize()
    End Sub

    ''' <summary>
    ''' With a DoWork signature this runs on a thread-pool thread, so CountSelectedFile must not touch
    ''' controls directly.
    ''' </summary>
    Private Sub RunBackgroundWork(sender As Object, e As DoWorkEventArgs)
        CountSelectedFile()
    End Sub

    ''' <summary>
    ''' Runs after the buy dialog closes. ApplyLicenseVisibility can only hide items, so a completed
    ''' purchase does not make any item visible from here.
    ''' </summary>
    Private Sub OnBuyClick(sender As Object, e As EventArgs)
        LicenseManager.ShowBuyDialog(My.Forms.BuyForm)
        ApplyLicenseVisibility()
    End Sub

    ''' <summary>
    ''' Same sequence as OnBuyClick.
    ''' </summary>
    Private Sub OnEnterKeyClick(sender As Object, e As EventArgs)
        LicenseManager.ShowBuyDialog(My.Forms.BuyForm)
        ApplyLicenseVisibility()
    End Sub

    Private Sub OnCleanListClick(sender As Object, e As EventArgs)
        On Error Resume Next
        ' DoEvents lets the status text and processing panel paint before cleanList blocks the UI
        ' thread.
        lblProcessStatus.Text = StringTable.GetString996
        panelFileProcessing.Visible = True
        Application.DoEvents()
        panelCleanList.Visible = False
        cleanList(ResultsList, optRemoveUncounted.Checked)
        lblProcessStatus.Text = StringTable.GetString81
        panelFileProcessing.Visible = False
        ' Enables tblMain again; it was disabled when OnShowCleanListClick opened the clean-list
        ' panel.
        tblMain.Enabled = True
    End Sub

    Public Sub cleanList(lstAList As ListView, remUnCounted As Boolean)
        On Error Resume Next
        Dim lstitem As ListViewItem
        ' Walks a copy: Mono's enumerator skips the row after each one removed from the list.
        For Each lstitem In lstAList.Items.Cast(Of ListViewItem)().ToArray()
            ' With remUnCounted true, rows whose column 4 differs from GetString829 are removed.
            ' Otherwise, only rows whose column 7 equals GetString186 are removed.
            If remUnCounted Then
                If Not lstitem.SubItems.Item(4).Text = StringTable.GetString829 Then
                    ' The row's column 1 text and Name go to RemoveItemFromTabList before the row
                    ' leaves ResultsList.
                    RemoveItemFromTabList(lstitem.SubItems.Item(1).Text, lstitem.Name)
                    ResultsList.Items.Remove(lstitem)
                End If
            Else
                If lstitem.SubItems.Item(7).Text = StringTable.GetString186 Then
                    RemoveItemFromTabList(lstitem.SubItems.Item(1).Text, lstitem.Name)
                    ResultsList.Items.Remove(lstitem)
                End If
            End If
        Next
        ' The count is refreshed after all removals are done.
        lblFiles.Text = ResultsList.Items.Count
    End Sub

    ''' <summary>
    ''' With an empty ResultsList only a message appears and tblMain stays enabled.
    ''' </summary>
    Private Sub OnShowCleanListClick(sender As Object, e As EventArgs)
        If ResultsList.Items.Count = 0 Then
            MsgBox(StringTable.GetString997)
        Else
            ' Disabled while the export panel is open; HideCleanListPanel re-enables it.
            tblMain.Enabled = False
            panelCleanList.BringToFront()
            panelCleanList.Visible = True
        End If
    End Sub

    Private Sub HideCleanListPanel(sender As Object, e As EventArgs)
        panelCleanList.Visible = False
        tblMain.Enabled = True
    End Sub

    ''' <summary>
    ''' Hides the stats popup before exporting.
    ''' </summary>
    Private Sub ExportAndHide(sender As Object, e As EventArgs)
        Panel8.Visible = False
        exportStats()
    End Sub

    Private Sub HideStatsPopup(sender As Object, e As EventArgs)
        Panel8.Visible = False
        tblMain.Enabled = True
    End Sub

    Private Sub ShowStatsPopupClick(sender As Object, e As EventArgs)
        showStatsPopup()
    End Sub

    ''' <summary>
    ''' Only a return value of 1 from SaveActivation clears the offline flag and reverses what
    ''' ApplyLicenseVisibility hid. Any other value leaves the menus as they are.
    ''' </summary>
    Private Sub OnConfirmResetClick(sender As Object, e As EventArgs)
        If MessageBox.Show(StringTable.GetString998, StringTable.GetString999, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            If LicenseManager.SaveActivation() = 1 Then
                MenuItem6.Visible = False
                AppState.IsOffline = False
                MenuItem3.Visible = True
                OpenToolButton.Visible = True
            End If
        End If
    End Sub

    Private Sub OnKeyDownHandler(sender As Object, e As KeyEventArgs)
        Dim keyName As String = e.KeyCode.ToString()
        ' Compares the Keys enum name of the pressed key with a string-table entry.
        If keyName = StringTable.GetString1000 Then
            ' PerformClick runs cmdRemoveSelected's handler synchronously, so the count written
            ' below already reflects the removal.
            cmdRemoveSelected.PerformClick()
        End If
        ' Runs on every key press, not only the matching one.
        lblFiles.Text = StringTable.GetString970 & ResultsList.Items.Count
    End Sub


End Class
End Namespace
