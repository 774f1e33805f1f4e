' Part of the Office stand-ins (Word.vb, Excel.vb, PowerPoint.vb): reads the parts of an Office
' Open XML package (.docx, .xlsx, .pptx) and the 1-based collections that Office's automation
' objects hand out.
Imports System.IO
Imports System.IO.Compression
Imports System.Xml.Linq

Namespace Office

''' <summary>A 1-based collection with Count and Item, as Office's collections are.</summary>
Public Class Items
    Implements IEnumerable
    Friend ReadOnly List As New List(Of Object)

    Public ReadOnly Property Count As Integer
        Get
            Return List.Count
        End Get
    End Property

    Default Public Property Item(ByVal index As Object) As Object
        Get
            Return List(CInt(index) - 1)
        End Get
        Set(ByVal value As Object)
            List(CInt(index) - 1) = value
        End Set
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return List.GetEnumerator()
    End Function
End Class

''' <summary>The parts of a package, read into memory, and their relationships.</summary>
Friend Class OpenXmlPackage
    Public Shared ReadOnly A As XNamespace = "http://schemas.openxmlformats.org/drawingml/2006/main"
    Public Shared ReadOnly R As XNamespace = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
    Private Shared ReadOnly Rel As XNamespace = "http://schemas.openxmlformats.org/package/2006/relationships"
    Private ReadOnly _parts As New Dictionary(Of String, XDocument)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(ByVal path As String)
        Using stream As Stream = File.OpenRead(path), zip As New ZipArchive(stream, ZipArchiveMode.Read)
            For Each entry As ZipArchiveEntry In zip.Entries
                If entry.FullName.EndsWith(".xml") OrElse entry.FullName.EndsWith(".rels") Then
                    Using part As Stream = entry.Open()
                        _parts("/" & entry.FullName) = XDocument.Load(part)
                    End Using
                End If
            Next
        End Using
    End Sub

    ''' <summary>The part of that name (starting with "/"), or Nothing.</summary>
    Public Function Part(ByVal name As String) As XDocument
        If name Is Nothing OrElse Not _parts.ContainsKey(name) Then Return Nothing
        Return _parts(name)
    End Function

    ''' <summary>The name of the part that a relationship of the given part points to, chosen by its
    ''' id or, when id is Nothing, by the end of its type.</summary>
    Public Function Related(ByVal name As String, ByVal id As String, Optional ByVal type As String = Nothing) As String
        Dim folder As String = name.Substring(0, name.LastIndexOf("/"c) + 1)
        Dim rels As XDocument = Part(folder & "_rels/" & name.Substring(folder.Length) & ".rels")
        If rels Is Nothing Then Return Nothing
        For Each relation As XElement In rels.Root.Elements(Rel + "Relationship")
            If (id IsNot Nothing AndAlso relation.@Id = id) OrElse (id Is Nothing AndAlso relation.@Type.EndsWith(type)) Then
                Dim target As String = relation.@Target
                If Not target.StartsWith("/") Then target = folder & target
                Dim parts As New List(Of String)
                For Each piece As String In target.Split("/"c)
                    If piece = ".." Then
                        parts.RemoveAt(parts.Count - 1)
                    ElseIf piece <> "." Then
                        parts.Add(piece)
                    End If
                Next
                Return String.Join("/", parts)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>The text of a text body (a:txBody): its paragraphs joined by the separator, a line
    ''' break inside a paragraph as a vertical tab.</summary>
    Public Shared Function Text(ByVal body As XElement, ByVal separator As String) As String
        If body Is Nothing Then Return ""
        Dim paragraphs As New List(Of String)
        For Each paragraph As XElement In body.Elements(A + "p")
            Dim runs As New System.Text.StringBuilder()
            For Each run As XElement In paragraph.Elements()
                If run.Name = A + "br" Then
                    runs.Append(ChrW(11))
                ElseIf run.Element(A + "t") IsNot Nothing Then
                    runs.Append(run.Element(A + "t").Value)
                End If
            Next
            paragraphs.Add(runs.ToString())
        Next
        Return String.Join(separator, paragraphs)
    End Function
End Class

End Namespace
