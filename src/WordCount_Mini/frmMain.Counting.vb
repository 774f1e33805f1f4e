' Counts words, characters, lines and pages for every file in ResultsList and shows the totals.
' StartProcessing resets the counters and locks the UI. ProcessFiles then handles the files one at
' a time: it stores each file's path, three-character type prefix and list item in shared fields,
' starts myBgWorker, and pumps messages until the worker finishes. CountSelectedFile reads the
' same fields and picks a per-format counter. The COM automation path reads statistics into the
' _total and _characters fields and derives lines and pages from them. A failure sets _hasError,
' which ProcessFiles reads and clears after each file before the summary popup closes the run.
Imports System.IO
Imports Microsoft.VisualBasic.CompilerServices
Imports Localization

Namespace WordCount_Mini
Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Files finished without an error in the current run; ProcessFiles sets it to zero and the
    ''' summary popup shows it.
    ''' </summary>
    Dim _convertedCount As Long
    ''' <summary>
    ''' Files whose count set _hasError in the current run; skipped files are not included.
    ''' </summary>
    Dim _failedCount As Long
    ''' <summary>
    ''' Automation instance kept across files so CountWithWord can reuse it; it is replaced when
    ''' reading through it throws.
    ''' </summary>
    Dim _wordApp As Object
    ''' <summary>
    ''' Full extension including the dot, used only for the length test in ProcessFiles.
    ''' </summary>
    Dim _fileExtension As String
    ''' <summary>
    ''' Text stripper shared by all PDF files in a run, created at most once per run in ProcessFiles
    ''' or CountSelectedFile.
    ''' </summary>
    Dim _pdfStripper As Object
    ''' <summary>
    ''' Per-file figures filled by CountDocumentStatistics and UpdateLinesAndPages after
    ''' CountWithWord calls ResetTotals.
    ''' </summary>
    Dim _totalWords As Double
    Dim _totalLines As Double
    Dim _totalPages As Double
    Dim _charactersWithSpaces As Double
    Dim _charactersNoSpaces As Double

    ''' <summary>
    ''' Entry point of a run. With an empty ResultsList it only shows a message; otherwise it resets
    ''' the counters, locks the UI and runs ProcessFiles synchronously before hiding the panel.
    ''' </summary>
    Private Sub StartProcessing()
        lblProcessStatus.Text = StringTable.GetString813()

        If ResultsList.Items.Count = 0 Then
            MsgBox(StringTable.GetString814(), MsgBoxStyle.OkOnly, Nothing)
        Else

            clearStatusColumn()
            ' Offsets the form's half size by 125 pixels, so on a 1000 by 800 form the panel lands
            ' at Left 375, Top 275.
            panelFileProcessing.Left = (Me.Width / 2) - 125
            panelFileProcessing.Top = (Me.Height / 2) - 125
            panelFileProcessing.Visible = True
            ' Lets the panel paint before the long, blocking loop starts.
            Application.DoEvents()
            ResetCounters()

            SetButtonsEnabled(False)
            ProcessFiles()
            panelFileProcessing.Visible = False

        End If

        lblProcessStatus.Text = StringTable.GetString81()

    End Sub
    ''' <summary>
    ''' Zeroes the overall labels and each format group's labels, then the shared counters, so a new
    ''' run starts from nothing; the Integer 0 becomes the text "0" on assignment.
    ''' </summary>
    Private Sub ResetCounters()
        lblWords.Text = 0
        lblPages.Text = 0
        lblLines.Text = 0
        lblChars.Text = 0
        lblCharsSp.Text = 0
        lblAmount.Text = 0
        lblWordsPub.Text = 0
        lblPagesPub.Text = 0
        lblLinesPub.Text = 0
        lblCharsPub.Text = 0
        lblCharsSpPub.Text = 0
        lblAmountPub.Text = 0
        lblWordsDoc.Text = 0
        lblPagesDoc.Text = 0
        lblLinesDoc.Text = 0
        lblCharactersDoc.Text = 0
        lblCharsSpDoc.Text = 0
        lblAmountDoc.Text = 0
        lblWordsXls.Text = 0
        lblPagesXls.Text = 0
        lblLinesXls.Text = 0
        lblCharsXls.Text = 0
        lblCharsSpXls.Text = 0
        lblAmountXls.Text = 0
        lblWordsPpt.Text = 0
        lblPagesPpt.Text = 0
        lblLinesPpt.Text = 0
        lblCharsPpt.Text = 0
        lblCharsSpPpt.Text = 0
        lblAmountPpt.Text = 0
        lblWordsPdf.Text = 0
        lblPagesPdf.Text = 0
        lblLinesPdf.Text = 0
        lblCharsPdf.Text = 0
        lblCharsSpPdf.Text = 0
        lblAmountPdf.Text = 0
        lblWordsOther.Text = 0
        lblPagesOther.Text = 0
        lblLinesOther.Text = 0
        lblCharsOther.Text = 0
        lblCharsSpOther.Text = 0
        lblAmountOther.Text = 0

        lblProcessStatus.Text = StringTable.GetString81()
        _fileCount = 0
        _charTally = 0
        _charTotal = 0
        _charCount = 0
        _pageCount = 0
        _sentenceTally = 0
        ' Must be cleared, because ProcessFiles leaves its loop as soon as it finds this flag set.
        _cancelRequested = False
        ' ProcessFiles counts a file as converted only when this is False after the worker
        ' finishes, so it must start False.
        _hasError = False

    End Sub
    ''' <summary>
    ''' Locks or unlocks the tabs, menu, toolbar and button group together; ProcessFiles unlocks
    ''' them again at the end of a run.
    ''' </summary>
    Private Sub SetButtonsEnabled(ByVal bln As Boolean)
        tabControl1.Enabled = bln
        MainMenu.Enabled = bln
        tlsMain.Enabled = bln
        grpButtons.Enabled = bln
    End Sub
    ''' <summary>
    ''' Creates a COM object from a string-table ProgID, reads a value from it by name, and returns
    ''' True only when that value equals a given string-table entry.
    ''' </summary>
    Public Function chkOfficeComp2007() As Boolean
        Dim shell
        Dim strFindResults As Object

        ' CreateObject runs before On Error Resume Next, so a failure here still raises to the
        ' caller.
        shell = CreateObject(StringTable.GetString815(), StringTable.GetString81())
        Dim strFileTypeWord As String = StringTable.GetString816()

        ' From here to the end of the function, errors are suppressed instead of thrown.
        On Error Resume Next
        strFindResults = CallByName(shell, StringTable.GetString817(), CallType.Get, strFileTypeWord & StringTable.GetString818())

        If strFindResults = StringTable.GetString819() Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Sends each list row through the background worker, one at a time, recolouring the row while
    ''' it runs and tallying converted and failed files, then restores the UI and shows the summary.
    ''' </summary>
    Private Sub ProcessFiles()
        Dim isOffice2007 As Boolean 'Hold return value from chkOfficeComp2007

        ' Queried once per run; together with wordVersion it decides whether five-character
        ' extensions are skipped.
        isOffice2007 = chkOfficeComp2007()
        _filePath = StringTable.GetString81()
        _fileType = StringTable.GetString81()
        _convertedCount = 0
        _failedCount = 0
        Dim wordVersion As Integer
        Dim objitem As ListViewItem
        Dim i As Integer = 0

        Button3.Enabled = False
        tabMain.Enabled = False
        Try
            ' If this instance cannot be created, wordVersion stays 0, which still satisfies the
            ' wordVersion <= 11 test further down.
            Dim wordApp = CreateObject(StringTable.GetString820(), StringTable.GetString81())
            ' The probe instance only supplies the version. After one method call with False its
            ' reference is dropped, and CountWithWord uses its own instance in _wordApp.
            wordVersion = CallByName(wordApp, StringTable.GetString65(), CallType.Get)
            CallByName(wordApp, StringTable.GetString821(), CallType.Method, False)
            wordApp = Nothing
            ' The stripper is only created up front when there are PDF entries. CountSelectedFile
            ' creates it on demand otherwise.
            If lstPDFFiles.Items.Count <> 0 Then
                _pdfStripper = New org.pdfbox.util.PDFTextStripper()
            End If
        Catch ex As Exception
            ' The error is shown but the run goes on, possibly with wordVersion at 0 and no
            ' stripper yet.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try

        pb1.Value = 0
        pb1.Visible = True
        ' Every row adds one before any skip test, so skipped files also advance the bar to
        ' Maximum.
        pb1.Maximum = ResultsList.Items.Count
        For Each objitem In ResultsList.Items
            objitem.UseItemStyleForSubItems = True

            objitem.EnsureVisible()
            objitem.BackColor = Color.Lavender
            ' Column 4 is the status column; this in-progress text is later replaced by the skip
            ' text, the success text or an error message.
            objitem.SubItems(4).Text = StringTable.GetString822()
            ' The index is shown one-based, so the first of 12 rows reads as position 1 of 12.
            lblStatus.Text = (objitem.Index + 1) & StringTable.GetString823() & ResultsList.Items.Count & StringTable.GetString824() & objitem.SubItems(0).Text
            lblProcessStatus.Text = StringTable.GetString825() & (objitem.Index + 1) & StringTable.GetString826() & ResultsList.Items.Count
            pb1.Increment(1)

            Application.DoEvents()
            _filePath = objitem.SubItems(1).Text
            ' This keeps only the dot and the first two letters, lowercased. For example,
            ' "Report.HTML" gives ".ht". CountSelectedFile compares this three-character prefix to
            ' choose a handler.
            _fileType = Mid(Path.GetExtension(_filePath), 1, 3).ToLower
            _selectedItem = objitem

            ' For "Report.docx" this is ".docx", length 5, while _fileType holds ".do".
            _fileExtension = Path.GetExtension(_filePath)
            ' Without the 2007 component and with a version up to 11, four-letter extensions other
            ' than one string-table entry are marked and skipped. They never reach the worker and
            ' count as neither converted nor failed.
            If isOffice2007 = False And wordVersion <= 11 Then
                If _fileExtension.Length = 5 And _fileExtension <> StringTable.GetString827() Then
                    objitem.SubItems(4).Text = StringTable.GetString828()
                    Continue For
                End If
            End If

            ' The worker reads _filePath, _fileType and _selectedItem, so these must be set
            ' before it starts. RunWorkerAsync throws if the worker is still busy, which is why
            ' the wait loop follows.
            myBgWorker.RunWorkerAsync()

            ' Pumps messages while waiting, so the form keeps painting and handling input during
            ' each count.
            While myBgWorker.IsBusy
                Application.DoEvents()
            End While

            ' _hasError is set by the counting code on failure. It is cleared here so the next
            ' file starts without it.
            If _hasError = False Then
                objitem.SubItems(4).Text = StringTable.GetString829()
                _convertedCount = _convertedCount + 1
            Else
                _failedCount = _failedCount + 1
                _hasError = False
            End If
            objitem.BackColor = Color.Transparent
            ' Cancellation is checked only after the current file finishes, so that file is still
            ' tallied.
            If _cancelRequested = True Then
                Exit For
            End If

            Application.DoEvents()
        Next

        ' release objects from memory
        releaseObjects()
        ' Runs whether the loop ended normally or by cancellation.
        chkAllSorting.Enabled = True
        SetButtonsEnabled(True)
        btnExportStats.Enabled = True
        cmdSaveReport.Enabled = True

        pb1.Visible = False
        lblStatus.Text = StringTable.GetString830()

        ' Launch stats popup
        showStatsPopup()

        tabMain.Enabled = True
        Button3.Enabled = True
    End Sub
    ''' <summary>
    ''' Copies the overall total labels and per-list counts into Panel8 and shows it on top while
    ''' tblMain is disabled. The values are snapshots taken at call time.
    ''' </summary>
    Public Sub showStatsPopup()
        tblMain.Enabled = False
        Panel8.BringToFront()
        Label10.Text = _convertedCount

        Label7.Text = lblWords.Text
        Label4.Text = lblChars.Text
        Label3.Text = lblCharsSp.Text
        Label2.Text = lblLines.Text
        Label5.Text = lblPages.Text
        ' The currency chosen in cmbCurrency goes into the amount caption.
        Label12.Text = StringTable.GetString831() & cmbCurrency.Text & StringTable.GetString832()
        Label9.Text = lblAmount.Text
        ' The full list size includes skipped rows, so it can exceed converted plus failed.
        TextBox1.Text = StringTable.GetString833() & Me.ResultsList.Items.Count
        TextBox9.Text = StringTable.GetString834() & _convertedCount
        TextBox8.Text = StringTable.GetString835() & _failedCount
        TextBox7.Text = StringTable.GetString836() & lstWordFiles.Items.Count
        TextBox6.Text = StringTable.GetString837() & lstExcelFiles.Items.Count
        TextBox5.Text = StringTable.GetString838() & lstPowerPointFiles.Items.Count
        TextBox4.Text = StringTable.GetString839() & lstPDFFiles.Items.Count
        TextBox3.Text = StringTable.GetString840() & lstPublisherFiles.Items.Count
        TextBox2.Text = StringTable.GetString841() & lstOtherFiles.Items.Count

        Panel8.Visible = True
    End Sub

    ''' <summary>
    ''' Any prefix outside the four listed formats goes through the COM automation path in
    ''' CountWithWord.
    ''' </summary>
    Private Sub CountSelectedFile()
        ' Four prefixes have their own handlers. Every other prefix, including the first one
        ' LogError tests, goes to CountWithWord.
        If _fileType <> StringTable.GetString777() And _
            _fileType <> StringTable.GetString778() And _
                _fileType <> StringTable.GetString780() And _
                  _fileType <> StringTable.GetString779() Then
            CountWithWord()
        Else
            If _fileType = StringTable.GetString777() Then
                CountWithExcel()
            ElseIf _fileType = StringTable.GetString780() Then
                ' Reuses the stripper that ProcessFiles created, if any; otherwise this creates it
                ' once and later PDF files share it.
                If _pdfStripper Is Nothing Then
                    _pdfStripper = New org.pdfbox.util.PDFTextStripper()
                End If
                CountWithPdf(_pdfStripper)
            ElseIf _fileType = StringTable.GetString778() Then
                CountWithPowerPoint()
            ElseIf _fileType = StringTable.GetString779() Then
                CountWithPublisher()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Divides the figure selected by each unit combo by the size typed in txtLine or txtPage.
    ''' FormatNumber rounds to two decimals with digit grouping off, so CDbl can read the text back;
    ''' 1250 words at 250 per page gives 5.00. An unmatched unit leaves that total unchanged, and
    ''' non-numeric size text makes CDbl throw.
    ''' </summary>
    Private Sub UpdateLinesAndPages()
        Dim lineUnit As String = ReadControlText(cmbLineUnit)
        If lineUnit = StringTable.GetString216() Then
            _totalLines = CDbl(FormatNumber(_charactersNoSpaces / CDbl(txtLine.Text), 2, TriState.UseDefault, TriState.UseDefault, TriState.False))
        ElseIf lineUnit = StringTable.GetString196() Then
            _totalLines = CDbl(FormatNumber(_charactersWithSpaces / CDbl(txtLine.Text), 2, TriState.UseDefault, TriState.UseDefault, TriState.False))
        ElseIf lineUnit = StringTable.GetString190() Then
            _totalLines = CDbl(FormatNumber(_totalWords / CDbl(txtLine.Text), 2, TriState.UseDefault, TriState.UseDefault, TriState.False))
        End If

        Dim pageUnit As String = ReadControlText(cmbPageUnit)
        If pageUnit = StringTable.GetString216() Then
            _totalPages = CDbl(FormatNumber(_charactersNoSpaces / CDbl(txtPage.Text), 2, TriState.UseDefault, TriState.UseDefault, TriState.False))
        ElseIf pageUnit = StringTable.GetString196() Then
            _totalPages = CDbl(FormatNumber(_charactersWithSpaces / CDbl(txtPage.Text), 2, TriState.UseDefault, TriState.UseDefault, TriState.False))
        ElseIf pageUnit = StringTable.GetString190() Then
            _totalPages = CDbl(FormatNumber(_totalWords / CDbl(txtPage.Text), 2, TriState.UseDefault, TriState.UseDefault, TriState.False))
        ElseIf pageUnit = StringTable.GetString220() Then
            ' This branch divides the lines by the page field, so the first block must
            ' run before this one.
            _totalPages = CDbl(FormatNumber(_totalLines / CDbl(txtPage.Text), 2, TriState.UseDefault, TriState.UseDefault, TriState.False))
        End If
    End Sub

    ''' <summary>
    ''' Opens the current file through the automation instance, reads its statistics, adds them to
    ''' the tab totals and releases the objects. On any failure it writes the message to the row and
    ''' per-format list and sets _hasError.
    ''' </summary>
    Private Sub CountWithWord()
        ResetTotals()
        Try
            Dim objDoc As Object = Nothing
            Dim intCount As Integer
            Try
                ' Reading through the existing instance fails when _wordApp is Nothing or no
                ' longer usable. The Catch then creates a new instance.
                intCount = CInt(CallByName(CallByName(_wordApp, StringTable.GetString842(), CallType.Get), StringTable.GetString843(), CallType.Get))
            Catch ex As Exception
                _wordApp = CreateObject(StringTable.GetString820(), StringTable.GetString81())
                CallByName(_wordApp, StringTable.GetString844(), CallType.Let, False)
            End Try
            CallByName(_wordApp, StringTable.GetString844(), CallType.Let, False)

            Dim objDocuments As Object
            Dim objArgs As Object()
            Dim blnCopyBack As Boolean()
            Try
                ' Versions up to 11, and any failure to read the version, use one open method
                ' name; later versions use another. Every branch passes the same twelve values,
                ' matched by name.
                If CallByName(_wordApp, StringTable.GetString65(), CallType.Get) <= 11 Then
                    objDocuments = CallByName(_wordApp, StringTable.GetString845(), CallType.Get)
                    objArgs = New Object() {_filePath, False, False, False, StringTable.GetString81(), StringTable.GetString81(), False, StringTable.GetString81(), StringTable.GetString81(), 0, 65001, False}
                    ' Only the first argument is marked for copy-back, so a path the call writes
                    ' back replaces _filePath.
                    blnCopyBack = New Boolean(11) {}
                    blnCopyBack(0) = True
                    objDoc = NewLateBinding.LateGet(objDocuments, Nothing, StringTable.GetString846(), objArgs, New String() {StringTable.GetString847(), StringTable.GetString848(), StringTable.GetString849(), StringTable.GetString850(), StringTable.GetString851(), StringTable.GetString852(), StringTable.GetString853(), StringTable.GetString854(), StringTable.GetString855(), StringTable.GetString856(), StringTable.GetString857(), StringTable.GetString858()}, Nothing, blnCopyBack)
                    If blnCopyBack(0) Then
                        _filePath = CStr(objArgs(0))
                    End If
                Else
                    objDocuments = CallByName(_wordApp, StringTable.GetString845(), CallType.Get)
                    objArgs = New Object() {_filePath, False, False, False, StringTable.GetString81(), StringTable.GetString81(), False, StringTable.GetString81(), StringTable.GetString81(), 0, 65001, False}
                    blnCopyBack = New Boolean(11) {}
                    blnCopyBack(0) = True
                    objDoc = NewLateBinding.LateGet(objDocuments, Nothing, StringTable.GetString859(), objArgs, New String() {StringTable.GetString847(), StringTable.GetString848(), StringTable.GetString849(), StringTable.GetString850(), StringTable.GetString851(), StringTable.GetString852(), StringTable.GetString853(), StringTable.GetString854(), StringTable.GetString855(), StringTable.GetString856(), StringTable.GetString857(), StringTable.GetString858()}, Nothing, blnCopyBack)
                    If blnCopyBack(0) Then
                        _filePath = CStr(objArgs(0))
                    End If
                End If
            Catch ex As Exception
                objDocuments = CallByName(_wordApp, StringTable.GetString845(), CallType.Get)
                objArgs = New Object() {_filePath, False, False, False, StringTable.GetString81(), StringTable.GetString81(), False, StringTable.GetString81(), StringTable.GetString81(), 0, 65001, False}
                blnCopyBack = New Boolean(11) {}
                blnCopyBack(0) = True
                objDoc = NewLateBinding.LateGet(objDocuments, Nothing, StringTable.GetString846(), objArgs, New String() {StringTable.GetString847(), StringTable.GetString848(), StringTable.GetString849(), StringTable.GetString850(), StringTable.GetString851(), StringTable.GetString852(), StringTable.GetString853(), StringTable.GetString854(), StringTable.GetString855(), StringTable.GetString856(), StringTable.GetString857(), StringTable.GetString858()}, Nothing, blnCopyBack)
                If blnCopyBack(0) Then
                    _filePath = CStr(objArgs(0))
                End If
            End Try

            ' Two document properties are set to False for the count and back to True afterwards,
            ' with the statistics read and tab update in between.
            CallByName(objDoc, StringTable.GetString860(), CallType.Let, False)
            CallByName(objDoc, StringTable.GetString861(), CallType.Let, False)
            CountDocumentStatistics()
            ' The type prefix is passed along with the totals just read.
            UpdateTabTotals(_fileType)
            CallByName(objDoc, StringTable.GetString860(), CallType.Let, True)
            CallByName(objDoc, StringTable.GetString861(), CallType.Let, True)
            releaseObjects()
            objDoc = Nothing
        Catch ex As Exception
            ' The error text replaces the status column of the current row; LogError then records
            ' it in the matching per-format list.
            SetControlText(ResultsList, _selectedItem.SubItems(4), ex.Message)
            LogError(_fileType, ex.Message)
            _hasError = True
            ' A document the failure left open is released as after a count.
            releaseObjects()
        End Try
    End Sub

    ''' <summary>
    ''' Any format not matched below is logged in lstOtherFiles.
    ''' </summary>
    Private Sub LogError(ByVal strFormat As String, ByVal strMessage As String)
        ' Tests the prefix against five formats in turn and writes the message to column 4 of the
        ' row named like the current item in that list.
        If strFormat = StringTable.GetString776() Then
            SetItemText(lstWordFiles, _selectedItem.Name, 4, strMessage)
        ElseIf strFormat = StringTable.GetString777() Then
            SetItemText(lstExcelFiles, _selectedItem.Name, 4, strMessage)
        ElseIf strFormat = StringTable.GetString778() Then
            SetItemText(lstPowerPointFiles, _selectedItem.Name, 4, strMessage)
        ElseIf strFormat = StringTable.GetString779() Then
            SetItemText(lstPublisherFiles, _selectedItem.Name, 4, strMessage)
        ElseIf strFormat = StringTable.GetString780() Then
            SetItemText(lstPDFFiles, _selectedItem.Name, 4, strMessage)
        Else
            SetItemText(lstOtherFiles, _selectedItem.Name, 4, strMessage)
        End If
    End Sub

    ''' <summary>
    ''' Word's statistic numbers pick the figure: 0 words, 3 characters without spaces, 5
    ''' characters with spaces.
    ''' </summary>
    Private Sub CountDocumentStatistics()
        ' Statistics come from the application's active object, so the document just opened must
        ' be the active one. UpdateLinesAndPages runs last because it divides these three figures.
        Dim objActive As Object = CallByName(_wordApp, StringTable.GetString869(), CallType.Get)
        _totalWords = CallByName(objActive, StringTable.GetString863(), CallType.Method, 0)
        _charactersNoSpaces = CallByName(objActive, StringTable.GetString863(), CallType.Method, 3)
        _charactersWithSpaces = CallByName(objActive, StringTable.GetString863(), CallType.Method, 5)
        UpdateLinesAndPages()
    End Sub
End Class
End Namespace
