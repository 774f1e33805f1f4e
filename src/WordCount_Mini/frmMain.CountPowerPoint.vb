' Counts words and characters in one file through a late-bound COM application object that is
' driven entirely by CallByName with member names taken from StringTable. CountWithPowerPoint
' resets the totals, opens the file at _filePath, and passes each indexed part, plus the optional
' extra parts when chkOtherSlides is checked, to TallyShapes. TallyShapes adds to _totalWords,
' _charactersNoSpaces and _charactersWithSpaces. Once every part has been added, the caller
' updates lines, pages and tab totals and closes the document.
Imports Localization

Namespace WordCount_Mini
    Partial Public Class frmMain
        Inherits Form

        ''' <summary>
        ''' Holds the application object between calls; it stays Nothing until the first count
        ''' creates it, and later counts reuse it.
        ''' </summary>
        Private _powerPointApp As Object

        Private Sub CountWithPowerPoint()
            Dim document As Object = Nothing
            ' Totals are cleared before any part is added, so each file's counts start from zero
            ' rather than adding to the previous file's.
            ResetTotals()
            Try
                Dim index As Integer

                '-> Create the application object once
                If _powerPointApp Is Nothing Then
                    _powerPointApp = CreateObject(StringTable.GetString911(), StringTable.GetString81())
                End If

                '-> Open the document
                document = CallByName(CallByName(_powerPointApp, StringTable.GetString912(), CallType.Get), StringTable.GetString846(), CallType.Get, _filePath, -1, 0, 0)

                '-> Count every part of the document
                For index = 1 To CInt(CallByName(CallByName(document, StringTable.GetString913(), CallType.Get), StringTable.GetString843(), CallType.Get))
                    ' Each part has its own Try, so a part that fails to read is skipped and the
                    ' loop goes on with the next index.
                    Try
                        Dim story As Object = CallByName(document, StringTable.GetString913(), CallType.Get, index)
                        TallyShapes(story)
                        ' The part is written back after counting because TallyShapes takes it
                        ' ByRef and may replace the reference.
                        CallByName(document, StringTable.GetString913(), CallType.Let, index, story)
                    Catch ex As Exception
                    End Try
                Next

                '-> Optional parts
                If chkOtherSlides.Checked Then
                    ' Each optional part is tried separately, so one that is missing or fails does
                    ' not stop the others from being counted.
                    Try
                        Dim part As Object = CallByName(document, StringTable.GetString914(), CallType.Get)
                        TallyShapes(part)
                        CallByName(document, StringTable.GetString914(), CallType.Let, part)
                    Catch ex As Exception
                    End Try
                    Try
                        Dim part As Object = CallByName(document, StringTable.GetString915(), CallType.Get)
                        TallyShapes(part)
                        CallByName(document, StringTable.GetString915(), CallType.Let, part)
                    Catch ex As Exception
                    End Try
                    Try
                        Dim part As Object = CallByName(document, StringTable.GetString916(), CallType.Get)
                        TallyShapes(part)
                        CallByName(document, StringTable.GetString916(), CallType.Let, part)
                    Catch ex As Exception
                    End Try
                    Try
                        ' This last optional part is read and tallied only when the boolean
                        ' property named by GetString917 reads True.
                        If CBool(CallByName(document, StringTable.GetString917(), CallType.Get)) Then
                            Dim part As Object = CallByName(document, StringTable.GetString918(), CallType.Get)
                            TallyShapes(part)
                            CallByName(document, StringTable.GetString918(), CallType.Let, part)
                        End If
                    Catch ex As Exception
                    End Try
                End If

                '-> Update totals
                UpdateLinesAndPages()
                ' Lines, pages and report totals are updated only after every part has been added in.
                UpdateTabTotals(StringTable.GetString778())

                '-> Close the document
                CallByName(document, StringTable.GetString179(), CallType.Method)
                document = Nothing
            Catch ex As Exception
                ' On failure the exception message goes into subitem 4 of the selected results
                ' row, and _hasError records the failure for the rest of the form.
                SetControlText(ResultsList, _selectedItem.SubItems(4), ex.Message)
                _hasError = True
                ' A document the failure left open is closed, so none stays in the reused
                ' application object.
                If document IsNot Nothing Then CallByName(document, StringTable.GetString179(), CallType.Method)
            End Try
        End Sub

        ''' <summary>
        ''' Walks the shape collection of target by 1-based index. A shape whose type reads 19 has
        ''' every cell of its row-by-column grid counted, and a shape whose two boolean checks both
        ''' hold has its own text frame counted. Each counted text adds a sub-collection count to
        ''' _totalWords, its text length with one table string removed to _charactersNoSpaces, and
        ''' another sub-collection count to _charactersWithSpaces.
        ''' </summary>
        Private Sub TallyShapes(ByRef target As Object)
            ' With On Error Resume Next, a failing late-bound call moves execution on to the next
            ' statement, so one unreadable shape or cell does not end the tally of the rest.
            On Error Resume Next
            Dim shapeIndex, rowIndex, columnIndex As Integer

            ' The upper bound is read once when the loop starts; a target with zero shapes skips
            ' the body entirely.
            For shapeIndex = 1 To CInt(CallByName(CallByName(target, StringTable.GetString870(), CallType.Get), StringTable.GetString843(), CallType.Get))

                '-> Tables
                If CallByName(CallByName(target, StringTable.GetString870(), CallType.Get, shapeIndex), StringTable.GetString875(), CallType.Get) = 19 Then
                    ' Every row and column pair is visited, so a table with 3 rows and 4 columns
                    ' adds 12 cell text frames.
                    For rowIndex = 1 To CInt(CallByName(CallByName(CallByName(CallByName(target, StringTable.GetString870(), CallType.Get, shapeIndex), StringTable.GetString919(), CallType.Get), StringTable.GetString920(), CallType.Get), StringTable.GetString843(), CallType.Get))
                        For columnIndex = 1 To CInt(CallByName(CallByName(CallByName(CallByName(target, StringTable.GetString870(), CallType.Get, shapeIndex), StringTable.GetString919(), CallType.Get), StringTable.GetString921(), CallType.Get), StringTable.GetString843(), CallType.Get))
                            Dim textFrame As Object = CallByName(CallByName(CallByName(CallByName(CallByName(target, StringTable.GetString870(), CallType.Get, shapeIndex), StringTable.GetString919(), CallType.Get), StringTable.GetString922(), CallType.Get, rowIndex, columnIndex), StringTable.GetString862(), CallType.Get), StringTable.GetString871(), CallType.Get)
                            _totalWords = _totalWords + CallByName(CallByName(CallByName(textFrame, StringTable.GetString873(), CallType.Get), StringTable.GetString190(), CallType.Get), StringTable.GetString843(), CallType.Get)
                            ' Every occurrence of the GetString878 string is replaced with the
                            ' GetString81 string before Len is taken. The length added is
                            ' therefore the text's length after that replacement.
                            _charactersNoSpaces += Len(Replace(CStr(CallByName(CallByName(textFrame, StringTable.GetString873(), CallType.Get), StringTable.GetString877(), CallType.Get)), StringTable.GetString878(), StringTable.GetString81()))
                            _charactersWithSpaces = _charactersWithSpaces + CallByName(CallByName(CallByName(textFrame, StringTable.GetString873(), CallType.Get), StringTable.GetString216(), CallType.Get), StringTable.GetString843(), CallType.Get)
                            ' The cell's frame reference is released before the next cell is read.
                            textFrame = Nothing
                        Next
                    Next
                End If

                '-> Text boxes
                If CBool(CallByName(CallByName(target, StringTable.GetString870(), CallType.Get, shapeIndex), StringTable.GetString923(), CallType.Get)) Then
                    ' The shape's frame is counted only when this second property also reads True,
                    ' so a shape that passes the first check without it adds nothing.
                    If CBool(CallByName(CallByName(CallByName(target, StringTable.GetString870(), CallType.Get, shapeIndex), StringTable.GetString871(), CallType.Get), StringTable.GetString872(), CallType.Get)) Then
                        _totalWords = _totalWords + CallByName(CallByName(CallByName(CallByName(CallByName(target, StringTable.GetString870(), CallType.Get, shapeIndex), StringTable.GetString871(), CallType.Get), StringTable.GetString873(), CallType.Get), StringTable.GetString190(), CallType.Get), StringTable.GetString843(), CallType.Get)
                        _charactersNoSpaces = _charactersNoSpaces + Len(Replace(CStr(CallByName(CallByName(CallByName(CallByName(target, StringTable.GetString870(), CallType.Get, shapeIndex), StringTable.GetString871(), CallType.Get), StringTable.GetString873(), CallType.Get), StringTable.GetString877(), CallType.Get)), StringTable.GetString878(), StringTable.GetString81()))
                        _charactersWithSpaces = _charactersWithSpaces + CallByName(CallByName(CallByName(CallByName(CallByName(target, StringTable.GetString870(), CallType.Get, shapeIndex), StringTable.GetString871(), CallType.Get), StringTable.GetString873(), CallType.Get), StringTable.GetString216(), CallType.Get), StringTable.GetString843(), CallType.Get)
                    End If
                End If
            Next
        End Sub

    End Class
End Namespace
