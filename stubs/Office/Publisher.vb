' Stand-in for Publisher's automation object (ProgID Publisher.Application). A .pub file cannot be
' parsed here, so this is a plain stand-in: it offers the file's readable text (control
' characters dropped) as one text box (shape type 17) on one page.
Imports System.Runtime.InteropServices

Namespace Office

<ProgId("Publisher.Application")>
Public Class PublisherApplication
    Public ReadOnly Property ActiveWindow As New PublisherWindow()
    Public Property ActiveDocument As PublisherDocument

    Public Sub Open(ByVal Filename As String, ByVal [ReadOnly] As Boolean, ByVal AddToRecentFiles As Boolean, ByVal SaveChanges As Integer)
        ActiveDocument = New PublisherDocument(Filename)
    End Sub

    ' The object stays usable after Quit, as releaseObjects leaves it in place.
    Public Sub Quit()
        ActiveDocument = Nothing
    End Sub
End Class

Public Class PublisherWindow
    Public Property Visible As Boolean
End Class

Public Class PublisherDocument
    Private ReadOnly _pages As New List(Of PublisherPage)

    Friend Sub New(ByVal path As String)
        Dim text As String = New String(IO.File.ReadAllText(path).Where(Function(c) Not Char.IsControl(c) OrElse Char.IsWhiteSpace(c)).ToArray()).Trim()
        _pages.Add(New PublisherPage(text))
    End Sub

    Public ReadOnly Property Pages As List(Of PublisherPage)
        Get
            Return _pages
        End Get
    End Property

    Public ReadOnly Property Pages(ByVal index As Integer) As PublisherPage
        Get
            Return _pages(index - 1)
        End Get
    End Property

    Public Sub Close()
    End Sub
End Class

Public Class PublisherPage
    Public ReadOnly Property Shapes As New List(Of PublisherShape)

    Friend Sub New(ByVal text As String)
        Shapes.Add(New PublisherShape() With {.TextFrame = New PublisherTextFrame() With {.TextRange = New PublisherTextRange() With {.Text = text}}})
    End Sub
End Class

Public Class PublisherShape
    Public ReadOnly Property Type As Integer = 17
    Public Property TextFrame As PublisherTextFrame

    Public ReadOnly Property TextEffect As PublisherTextRange
        Get
            Return TextFrame.TextRange
        End Get
    End Property
End Class

Public Class PublisherTextFrame
    Public Property TextRange As PublisherTextRange
End Class

Public Class PublisherTextRange
    Public Property Text As String
End Class

End Namespace
