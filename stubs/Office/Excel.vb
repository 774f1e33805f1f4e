' Stands in for Microsoft Excel's automation object (ProgID "Excel.Application"), with only the
' members that frmMain calls to count a workbook. The cells are read with ExcelDataReader (.xls and
' .xlsx); Evaluate computes the program's worksheet formulas (SUMPRODUCT, LEN, TRIM, SUBSTITUTE,
' comparison, + and -) from them; Shapes holds the autoshapes and text boxes of an .xlsx's drawing
' parts (an .xls gives none, and SmartArt and diagrams are not read).
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports ExcelDataReader

Namespace Office.Excel

<Runtime.InteropServices.ProgId("Excel.Application")>
Public Class Application
    ''' <summary>
    ''' These three only store what is set and affect nothing, whereas in Excel Visible shows or
    ''' hides the application window and DisplayAlerts turns its prompts on or off.
    ''' </summary>
    Public Property IgnoreRemoteRequests As Boolean
    Public Property DisplayAlerts As Boolean
    Public Property Visible As Boolean
    Public ReadOnly Property Workbooks As Workbooks
    Public Property ActiveWorkbook As Workbook

    Public Sub New()
        Workbooks = New Workbooks(Me)
    End Sub

    ''' <summary>The window of the active workbook: nothing of it is read, so the workbook stands
    ''' for it. Nothing while no workbook is open.</summary>
    Public ReadOnly Property ActiveWindow As Object
        Get
            Return ActiveWorkbook
        End Get
    End Property

    Public ReadOnly Property Worksheets(ByVal index As Object) As Worksheet
        Get
            Return CType(ActiveWorkbook.Worksheets(index), Worksheet)
        End Get
    End Property

    Public ReadOnly Property ActiveSheet As Worksheet
        Get
            Return ActiveWorkbook.ActiveSheet
        End Get
    End Property

    ''' <summary>Closes the workbooks. The object stays usable: the program keeps it for the next file.</summary>
    Public Sub Quit()
        ' Excel's Quit ends the application, after which its object answers no more calls; here
        ' only the active workbook is dropped.
        ActiveWorkbook = Nothing
    End Sub
End Class

Public Class Workbooks
    Private ReadOnly _application As Application

    Friend Sub New(ByVal application As Application)
        _application = application
    End Sub

    ''' <summary>
    ''' Password and ReadOnly are ignored, and the new workbook simply replaces the active one,
    ''' while Excel keeps earlier workbooks open in its Workbooks collection.
    ''' </summary>
    Public Function Open(ByVal Filename As String, ByVal Password As String, ByVal [ReadOnly] As Boolean) As Workbook
        _application.ActiveWorkbook = New Workbook(Filename)
        Return _application.ActiveWorkbook
    End Function
End Class

Public Class Workbook
    Public ReadOnly Property Worksheets As New Items()
    Public Property ActiveSheet As Worksheet
    Friend ReadOnly Path As String

    Friend Sub New(ByVal path As String)
        Me.Path = path
        Using stream As Stream = File.OpenRead(path), reader As IExcelDataReader = ExcelReaderFactory.CreateReader(stream)
            Do
                Dim rows As New List(Of Object())
                While reader.Read()
                    Dim row(reader.FieldCount - 1) As Object
                    For column As Integer = 0 To reader.FieldCount - 1
                        row(column) = Worksheet.Normalize(reader.GetValue(column))
                    Next
                    rows.Add(row)
                End While
                Worksheets.List.Add(New Worksheet(Me, Worksheets.Count + 1, rows))
            Loop While reader.NextResult()
        End Using
        ' The first sheet is always made active, whereas Excel opens a workbook on the sheet that
        ' was active when it was saved.
        ActiveSheet = CType(Worksheets(1), Worksheet)
    End Sub
End Class

Public Class Worksheet
    Private Shared ReadOnly CellReference As New Regex("\$?([A-Za-z]+)\$?(\d+)")
    Private ReadOnly _workbook As Workbook
    Private ReadOnly _index As Integer
    Private ReadOnly _rows As List(Of Object())

    Friend Sub New(ByVal workbook As Workbook, ByVal index As Integer, ByVal rows As List(Of Object()))
        _workbook = workbook
        _index = index
        _rows = rows
    End Sub

    Public Sub Activate()
        _workbook.ActiveSheet = Me
    End Sub

    ''' <summary>The smallest range that holds every cell with a value ($A$1 on an empty sheet).</summary>
    Public ReadOnly Property UsedRange As Range
        Get
            ' Only cells with values count here; Excel's UsedRange also takes in cells that are
            ' merely formatted, so it can be larger.
            Dim top As Integer = Integer.MaxValue, left As Integer = Integer.MaxValue, bottom As Integer = 1, right As Integer = 1
            For row As Integer = 1 To _rows.Count
                For column As Integer = 1 To _rows(row - 1).Length
                    If Cell(row, column) IsNot Nothing Then
                        top = Math.Min(top, row) : left = Math.Min(left, column)
                        bottom = Math.Max(bottom, row) : right = Math.Max(right, column)
                    End If
                Next
            Next
            If top = Integer.MaxValue Then Return New Range("$A$1")
            Return New Range(String.Format("${0}${1}:${2}${3}", ColumnName(left), top, ColumnName(right), bottom))
        End Get
    End Property

    Public Function Evaluate(ByVal Name As Object) As Object
        Return Formula.Evaluate(CStr(Name), Me)
    End Function

    Public ReadOnly Property Shapes As Items
        Get
            Dim result As New Items()
            Dim package As OpenXmlPackage
            Try
                package = New OpenXmlPackage(_workbook.Path)
            Catch ex As InvalidDataException
                Return result ' an .xls is no zip package and has no drawing parts
            End Try
            Dim book As String = package.Related("/", Nothing, "/officeDocument")
            Dim sheet As XElement = package.Part(book).Root.Element(Main + "sheets").Elements(Main + "sheet").ElementAt(_index - 1)
            Dim drawing As XDocument = package.Part(package.Related(package.Related(book, sheet.Attribute(OpenXmlPackage.R + "id").Value), Nothing, "/drawing"))
            If drawing Is Nothing Then Return result
            ' Only sp elements directly under an anchor are read, so pictures, charts, connectors
            ' and shapes inside groups are missing, though Excel's Shapes collection lists them.
            For Each shape As XElement In drawing.Root.Elements().Elements(Xdr + "sp")
                Dim isTextBox As Boolean = shape.Element(Xdr + "nvSpPr").Element(Xdr + "cNvSpPr").@txBox = "1"
                result.List.Add(New Shape(If(isTextBox, 17, 1), OpenXmlPackage.Text(shape.Element(Xdr + "txBody"), vbLf)))
            Next
            Return result
        End Get
    End Property

    Private Shared ReadOnly Main As XNamespace = "http://schemas.openxmlformats.org/spreadsheetml/2006/main"
    Private Shared ReadOnly Xdr As XNamespace = "http://schemas.openxmlformats.org/drawingml/2006/spreadsheetDrawing"

    ''' <summary>A cell's value as a formula sees it: a number (dates as serial numbers), text, a
    ''' logical value or Nothing for an empty cell.</summary>
    Friend Shared Function Normalize(ByVal value As Object) As Object
        If TypeOf value Is DateTime Then Return CDate(value).ToOADate()
        If TypeOf value Is TimeSpan Then Return CType(value, TimeSpan).TotalDays
        If TypeOf value Is String OrElse TypeOf value Is Boolean OrElse value Is Nothing Then Return value
        Return CDbl(value)
    End Function

    Friend Function Cell(ByVal row As Integer, ByVal column As Integer) As Object
        If row > _rows.Count OrElse column > _rows(row - 1).Length Then Return Nothing
        Return _rows(row - 1)(column - 1)
    End Function

    ''' <summary>The values of a reference: one value for a cell, an array (row by row) for a range.</summary>
    Friend Function Cells(ByVal reference As String) As Object
        Dim corners As MatchCollection = CellReference.Matches(reference)
        Dim rows As Integer() = corners.Cast(Of Match)().Select(Function(m) CInt(m.Groups(2).Value)).ToArray()
        Dim columns As Integer() = corners.Cast(Of Match)().Select(Function(m) m.Groups(1).Value.ToUpperInvariant().Aggregate(0, Function(n, letter) n * 26 + AscW(letter) - 64)).ToArray()
        If corners.Count = 1 Then Return Cell(rows(0), columns(0))
        Dim values As New List(Of Object)
        For row As Integer = rows.Min() To rows.Max()
            For column As Integer = columns.Min() To columns.Max()
                values.Add(Cell(row, column))
            Next
        Next
        Return values.ToArray()
    End Function

    Private Shared Function ColumnName(ByVal column As Integer) As String
        Dim name As String = ""
        While column > 0
            name = ChrW(65 + (column - 1) Mod 26) & name
            column = (column - 1) \ 26
        End While
        Return name
    End Function
End Class

Public Class Range
    Public ReadOnly Property Address As String

    Friend Sub New(ByVal address As String)
        Me.Address = address
    End Sub

    Public ReadOnly Property Cells As Range
        Get
            Return Me
        End Get
    End Property
End Class

Public Class Shape
    Public ReadOnly Property Type As Integer
    Public ReadOnly Property TextFrame As TextFrame

    Friend Sub New(ByVal type As Integer, ByVal text As String)
        Me.Type = type
        TextFrame = New TextFrame(text)
    End Sub
End Class

Public Class TextFrame
    Public ReadOnly Property Characters As Characters

    Friend Sub New(ByVal text As String)
        Characters = New Characters(text)
    End Sub
End Class

Public Class Characters
    Public ReadOnly Property Text As String

    Friend Sub New(ByVal text As String)
        Me.Text = text
    End Sub
End Class

''' <summary>Evaluates a worksheet formula with the functions and operators the program's formulas
''' use. Any failure gives #VALUE! as Excel hands it to a caller: a negative number.</summary>
Friend Class Formula
    Private Shared ReadOnly Tokens As New Regex("\G\s*(""(?:[^""]|"""")*""|\$?[A-Za-z]+\$?\d+(?::\$?[A-Za-z]+\$?\d+)?(?![\w(])|[A-Za-z_][\w.]*|\d+(?:\.\d+)?(?:[Ee][+-]?\d+)?|<>|<=|>=|[-+=<>(),])")
    Private Const ValueError As Integer = -2146826273
    Private ReadOnly _tokens As New List(Of String)
    Private ReadOnly _sheet As Worksheet
    Private _position As Integer

    Private Sub New(ByVal sheet As Worksheet)
        _sheet = sheet
    End Sub

    Friend Shared Function Evaluate(ByVal text As String, ByVal sheet As Worksheet) As Object
        Dim formula As New Formula(sheet)
        Dim consumed As Integer = 0
        For Each token As Match In Tokens.Matches(text)
            formula._tokens.Add(token.Groups(1).Value)
            consumed += token.Length
        Next
        Try
            Dim result As Object = formula.Comparison()
            If consumed < text.TrimEnd().Length OrElse formula._position < formula._tokens.Count Then Return ValueError
            ' An array result gives only its first entry, where Excel's Evaluate returns the whole
            ' array.
            Return If(TypeOf result Is Object(), CType(result, Object())(0), result)
        Catch ex As Exception
            Return ValueError
        End Try
    End Function

    Private Function Accept(ByVal token As String) As Boolean
        If _position >= _tokens.Count OrElse _tokens(_position) <> token Then Return False
        _position += 1
        Return True
    End Function

    Private Function Comparison() As Object
        Dim left As Object = Sum()
        For Each op As String In {"<>", "<=", ">=", "=", "<", ">"}
            If Accept(op) Then Return Map(Function(v) Compare(v(0), v(1), op), left, Sum())
        Next
        Return left
    End Function

    Private Function Sum() As Object
        Dim left As Object = Operand()
        Do
            If Accept("+") Then
                left = Map(Function(v) Number(v(0)) + Number(v(1)), left, Operand())
            ElseIf Accept("-") Then
                left = Map(Function(v) Number(v(0)) - Number(v(1)), left, Operand())
            Else
                Return left
            End If
        Loop
    End Function

    Private Function Operand() As Object
        Dim token As String = _tokens(_position)
        _position += 1
        If token = "(" Then
            Dim value As Object = Comparison()
            If Not Accept(")") Then Throw New FormatException()
            Return value
        ElseIf token.StartsWith("""") Then
            Return token.Substring(1, token.Length - 2).Replace("""""", """")
        ElseIf Char.IsDigit(token(0)) Then
            Return Double.Parse(token, CultureInfo.InvariantCulture)
        ElseIf Accept("(") Then
            Dim args As New List(Of Object)
            Do
                args.Add(Comparison())
            Loop While Accept(",")
            If Not Accept(")") Then Throw New FormatException()
            Return [Call](token.ToUpperInvariant(), args)
        End If
        Return _sheet.Cells(token)
    End Function

    Private Shared Function [Call](ByVal name As String, ByVal args As List(Of Object)) As Object
        Select Case name
            Case "LEN"
                Return Map(Function(v) CDbl(Text(v(0)).Length), args(0))
            Case "TRIM"
                Return Map(Function(v) Regex.Replace(Text(v(0)), " {2,}", " ").Trim(" "c), args(0))
            Case "SUBSTITUTE"
                ' A fourth argument, the instance number, is ignored, so every occurrence is
                ' replaced; Excel then replaces only that one occurrence.
                Return Map(Function(v) If(Text(v(1)) = "", Text(v(0)), Text(v(0)).Replace(Text(v(1)), Text(v(2)))), args(0), args(1), args(2))
            Case "SUMPRODUCT"
                Dim arrays As List(Of Object()) = args.Select(Function(a) If(TypeOf a Is Object(), CType(a, Object()), New Object() {a})).ToList()
                If arrays.Any(Function(a) a.Length <> arrays(0).Length) Then Throw New FormatException()
                Dim total As Double = 0
                For i As Integer = 0 To arrays(0).Length - 1
                    Dim product As Double = 1
                    For Each values As Object() In arrays
                        ' Entries that are not numbers count as zero.
                        product *= If(TypeOf values(i) Is Double, CDbl(values(i)), 0)
                    Next
                    total += product
                Next
                Return total
        End Select
        ' An unknown function ends as #VALUE! through the caller's catch, while Excel reports
        ' #NAME? for it.
        Throw New MissingMethodException(name)
    End Function

    ''' <summary>Applies fn element by element when any value is an array, else once.</summary>
    Private Shared Function Map(ByVal fn As Func(Of Object(), Object), ByVal ParamArray values() As Object) As Object
        Dim size As Integer = values.Where(Function(v) TypeOf v Is Object()).Select(Function(v) CType(v, Object()).Length).DefaultIfEmpty(-1).Max()
        If size < 0 Then Return fn(values)
        Dim result(size - 1) As Object
        For i As Integer = 0 To size - 1
            Dim index As Integer = i
            result(i) = fn(values.Select(Function(v) If(TypeOf v Is Object(), CType(v, Object())(index), v)).ToArray())
        Next
        Return result
    End Function

    Private Shared Function Text(ByVal value As Object) As String
        If TypeOf value Is Double Then Return CDbl(value).ToString("G15", CultureInfo.InvariantCulture)
        If TypeOf value Is Boolean Then Return If(CBool(value), "TRUE", "FALSE")
        Return If(CStr(value), "")
    End Function

    Private Shared Function Number(ByVal value As Object) As Double
        If TypeOf value Is String Then Return Double.Parse(CStr(value), CultureInfo.InvariantCulture)
        If TypeOf value Is Boolean Then Return If(CBool(value), 1, 0)
        Return If(value Is Nothing, 0, CDbl(value))
    End Function

    ''' <summary>Numbers sort before text and text before logical values; text ignores case.</summary>
    Private Shared Function Compare(ByVal a As Object, ByVal b As Object, ByVal op As String) As Object
        Dim rank As Func(Of Object, Integer) = Function(v) If(TypeOf v Is String, 1, If(TypeOf v Is Boolean, 2, 0))
        Dim order As Integer
        If a Is Nothing AndAlso TypeOf b Is String Then a = ""
        If b Is Nothing AndAlso TypeOf a Is String Then b = ""
        ' An empty cell ranks as a number here, so comparing it with a logical value never gives
        ' equality; Excel treats the empty cell as FALSE in that comparison.
        If rank(a) <> rank(b) Then
            order = rank(a).CompareTo(rank(b))
        ElseIf TypeOf a Is String Then
            order = String.Compare(CStr(a), CStr(b), StringComparison.OrdinalIgnoreCase)
        Else
            order = Number(a).CompareTo(Number(b))
        End If
        Select Case op
            Case "=" : Return order = 0
            Case "<>" : Return order <> 0
            Case "<" : Return order < 0
            Case ">" : Return order > 0
            Case "<=" : Return order <= 0
        End Select
        Return order >= 0
    End Function
End Class

End Namespace
