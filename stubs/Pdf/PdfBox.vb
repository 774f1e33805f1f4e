' Stand-in for PDFBox's document and text stripper (org.pdfbox.pdmodel.PDDocument,
' org.pdfbox.util.PDFTextStripper), handing on to the PdfPig package. The text of a page range is
' its words joined by single spaces.
Imports UglyToad.PdfPig

Namespace org.pdfbox.pdmodel
Public Class PDDocument
    Friend Document As PdfDocument

    Public Shared Function load(ByVal path As String) As PDDocument
        Return New PDDocument() With {.Document = PdfDocument.Open(IO.File.ReadAllBytes(path))}
    End Function
    Public Sub close()
        Document.Dispose()
    End Sub
    Public Function getNumberOfPages() As Integer
        Return Document.NumberOfPages
    End Function
End Class
End Namespace

Namespace org.pdfbox.util
Public Class PDFTextStripper
    Private _startPage As Integer = 1
    Private _endPage As Integer = Integer.MaxValue

    Public Sub setStartPage(ByVal page As Integer)
        _startPage = page
    End Sub
    Public Sub setEndPage(ByVal page As Integer)
        _endPage = page
    End Sub
    Public Function getText(ByVal document As org.pdfbox.pdmodel.PDDocument) As String
        Dim words As New List(Of String)
        For page As Integer = Math.Max(_startPage, 1) To Math.Min(_endPage, document.getNumberOfPages())
            words.AddRange(document.Document.GetPage(page).GetWords().Select(Function(w) w.Text))
        Next
        Return String.Join(" ", words)
    End Function
End Class
End Namespace
