' Stands in for Microsoft PowerPoint's automation object (ProgID "PowerPoint.Application"), with
' only the members that frmMain calls to count a presentation, read from a .pptx's parts: the
' slides in presentation order, the slide, notes and handout masters (a .pptx has no title
' master), their shapes' text (a:p paragraphs of a:t runs) and tables (a:tbl).
Imports System.Xml.Linq

Namespace Office.PowerPoint

<Runtime.InteropServices.ProgId("PowerPoint.Application")>
Public Class Application
    Public ReadOnly Property Presentations As New Presentations()

    ''' <summary>Holds nothing open, so the object stays usable: the program keeps it for the next file.</summary>
    Public Sub Quit()
    End Sub
End Class

Public Class Presentations
    Public Function Open(ByVal FileName As String, Optional ByVal [ReadOnly] As Integer = 0, Optional ByVal Untitled As Integer = 0, Optional ByVal WithWindow As Integer = -1) As Presentation
        Return New Presentation(FileName)
    End Function
End Class

Public Class Presentation
    Private ReadOnly _slides As New Items()
    Public Property SlideMaster As Slide
    Public Property NotesMaster As Slide
    Public Property HandoutMaster As Slide
    Public ReadOnly Property HasTitleMaster As Boolean = False

    Friend Sub New(ByVal path As String)
        Dim package As New OpenXmlPackage(path)
        Dim name As String = package.Related("/", Nothing, "/officeDocument")
        Dim parts As Func(Of String, List(Of Slide)) =
            Function(list) package.Part(name).Root.Elements(Shape.P + list).Elements().Select(Function(id) New Slide(package.Part(package.Related(name, id.Attribute(OpenXmlPackage.R + "id").Value)))).ToList()
        _slides.List.AddRange(parts("sldIdLst"))
        ' A missing notes or handout master reads as one without shapes.
        SlideMaster = If(parts("sldMasterIdLst").FirstOrDefault(), New Slide(Nothing))
        NotesMaster = If(parts("notesMasterIdLst").FirstOrDefault(), New Slide(Nothing))
        HandoutMaster = If(parts("handoutMasterIdLst").FirstOrDefault(), New Slide(Nothing))
    End Sub

    ''' <summary>The slides, or the slide at a 1-based index.</summary>
    Public Property Slides(Optional ByVal index As Object = Nothing) As Object
        Get
            If index Is Nothing Then Return _slides
            Return _slides(index)
        End Get
        Set(ByVal value As Object)
            _slides(index) = value
        End Set
    End Property

    ''' <summary>Everything was read at Open: nothing to release.</summary>
    Public Sub Close()
    End Sub
End Class

''' <summary>A slide or master: the shapes of its shape tree.</summary>
Public Class Slide
    Private ReadOnly _shapes As New Items()

    Friend Sub New(ByVal part As XDocument)
        If part Is Nothing Then Return
        Dim tree As XElement = part.Root.Descendants(Shape.P + "spTree").First()
        For Each element As XElement In tree.Elements()
            If {"sp", "grpSp", "graphicFrame", "pic", "cxnSp"}.Contains(element.Name.LocalName) Then _shapes.List.Add(New Shape(element))
        Next
    End Sub

    ''' <summary>The shapes, or the shape at a 1-based index.</summary>
    Public ReadOnly Property Shapes(Optional ByVal index As Object = Nothing) As Object
        Get
            If index Is Nothing Then Return _shapes
            Return _shapes(index)
        End Get
    End Property
End Class

''' <summary>A shape of a slide, or a table cell (Cell(r, c).Shape).</summary>
Public Class Shape
    Friend Shared ReadOnly P As XNamespace = "http://schemas.openxmlformats.org/presentationml/2006/main"
    Private ReadOnly _element As XElement

    Friend Sub New(ByVal element As XElement)
        _element = element
    End Sub

    ''' <summary>19 a table, 17 a text box, 1 any other shape (the program tells only tables apart).</summary>
    Public ReadOnly Property Type As Integer
        Get
            If Table IsNot Nothing Then Return 19
            Return If(_element.Descendants(P + "cNvSpPr").Any(Function(e) e.@txBox = "1"), 17, 1)
        End Get
    End Property

    Public ReadOnly Property HasTextFrame As Boolean
        Get
            Return _element.Name = P + "sp"
        End Get
    End Property

    Public ReadOnly Property TextFrame As TextFrame
        Get
            Return New TextFrame(OpenXmlPackage.Text(If(_element.Element(P + "txBody"), _element.Element(OpenXmlPackage.A + "txBody")), vbCr))
        End Get
    End Property

    Public ReadOnly Property Table As Table
        Get
            Dim grid As XElement = _element.Descendants(OpenXmlPackage.A + "tbl").FirstOrDefault()
            Return If(grid Is Nothing, Nothing, New Table(grid))
        End Get
    End Property
End Class

Public Class TextFrame
    Public ReadOnly Property TextRange As TextRange

    Friend Sub New(ByVal text As String)
        TextRange = New TextRange(text)
    End Sub

    Public ReadOnly Property HasText As Boolean
        Get
            Return TextRange.Text.Length > 0
        End Get
    End Property
End Class

Public Class TextRange
    Public ReadOnly Property Text As String

    Friend Sub New(ByVal text As String)
        Me.Text = text
    End Sub

    ''' <summary>Runs of characters between white space.</summary>
    Public ReadOnly Property Words As Tally
        Get
            Return New Tally(Text.Split(CType(Nothing, Char()), StringSplitOptions.RemoveEmptyEntries).Length)
        End Get
    End Property

    Public ReadOnly Property Characters As Tally
        Get
            Return New Tally(Text.Length)
        End Get
    End Property
End Class

''' <summary>What the program reads of Words, Characters, Rows and Columns: their Count.</summary>
Public Class Tally
    Public ReadOnly Property Count As Integer

    Friend Sub New(ByVal count As Integer)
        Me.Count = count
    End Sub
End Class

Public Class Table
    Private ReadOnly _rows As List(Of XElement)
    Private ReadOnly _columns As Integer

    Friend Sub New(ByVal grid As XElement)
        _rows = grid.Elements(OpenXmlPackage.A + "tr").ToList()
        _columns = grid.Element(OpenXmlPackage.A + "tblGrid").Elements(OpenXmlPackage.A + "gridCol").Count()
    End Sub

    Public ReadOnly Property Rows As Tally
        Get
            Return New Tally(_rows.Count)
        End Get
    End Property

    Public ReadOnly Property Columns As Tally
        Get
            Return New Tally(_columns)
        End Get
    End Property

    Public Function Cell(ByVal Row As Integer, ByVal Column As Integer) As Cell
        Return New Cell(New Shape(_rows(Row - 1).Elements(OpenXmlPackage.A + "tc").ElementAt(Column - 1)))
    End Function
End Class

Public Class Cell
    Public ReadOnly Property Shape As Shape

    Friend Sub New(ByVal shape As Shape)
        Me.Shape = shape
    End Sub
End Class

End Namespace
