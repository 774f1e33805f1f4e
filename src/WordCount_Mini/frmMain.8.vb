' Fills ResultsList with files, either picked in a file dialog or found by scanning a folder, and
' keeps the per-type lists and total labels in step when rows are deleted or cleared. Paths reach
' LoadSelectedFiles through the shared _foundFiles field: OpenFilesAndLoad calls it directly,
' while ScanFolder starts backgroundWorker1, whose DoWork handler calls it, once per batch.
' _foundFiles must be filled before each load and is set to Nothing after it. When chkAuto is
' checked and loading leaves rows, StartProcessing runs next. Header clicks sort a list through
' one shared _lastSortColumn, and column resizing is locked unless chkAllowResizing is checked.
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

    ''' <summary>
    ''' Header that now carries the sort marker prefix. It is one field for every list, so a click
    ''' in a different list first strips the marker from the header last marked, even if that header
    ''' is in another list.
    ''' </summary>
    Private _lastSortColumn As ColumnHeader
    ''' <summary>
    ''' Batch of paths handed to LoadSelectedFiles. ScanFolder also reuses it to hold subfolder
    ''' paths briefly, so it is cleared after each use and must not be replaced while the worker is
    ''' still reading it.
    ''' </summary>
    Private _foundFiles As String()

    ''' <summary>
    ''' rowIndex picks a list item, and newText is appended to that item as a new subitem.
    ''' </summary>
    Private Sub UpdateListItemSafe(ByVal ctrl As Object, ByVal rowIndex As Integer, ByVal newText As String)
        ' On a worker thread this re-enters itself through the form's Invoke with the same
        ' arguments, so the second call runs on the UI thread and takes the Else branch; ctrl is
        ' late-bound, so any list with Items and SubItems works.
        If ctrl.InvokeRequired Then
            Dim d As New AddSubItemCallback(AddressOf UpdateListItemSafe)
            Invoke(d, New Object() {ctrl, rowIndex, newText})
        Else
            ctrl.Items(rowIndex).SubItems.Add(newText)
        End If
    End Sub


    Private Sub OpenFilesAndLoad()
        SetButtonsEnabled(False)
        FileDialog.Filter = StringTable.GetString785()
        ' Clearing FileName keeps an earlier selection from coming back, so a cancelled dialog
        ' yields an empty FileNames array and the early exit below.
        FileDialog.FileName = Nothing
        FileDialog.ShowDialog()
        _foundFiles = FileDialog.FileNames()
        If _foundFiles.Length = 0 Then

            SetButtonsEnabled(True)
            Exit Sub

        Else

            lblStatus.Text = StringTable.GetString786()
            lblProcessStatus.Text = StringTable.GetString787()
            pb1.Visible = False
            ' Places the progress panel 125 pixels left of and above the form's centre; for an 800
            ' by 600 form that is Left 275 and Top 175, after the Double result of / is converted
            ' to Integer.
            panelFileProcessing.Left = (Me.Width / 2) - 125
            panelFileProcessing.Top = (Me.Height / 2) - 125
            panelFileProcessing.BringToFront()
            panelFileProcessing.Visible = True

            ' Lets the panel paint before the load blocks the UI thread, since these files load on
            ' the UI thread and not through the worker.
            Application.DoEvents()
            ResultsList.BeginUpdate()
            If _foundFiles.Length > 0 Then
                LoadSelectedFiles()
                _foundFiles = Nothing
            End If

            ' The item count is converted to text implicitly, so lblFiles shows the number of rows
            ' now in ResultsList.
            lblFiles.Text = ResultsList.Items.Count()
            panelFileProcessing.Visible = False
            lblStatus.Text = StringTable.GetString788()
            ResultsList.EndUpdate()
            SetButtonsEnabled(True)

            If chkAuto.Checked = True Then
                StartProcessing()
            End If
        End If

    End Sub
    Private Sub SelectFolder()
        SetButtonsEnabled(False)
        On Error Resume Next
        FolderDialog.Description = StringTable.GetString789()
        ' SelectedPath is preset to the same table string that the check below compares against,
        ' so when the dialog is cancelled the path keeps that value and the method stops with a
        ' message and re-enabled buttons.
        FolderDialog.SelectedPath = StringTable.GetString81()

        FolderDialog.ShowDialog()
        lblSelectedDir.Text = FolderDialog.SelectedPath

        If lblSelectedDir.Text = StringTable.GetString81() Then
            MsgBox(StringTable.GetString790(), MsgBoxStyle.OkOnly)
            SetButtonsEnabled(True)

            Exit Sub
        End If

        ' With subfolder options on, only the options panel is shown and the scan waits;
        ' ScanFolder, reached for example through OnScanClick, hides that panel again when it
        ' starts.
        If chkFolderOptions.Checked = True Then
            'sub directories

            panelSearchDir.Top = (Me.Height / 2) - 210
            panelSearchDir.Left = Me.Width / 2 - 200

            panelSearchDir.BringToFront()
            panelSearchDir.Visible = True

        Else

            ScanFolder()

        End If
    End Sub

    Private Sub OnScanClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ScanFolder()
    End Sub


    ''' <summary>
    ''' Builds a search pattern from the type checkboxes, then lists either one folder or the whole
    ''' tree, breadth first. Each non-empty batch is loaded on backgroundWorker1 while this UI
    ''' thread spins DoEvents, and _cancelRequested is reset here and checked between folders.
    ''' </summary>
    Private Sub ScanFolder()
        Dim DirectoryOption As Integer

        Dim searchPattern As String
        panelSearchDir.Visible = False

        lblStatus.Text = StringTable.GetString786()
        lblProcessStatus.Text = StringTable.GetString787()
        pb1.Visible = False
        panelFileProcessing.Left = (Me.Width / 2) - 125
        panelFileProcessing.Top = (Me.Height / 2) - 125
        panelFileProcessing.BringToFront()
        panelFileProcessing.Visible = True

        Application.DoEvents()
        ' Cleared before the walk so a cancel from an earlier run does not stop this scan at once.
        _cancelRequested = False
        ResultsList.BeginUpdate()

        If Directory.Exists(lblSelectedDir.Text) Then

            searchPattern = StringTable.GetString791()

            ' With chkAllFilesSerOn unchecked, the pattern is built from the type options instead of
            ' the all-files pattern.
            If chkAllFilesSerOn.Checked = False Then
                ' The Word option assigns rather than appends, so it starts the pattern, and each
                ' later checked type appends its own part.
                searchPattern = StringTable.GetString81()

                If chkWordFiles.Checked = True Then
                    searchPattern = StringTable.GetString792()
                End If
                If chkExcelFiles.Checked = True Then
                    searchPattern = searchPattern & StringTable.GetString793()
                End If
                If chkPowerpointFiles.Checked = True Then
                    searchPattern = searchPattern & StringTable.GetString794()
                End If
                If chkPDFFiles.Checked = True Then
                    searchPattern = searchPattern & StringTable.GetString795()
                End If
                If chkPublisherFiles.Checked = True Then
                    searchPattern = searchPattern & StringTable.GetString796()
                End If
                If chkTextFiles.Checked = True Then
                    searchPattern = searchPattern & StringTable.GetString797()
                End If
                If chkLoadOnly.Checked = True Then
                    ' Load-only replaces whatever the type options built, using the prefix string
                    ' plus the text typed in cmbLoadOnly.
                    searchPattern = StringTable.GetString798() & cmbLoadOnly.Text
                End If
                ' If no type option added anything, fall back to all files and tick chkAllFilesSerOn
                ' to match.
                If searchPattern = StringTable.GetString81() Then
                    chkAllFilesSerOn.Checked = True
                    searchPattern = StringTable.GetString791()
                End If
            End If
            DirectoryOption = 0
            If optAllDirectories.Checked = False Then
                Try
                    _foundFiles = GetAllFiles.CustomDirectory.GetFiles(lblSelectedDir.Text, searchPattern.Replace(StringTable.GetString798(), StringTable.GetString799()), DirectoryOption)
                    If _foundFiles.Length > 0 Then
                        ' RunWorkerAsync throws if the worker is already busy, and
                        ' LoadSelectedFiles reads _foundFiles, so the DoEvents loop both keeps the
                        ' form responsive and waits until this batch is done before _foundFiles is
                        ' touched again.
                        backgroundWorker1.RunWorkerAsync()
                        Do While backgroundWorker1.IsBusy = True
                            Application.DoEvents()
                        Loop
                        _foundFiles = Nothing

                    End If
                Catch ex As Exception
                    ' A folder whose files cannot be read lists nothing.
                End Try
            Else
                ' Breadth-first walk: folderQueue works as a queue that grows as subfolders are
                ' found, and folderCount tracks its size, so the loop ends when index
                ' reaches the end.
                Dim folderQueue As List(Of String) = New List(Of String)
                Dim index As Integer = 0
                Dim folderCount As Integer = 0
                folderQueue.Add(lblSelectedDir.Text)
                folderCount = 1
                index = 0
                ' Worked trace: a root with two subfolders starts at index 0 and count 1; after
                ' the first pass index is 1 and count is 3, and the loop goes on until index
                ' reaches 3, after each subfolder's own children have been added.
                Do
                    ' Cancel is checked before, between and after each folder's two steps, so a
                    ' stop request takes effect without finishing the whole tree.
                    If _cancelRequested = True Then
                        Exit Do
                    End If
                    Dim folderPath As String = folderQueue(index)
                    Try
                        _foundFiles = GetAllFiles.CustomDirectory.GetFiles(folderPath, searchPattern.Replace(StringTable.GetString798(), StringTable.GetString799()), DirectoryOption)
                        If _foundFiles.Length > 0 Then

                            backgroundWorker1.RunWorkerAsync()
                            Do While backgroundWorker1.IsBusy = True
                                Application.DoEvents()
                            Loop
                            _foundFiles = Nothing

                        End If
                    Catch ex As Exception
                        ' A folder whose files cannot be read is skipped, so the scan goes on.
                    Finally
                        ' Index advances in Finally, so a folder whose files fail to list still
                        ' moves the walk on instead of retrying it forever.
                        index = index + 1
                    End Try

                    If _cancelRequested = True Then
                        Exit Do
                    End If

                    Try

                        ' The file batch was already cleared, so _foundFiles can hold subfolder
                        ' paths here; if listing fails the count does not change and that subtree
                        ' is skipped.
                        _foundFiles = Directory.GetDirectories(folderPath)
                        If _foundFiles.Length > 0 Then
                            ' folderCount always grows together with folderQueue, so it stays
                            ' equal to the queue's length.
                            folderCount = folderCount + _foundFiles.Length
                            folderQueue.AddRange(_foundFiles)
                        End If
                        _foundFiles = Nothing

                    Catch ex As Exception

                    End Try

                    If _cancelRequested = True Then
                        Exit Do
                    End If

                Loop Until index >= folderCount

            End If

        Else
            ' A missing folder undoes the progress display and returns before the final count and
            ' auto-processing steps.
            MsgBox(StringTable.GetString800(), MsgBoxStyle.OkOnly)
            ResultsList.EndUpdate()

            SetButtonsEnabled(True)

            panelFileProcessing.Visible = False
            lblStatus.Text = StringTable.GetString488()

            Exit Sub
        End If

        lblFiles.Text = ResultsList.Items.Count()
        panelFileProcessing.Visible = False
        lblStatus.Text = StringTable.GetString488()
        ResultsList.EndUpdate()
        SetButtonsEnabled(True)
        ' When nothing was found the user is told, and auto-processing is not started on an empty
        ' list.
        If ResultsList.Items.Count = 0 Then
            MsgBox(StringTable.GetString801(), MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If chkAuto.Checked = True Then
            StartProcessing()
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker's thread, so control changes made while loading have to be marshalled, as
    ''' UpdateListItemSafe does.
    ''' </summary>
    Private Sub OnWorkerDoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        LoadSelectedFiles()
    End Sub

    ''' <summary>
    ''' Button and menu handlers share DeleteFromCurrentTab and ClearAllResults, so both routes
    ''' behave the same.
    ''' </summary>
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
    ''' Subtracts one row's numbers from the overall labels and from its type group's labels. Label
    ''' text and subitem text are converted to numbers implicitly, for example "1500" minus "300"
    ''' leaves "1200". Subitem 2 feeds the Words labels, 3 Lines, 5 Pages, 6 Chars, 8 CharsSp and 7
    ''' Amount. If any conversion fails, the labels changed before it stay changed and the rest are
    ''' skipped.
    ''' </summary>
    Private Sub RemoveItemCounts(ByVal row As System.Windows.Forms.ListViewItem)
        Try
            lblWords.Text = lblWords.Text - row.SubItems(2).Text
            lblLines.Text = lblLines.Text - row.SubItems(3).Text
            lblPages.Text = lblPages.Text - row.SubItems(5).Text
            lblChars.Text = lblChars.Text - row.SubItems(6).Text
            lblCharsSp.Text = lblCharsSp.Text - row.SubItems(8).Text
            lblAmount.Text = lblAmount.Text - row.SubItems(7).Text

            ' The shared flag starts False, so a row that matches no Case falls into the Other
            ' group below; it is reset afterwards for RemoveItemFromTabList, which uses it the
            ' same way.
            _handledByType = False

            ' The key is the first three characters of the extension, dot included, lowercased, so
            ' a path ending in ".DOCX" gives ".do", which is then compared against each Case
            ' string.
            Select Case Mid(System.IO.Path.GetExtension(row.SubItems(1).Text).ToString, 1, 3).ToLower

                Case StringTable.GetString776()

                    lblWordsDoc.Text = lblWordsDoc.Text - row.SubItems(2).Text
                    lblLinesDoc.Text = lblLinesDoc.Text - row.SubItems(3).Text
                    lblPagesDoc.Text = lblPagesDoc.Text - row.SubItems(5).Text
                    lblCharactersDoc.Text = lblCharactersDoc.Text - row.SubItems(6).Text
                    lblCharsSpDoc.Text = lblCharsSpDoc.Text - row.SubItems(8).Text
                    lblAmountDoc.Text = lblAmountDoc.Text - row.SubItems(7).Text

                    _handledByType = True
                Case StringTable.GetString777()

                    lblWordsXls.Text = lblWordsXls.Text - row.SubItems(2).Text
                    lblLinesXls.Text = lblLinesXls.Text - row.SubItems(3).Text
                    lblPagesXls.Text = lblPagesXls.Text - row.SubItems(5).Text
                    lblCharsXls.Text = lblCharsXls.Text - row.SubItems(6).Text
                    lblCharsSpXls.Text = lblCharsSpXls.Text - row.SubItems(8).Text
                    lblAmountXls.Text = lblAmountXls.Text - row.SubItems(7).Text

                    _handledByType = True
                Case StringTable.GetString778()

                    lblWordsPpt.Text = lblWordsPpt.Text - row.SubItems(2).Text
                    lblLinesPpt.Text = lblLinesPpt.Text - row.SubItems(3).Text
                    lblPagesPpt.Text = lblPagesPpt.Text - row.SubItems(5).Text
                    lblCharsPpt.Text = lblCharsPpt.Text - row.SubItems(6).Text
                    lblCharsSpPpt.Text = lblCharsSpPpt.Text - row.SubItems(8).Text
                    lblAmountPpt.Text = lblAmountPpt.Text - row.SubItems(7).Text
                    _handledByType = True

                Case StringTable.GetString779()

                    lblWordsPub.Text = lblWordsPub.Text - row.SubItems(2).Text
                    lblLinesPub.Text = lblLinesPub.Text - row.SubItems(3).Text
                    lblPagesPub.Text = lblPagesPub.Text - row.SubItems(5).Text
                    lblCharsPub.Text = lblCharsPub.Text - row.SubItems(6).Text
                    lblCharsSpPub.Text = lblCharsSpPub.Text - row.SubItems(8).Text
                    lblAmountPub.Text = lblAmountPub.Text - row.SubItems(7).Text
                    _handledByType = True
                Case StringTable.GetString780()

                    lblWordsPdf.Text = lblWordsPdf.Text - row.SubItems(2).Text
                    lblLinesPdf.Text = lblLinesPdf.Text - row.SubItems(3).Text
                    lblPagesPdf.Text = lblPagesPdf.Text - row.SubItems(5).Text
                    lblCharsPdf.Text = lblCharsPdf.Text - row.SubItems(6).Text
                    lblCharsSpPdf.Text = lblCharsSpPdf.Text - row.SubItems(8).Text
                    lblAmountPdf.Text = lblAmountPdf.Text - row.SubItems(7).Text
                    _handledByType = True

            End Select

            If _handledByType = False Then
                lblWordsOther.Text = lblWordsOther.Text - row.SubItems(2).Text
                lblLinesOther.Text = lblLinesOther.Text - row.SubItems(3).Text
                lblPagesOther.Text = lblPagesOther.Text - row.SubItems(5).Text
                lblCharsOther.Text = lblCharsOther.Text - row.SubItems(6).Text
                lblCharsSpOther.Text = lblCharsSpOther.Text - row.SubItems(8).Text
                lblAmountOther.Text = lblAmountOther.Text - row.SubItems(7).Text
            Else
                _handledByType = False
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Maps the selected tab's Name to its list; a tab that matches no Case deletes nothing.
    ''' </summary>
    Private Sub DeleteFromCurrentTab()
        Select Case tabMain.SelectedTab.Name

            Case StringTable.GetString519()
                deleteSelList(ResultsList)
            Case StringTable.GetString520()
                deleteSelList(lstWordFiles)
            Case StringTable.GetString523()
                deleteSelList(lstExcelFiles)
            Case StringTable.GetString526()
                deleteSelList(lstPowerPointFiles)
            Case StringTable.GetString532()
                deleteSelList(lstPDFFiles)
            Case StringTable.GetString529()
                deleteSelList(lstPublisherFiles)
            Case StringTable.GetString535()
                deleteSelList(lstOtherFiles)

        End Select

    End Sub
    ''' <summary>
    ''' Works on any of the seven lists: each selected row is removed by its Name key both from its
    ''' type list and from ResultsList, so that key must be the same in both places.
    ''' </summary>
    Public Sub deleteSelList(ByVal lstSel As System.Windows.Forms.ListView)
        Dim answer As MsgBoxResult
        If lstSel.Items.Count = 0 Then
            MsgBox(StringTable.GetString802(), MsgBoxStyle.Information, StringTable.GetString803())

            Exit Sub
        Else
            If lstSel.SelectedItems.Count = 0 Then
                MsgBox(StringTable.GetString804(), MsgBoxStyle.Information, StringTable.GetString803())
                Exit Sub
            Else
                answer = MsgBox(StringTable.GetString805(), MsgBoxStyle.YesNo, StringTable.GetString806())
                If answer = MsgBoxResult.Yes Then
                    lblProcessStatus.Text = StringTable.GetString807()
                    panelFileProcessing.Visible = True
                    Application.DoEvents()

                    For Each row As ListViewItem In lstSel.SelectedItems
                        ' Totals are subtracted before removal, because the subtraction reads the
                        ' row's subitems.
                        RemoveItemCounts(row)

                        ' Subitem 1 holds the path whose extension picks the type list.
                        RemoveItemFromTabList(row.SubItems(1).Text, row.Name)
                        ResultsList.Items.RemoveByKey(row.Name)

                    Next

                    lblFiles.Text = ResultsList.Items.Count()
                End If

                ' The progress panel is hidden whether the user answered Yes or No.
                lblProcessStatus.Text = StringTable.GetString81()
                panelFileProcessing.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same three-character extension key as RemoveItemCounts, so a row is removed from
    ''' the same group its totals came from. If no item has that key, the string indexer returns
    ''' Nothing, Remove throws, and the error text is shown in a message box.
    ''' </summary>
    Private Sub RemoveItemFromTabList(ByVal path As String, ByVal key As String)

        Try

            _handledByType = False

            Select Case Mid(System.IO.Path.GetExtension(path).ToString, 1, 3).ToLower

                Case StringTable.GetString776()
                    lstWordFiles.Items(key).Remove()
                    _handledByType = True

                Case StringTable.GetString777()
                    lstExcelFiles.Items(key).Remove()
                    _handledByType = True
                Case StringTable.GetString778()
                    lstPowerPointFiles.Items(key).Remove()
                    _handledByType = True
                Case StringTable.GetString779()
                    lstPublisherFiles.Items(key).Remove()
                    _handledByType = True
                Case StringTable.GetString780()
                    lstPDFFiles.Items(key).Remove()
                    _handledByType = True
            End Select

            If _handledByType = False Then

                ' Rows that match no group live in lstOtherFiles.
                lstOtherFiles.Items(key).Remove()
            Else
                _handledByType = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Empties all seven lists together and then resets the counters through ResetCounters;
    ''' lblFiles is refreshed whatever the user answers.
    ''' </summary>
    Private Sub ClearAllResults()
        If ResultsList.Items.Count < 1 Then
            MsgBox(StringTable.GetString810(), MsgBoxStyle.OkOnly)
        Else
            Dim answer As MsgBoxResult
            answer = MsgBox(StringTable.GetString808(), MsgBoxStyle.YesNo, StringTable.GetString809())
            If answer = vbYes Then
                ResultsList.Items.Clear()
                lstWordFiles.Items.Clear()
                lstExcelFiles.Items.Clear()
                lstPowerPointFiles.Items.Clear()
                lstPublisherFiles.Items.Clear()
                lstPDFFiles.Items.Clear()
                lstOtherFiles.Items.Clear()
                ResetCounters()
            End If
        End If
        lblFiles.Text = ResultsList.Items.Count()
    End Sub

    ''' <summary>
    ''' Each header handler passes its own list, and all of them share the single _lastSortColumn.
    ''' </summary>
    Private Sub OnAllFilesColumnClick(sender As Object, e As ColumnClickEventArgs)
        ' Determine whether the column is the same as the last column clicked.
        SortListByColumn(e, ResultsList)
    End Sub

    Private Sub OnExcelListColumnClick(sender As Object, e As ColumnClickEventArgs)
        SortListByColumn(e, lstExcelFiles)
    End Sub

    Private Sub OnPdfListColumnClick(sender As Object, e As ColumnClickEventArgs)
        SortListByColumn(e, lstPDFFiles)
    End Sub

    Private Sub OnPowerPointListColumnClick(sender As Object, e As ColumnClickEventArgs)
        SortListByColumn(e, lstPowerPointFiles)
    End Sub

    Private Sub OnOtherListColumnClick(sender As Object, e As ColumnClickEventArgs)
        SortListByColumn(e, lstOtherFiles)
    End Sub

    ''' <summary>
    ''' The current order is read from the header text itself: a header starting with the ascending
    ''' marker turns descending when clicked again, and any other state sorts ascending.
    ''' </summary>
    Private Sub SortListByColumn(ByVal e As System.Windows.Forms.ColumnClickEventArgs, ByVal lv As System.Windows.Forms.ListView)
        ' Sorting on a header click only happens when chkAllSorting is checked.
        If chkAllSorting.Checked = True Then

            ' Determine what the last column was and if
            ' the order should be reversed.
            Dim newColumn As System.Windows.Forms.ColumnHeader = lv.Columns(e.Column)
            Dim newSortOrder As System.Windows.Forms.SortOrder
            If _lastSortColumn Is Nothing Then

                ' New column. Sort in ascending order.
                newSortOrder = System.Windows.Forms.SortOrder.Ascending

            Else

                ' See if this is the same column.
                If newColumn.Equals(_lastSortColumn) Then

                    ' Same column. Switch the sort order.
                    If _lastSortColumn.Text.StartsWith(StringTable.GetString811()) Then

                        ' Trace: first click on a header sorts ascending and adds the ascending
                        ' marker; a second click sees that marker and sorts descending; a third
                        ' sees the other marker and sorts ascending again.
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
            ' The marker is put in front so that StartsWith on the next click, and Substring(2)
            ' when it is removed, both find it.
            If newSortOrder = System.Windows.Forms.SortOrder.Ascending Then

                _lastSortColumn.Text = StringTable.GetString811() & _lastSortColumn.Text
            Else

                _lastSortColumn.Text = StringTable.GetString812() & _lastSortColumn.Text
            End If

            ' Create a comparer.
            lv.ListViewItemSorter = New ColumnSorter(e.Column, newSortOrder)

            ' Sort.
            lv.Sort()
            ' Removing the sorter after the sort stops the list from re-sorting as later loads add
            ' rows.
            lv.ListViewItemSorter = Nothing
        End If
    End Sub

    Private Sub EnforceColumnWidths(sender As Object, e As ColumnWidthChangingEventArgs)
        On Error Resume Next
        ' Unless chkAllowResizing is checked, the user cannot resize columns: column 0 is held at 226
        ' and every other column at 0.
        If chkAllowResizing.Checked = False Then

            If e.ColumnIndex = 0 Then
                e.NewWidth = 226
            Else
                e.NewWidth = 0
            End If

            ' With Cancel set, the width change being dragged is not applied.
            e.Cancel = True

        End If

    End Sub

    ''' <summary>
    ''' Resets subitem 4 of every ResultsList row to the base table string, writing only rows that
    ''' differ from it.
    ''' </summary>
    Public Sub clearStatusColumn()
        For Each itm As ListViewItem In ResultsList.Items
            If itm.SubItems(4).Text <> StringTable.GetString81() Then
                itm.SubItems(4).Text = StringTable.GetString81()
            End If
        Next
    End Sub

    ''' <summary>
    ''' The Count button runs the same StartProcessing that auto mode starts after a load.
    ''' </summary>
    Private Sub OnCountClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StartProcessing()
    End Sub
End Class
End Namespace
