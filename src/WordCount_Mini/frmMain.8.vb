Imports System.IO
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Media
Imports App.Licensing
Imports Localization

Namespace WordCount_Mini
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private _lastSortColumn As ColumnHeader
    Private _foundFiles As String()

    ''' <summary>
    ''' Despite its name, colIndex picks a list item, not a column, and newText is appended to that
    ''' item as a new subitem.
    ''' </summary>
    Private Sub UpdateListItemSafe(ByVal ctrl As Object, ByVal colIndex As Integer, ByVal newText As String)
        ' ctrl is late-bound, so any control exposing InvokeRequired and Items works; calls from a
        ' worker thread are re-sent to the UI thread through Invoke.
        If ctrl.InvokeRequired Then
            Dim d As New AddSubItemsTo(AddressOf UpdateListItemSafe)
            Invoke(d, New Object() {ctrl, colIndex, newText})
        Else
            ctrl.Items(colIndex).SubItems.Add(newText)
        End If
    End Sub


    Private Sub OpenFilesAndLoad()
        SetButtonsEnabled(False)
        FileDialog.Filter = StringTable.GetString785()
        FileDialog.FileName = Nothing
        FileDialog.ShowDialog()
        _foundFiles = FileDialog.FileNames()
        ' FileNames is empty when the dialog is cancelled, so the buttons are re-enabled and
        ' nothing is loaded.
        If _foundFiles.Length = 0 Then

            SetButtonsEnabled(True)
            Exit Sub

        Else

            GetToolStripStatusLabel1.Text = StringTable.GetString786()
            GetLabel2.Text = StringTable.GetString787()
            GetProgressBar1.Visible = False
            GetPanel58.Left = (Me.Width / 2) - 125
            GetPanel58.Top = (Me.Height / 2) - 125
            GetPanel58.BringToFront()
            GetPanel58.Visible = True

            ' Lets the busy panel paint before LoadSelectedFiles runs on the UI thread and blocks
            ' it.
            Application.DoEvents()
            ResultsList.BeginUpdate()
            If _foundFiles.Length > 0 Then
                LoadSelectedFiles()
                _foundFiles = Nothing
            End If

            HintLabel.Text = ResultsList.Items.Count()
            GetPanel58.Visible = False
            GetToolStripStatusLabel1.Text = StringTable.GetString788()
            ' Must pair with BeginUpdate on every exit path, or the list stops redrawing.
            ResultsList.EndUpdate()
            SetButtonsEnabled(True)

            ' Processing starts on its own only after loading, and only when this option is on.
            If GetCheckBox8.Checked = True Then
                StartProcessing()
            End If
        End If

    End Sub
    Private Sub SelectFolder()
        SetButtonsEnabled(False)
        On Error Resume Next
        FolderDialog.Description = StringTable.GetString789()
        ' The path is seeded with a marker string; if it is unchanged after the dialog, no folder
        ' was chosen.
        FolderDialog.SelectedPath = StringTable.GetString81()

        FolderDialog.ShowDialog()
        GetLabel6.Text = FolderDialog.SelectedPath

        If GetLabel6.Text = StringTable.GetString81() Then
            MsgBox(StringTable.GetString790(), MsgBoxStyle.OkOnly)
            SetButtonsEnabled(True)

            Exit Sub
        End If

        ' On this branch the scan is not started; the buttons stay disabled and the panel stays
        ' open until ScanFolder is called later, for example from OnScanClick.
        If CaseSensitiveBox.Checked = True Then
            'sub directories

            GetPanel8.Top = (Me.Height / 2) - 210
            GetPanel8.Left = Me.Width / 2 - 200

            GetPanel8.BringToFront()
            GetPanel8.Visible = True

        Else

            ScanFolder()

        End If
    End Sub

    Private Sub OnScanClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ScanFolder()
    End Sub


    Private Sub ScanFolder()
        Dim DirectoryOption As Integer

        Dim Searchdot As String
        GetPanel8.Visible = False

        GetToolStripStatusLabel1.Text = StringTable.GetString786()
        GetLabel2.Text = StringTable.GetString787()
        GetProgressBar1.Visible = False
        GetPanel58.Left = (Me.Width / 2) - 125
        GetPanel58.Top = (Me.Height / 2) - 125
        GetPanel58.BringToFront()
        GetPanel58.Visible = True

        Application.DoEvents()
        ' Cleared before the loop, because DoEvents below lets a cancel request set it during the
        ' scan.
        _cancelRequested = False
        ResultsList.BeginUpdate()

        If Directory.Exists(GetLabel6.Text) Then

            Searchdot = StringTable.GetString791()

            ' With GetCheckBox32 unchecked, the pattern is built from the type options instead of
            ' the all-files pattern.
            If GetCheckBox32.Checked = False Then
                Searchdot = StringTable.GetString81()

                If GetCheckBox23.Checked = True Then
                    ' Assigns rather than appends, so this option resets the pattern built so far.
                    Searchdot = StringTable.GetString792()
                End If
                If GetCheckBox12.Checked = True Then
                    Searchdot = Searchdot & StringTable.GetString793()
                End If
                If GetCheckBox42.Checked = True Then
                    Searchdot = Searchdot & StringTable.GetString794()
                End If
                If GetCheckBox52.Checked = True Then
                    Searchdot = Searchdot & StringTable.GetString795()
                End If
                If GetCheckBox82.Checked = True Then
                    Searchdot = Searchdot & StringTable.GetString796()
                End If
                If GetCheckBox72.Checked = True Then
                    Searchdot = Searchdot & StringTable.GetString797()
                End If
                If GetCheckBox62.Checked = True Then
                    ' Replaces the whole pattern with the combo box text, overriding every type
                    ' option above.
                    Searchdot = StringTable.GetString798() & GetComboBox1.Text
                End If
                ' If no type option added anything, fall back to all files and tick GetCheckBox32
                ' to match.
                If Searchdot = StringTable.GetString81() Then
                    GetCheckBox32.Checked = True
                    Searchdot = StringTable.GetString791()
                End If
            End If
            DirectoryOption = 0
            If GetRadioButton22.Checked = False Then
                ' The marker from GetString798 is swapped for GetString799 before the pattern
                ' reaches GetFiles.
                _foundFiles = GetAllFiles.CustomDirectory.GetFiles(GetLabel6.Text, Searchdot.Replace(StringTable.GetString798(), StringTable.GetString799()), DirectoryOption)
                If _foundFiles.Length > 0 Then
                    ' The worker's DoWork reads _foundFiles, so the field must not change until
                    ' the worker finishes.
                    GetBackgroundWorker50.RunWorkerAsync()
                    ' Waiting here keeps the UI responsive and makes sure the worker is idle
                    ' before the next RunWorkerAsync, which throws if it is still busy.
                    Do While GetBackgroundWorker50.IsBusy = True
                        Application.DoEvents()
                    Loop
                    _foundFiles = Nothing

                End If
            Else
                ' Breadth-first walk: irMainArray works as a queue that grows as subfolders are
                ' found, and initialListLength tracks its size, so the loop ends when index
                ' reaches the end.
                Dim irMainArray As List(Of String) = New List(Of String)
                Dim index As Integer = 0
                Dim initialListLength As Integer = 0
                irMainArray.Add(GetLabel6.Text)
                initialListLength = 1
                index = 0
                Do
                    ' Cancel is checked between each step so a request made during DoEvents takes
                    ' effect before more folders are read.
                    If _cancelRequested = True Then
                        Exit Do
                    End If
                    Dim folderPath As String = irMainArray(index)
                    Try
                        _foundFiles = GetAllFiles.CustomDirectory.GetFiles(folderPath, Searchdot.Replace(StringTable.GetString798(), StringTable.GetString799()), DirectoryOption)
                        If _foundFiles.Length > 0 Then

                            GetBackgroundWorker50.RunWorkerAsync()
                            Do While GetBackgroundWorker50.IsBusy = True
                                Application.DoEvents()
                            Loop
                            _foundFiles = Nothing

                        End If
                    Finally
                        ' index advances even when GetFiles throws.
                        index = index + 1
                    End Try

                    If _cancelRequested = True Then
                        Exit Do
                    End If

                    Try

                        ' _foundFiles is reused for the subfolder list; this is only safe because
                        ' the worker has already finished above.
                        _foundFiles = Directory.GetDirectories(folderPath)
                        If _foundFiles.Length > 0 Then
                            initialListLength = initialListLength + _foundFiles.Length
                            ' New folders go to the end of the queue, so each level is scanned
                            ' before the one below it.
                            irMainArray.AddRange(_foundFiles)
                        End If
                        _foundFiles = Nothing

                    Catch ex As Exception

                    End Try

                    If _cancelRequested = True Then
                        Exit Do
                    End If

                Loop Until index >= initialListLength

            End If

        Else
            MsgBox(StringTable.GetString800(), MsgBoxStyle.OkOnly)
            ' Balances BeginUpdate and resets the UI, since this early exit skips the normal
            ' cleanup below.
            ResultsList.EndUpdate()

            SetButtonsEnabled(True)

            GetPanel58.Visible = False
            GetToolStripStatusLabel1.Text = StringTable.GetString488()

            Exit Sub
        End If

        HintLabel.Text = ResultsList.Items.Count()
        GetPanel58.Visible = False
        GetToolStripStatusLabel1.Text = StringTable.GetString488()
        ResultsList.EndUpdate()
        SetButtonsEnabled(True)
        ' The empty-result message appears only after the UI is restored, and auto-processing is
        ' skipped when nothing was found.
        If ResultsList.Items.Count = 0 Then
            MsgBox(StringTable.GetString801(), MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If GetCheckBox8.Checked = True Then
            StartProcessing()
        End If
    End Sub

    Private Sub OnWorkerDoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        LoadSelectedFiles()
    End Sub

    Private Sub OnDeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DeleteFromCurrentTab()
    End Sub

    Private Sub OnClearClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ClearAllResults()
    End Sub

    Private Sub OnDeleteMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DeleteFromCurrentTab()
    End Sub

    Private Sub OnClearMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ClearAllResults()
    End Sub

    ''' <summary>
    ''' Subtracts one row from the running totals, first the overall totals and then its type group.
    ''' It relies on VB converting label and subitem text to numbers, so every value must be numeric
    ''' text. Any failure is swallowed, which can leave the totals only partly updated.
    ''' </summary>
    Private Sub RemoveItemCounts(ByVal Alstview As System.Windows.Forms.ListViewItem)
        Try
            ' Subitems 2, 3, 5, 6, 8 and 7 map to the same label order in every group below; keep
            ' the order when adding groups.
            ErrorLabel.Text = ErrorLabel.Text - Alstview.SubItems(2).Text
            EncodingLabel.Text = EncodingLabel.Text - Alstview.SubItems(3).Text
            SizeLabel.Text = SizeLabel.Text - Alstview.SubItems(5).Text
            LineCountLabel.Text = LineCountLabel.Text - Alstview.SubItems(6).Text
            ResultLabel.Text = ResultLabel.Text - Alstview.SubItems(8).Text
            ProgressLabel.Text = ProgressLabel.Text - Alstview.SubItems(7).Text

            _handledByType = False

            ' GetExtension keeps the leading dot, so the key is the dot plus up to two lowercased
            ' characters. It must match the key used in RemoveItemFromTabList so counts and list
            ' rows stay in the same group.
            Select Case Mid(System.IO.Path.GetExtension(Alstview.SubItems(1).Text).ToString, 1, 3).ToLower

                Case StringTable.GetString776()

                    GetStatLabel07.Text = GetStatLabel07.Text - Alstview.SubItems(2).Text
                    GetStatLabel02.Text = GetStatLabel02.Text - Alstview.SubItems(3).Text
                    GetStatLabel05.Text = GetStatLabel05.Text - Alstview.SubItems(5).Text
                    GetStatLabel04.Text = GetStatLabel04.Text - Alstview.SubItems(6).Text
                    GetStatLabel03.Text = GetStatLabel03.Text - Alstview.SubItems(8).Text
                    GetStatLabel09.Text = GetStatLabel09.Text - Alstview.SubItems(7).Text

                    _handledByType = True
                Case StringTable.GetString777()

                    GetStatLabel21.Text = GetStatLabel21.Text - Alstview.SubItems(2).Text
                    GetStatLabel16.Text = GetStatLabel16.Text - Alstview.SubItems(3).Text
                    GetStatLabel19.Text = GetStatLabel19.Text - Alstview.SubItems(5).Text
                    GetStatLabel18.Text = GetStatLabel18.Text - Alstview.SubItems(6).Text
                    GetStatLabel17.Text = GetStatLabel17.Text - Alstview.SubItems(8).Text
                    GetStatLabel23.Text = GetStatLabel23.Text - Alstview.SubItems(7).Text

                    _handledByType = True
                Case StringTable.GetString778()

                    GetStatLabel35.Text = GetStatLabel35.Text - Alstview.SubItems(2).Text
                    GetStatLabel30.Text = GetStatLabel30.Text - Alstview.SubItems(3).Text
                    GetStatLabel33.Text = GetStatLabel33.Text - Alstview.SubItems(5).Text
                    GetStatLabel32.Text = GetStatLabel32.Text - Alstview.SubItems(6).Text
                    GetStatLabel31.Text = GetStatLabel31.Text - Alstview.SubItems(8).Text
                    GetStatLabel37.Text = GetStatLabel37.Text - Alstview.SubItems(7).Text
                    _handledByType = True

                Case StringTable.GetString779()

                    GetLabel23.Text = GetLabel23.Text - Alstview.SubItems(2).Text
                    GetLabel18.Text = GetLabel18.Text - Alstview.SubItems(3).Text
                    GetLabel21.Text = GetLabel21.Text - Alstview.SubItems(5).Text
                    GetLabel20.Text = GetLabel20.Text - Alstview.SubItems(6).Text
                    GetLabel19.Text = GetLabel19.Text - Alstview.SubItems(8).Text
                    GetLabel25.Text = GetLabel25.Text - Alstview.SubItems(7).Text
                    _handledByType = True
                Case StringTable.GetString780()

                    GetResultLabel8.Text = GetResultLabel8.Text - Alstview.SubItems(2).Text
                    GetResultLabel3.Text = GetResultLabel3.Text - Alstview.SubItems(3).Text
                    GetResultLabel6.Text = GetResultLabel6.Text - Alstview.SubItems(5).Text
                    GetResultLabel5.Text = GetResultLabel5.Text - Alstview.SubItems(6).Text
                    GetResultLabel4.Text = GetResultLabel4.Text - Alstview.SubItems(8).Text
                    GetResultLabel10.Text = GetResultLabel10.Text - Alstview.SubItems(7).Text
                    _handledByType = True

            End Select

            ' Rows whose extension matches no group are counted in the "other" totals.
            If _handledByType = False Then
                GetResultLabel22.Text = GetResultLabel22.Text - Alstview.SubItems(2).Text
                GetResultLabel17.Text = GetResultLabel17.Text - Alstview.SubItems(3).Text
                GetResultLabel20.Text = GetResultLabel20.Text - Alstview.SubItems(5).Text
                GetResultLabel19.Text = GetResultLabel19.Text - Alstview.SubItems(6).Text
                GetResultLabel18.Text = GetResultLabel18.Text - Alstview.SubItems(8).Text
                GetResultLabel24.Text = GetResultLabel24.Text - Alstview.SubItems(7).Text
            Else
                _handledByType = False
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DeleteFromCurrentTab()
        ' Tabs are told apart by name; a tab not listed here deletes nothing.
        Select Case GetTabControl2.SelectedTab.Name

            Case StringTable.GetString519()
                deleteSelList(ResultsList)
            Case StringTable.GetString520()
                deleteSelList(GetListView1)
            Case StringTable.GetString523()
                deleteSelList(GetListView2)
            Case StringTable.GetString526()
                deleteSelList(GetListView3)
            Case StringTable.GetString532()
                deleteSelList(GetListView4)
            Case StringTable.GetString529()
                deleteSelList(GetListView35)
            Case StringTable.GetString535()
                deleteSelList(GetListView5)

        End Select

    End Sub
    Public Sub deleteSelList(ByVal lstSel As System.Windows.Forms.ListView)
        Dim needtodel As MsgBoxResult
        If lstSel.Items.Count = 0 Then
            MsgBox(StringTable.GetString802(), MsgBoxStyle.Information, StringTable.GetString803())

            Exit Sub
        Else
            If lstSel.SelectedItems.Count = 0 Then
                MsgBox(StringTable.GetString804(), MsgBoxStyle.Information, StringTable.GetString803())
                Exit Sub
            Else
                needtodel = MsgBox(StringTable.GetString805(), MsgBoxStyle.YesNo, StringTable.GetString806())
                If needtodel = MsgBoxResult.Yes Then
                    GetLabel2.Text = StringTable.GetString807()
                    GetPanel58.Visible = True
                    Application.DoEvents()

                    ' Each row is found by its Name key in the type list and in ResultsList, so a
                    ' file's rows must share one Name in every list.
                    For Each datarow7 As ListViewItem In lstSel.SelectedItems
                        RemoveItemCounts(datarow7)

                        ' When the current tab is a type list, this call removes the row from that
                        ' list itself.
                        RemoveItemFromTabList(datarow7.SubItems(1).Text, datarow7.Name)
                        ResultsList.Items.RemoveByKey(datarow7.Name)

                    Next

                    ' Updated only when something was deleted; the busy panel is hidden either
                    ' way.
                    HintLabel.Text = ResultsList.Items.Count()
                End If

                GetLabel2.Text = StringTable.GetString81()
                GetPanel58.Visible = False
            End If
        End If
    End Sub
    Private Sub RemoveItemFromTabList(ByVal ls1 As String, ByVal ls12 As String)

        Try

            _handledByType = False

            ' The lists chosen here must follow the same extension-to-group mapping as
            ' RemoveItemCounts.
            Select Case Mid(System.IO.Path.GetExtension(ls1).ToString, 1, 3).ToLower

                Case StringTable.GetString776()
                    ' A missing key gives Nothing and throws; the catch below reports it in a
                    ' message box.
                    GetListView1.Items(ls12).Remove()
                    _handledByType = True

                Case StringTable.GetString777()
                    GetListView2.Items(ls12).Remove()
                    ' The 1 converts to True.
                    _handledByType = 1
                Case StringTable.GetString778()
                    GetListView3.Items(ls12).Remove()
                    _handledByType = True
                Case StringTable.GetString779()
                    GetListView35.Items(ls12).Remove()
                    _handledByType = True
                Case StringTable.GetString780()
                    GetListView4.Items(ls12).Remove()
                    _handledByType = True
            End Select

            If _handledByType = False Then

                ' Rows that match no group live in GetListView5.
                GetListView5.Items(ls12).Remove()
            Else
                _handledByType = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub ClearAllResults()
        If ResultsList.Items.Count < 1 Then
            MsgBox(StringTable.GetString810(), MsgBoxStyle.OkOnly)
        Else
            Dim answer As MsgBoxResult
            answer = MsgBox(StringTable.GetString808(), MsgBoxStyle.YesNo, StringTable.GetString809())
            If answer = vbYes Then
                ResultsList.Items.Clear()
                GetListView1.Items.Clear()
                GetListView2.Items.Clear()
                GetListView3.Items.Clear()
                GetListView35.Items.Clear()
                GetListView4.Items.Clear()
                GetListView5.Items.Clear()
                ' Totals are reset only when the lists are cleared, so labels and lists stay in
                ' step; the count label is refreshed either way.
                ResetCounters()
            End If
        End If
        HintLabel.Text = ResultsList.Items.Count()
    End Sub

    Private Sub OnFirstListColumnClick(sender As Object, e As ColumnClickEventArgs)
        ' Determine whether the column is the same as the last column clicked.
        SortListByColumn(e, ResultsList)
    End Sub

    Private Sub OnSecondListColumnClick(sender As Object, e As ColumnClickEventArgs)
        SortListByColumn(e, GetListView2)
    End Sub

    Private Sub OnThirdListColumnClick(sender As Object, e As ColumnClickEventArgs)
        SortListByColumn(e, GetListView4)
    End Sub

    Private Sub OnFourthListColumnClick(sender As Object, e As ColumnClickEventArgs)
        SortListByColumn(e, GetListView3)
    End Sub

    Private Sub OnFifthListColumnClick(sender As Object, e As ColumnClickEventArgs)
        SortListByColumn(e, GetListView5)
    End Sub

    Private Sub SortListByColumn(ByVal e As System.Windows.Forms.ColumnClickEventArgs, ByVal lv As System.Windows.Forms.ListView)
        ' Sorting on a header click only happens when GetCheckBox7 is checked.
        If GetCheckBox7.Checked = True Then

            ' Determine what the last column was and if
            ' the order should be reversed.
            Dim newColumn As System.Windows.Forms.ColumnHeader = lv.Columns(e.Column)
            Dim newSortOrder As System.Windows.Forms.SortOrder
            ' _lastSortColumn is shared by every list, so a click in another list strips the
            ' marker from the previous list's header.
            If _lastSortColumn Is Nothing Then

                ' New column. Sort in ascending order.
                newSortOrder = System.Windows.Forms.SortOrder.Ascending

            Else

                ' See if this is the same column.
                If newColumn.Equals(_lastSortColumn) Then

                    ' Same column. Switch the sort order.
                    If _lastSortColumn.Text.StartsWith(StringTable.GetString811()) Then

                        ' The current sort direction is read back from the header text prefix
                        ' rather than kept in a field.
                        newSortOrder = System.Windows.Forms.SortOrder.Descending
                    Else

                        newSortOrder = System.Windows.Forms.SortOrder.Ascending
                    End If
                Else

                    ' New column. Sort in ascending order.
                    newSortOrder = System.Windows.Forms.SortOrder.Ascending
                End If

                ' Remove the old sort indicator.
                _lastSortColumn.Text = _lastSortColumn.Text.Substring(2)
            End If

            ' Display the new sort order.
            _lastSortColumn = newColumn
            If newSortOrder = System.Windows.Forms.SortOrder.Ascending Then

                _lastSortColumn.Text = StringTable.GetString811() & _lastSortColumn.Text
            Else

                _lastSortColumn.Text = StringTable.GetString812() & _lastSortColumn.Text
            End If

            ' Create a comparer.
            lv.ListViewItemSorter = New ColumnSorter(e.Column, newSortOrder)

            ' Sort.
            lv.Sort()
        End If
    End Sub

    Private Sub EnforceColumnWidths(sender As Object, e As ColumnWidthChangingEventArgs)
        On Error Resume Next
        ' Unless GetCheckBox6 is checked, the user cannot resize columns: column 0 is held at 226
        ' and every other column at 0.
        If GetCheckBox6.Checked = False Then

            If e.ColumnIndex = 0 Then
                e.NewWidth = 226
            Else
                e.NewWidth = 0
            End If

            e.Cancel = True

        End If

    End Sub

    Public Sub clearStatusColumn()
        For Each itm As ListViewItem In ResultsList.Items
            ' The comparison skips writes that would change nothing, so unchanged rows are not
            ' redrawn.
            If itm.SubItems(4).Text <> StringTable.GetString81() Then
                itm.SubItems(4).Text = StringTable.GetString81()
            End If
        Next
    End Sub

    Private Sub OnReportClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StartProcessing()
    End Sub
End Class
End Namespace
