Namespace org.pdfbox.pdmodel
Public Class PDDocument
    Public Shared Function load(ByVal path As String) As PDDocument
        Return New PDDocument()
    End Function
    Public Function getNumberOfPages() As Integer
        Return 0
    End Function
End Class
End Namespace

Namespace org.pdfbox.util
Public Class PDFTextStripper
    Public Sub setStartPage(ByVal page As Integer)
    End Sub
    Public Sub setEndPage(ByVal page As Integer)
    End Sub
    Public Function getText(ByVal document As org.pdfbox.pdmodel.PDDocument) As String
        Return ""
    End Function
End Class
End Namespace
