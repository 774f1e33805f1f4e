Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Wordprocessing

Imports UglyToad.PdfPig.Core
Imports UglyToad.PdfPig.Fonts.Standard14Fonts
Imports UglyToad.PdfPig.Writer
Imports WordCount_Mini

''' <summary>
''' Files counted through StartProcessing, as the count button runs it: Word (and any other
''' extension) through Word's automation object, PDF through the text stripper, Publisher through
''' its automation object.
''' </summary>
Public Class CountingWordPdfTests

    Private Shared Function NewFolder() As String
        ' A random folder for each test, since the file names inside it are fixed.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Adds the files as LoadSelectedFiles does for the open dialog, then counts them.</summary>
    Private Shared Sub Count(ByVal form As frmMain, ByVal ParamArray files() As String)
        form.Show()
        SetPart(form, "_foundFiles", files)
        Run(form, "LoadSelectedFiles")
        Run(form, "StartProcessing")
    End Sub

    ''' <summary>Words, characters without spaces and characters with spaces (columns 2, 6, 8).</summary>
    Private Shared Function Figures(ByVal list As ListView, ByVal file As String) As String
        ' Rows in every list are keyed by full path.
        Dim row As ListViewItem = list.Items(file)
        ' Joined with "/" so a single assert checks all three columns at once.
        Return row.SubItems(2).Text & "/" & row.SubItems(6).Text & "/" & row.SubItems(8).Text
    End Function

    Private Shared Function Totals(ByVal form As frmMain, ByVal words As String, ByVal chars As String, ByVal charsWithSpaces As String) As String
        Return CType(Part(form, words), Label).Text & "/" & CType(Part(form, chars), Label).Text & "/" & CType(Part(form, charsWithSpaces), Label).Text
    End Function

    <Fact>
    Public Sub EachKindIsCountedIntoItsRowAndItsTabTotals()
        Dim folder As String = NewFolder()
        Dim docx As String = IO.Path.Combine(folder, "letter.docx")
        ' "The quick brown fox" is 16 letters plus 3 spaces, "jumps over the lazy dog" 19 plus 4:
        ' 9 words, 35 and 42 characters.
        Using document As WordprocessingDocument = WordprocessingDocument.Create(docx, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
            document.AddMainDocumentPart().Document = New Document(New Body(
                New Paragraph(New Run(New Text("The quick brown fox"))),
                New Paragraph(New Run(New Text("jumps over the lazy dog")))))
        End Using
        Dim txt As String = IO.Path.Combine(folder, "notes.txt")
        ' Five words of 19 letters; the two lines hold 13 + 9 = 22 characters with spaces, so the
        ' line breaks count in neither figure.
        IO.File.WriteAllText(txt, "one two three" & vbCrLf & "four five" & vbCrLf)
        Dim pdf As String = IO.Path.Combine(folder, "two pages.pdf")
        Dim builder As New PdfDocumentBuilder()
        Dim font = builder.AddStandard14Font(Standard14Font.Helvetica)
        ' "alpha beta" and "gamma delta epsilon" hold 26 letters and three spaces between words,
        ' yet the expected figure with spaces is 30, four above 26.
        builder.AddPage(UglyToad.PdfPig.Content.PageSize.A4).AddText("alpha beta", 12, New PdfPoint(50, 700), font)
        builder.AddPage(UglyToad.PdfPig.Content.PageSize.A4).AddText("gamma delta epsilon", 12, New PdfPoint(50, 700), font)
        IO.File.WriteAllBytes(pdf, builder.Build())
        Dim pub As String = IO.Path.Combine(folder, "flyer.pub")
        ' Four words, 6 + 4 + 2 + 8 = 20 letters, 23 with the three spaces; written as plain text
        ' under a .pub name.
        IO.File.WriteAllText(pub, "Summer fair on Saturday")

        Using form As New frmMain()
            ' All four kinds go through a single count on one form, so each tab's totals and the
            ' overall totals come from the same run.
            Count(form, docx, txt, pdf, pub)

            Assert.Equal("9/35/42", Figures(form.ResultsList, docx))
            Assert.Equal("9/35/42", Figures(form.lstWordFiles, docx))
            Assert.Equal("9/35/42", Totals(form, "lblWordsDoc", "lblCharactersDoc", "lblCharsSpDoc"))
            Assert.Equal("5/19/22", Figures(form.ResultsList, txt))
            Assert.Equal("5/19/22", Figures(form.lstOtherFiles, txt))
            Assert.Equal("5/19/22", Totals(form, "lblWordsOther", "lblCharsOther", "lblCharsSpOther"))
            Assert.Equal("5/26/30", Figures(form.ResultsList, pdf))
            Assert.Equal("5/26/30", Figures(form.lstPDFFiles, pdf))
            Assert.Equal("5/26/30", Totals(form, "lblWordsPdf", "lblCharsPdf", "lblCharsSpPdf"))
            Assert.Equal("4/20/23", Figures(form.ResultsList, pub))
            Assert.Equal("4/20/23", Figures(form.lstPublisherFiles, pub))
            Assert.Equal("4/20/23", Totals(form, "lblWordsPub", "lblCharsPub", "lblCharsSpPub"))
            ' Overall totals are the sums of the four tabs: 9 + 5 + 5 + 4 = 23, 35 + 19 + 26 + 20
            ' = 100 and 42 + 22 + 30 + 23 = 117.
            Assert.Equal("23/100/117", Totals(form, "lblWords", "lblChars", "lblCharsSp"))
            ' Column 4 holds the status, and every row of a good count carries the same text.
            Assert.All(form.ResultsList.Items.Cast(Of ListViewItem)(), Sub(row) Assert.Equal(Localization.StringTable.GetString829(), row.SubItems(4).Text))
        End Using
    End Sub

    <Fact>
    Public Sub AFileThatCannotBeOpenedGetsItsErrorAndTheNextIsStillCounted()
        Dim folder As String = NewFolder()
        Dim broken As String = IO.Path.Combine(folder, "broken.docx")
        ' Text that is not a zip package, so opening it as a .docx fails.
        IO.File.WriteAllText(broken, "not a zip package")
        Dim txt As String = IO.Path.Combine(folder, "after.txt")
        IO.File.WriteAllText(txt, "still counted")

        Using form As New frmMain()
            Count(form, broken, txt)

            Dim message As String = form.ResultsList.Items(broken).SubItems(4).Text
            ' The broken file's status is neither of these two table strings and is not empty; the
            ' Word tab row below must carry the same text.
            Assert.NotEqual(Localization.StringTable.GetString829(), message)
            Assert.NotEqual(Localization.StringTable.GetString822(), message)
            Assert.NotEmpty(message)
            Assert.Equal(message, form.lstWordFiles.Items(broken).SubItems(4).Text)
            ' One broken file and one readable one: both of these controls are expected to show
            ' the figure 1.
            Assert.Equal("1", form.Label10.Text)
            Assert.EndsWith(" 1", form.TextBox8.Text)
            Assert.Equal(Localization.StringTable.GetString829(), form.ResultsList.Items(txt).SubItems(4).Text)
            ' The failure does not stop the run: "still counted" gives 2 words, 12 letters and 13
            ' characters with the space.
            Assert.Equal("2/12/13", Figures(form.ResultsList, txt))
        End Using
    End Sub

End Class
