Namespace GetAllFiles

''' <summary>
''' Lists a folder's files for the folder scan.
''' </summary>
Public Class CustomDirectory

    ''' <summary>
    ''' The files of the folder that match any of the patterns (separated by GetString959), each
    ''' once, in the order the patterns give them.
    ''' </summary>
    Public Shared Function GetFiles(ByVal folder As String, ByVal patterns As String, ByVal searchOption As IO.SearchOption) As String()
        Dim found As New List(Of String)
        For Each pattern As String In patterns.Split(Localization.StringTable.GetString959().ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
            For Each file As String In IO.Directory.GetFiles(folder, pattern, searchOption)
                If Not found.Contains(file) Then found.Add(file)
            Next
        Next
        Return found.ToArray()
    End Function

End Class

End Namespace
