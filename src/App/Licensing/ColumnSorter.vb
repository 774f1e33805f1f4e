' Compares two ListView rows by the text of one column so that a ListView can sort on a clicked
' column. Compare reads that column from both items, using a fixed fallback string when an item
' has too few subitems. It then compares as numbers if both texts are numeric, as dates if both
' are dates, and as strings otherwise. Descending order swaps the operands.
Namespace App.Licensing
''' <summary>
''' ListViewの列クリックソート用クラス
''' </summary>
Friend Class ColumnSorter
    Implements IComparer

    Private sortColumn As Integer
    '昇順か降順
    Private order As SortOrder

    Public Sub New(ByVal column As Integer, ByVal sortKind As SortOrder)
        'ソートする列番号
        sortColumn = column
        'Sortの種類
        order = sortKind
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim itemX As ListViewItem = DirectCast(x, ListViewItem)

        Dim itemY As ListViewItem = DirectCast(y, ListViewItem)

        Dim textX As String
        ' With sortColumn 3 and subitems 0–2, Count 3 is not greater than 3, so the fallback
        ' string is used instead of an out-of-range index.
        If Not itemX.SubItems.Count > Me.sortColumn Then
            textX = Localization.StringTable.GetString81()
        Else
            textX = itemX.SubItems(Me.sortColumn).Text
        End If

        Dim textY As String
        If Not itemY.SubItems.Count > Me.sortColumn Then
            textY = Localization.StringTable.GetString81()
        Else
            textY = itemY.SubItems(Me.sortColumn).Text
        End If

        If order = SortOrder.Ascending Then
            ' Mixed pairs fall through, so "10" against "abc" is compared as strings.
            If IsNumeric(textX) And IsNumeric(textY) Then
                Return CDbl(textX).CompareTo(CDbl(textY))
            ElseIf IsDate(textX) And IsDate(textY) Then
                Return DateTime.Parse(textX).CompareTo(DateTime.Parse(textY))
            Else
                Return String.Compare(textX, textY)
            End If
        Else
            If IsNumeric(textX) And IsNumeric(textY) Then
                Return CDbl(textY).CompareTo(CDbl(textX))
            ElseIf IsDate(textX) And IsDate(textY) Then
                Return DateTime.Parse(textY).CompareTo(DateTime.Parse(textX))
            Else
                Return String.Compare(textY, textX)
            End If
        End If

    End Function
End Class
End Namespace
