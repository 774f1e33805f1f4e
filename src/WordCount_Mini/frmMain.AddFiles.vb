' Adds chosen files to a results list and to one list per file type, from two toolbar buttons and
' two menu items that share the same two actions. LoadSelectedFiles walks the paths in
' _foundFiles. Unless the app is offline, it caps the results list at five rows. It skips names
' with a given two-character prefix and paths already listed, and picks a type list from the
' extension. AddListViewItem adds the row to both lists and fills its placeholder columns, and
' every row insertion goes through AddRowSafely, which re-posts itself through Invoke when called
' off the form's thread.
Option Strict On
Option Explicit On
Option Infer Off

Namespace WordCount_Mini
Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' WithEvents lets event handlers be bound to these controls with Handles clauses.
    ''' </summary>
    Friend WithEvents MenuItem1 As ToolStripMenuItem
    Friend WithEvents MenuItem2 As ToolStripMenuItem
    Friend WithEvents MenuItem3 As ToolStripMenuItem
    Friend WithEvents MenuItem4 As ToolStripMenuItem
    Friend WithEvents Separator1 As ToolStripSeparator
    Friend WithEvents MenuItem5 As ToolStripMenuItem
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Button3 As Button
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents MenuItem6 As ToolStripMenuItem

    ''' <summary>
    ''' The button and menu handlers do the same work in pairs, and each resets the status label
    ''' only after the load or folder selection returns.
    ''' </summary>
    Private Sub OnAddFilesClick(ByVal sender As Object, ByVal e As EventArgs)
        Call OpenFilesAndLoad()
        lblProcessStatus.Text = Localization.StringTable.GetString81()
    End Sub

    Private Sub OnAddFolderClick(ByVal sender As Object, ByVal e As EventArgs)
        Call SelectFolder()
        lblProcessStatus.Text = Localization.StringTable.GetString81()
    End Sub

    Private Sub OnAddFilesMenuClick(ByVal sender As Object, ByVal e As EventArgs)
        Call OpenFilesAndLoad()
        lblProcessStatus.Text = Localization.StringTable.GetString81()
    End Sub

    Private Sub OnAddFolderMenuClick(ByVal sender As Object, ByVal e As EventArgs)
        Call SelectFolder()
        lblProcessStatus.Text = Localization.StringTable.GetString81()
    End Sub

    ''' <summary>
    ''' Adds the same row to ResultsList and then to the given type list, then writes the path and
    ''' eight placeholder values into the new row of the type list.
    ''' </summary>
    Private Sub AddListViewItem(ByVal list As ListView, ByVal fileName As String, ByVal filePath As String, ByVal imageIndex As Integer)
        AddRowSafely(ResultsList, imageIndex, fileName, filePath)
        ' Read before the add, so the count is the index the new row gets; with 3 rows already
        ' present, the new row is at index 3.
        Dim rowIndex As Integer = list.Items.Count
        AddRowSafely(list, imageIndex, fileName, filePath)
        UpdateListItemSafe(list, rowIndex, filePath)
        UpdateListItemSafe(list, rowIndex, Localization.StringTable.GetString81())
        UpdateListItemSafe(list, rowIndex, Localization.StringTable.GetString81())
        UpdateListItemSafe(list, rowIndex, Localization.StringTable.GetString81())
        UpdateListItemSafe(list, rowIndex, Localization.StringTable.GetString81())
        UpdateListItemSafe(list, rowIndex, Localization.StringTable.GetString81())
        UpdateListItemSafe(list, rowIndex, Localization.StringTable.GetString81())
        UpdateListItemSafe(list, rowIndex, Localization.StringTable.GetString81())
        UpdateListItemSafe(list, rowIndex, Localization.StringTable.GetString81())

    End Sub

    Private Sub LoadSelectedFiles()
        On Error Resume Next
        _cancelRequested = False
        ' This is the last index, not a count, so an empty array gives -1 and the loop does not
        ' run.
        Dim fileCount As Integer = _foundFiles.Length - 1

        ' When online, five rows already present refuses the load, and more than five new files is
        ' cut to fill up to five; with 2 rows and 10 files, fileCount becomes 2, so i runs 0 to 2
        ' and three files are added.
        If Not (App.Licensing.AppState.IsOffline) Then
            If ResultsList.Items.Count >= 5 Then
                MsgBox(Localization.StringTable.GetString772())
                _cancelRequested = True
                Exit Sub
            ElseIf fileCount > 4 Then
                fileCount = 4 - ResultsList.Items.Count
            End If
        End If

        Dim prefix As String
        Dim ext As String
        Dim fileIndex As Integer = 0

        ' Starts at the current row count so that updates address the rows appended below.
        fileIndex = ResultsList.Items.Count

        For i As Integer = 0 To fileCount
            If Not (App.Licensing.AppState.IsOffline) Then
                ' Also checked on every pass, because the cut at 82 applies only above five files;
                ' with 3 rows and 4 files, the loop stops once two more rows are added.
                If ResultsList.Items.Count >= 5 Then
                    MsgBox(Localization.StringTable.GetString772())
                    _cancelRequested = True
                    Exit For
                End If
            End If

            Call SetControlText(lblProcessStatus, lblProcessStatus, Localization.StringTable.GetString773() & fileIndex & Localization.StringTable.GetString774())
            Call SetControlText(lblFiles, lblFiles, CStr(fileIndex))
            ' Read once per file after the labels update, so a True value stops the loop before
            ' the next path is read.
            If _cancelRequested Then
                Exit Sub
            End If
            Dim filePath As String = _foundFiles(i)
            Dim fileName As String = IO.Path.GetFileName(filePath)
            ' Files whose name starts with the GetString775 value are skipped without using a row
            ' index.
            prefix = Mid(fileName, 1, 2)

            If prefix <> Localization.StringTable.GetString775() Then

                ' AddListViewItem passes filePath as the key argument, so this test drops a path
                ' that is already listed.
                If Not (ResultsList.Items.ContainsKey(filePath)) Then
                    ' GetExtension keeps the dot, so only two letters follow it; "Report.DOCX"
                    ' becomes ".DOCX", then ".DO", then ".do".
                    ext = Mid(IO.Path.GetExtension(filePath), 1, 3).ToLower() 'Extension
                    Select Case ext
                        Case Localization.StringTable.GetString776()
                            _handledByType = True
                            Call AddListViewItem(lstWordFiles, fileName, filePath, 0)
                        Case Localization.StringTable.GetString777()
                            _handledByType = True
                            Call AddListViewItem(lstExcelFiles, fileName, filePath, 1)
                        Case Localization.StringTable.GetString778()
                            _handledByType = True
                            Call AddListViewItem(lstPowerPointFiles, fileName, filePath, 2)
                        Case Localization.StringTable.GetString779()
                            _handledByType = True
                            Call AddListViewItem(lstPublisherFiles, fileName, filePath, 6)
                        Case Localization.StringTable.GetString780()
                            _handledByType = True
                            Call AddListViewItem(lstPDFFiles, fileName, filePath, 4)
                    End Select
                    ' Unmatched extensions go to lstOtherFiles. The flag is a field, so it is
                    ' cleared here for the next file.
                    If Not (_handledByType) Then
                        Call AddListViewItem(lstOtherFiles, fileName, filePath, 3)
                    Else
                        _handledByType = False
                    End If

                    'Insert items into table
                    UpdateListItemSafe(ResultsList, fileIndex, filePath)
                    ' Eight placeholders follow the path, the same count AddListViewItem writes to
                    ' the type list.
                    UpdateListItemSafe(ResultsList, fileIndex, Localization.StringTable.GetString81())
                    UpdateListItemSafe(ResultsList, fileIndex, Localization.StringTable.GetString81())
                    UpdateListItemSafe(ResultsList, fileIndex, Localization.StringTable.GetString81())
                    UpdateListItemSafe(ResultsList, fileIndex, Localization.StringTable.GetString81())
                    UpdateListItemSafe(ResultsList, fileIndex, Localization.StringTable.GetString81())
                    UpdateListItemSafe(ResultsList, fileIndex, Localization.StringTable.GetString81())
                    UpdateListItemSafe(ResultsList, fileIndex, Localization.StringTable.GetString81())
                    UpdateListItemSafe(ResultsList, fileIndex, Localization.StringTable.GetString81())

                    ' Advances only when a row was added, so skipped and duplicate files leave it
                    ' equal to the results row count.
                    fileIndex = fileIndex + 1
                End If
            End If
        Next
    End Sub


    Private Sub AddRowSafely(ByVal target As Object, ByVal imageIndex As Integer, ByVal text As String, ByVal key As String)

        ' When the property named by GetString781 reads True, the same call is run again through
        ' the form's Invoke with identical arguments, and that call takes the Else branch.
        If CBool(CallByName(target, Localization.StringTable.GetString781(), CallType.Get)) Then
            Dim handler As New AddRowCallback(AddressOf AddRowSafely)
            Invoke(handler, New Object() {target, imageIndex, text, key})
        Else

            ' Reads the member named by GetString782 from target and calls its GetString783 method
            ' with key, text and image index in that order.
            CallByName(CallByName(target, Localization.StringTable.GetString782(), CallType.Get), Localization.StringTable.GetString783(), CallType.Method, key, text, imageIndex)

        End If
    End Sub

End Class
End Namespace
