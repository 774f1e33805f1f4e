Imports App.Licensing

Public Class ColumnSorterTests

    ''' <summary>
    ''' Builds a row whose second cell, column 1, holds the text under test; the first cell is the
    ''' same in every row, so only column 1 can decide the order.
    ''' </summary>
    Private Shared Function Row(ByVal text As String) As ListViewItem
        Return New ListViewItem(New String() {"name", text})
    End Function

    <Fact>
    Public Sub SortsNumbersAsNumbersDatesAsDatesAndElseText()
        Dim ascending As New ColumnSorter(1, SortOrder.Ascending)
        Assert.True(ascending.Compare(Row("9"), Row("10")) < 0)
        Assert.True(ascending.Compare(Row("2026-01-02"), Row("2025-12-31")) > 0)
        Assert.True(ascending.Compare(Row("10"), Row("x")) < 0)
        ' A row with no column 1 at all sorts ahead of one that has it.
        Assert.True(ascending.Compare(New ListViewItem("only"), Row("a")) < 0)

        Dim descending As New ColumnSorter(1, SortOrder.Descending)
        Assert.True(descending.Compare(Row("9"), Row("10")) > 0)
        Assert.True(descending.Compare(Row("2026-01-02"), Row("2025-12-31")) < 0)
        Assert.True(descending.Compare(Row("a"), Row("b")) > 0)
    End Sub

End Class
