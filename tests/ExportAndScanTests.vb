Imports System.IO
Imports Localization
Imports WordCount_Mini

''' <summary>
''' Folder scan, pricing, clean list, statistics and report export, through frmMain's own handlers.
''' Written files land under XDG_DATA_HOME (Mono's LocalApplicationData), and a stand-in xdg-open
''' first on PATH notes what the program opens, so no real program starts.
''' </summary>
Public Class ExportAndScanTests

    ''' <summary>
    ''' One root for the whole class, made unique for each run and shared by every test here.
    ''' </summary>
    Private Shared ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "wcm-export-" & Guid.NewGuid().ToString("N"))
    Private Shared ReadOnly DataDir As String = Path.Combine(Root, "data")
    ''' <summary>
    ''' The log the opener script appends to, read back by AssertOpened.
    ''' </summary>
    Private Shared ReadOnly OpenedLog As String = Path.Combine(Root, "bin", "opened")

    ''' <summary>
    ''' Runs once before the class's first test and changes PATH and XDG_DATA_HOME for the whole
    ''' process, so every later test sees them.
    ''' </summary>
    Shared Sub New()
        Directory.CreateDirectory(DataDir)
        Directory.CreateDirectory(Path.Combine(Root, "bin"))
        Dim opener As String = Path.Combine(Root, "bin", "xdg-open")
        ' The script appends its first argument, quoted so a path with spaces stays whole, as one
        ' line of the log.
        File.WriteAllText(opener, "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & OpenedLog & """" & vbLf)
        ' Made executable and waited on, so the opener can run before any test needs it.
        Process.Start("chmod", "+x " & opener).WaitForExit()
        ' Put ahead of the existing PATH, so this xdg-open is found before any other.
        Environment.SetEnvironmentVariable("PATH", Path.Combine(Root, "bin") & ":" & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", DataDir)
    End Sub

    ''' <summary>
    ''' Typed lookup of a control or field by name through Part.
    ''' </summary>
    Private Shared Function C(Of T)(ByVal form As frmMain, ByVal name As String) As T
        Return CType(Part(form, name), T)
    End Function

    Private Shared Function NewForm() As frmMain
        Dim form As New frmMain()
        ' Reading Handle creates the window handle without showing the form.
        Dim handle As IntPtr = form.Handle ' the scan's worker reaches the lists through Invoke
        C(Of CheckBox)(form, "chkAuto").Checked = False
        Return form
    End Function

    ''' <summary>Adds the files as the program does, then writes a count's figures into both lists.</summary>
    Private Shared Sub AddCounted(ByVal form As frmMain, ByVal rows As Object()())
        ' Element 0 of each row is the full path, which becomes the row's key.
        SetPart(form, "_foundFiles", rows.Select(Function(r) CStr(r(0))).ToArray())
        Run(form, "LoadSelectedFiles")
        For Each r As Object() In rows
            For Each list As ListView In {C(Of ListView)(form, "ResultsList"), TypeList(form, CStr(r(0)))}
                For col As Integer = 2 To 8
                    list.Items(CStr(r(0))).SubItems(col).Text = CStr(r(col - 1))
                Next
            Next
        Next
    End Sub

    Private Shared Function TypeList(ByVal form As frmMain, ByVal file As String) As ListView
        ' Only .docx goes to the Word list; .txt and every other extension used here go to the
        ' other list.
        Return C(Of ListView)(form, If(file.EndsWith(".docx"), "lstWordFiles", "lstOtherFiles"))
    End Function

    Private Shared Function Keys(ByVal list As ListView) As String()
        ' Sorted by name, so the asserts do not depend on the order rows were added in.
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Name).OrderBy(Function(n) n).ToArray()
    End Function

    Private Shared Sub AssertOpened(ByVal file As String)
        ' Polls for up to 10 seconds because the opener runs as its own process and writes the log
        ' later; the Assert after the loop reports the failure if the line never shows.
        Dim until As Date = Date.Now.AddSeconds(10)
        Do Until (IO.File.Exists(OpenedLog) AndAlso IO.File.ReadAllLines(OpenedLog).Contains(file)) OrElse Date.Now > until
            Threading.Thread.Sleep(100)
        Loop
        Assert.Contains(file, IO.File.ReadAllLines(OpenedLog))
    End Sub

    <Fact>
    Public Sub ScanLoadsEachMatchingFileOnceAndWalksSubFoldersOnlyWhenAsked()
        Dim dir As String = Path.Combine(Root, "scan")
        ' notes.md matches none of the kind boxes, so only the all-files box or a pattern can load
        ' it.
        For Each f As String In {"a.docx", "b.xlsx", "c.txt", "notes.md", "sub/d.docx", "sub/e.txt", "sub/deeper/f.txt"}
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(dir, f)))
            File.WriteAllText(Path.Combine(dir, f), "x")
        Next
        ' A folder whose files cannot be read, here because its path is too long, is passed over.
        Dim deep As String = Path.Combine(dir, "deep")
        ' Adds 200-character segments until the path is longer than 3850 characters.
        Do Until deep.Length > 3850
            deep = Path.Combine(deep, New String("d"c, 200))
        Loop
        Directory.CreateDirectory(deep)
        ' Run from inside deep with a relative name, so mkdir is never handed the whole long path
        ' while adding one more 250-character level.
        Process.Start(New ProcessStartInfo("mkdir", New String("e"c, 250)) With {.WorkingDirectory = deep, .UseShellExecute = False}).WaitForExit()
        Dim scan = Function(ticks As String(), pattern As String, allDirectories As Boolean) As String()
                       Dim form As frmMain = NewForm()
                       Try
                           ' Each scan starts from a fresh form with every kind box cleared, so
                           ' only the boxes given in ticks take part.
                           For Each box As String In {"chkAllFilesSerOn", "chkLoadOnly", "chkWordFiles", "chkExcelFiles", "chkPowerpointFiles", "chkPDFFiles", "chkPublisherFiles", "chkTextFiles"}
                               C(Of CheckBox)(form, box).Checked = False
                           Next
                           For Each box As String In ticks
                               C(Of CheckBox)(form, box).Checked = True
                           Next
                           C(Of ComboBox)(form, "cmbLoadOnly").Text = pattern
                           C(Of RadioButton)(form, If(allDirectories, "optAllDirectories", "optNativeDirectory")).Checked = True
                           C(Of Label)(form, "lblSelectedDir").Text = dir
                           ' The click handler is called directly, with no sender.
                           Run(form, "OnScanClick", Nothing, EventArgs.Empty)
                           ' Drops the folder and its separator, so results read as relative
                           ' paths.
                           Return Keys(C(Of ListView)(form, "ResultsList")).Select(Function(k) k.Substring(dir.Length + 1)).ToArray()
                       Finally
                           form.Dispose()
                       End Try
                   End Function

        ' Native folder only: a.docx and b.xlsx; the same boxes across all folders add sub/d.docx,
        ' the all-files box adds c.txt and notes.md, and the .txt pattern reaches every level of
        ' sub.
        Assert.Equal({"a.docx", "b.xlsx"}, scan({"chkWordFiles", "chkExcelFiles"}, "", False))
        Assert.Equal({"a.docx", "b.xlsx", "sub/d.docx"}, scan({"chkWordFiles", "chkExcelFiles"}, "", True))
        Assert.Equal({"a.docx", "b.xlsx", "c.txt", "notes.md"}, scan({"chkAllFilesSerOn"}, "", False))
        Assert.Equal({"c.txt", "sub/deeper/f.txt", "sub/e.txt"}, scan({"chkLoadOnly"}, ".txt", True))
    End Sub

    <Fact>
    Public Sub RefreshPricesByUnitAndRateAndRecomputesLinesAndPages()
        Using form As frmMain = NewForm()
            ' file, words, lines, status, pages, characters, amount, characters with spaces
            AddCounted(form, {New Object() {"/w/a.docx", 100, 0, "", 0, 600, 0, 700}, New Object() {"/w/b.txt", 40, 0, "", 0, 250, 0, 300}})
            ' Column 7 holds the amount.
            Dim amounts = Function() C(Of ListView)(form, "ResultsList").Items.Cast(Of ListViewItem)().Select(Function(i) CDbl(i.SubItems(7).Text)).ToArray()
            C(Of TextBox)(form, "txtRate").Text = "3"
            C(Of ComboBox)(form, "cmbRateUnit").Text = StringTable.GetString190()
            Run(form, "RefreshAllTotals", Nothing, EventArgs.Empty)
            ' Rate 3 in the first unit prices words: 100 × 3 = 300 and 40 × 3 = 120, with 420 over
            ' both tabs.
            Assert.Equal({300.0, 120.0}, amounts())
            Assert.Equal(420.0, CDbl(C(Of Label)(form, "lblAmount").Text))
            Assert.Equal(300.0, CDbl(C(Of Label)(form, "lblAmountDoc").Text))
            Assert.Equal(120.0, CDbl(C(Of Label)(form, "lblAmountOther").Text))
            C(Of ComboBox)(form, "cmbRateUnit").Text = StringTable.GetString216()
            Run(form, "RefreshAllTotals", Nothing, EventArgs.Empty)
            ' The second unit prices characters without spaces: 600 × 3 = 1800 and 250 × 3 = 750.
            Assert.Equal({1800.0, 750.0}, amounts())

            C(Of ComboBox)(form, "cmbLineUnit").Text = StringTable.GetString190()
            C(Of TextBox)(form, "txtLine").Text = "10"
            C(Of ComboBox)(form, "cmbPageUnit").Text = StringTable.GetString216()
            C(Of TextBox)(form, "txtPage").Text = "50"
            Run(form, "RefreshAllStats", Nothing, EventArgs.Empty)
            Dim row As ListViewItem = C(Of ListView)(form, "ResultsList").Items("/w/a.docx")
            ' Lines are words over 10 and pages characters over 50: 100 / 10 = 10 and 600 / 50 =
            ' 12; b.txt gives 4 and 5, for totals of 14 and 17.
            Assert.Equal({10.0, 12.0}, {CDbl(row.SubItems(3).Text), CDbl(row.SubItems(5).Text)})
            Assert.Equal({14.0, 17.0}, {CDbl(C(Of Label)(form, "lblLines").Text), CDbl(C(Of Label)(form, "lblPages").Text)})
            Assert.Equal({4.0, 5.0}, {CDbl(C(Of Label)(form, "lblLinesOther").Text), CDbl(C(Of Label)(form, "lblPagesOther").Text)})
        End Using
    End Sub

    <Fact>
    Public Sub CleanListRemovesRowsNotCountedOrRowsOfAmountZero()
        Using form As frmMain = NewForm()
            Dim counted As String = StringTable.GetString829()
            ' Rows to remove stand next to each other, so a walk that skips a row after a removal fails.
            AddCounted(form, {New Object() {"/w/b.docx", 0, 0, "", 0, 0, 0, 0}, New Object() {"/w/c.txt", 0, 0, "", 0, 0, 0, 0}, New Object() {"/w/a.docx", 1, 1, counted, 1, 1, 5, 1},
                              New Object() {"/w/d.txt", 0, 0, counted, 0, 0, 0, 0}, New Object() {"/w/e.txt", 0, 0, counted, 0, 0, 0, 0}})
            Dim results As ListView = C(Of ListView)(form, "ResultsList")
            C(Of RadioButton)(form, "optRemoveUncounted").Checked = True
            Run(form, "OnCleanListClick", Nothing, EventArgs.Empty)
            Assert.Equal({"/w/a.docx", "/w/d.txt", "/w/e.txt"}, Keys(results))
            ' Removal reaches the type lists too, not just ResultsList.
            Assert.Equal({"/w/a.docx"}, Keys(C(Of ListView)(form, "lstWordFiles")))
            C(Of RadioButton)(form, "optRemoveZeroAmount").Checked = True
            Run(form, "OnCleanListClick", Nothing, EventArgs.Empty)
            Assert.Equal({"/w/a.docx"}, Keys(results))
            Assert.Empty(C(Of ListView)(form, "lstOtherFiles").Items)
            Assert.Equal("1", C(Of Label)(form, "lblFiles").Text)
        End Using
    End Sub

    <Fact>
    Public Sub StatisticsAddTheTaxTakeTheDiscountOffAndSaveInEachFormat()
        Using form As frmMain = NewForm()
            C(Of TextBox)(form, "txtTax").Text = "10"
            C(Of TextBox)(form, "txtDiscount").Text = "5"
            ' Run finds the seven-argument method; against the 200 passed in, 10 in the tax box
            ' gives 220 and the report ends on 210.
            Run(form, "BuildReportText", "2", "200", "900", "1100", "20", "1", "200")
            Dim text As String = C(Of RichTextBox)(form, "txtTemp").Text
            Assert.Contains(StringTable.GetString941() & "220", text)
            Assert.EndsWith(StringTable.GetString943() & "210", text)

            Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
            Dim save = Function(optionName As String, fileName As String) As String
                           C(Of RadioButton)(form, optionName).Checked = True
                           Run(form, "OnSaveStatsClick", Nothing, EventArgs.Empty)
                           AssertOpened(folder & fileName)
                           ' The Notepad file is read as UTF-16, the RTF and HTML files as UTF-8.
                           Return File.ReadAllText(folder & fileName, If(optionName = "optNotepadStats", System.Text.Encoding.Unicode, System.Text.Encoding.UTF8))
                       End Function
            Assert.Contains(StringTable.GetString943() & "210", save("optNotepadStats", StringTable.GetString945()))
            Dim rtf As String = save("optWordStats", StringTable.GetString946())
            Assert.StartsWith("{\rtf", rtf)
            Assert.Contains("Total: 210", rtf)
            Dim html As String = save("optBrowserStats", StringTable.GetString952())
            Assert.StartsWith(StringTable.GetString953(), html)
            ' Line feeds are removed so the label and the total can be matched as one run of text.
            Assert.Contains(StringTable.GetString956().Trim() & "Total: 210", html.Replace(vbLf, ""))
        End Using
    End Sub

    <Fact>
    Public Sub WordAndExcelReportsHoldEveryRowAndTheTotals()
        Using form As frmMain = NewForm()
            AddCounted(form, {New Object() {"/w/a.docx", 120, 3, "Counted", 1, 610, 240, 730}, New Object() {"/w/b.docx", 80, 2, "Counted", 1, 390, 160, 470}, New Object() {"/w/c.txt", 5, 1, "", 1, 20, 10, 24}})
            ' AddCounted writes only row cells, so the total labels are filled in by hand: 205
            ' words over all three rows, 200 over the two .docx rows.
            Dim labels As String() = {"lblWords", "205", "lblLines", "6", "lblPages", "3", "lblChars", "1020", "lblCharsSp", "1224", "lblAmount", "410",
                                      "lblWordsDoc", "200", "lblLinesDoc", "5", "lblPagesDoc", "2", "lblCharactersDoc", "1000", "lblCharsSpDoc", "1200", "lblAmountDoc", "400"}
            For i As Integer = 0 To labels.Length - 1 Step 2
                C(Of Label)(form, labels(i)).Text = labels(i + 1)
            Next
            Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)

            ' Word: every file of every list, each with its figures, then the totals of all files.
            C(Of CheckBox)(form, "chkAllFilesReport").Checked = True
            C(Of RadioButton)(form, "optDocReport").Checked = True
            Run(form, "OnRunExportClick", Nothing, EventArgs.Empty)
            AssertOpened(folder & StringTable.GetString960())
            Dim word As String
            Using box As New RichTextBox
                box.LoadFile(folder & StringTable.GetString960())
                ' Line feeds become "|" so a row's fields can be matched in a single Contains.
                word = box.Text.Replace(vbLf, "|")
            End Using
            Assert.Contains("|a.docx|Path: /w/a.docx|Words: 120|Lines: 3|Status: Counted|Pages: 1|Characters without spaces: 610|Amount: 240|Characters with spaces: 730|", word)
            Assert.Contains("|c.txt|Path: /w/c.txt|Words: 5|", word)
            Assert.Contains("|Totals|Words: 205|Lines: 6|Pages: 3|Characters without spaces: 1020|Amount: 410|Characters with spaces: 1224", word)

            ' Excel: the selected Word tab's list and totals, one quoted line a row.
            C(Of CheckBox)(form, "chkAllFilesReport").Checked = False
            Dim tabs As TabControl = C(Of TabControl)(form, "tabMain")
            ' Picks the tab by its caption; only the two .docx rows and that tab's totals reach
            ' the export.
            tabs.SelectedTab = tabs.TabPages.Cast(Of TabPage)().First(Function(p) p.Text = StringTable.GetString521())
            C(Of RadioButton)(form, "optXlReport").Checked = True
            Run(form, "OnRunExportClick", Nothing, EventArgs.Empty)
            AssertOpened(folder & StringTable.GetString961())
            ' Header first, then one line for each row of the tab, then totals with the path and
            ' status columns left empty.
            Assert.Equal({"""File"",""Path"",""Words"",""Lines"",""Status"",""Pages"",""Characters without spaces"",""Amount"",""Characters with spaces""",
                          """a.docx"",""/w/a.docx"",""120"",""3"",""Counted"",""1"",""610"",""240"",""730""",
                          """b.docx"",""/w/b.docx"",""80"",""2"",""Counted"",""1"",""390"",""160"",""470""",
                          """Totals"","""",""200"",""5"","""",""2"",""1000"",""400"",""1200"""},
                         File.ReadAllLines(folder & StringTable.GetString961()))
        End Using
    End Sub

    <Fact>
    Public Sub ADoubleClickedRowAndTheHomePageReachTheDesktopsOpener()
        Using form As frmMain = NewForm()
            form.Show()
            AddCounted(form, {New Object() {"/w/open me.docx", 1, 1, "", 1, 1, 1, 1}})
            Dim list As ListView = C(Of ListView)(form, "ResultsList")
            list.Items(0).Selected = True
            ' A left button with a click count of 2 stands for the double-click on the selected
            ' row.
            Run(form, "OpenSelectedLink", list, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
            ' The path with a space arrives as one line, since the script writes its first
            ' argument whole.
            AssertOpened("/w/open me.docx")
        End Using
        ' Called on its own, outside the form, and must reach the same opener.
        App.Licensing.LicenseManager.OpenHomePage()
        AssertOpened(StringTable.GetString1014())
    End Sub

End Class
