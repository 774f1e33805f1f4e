' Counts words and characters in two kinds of file and writes the results and rate totals back to
' list views. CountWithPublisher drives a late-bound object kept in _publisherApp, and
' CountWithPdf reads a PDDocument through a caller-supplied extractor object. Both start with
' ResetTotals, add into the shared _totalWords, _charactersNoSpaces and _charactersWithSpaces
' fields, and then call UpdateLinesAndPages and UpdateTabTotals. A failure writes its message into
' column 4 of _selectedItem and sets _hasError. The rate helpers multiply a count by txtRate
' according to cmbRateUnit, and the read and set helpers re-run themselves through Me.Invoke when
' a check on the control calls for it.
Imports Localization

Namespace WordCount_Mini
Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Created on the first Publisher count and kept for later counts, so each later file opens in
    ''' the same instance.
    ''' </summary>
    Private _publisherApp As Object

#Region "Publisher and PDF Functions"
    Private Sub CountWithPublisher()
        ResetTotals()

        Try

            If _publisherApp Is Nothing Then
                _publisherApp = CreateObject(StringTable.GetString924(), StringTable.GetString81())
                CallByName(CallByName(_publisherApp, StringTable.GetString893(), CallType.Get), StringTable.GetString844(), CallType.Let, False)
            End If

            ' The file path, True, False and 3 are passed as positional arguments to the method
            ' named by the table, on the application object itself.
            CallByName(_publisherApp, StringTable.GetString846(), CallType.Method, _filePath, True, False, 3)

            For i As Integer = 1 To CInt(CallByName(CallByName(CallByName(_publisherApp, StringTable.GetString869(), CallType.Get), StringTable.GetString193(), CallType.Get), StringTable.GetString843(), CallType.Get))

                For Each shape As Object In CallByName(CallByName(CallByName(_publisherApp, StringTable.GetString869(), CallType.Get), StringTable.GetString193(), CallType.Get, i), StringTable.GetString870(), CallType.Get)
                    If CallByName(shape, StringTable.GetString875(), CallType.Get) = 1 Or CallByName(shape, StringTable.GetString875(), CallType.Get) = 17 Then
                        ' Words are the length lost when each separator is replaced, plus one, so
                        ' every counted shape adds at least one word, even one whose text loses no
                        ' length.
                        _totalWords = _totalWords + Len(CallByName(CallByName(CallByName(shape, StringTable.GetString871(), CallType.Get), StringTable.GetString873(), CallType.Get), StringTable.GetString877(), CallType.Get)) - Len(Replace(CallByName(CallByName(CallByName(shape, StringTable.GetString871(), CallType.Get), StringTable.GetString873(), CallType.Get), StringTable.GetString877(), CallType.Get), StringTable.GetString878(), StringTable.GetString81())) + 1
                        _charactersNoSpaces = _charactersNoSpaces + Len(Replace(CallByName(CallByName(CallByName(shape, StringTable.GetString871(), CallType.Get), StringTable.GetString873(), CallType.Get), StringTable.GetString877(), CallType.Get), StringTable.GetString878(), StringTable.GetString81()))
                        _charactersWithSpaces = _charactersWithSpaces + Len(CallByName(CallByName(CallByName(shape, StringTable.GetString871(), CallType.Get), StringTable.GetString873(), CallType.Get), StringTable.GetString877(), CallType.Get))
                    End If
                    If CallByName(shape, StringTable.GetString875(), CallType.Get) = 15 Then
                        _totalWords = _totalWords + Len(CallByName(CallByName(shape, StringTable.GetString876(), CallType.Get), StringTable.GetString877(), CallType.Get)) - Len(Replace(CallByName(CallByName(shape, StringTable.GetString876(), CallType.Get), StringTable.GetString877(), CallType.Get), StringTable.GetString878(), StringTable.GetString81())) + 1
                        _charactersNoSpaces = _charactersNoSpaces + Len(Replace(CallByName(CallByName(shape, StringTable.GetString876(), CallType.Get), StringTable.GetString877(), CallType.Get), StringTable.GetString878(), StringTable.GetString81()))
                        _charactersWithSpaces = _charactersWithSpaces + Len(CallByName(CallByName(shape, StringTable.GetString876(), CallType.Get), StringTable.GetString877(), CallType.Get))
                    End If
                Next

            Next

            UpdateLinesAndPages()
            Me.UpdateTabTotals(StringTable.GetString779())

            ' On success the same method as in the catch is called, so the opened document does
            ' not stay in the kept instance.
            CallByName(CallByName(_publisherApp, StringTable.GetString869(), CallType.Get), StringTable.GetString179(), CallType.Method)
        Catch ex As Exception
            ' The error goes into column 4 of the selected row, and the totals keep whatever was
            ' added before the failure.
            Me.SetControlText(ResultsList, _selectedItem.SubItems(4), ex.Message)
            _hasError = True
            ' A document the failure left open is closed, so none stays in the reused instance.
            Try
                CallByName(CallByName(_publisherApp, StringTable.GetString869(), CallType.Get), StringTable.GetString179(), CallType.Method)
            Catch closeEx As Exception
            End Try
        End Try
    End Sub

    Private Sub CountWithPdf(ByRef stripper As Object)
        Dim text As String = StringTable.GetString81()

        ResetTotals()

        Dim document As org.pdfbox.pdmodel.PDDocument = Nothing
        Try
            ' Totals were reset before the try, so a file that fails here leaves partial counts
            ' and skips the lines and pages.
            document = org.pdfbox.pdmodel.PDDocument.load(_filePath)

            Dim numberOfPages = document.getNumberOfPages()
            Dim pagenum = 0

            ' Pages are read in batches of up to 100. With 250 pages the two calls receive 1 and
            ' 100, then 101 and 200, then 201 and 250. With 0 pages the loop is skipped, and
            ' lines, pages and the tab still update with zero counts.
            While pagenum < numberOfPages
                pagenum = pagenum + 1
                CallByName(stripper, StringTable.GetString925(), CallType.Method, pagenum)
                If pagenum + 100 > numberOfPages Then
                    pagenum = numberOfPages
                Else
                    pagenum = pagenum + 99
                End If
                CallByName(stripper, StringTable.GetString926(), CallType.Method, pagenum)

                ' The document is passed as an argument to a late-bound property get, and the text
                ' it returns covers the current batch.
                text = CStr(CallByName(stripper, StringTable.GetString927(), CallType.Get, document))

                ' Character 160 is turned into the same separator string used below, so those
                ' characters split words like the separator does.
                text = Replace(text, Chr(160), StringTable.GetString878())

                ' The plus one is added per batch, so a 250-page file gets three extra words from
                ' its three batches.
                _totalWords += Len(text) - Len(Replace(text, StringTable.GetString878(), StringTable.GetString81())) + 1
                _charactersNoSpaces += Len(Replace(text, StringTable.GetString878(), StringTable.GetString81()))
                _charactersWithSpaces += Len(text)
            End While

            UpdateLinesAndPages()
            Me.UpdateTabTotals(StringTable.GetString780())

        Catch ex As Exception
            Me.SetControlText(ResultsList, _selectedItem.SubItems(4), ex.Message)
            _hasError = True
        Finally
            ' Closed after a count or a failure alike, so no document keeps its file.
            If document IsNot Nothing Then document.close()
        End Try
    End Sub
#End Region

#Region "Control Setting and Reading"
    Private Overloads Sub UpdateRowTotal(lvw As ListViewItem)
        Dim currentValue As String
        ' The unit is read through ReadControlText, but txtRate.Text is read directly on whatever
        ' thread runs this method.
        currentValue = ReadControlText(cmbRateUnit)

        Try
            ' The five options map to row columns 2, 6, 8, 3 and 5 in the same order that
            ' UpdateTotalsColumn maps them to words, characters without and with spaces, lines and
            ' pages. The product goes to column 7, and a value matching no option writes nothing.
            Select Case currentValue
                Case StringTable.GetString190()
                    ' The cell text and the rate text are converted to numbers implicitly, so text
                    ' that is not numeric throws and ends up in the message box.
                    SetControlText(lvw.ListView, lvw.SubItems(7), lvw.SubItems(2).Text * txtRate.Text)
                Case StringTable.GetString216()
                    SetControlText(lvw.ListView, lvw.SubItems(7), lvw.SubItems(6).Text * txtRate.Text)
                Case StringTable.GetString217()
                    SetControlText(lvw.ListView, lvw.SubItems(7), lvw.SubItems(8).Text * txtRate.Text)
                Case StringTable.GetString191()
                    SetControlText(lvw.ListView, lvw.SubItems(7), lvw.SubItems(3).Text * txtRate.Text)
                Case StringTable.GetString193()
                    SetControlText(lvw.ListView, lvw.SubItems(7), lvw.SubItems(5).Text * txtRate.Text)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub UpdateTotalsColumn(lvw As ListView, ItemName As String)
        Dim currentValue As String
        currentValue = ReadControlText(cmbRateUnit)

        Try
            Select Case currentValue
                Case StringTable.GetString190()
                    ' The product is turned into a string and then parsed back to Double before it
                    ' is stored in column 7 of the row keyed by ItemName.
                    SetItemValue(lvw, ItemName, 7, CDbl(CStr(_totalWords * txtRate.Text)))
                Case StringTable.GetString216()
                    SetItemValue(lvw, ItemName, 7, CDbl(CStr(_charactersNoSpaces * txtRate.Text)))
                Case StringTable.GetString217()
                    SetItemValue(lvw, ItemName, 7, CDbl(CStr(_charactersWithSpaces * txtRate.Text)))
                Case StringTable.GetString191()
                    SetItemValue(lvw, ItemName, 7, CDbl(CStr(_totalLines * txtRate.Text)))
                Case StringTable.GetString193()
                    SetItemValue(lvw, ItemName, 7, CDbl(CStr(_totalPages * txtRate.Text)))
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' When called off the interface thread, this re-runs itself there. The value comes back
    ''' through _controlText because the Invoke result is ignored.
    ''' </summary>
    Private Function ReadControlText(ctrl As Object) As String
        ' The property is read late-bound from ctrl, and its result alone decides whether the call
        ' is marshalled.
        If CallByName(ctrl, StringTable.GetString781(), CallType.Get) Then
            Dim myDelegate As New ReadControlTextCallback(AddressOf ReadControlText)
            Me.Invoke(myDelegate, ctrl)
        Else
            _controlText = CallByName(ctrl, StringTable.GetString877(), CallType.Get)
        End If
        ' Invoke waits for the nested call, which stores the text in _controlText, so this field
        ' read returns what the interface thread read.
        Return _controlText
    End Function

    ''' <summary>
    ''' The owner ctrl makes the thread check while ctrlControl receives the text, which lets a
    ''' list-view subitem be set by way of its ListView.
    ''' </summary>
    Private Sub SetControlText(ctrl As Object, ctrlControl As Object, text As String)
        If CallByName(ctrl, StringTable.GetString781(), CallType.Get) Then
            Dim myDelegate As New SetControlTextCallback(AddressOf SetControlText)
            Me.Invoke(myDelegate, ctrl, ctrlControl, text)
        Else
            CallByName(ctrlControl, StringTable.GetString928(), CallType.Let, text)
        End If
    End Sub

    Private Sub SetItemValue(lvw As ListView, ItemName As String, Index As Integer, ItemText As Double)
        If lvw.InvokeRequired Then
            Dim myDelegate As New SetItemValueCallback(AddressOf SetItemValue)
            Me.Invoke(myDelegate, lvw, ItemName, Index, ItemText)
        Else
            ' The Double is converted to text implicitly when it is assigned.
            lvw.Items(ItemName).SubItems(Index).Text = ItemText
        End If
    End Sub

    Private Sub SetItemText(lvw As ListView, ItemName As String, Index As Integer, ItemText As String)
        If lvw.InvokeRequired Then
            Dim myDelegate As New SetItemTextCallback(AddressOf SetItemText)
            Me.Invoke(myDelegate, lvw, ItemName, Index, ItemText)
        Else
            lvw.Items(ItemName).SubItems(Index).Text = ItemText
        End If
    End Sub

#End Region

End Class
End Namespace
