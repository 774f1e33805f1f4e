Imports System.IO
Imports DocumentFormat.OpenXml.Packaging
Imports WordCount_Mini
Imports Xs = DocumentFormat.OpenXml.Spreadsheet
Imports Xp = DocumentFormat.OpenXml.Presentation

''' <summary>
''' An Excel and a PowerPoint file counted through StartProcessing, as the count button runs it,
''' with the Excel.Application and PowerPoint.Application stand-ins.
''' </summary>
Public Class CountingExcelPowerPointTests

    ''' <summary>
    ''' Namespace prefixes for the raw XML fragments below: a for DrawingML text, p for slides and
    ''' xdr for spreadsheet drawings.
    ''' </summary>
    Private Const Ns As String = "xmlns:a=""http://schemas.openxmlformats.org/drawingml/2006/main"" xmlns:p=""http://schemas.openxmlformats.org/presentationml/2006/main"" xmlns:xdr=""http://schemas.openxmlformats.org/drawingml/2006/spreadsheetDrawing"""

    ''' <summary>
    ''' One DrawingML paragraph with a single run, the form text takes inside both text boxes and
    ''' table cells here.
    ''' </summary>
    Private Shared Function Paragraph(ByVal text As String) As String
        Return "<a:p><a:r><a:t>" & text & "</a:t></a:r></a:p>"
    End Function

    ''' <summary>Adds the file as LoadSelectedFiles does, counts it and gives words, characters and
    ''' characters with spaces of its row in ResultsList, of its row in its tab and of the tab's totals.</summary>
    Private Shared Function Count(ByVal file As String, ByVal tab As String, ByVal totals() As String, Optional ByVal shapes As Boolean = False) As String()
        ' Each call builds and disposes its own form, so the two counts of the same workbook start
        ' from empty lists and zeroed totals.
        Using form As New frmMain()
            form.Show()
            ' Set before counting, since this box decides whether text in sheet shapes is counted
            ' at all.
            CType(Part(form, "chkExcelShapes"), CheckBox).Checked = shapes
            ' Puts the path straight into the private field LoadSelectedFiles reads, in place of a
            ' file dialog.
            SetPart(form, "_foundFiles", New String() {file})
            Run(form, "LoadSelectedFiles")
            Run(form, "StartProcessing")
            Dim figures As New List(Of String)
            ' ResultsList first, then the tab's own list, so the array is three figures of the
            ' main row, three of the tab row, then the totals labels in the order given.
            For Each list As ListView In {CType(Part(form, "ResultsList"), ListView), CType(Part(form, tab), ListView)}
                ' Rows are keyed by full path; columns 2, 6 and 8 hold words, characters without
                ' spaces and characters with spaces.
                figures.AddRange({2, 6, 8}.Select(Function(column) list.Items(file).SubItems(column).Text))
            Next
            figures.AddRange(totals.Select(Function(label) CType(Part(form, label), Label).Text))
            Return figures.ToArray()
        End Using
    End Function

    <Fact>
    Public Sub CountsTheCellsOfEverySheetAndTheTextBoxesOfAnXlsx()
        ' A fresh name under the temp folder for each run; the Finally below deletes it whatever
        ' the asserts do.
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
        ' Two sheets, the first with two cells and the second with one; the double space and the
        ' padded " four " check that runs of spaces split words once and are left out of the
        ' character count.
        Dim sheets()() As String = {New String() {"one two  three", " four "}, New String() {"five six"}}
        Using document As SpreadsheetDocument = SpreadsheetDocument.Create(file, DocumentFormat.OpenXml.SpreadsheetDocumentType.Workbook)
            Dim book As WorkbookPart = document.AddWorkbookPart()
            book.Workbook = New Xs.Workbook(New Xs.Sheets())
            For i As Integer = 0 To sheets.Length - 1
                Dim sheet As WorksheetPart = book.AddNewPart(Of WorksheetPart)()
                ' Select's index gives the row: each text lands in column B from row 2 down, as an
                ' inline string so no shared string table is needed.
                sheet.Worksheet = New Xs.Worksheet(New Xs.SheetData(sheets(i).Select(Function(text, row) New Xs.Row(New Xs.Cell(New Xs.InlineString(New Xs.Text(text))) With {.DataType = Xs.CellValues.InlineString, .CellReference = "B" & (row + 2)}))))
                ' Sheet ids start at 1 and names run S0, S1; the relationship id ties each entry
                ' to its worksheet part.
                book.Workbook.Sheets.Append(New Xs.Sheet With {.Id = book.GetIdOfPart(sheet), .SheetId = CUInt(i + 1), .Name = "S" & i})
            Next
            ' A text box on the second sheet: counted once, while that sheet is active.
            Dim last As WorksheetPart = book.WorksheetParts.Last()
            ' The drawing part belongs to the last sheet only, and its single shape is marked as a
            ' text box with txBox.
            Dim drawing As DrawingsPart = last.AddNewPart(Of DrawingsPart)()
            drawing.WorksheetDrawing = New DocumentFormat.OpenXml.Drawing.Spreadsheet.WorksheetDrawing("<xdr:wsDr " & Ns & "><xdr:oneCellAnchor><xdr:sp><xdr:nvSpPr><xdr:cNvPr id=""2"" name=""b""/><xdr:cNvSpPr txBox=""1""/></xdr:nvSpPr><xdr:spPr/><xdr:txBody><a:bodyPr/>" & Paragraph("shape text here") & "</xdr:txBody></xdr:sp></xdr:oneCellAnchor></xdr:wsDr>")
            ' Without this element pointing at the drawing part's relationship id, the sheet would
            ' not reach its shape.
            last.Worksheet.Append(New Xs.Drawing With {.Id = last.GetIdOfPart(drawing)})
        End Using
        Try
            ' Cells: words 3 + 1 + 2, characters 11 + 4 + 7 and 14 + 6 + 8; the text box 3, 13, 15.
            Assert.Equal({"9", "35", "43", "9", "35", "43", "9", "35", "43"}, Count(file, "lstExcelFiles", {"lblWordsXls", "lblCharsXls", "lblCharsSpXls"}, True))
            ' Without the box ticked the text box is left out.
            Assert.Equal("6", Count(file, "lstExcelFiles", {"lblWordsXls"})(0))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub CountsTheTextBoxesAndTableCellsOfEverySlide()
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".pptx")
        ' A two-by-two table: "a b" and "cc" in the first row, an empty cell and "d" in the
        ' second; the empty cell still holds a paragraph with an empty run.
        Dim rows As String = String.Join("", {New String() {"a b", "cc"}, New String() {"", "d"}}.Select(Function(row) "<a:tr h=""9"">" & String.Join("", row.Select(Function(text) "<a:tc><a:txBody><a:bodyPr/>" & Paragraph(text) & "</a:txBody></a:tc>")) & "</a:tr>"))
        Dim slides() As String = {
            "<p:sp><p:nvSpPr><p:cNvPr id=""2"" name=""t""/><p:cNvSpPr txBox=""1""/><p:nvPr/></p:nvSpPr><p:spPr/><p:txBody><a:bodyPr/>" & Paragraph("Hello big world") & "</p:txBody></p:sp>",
            "<p:graphicFrame><p:nvGraphicFramePr><p:cNvPr id=""3"" name=""g""/><p:cNvGraphicFramePr/><p:nvPr/></p:nvGraphicFramePr><p:xfrm/><a:graphic><a:graphicData uri=""http://schemas.openxmlformats.org/drawingml/2006/table""><a:tbl><a:tblGrid><a:gridCol w=""9""/><a:gridCol w=""9""/></a:tblGrid>" & rows & "</a:tbl></a:graphicData></a:graphic></p:graphicFrame>"}
        ' The first slide holds the text box, the second a graphic frame carrying the table.
        Using document As PresentationDocument = PresentationDocument.Create(file, DocumentFormat.OpenXml.PresentationDocumentType.Presentation)
            Dim presentation As PresentationPart = document.AddPresentationPart()
            presentation.Presentation = New Xp.Presentation(New Xp.SlideIdList())
            For i As Integer = 0 To slides.Length - 1
                Dim slide As SlidePart = presentation.AddNewPart(Of SlidePart)()
                ' Each fragment is wrapped in the slide's shape tree, with the same namespace
                ' declarations as the workbook drawing.
                slide.Slide = New Xp.Slide("<p:sld " & Ns & "><p:cSld><p:spTree>" & slides(i) & "</p:spTree></p:cSld></p:sld>")
                ' Slide ids start at 256, the lowest value the presentation schema allows for
                ' them.
                presentation.Presentation.SlideIdList.Append(New Xp.SlideId With {.Id = CUInt(256 + i), .RelationshipId = presentation.GetIdOfPart(slide)})
            Next
        End Using
        Try
            ' Text box: 3 words, 13 and 15 characters; table cells: 2 + 1 + 0 + 1, 2 + 2 + 0 + 1, 3 + 2 + 0 + 1.
            Assert.Equal({"7", "18", "21", "7", "18", "21", "7", "18", "21"}, Count(file, "lstPowerPointFiles", {"lblWordsPpt", "lblCharsPpt", "lblCharsSpPpt"}))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

End Class
