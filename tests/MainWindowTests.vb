Imports System.IO
Imports WordCount_Mini

''' <summary>
''' The main window's jobs through its own handlers, as InitializeComponent wires them.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' Every row is keyed by its full path, so expected keys must be built the same way, under the
    ''' temp folder.
    ''' </summary>
    Private Shared Function FilePath(ByVal name As String) As String
        Return Path.Combine(Path.GetTempPath(), name)
    End Function

    ''' <summary>Opens the window and loads the files as the add-files job does after its dialog.</summary>
    Private Shared Function Window(ByVal ParamArray names() As String) As frmMain
        Dim form As New frmMain()
        form.Show()
        SetPart(form, "_foundFiles", names.Select(Function(n) FilePath(n)).ToArray())
        Run(form, "LoadSelectedFiles")
        Return form
    End Function

    Private Shared Function List(ByVal form As frmMain, ByVal name As String) As ListView
        Return CType(Part(form, name), ListView)
    End Function

    Private Shared Function Box(ByVal form As frmMain, ByVal name As String) As CheckBox
        Return CType(Part(form, name), CheckBox)
    End Function

    <Fact>
    Public Sub AddingFilesFillsBothListsAndTheTrialStopsAtFive()
        ' Seven names are given, but the two past the fifth (f.pub, g.doc) are never loaded, which
        ' is why lstPublisherFiles stays empty at the end.
        Using form As frmMain = Window("a.docx", "b.xlsx", "c.txt", "d.pdf", "e.pptx", "f.pub", "g.doc")
            Dim all As ListView = List(form, "ResultsList")
            Assert.Equal(5, all.Items.Count)
            ' lists(i) is the typed list for the i-th file's type, and images(i) is the icon index
            ' expected there, e.g. the PDF list at i = 3 expects image 4.
            Dim lists() As String = {"lstWordFiles", "lstExcelFiles", "lstOtherFiles", "lstPDFFiles", "lstPowerPointFiles"}
            Dim images() As Integer = {0, 1, 3, 4, 2}
            For i As Integer = 0 To 4
                Dim row As ListViewItem = all.Items(i)
                ' The typed row is found by the same full-path key as the row in ResultsList.
                Dim typed As ListViewItem = List(form, lists(i)).Items(row.Name)
                Assert.Equal(FilePath(row.Text), row.Name)
                Assert.Equal(row.Name, row.SubItems(1).Text)
                Assert.Equal(row.Name, typed.SubItems(1).Text)
                Assert.Equal(images(i), typed.ImageIndex)
                ' Nine columns are required because the removal test reads figures up to column 8.
                Assert.True(row.SubItems.Count >= 9 AndAlso typed.SubItems.Count >= 9)
                Assert.Equal(1, List(form, lists(i)).Items.Count)
            Next
            Assert.Equal(0, List(form, "lstPublisherFiles").Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub RemovingARowTakesItsFiguresOffTheTotalsAndOutOfBothLists()
        Using form As frmMain = Window("a.docx", "b.txt")
            Dim row As ListViewItem = List(form, "ResultsList").Items(0)
            ' Row column figures(i) gets i + 1, the grand total gets 10 * (i + 1) and the Word tab
            ' total gets i + 1. For words, column 2 holds 1, lblWords 10 and lblWordsDoc 1, so
            ' removal must leave 9 and 0.
            Dim figures() As Integer = {2, 3, 5, 6, 7, 8}
            Dim totals() As String = {"lblWords", "lblLines", "lblPages", "lblChars", "lblAmount", "lblCharsSp"}
            Dim wordTotals() As String = {"lblWordsDoc", "lblLinesDoc", "lblPagesDoc", "lblCharactersDoc", "lblAmountDoc", "lblCharsSpDoc"}
            For i As Integer = 0 To 5
                row.SubItems(figures(i)).Text = CStr(i + 1)
                CType(Part(form, totals(i)), Label).Text = CStr(10 * (i + 1))
                CType(Part(form, wordTotals(i)), Label).Text = CStr(i + 1)
            Next
            ' Totals are taken off first, while the row still carries its figures, then the row
            ' leaves its typed list and finally ResultsList.
            Run(form, "RemoveItemCounts", row)
            Run(form, "RemoveItemFromTabList", row.SubItems(1).Text, row.Name)
            List(form, "ResultsList").Items.RemoveByKey(row.Name)
            For i As Integer = 0 To 5
                Assert.Equal(CStr(9 * (i + 1)), CType(Part(form, totals(i)), Label).Text)
                Assert.Equal("0", CType(Part(form, wordTotals(i)), Label).Text)
            Next
            ' Only the Word tab's labels move. The Other tab total stays at 0.
            Assert.Equal("0", CType(Part(form, "lblWordsOther"), Label).Text)
            Assert.False(List(form, "ResultsList").Items.ContainsKey(FilePath("a.docx")))
            Assert.Equal(0, List(form, "lstWordFiles").Items.Count)
            Assert.True(List(form, "lstOtherFiles").Items.ContainsKey(FilePath("b.txt")))
            ' A key press on the list recounts the remaining rows into lblFiles, leaving 1 for
            ' b.txt.
            Run(form, "OnKeyDownHandler", List(form, "ResultsList"), New KeyEventArgs(Keys.Down))
            Assert.Equal("1", CType(Part(form, "lblFiles"), Label).Text)
        End Using
    End Sub

    <Fact>
    Public Sub AHeaderClickSortsOnlyWhileSortingIsOnAndLaterRowsKeepTheirColumns()
        Using form As frmMain = Window("a.txt", "b.txt", "c.txt")
            Dim all As ListView = List(form, "ResultsList")
            ' The word counts are text, and the expected order b, a, c (4, 30, 200) is numeric. A
            ' text sort would give c, a, b.
            Dim words() As String = {"30", "4", "200"}
            For i As Integer = 0 To 2
                all.Items(i).SubItems(2).Text = words(i)
            Next
            ' With sorting off, the header click must leave the load order untouched.
            Box(form, "chkAllSorting").Checked = False
            Run(all, "OnColumnClick", New ColumnClickEventArgs(2))
            Assert.Equal({"a.txt", "b.txt", "c.txt"}, all.Items.Cast(Of ListViewItem).Select(Function(r) r.Text).ToArray())
            Box(form, "chkAllSorting").Checked = True
            Run(all, "OnColumnClick", New ColumnClickEventArgs(2))
            Assert.Equal({"b.txt", "a.txt", "c.txt"}, all.Items.Cast(Of ListViewItem).Select(Function(r) r.Text).ToArray())
            ' Files added after a sort still get their own columns.
            SetPart(form, "_foundFiles", {FilePath("d.txt")})
            Run(form, "LoadSelectedFiles")
            ' Column 1 of a row added after the sort must still hold its path, so the sort left
            ' the columns in place.
            Assert.Equal(FilePath("d.txt"), all.Items(FilePath("d.txt")).SubItems(1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheTypeCheckBoxesExcludeEachOther()
        Using form As New frmMain()
            ' Checking any type box clears the others. Checking chkLoadOnly enables cmbLoadOnly,
            ' and clearing it disables the combo again.
            Box(form, "chkWordFiles").Checked = True
            Assert.False(Box(form, "chkAllFilesSerOn").Checked)
            Box(form, "chkLoadOnly").Checked = True
            Assert.False(Box(form, "chkWordFiles").Checked)
            Assert.True(CType(Part(form, "cmbLoadOnly"), ComboBox).Enabled)
            Box(form, "chkExcelFiles").Checked = True
            Assert.False(Box(form, "chkLoadOnly").Checked)
            Assert.False(CType(Part(form, "cmbLoadOnly"), ComboBox).Enabled)
            Box(form, "chkAllFilesSerOn").Checked = True
            Assert.False(Box(form, "chkExcelFiles").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ChangingTabsShowsThatTabsTotals()
        Using form As frmMain = Window("a.docx")
            Dim groups() As String = {"grpStatsDoc", "grpStatsXls", "grpStatsPpt", "grpStatsPub", "grpStatsPdf", "grpStatsOther", "grpStats"}
            Dim tabs As TabControl = CType(Part(form, "tabMain"), TabControl)
            For i As Integer = 0 To 6
                ' Tab (i + 1) Mod 7 pairs with groups(i), so tabs 1 to 6 show the per-type groups
                ' and tab 0 shows grpStats. Child index 0 means the group is brought to the front.
                tabs.SelectedIndex = (i + 1) Mod 7
                Dim group As GroupBox = CType(Part(form, groups(i)), GroupBox)
                Assert.True(group.Visible)
                Assert.Equal(0, group.Parent.Controls.GetChildIndex(group))
            Next
            ' With one .docx loaded, the Word tab counts one file.
            Assert.Equal("1", CType(Part(form, "lblFilesDoc"), Label).Text)
        End Using
    End Sub

End Class
