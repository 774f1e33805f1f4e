' Stand-in for Word's automation object (ProgID Word.Application): opens a document and gives
' its word and character statistics. A .docx is read from its word/document.xml part (each
' paragraph one line); any other file is read as text.
Imports System.Runtime.InteropServices
Imports System.Xml.Linq

Namespace Office

''' <summary>
''' Open appends each document to a list, ActiveDocument returns the newest, Quit empties the list,
''' and ComputeStatistics counts over the lines read at Open.
''' </summary>
<ProgId("Word.Application")>
Public Class WordApplication
    ''' <summary>
    ''' A fixed value here, whereas Word reports the version that is installed.
    ''' </summary>
    Public ReadOnly Property Version As String = "16.0"
    Public Property Visible As Boolean
    Public ReadOnly Property Documents As New WordDocuments()

    Public ReadOnly Property ActiveDocument As WordDocument
        Get
            Return Documents.Items(Documents.Count - 1)
        End Get
    End Property

    ' Closes every document; the object stays usable, as releaseObjects leaves it in place.
    Public Sub Quit(ByVal SaveChanges As Object)
        Documents.Items.Clear()
    End Sub
End Class

Public Class WordDocuments
    Friend ReadOnly Items As New List(Of WordDocument)

    Public ReadOnly Property Count As Integer
        Get
            Return Items.Count
        End Get
    End Property

    Public Function Open(ByVal FileName As Object, ByVal ConfirmConversions As Object, ByVal [ReadOnly] As Object, ByVal AddToRecentFiles As Object, ByVal PasswordDocument As Object, ByVal PasswordTemplate As Object, ByVal Revert As Object, ByVal WritePasswordDocument As Object, ByVal WritePasswordTemplate As Object, ByVal Format As Object, ByVal Encoding As Object, ByVal Visible As Object) As WordDocument
        Items.Add(New WordDocument(CStr(FileName), Text.Encoding.GetEncoding(CInt(Encoding))))
        Return Items(Items.Count - 1)
    End Function

    Public Function OpenNoRepairDialog(ByVal FileName As Object, ByVal ConfirmConversions As Object, ByVal [ReadOnly] As Object, ByVal AddToRecentFiles As Object, ByVal PasswordDocument As Object, ByVal PasswordTemplate As Object, ByVal Revert As Object, ByVal WritePasswordDocument As Object, ByVal WritePasswordTemplate As Object, ByVal Format As Object, ByVal Encoding As Object, ByVal Visible As Object) As WordDocument
        Return Open(FileName, ConfirmConversions, [ReadOnly], AddToRecentFiles, PasswordDocument, PasswordTemplate, Revert, WritePasswordDocument, WritePasswordTemplate, Format, Encoding, Visible)
    End Function
End Class

Public Class WordDocument
    Private ReadOnly _lines As New List(Of String)

    Public Property ShowSpellingErrors As Boolean = True
    Public Property ShowGrammaticalErrors As Boolean = True

    Friend Sub New(ByVal path As String, ByVal encoding As Text.Encoding)
        If IO.Path.GetExtension(path).ToLower() = ".docx" Then
            Dim w As XNamespace = "http://schemas.openxmlformats.org/wordprocessingml/2006/main"
            For Each paragraph In New OpenXmlPackage(path).Part("/word/document.xml").Descendants(w + "p")
                _lines.Add(String.Concat(paragraph.Descendants().Select(Function(e) If(e.Name = w + "t", e.Value, If(e.Name = w + "tab", vbTab, "")))))
            Next
        Else
            _lines.AddRange(IO.File.ReadAllLines(path, encoding))
        End If
    End Sub

    ' Word's statistic numbers: 0 words, 3 characters without spaces, 5 characters with spaces.
    Public Function ComputeStatistics(ByVal Statistic As Integer) As Integer
        Select Case Statistic
            Case 0
                Return _lines.Sum(Function(l) l.Split(CType(Nothing, Char()), StringSplitOptions.RemoveEmptyEntries).Length)
            Case 3
                Return _lines.Sum(Function(l) l.Count(Function(c) Not Char.IsWhiteSpace(c)))
            Case 5
                Return _lines.Sum(Function(l) l.Length)
        End Select
        ' Word also computes other statistics, such as lines (1), pages (2) and paragraphs (4),
        ' which this stub rejects.
        Throw New ArgumentException("Statistic " & Statistic & " is not counted here.")
    End Function
End Class

End Namespace
