' Counts words and characters in a file opened through a late-bound automation object, which is
' driven by CallByName and reflection with every member name taken from StringTable.
' CountWithExcel clears the totals and fixes the thread culture. It creates the shared _excelApp
' on first use, opens _filePath and hands off to CountWorkbookWords. That method adds figures for
' each indexed part and its shapes into _totalWords, _charactersNoSpaces and
' _charactersWithSpaces. UpdateLinesAndPages and UpdateTabTotals then read those totals.
' releaseObjects and the culture restore run on both the success path and the failure path.
Imports System.Reflection
Imports System.Threading
Imports Localization

Namespace WordCount_Mini
Partial Public Class frmMain
    Inherits Form

#Region "Variables"

    ''' <summary>
    ''' Holds the one automation instance, which is created lazily and kept across counts. Later
    ''' calls reuse it and skip the setup property writes.
    ''' </summary>
    Private _excelApp As Object

#End Region

#Region "Execute Count"

    ''' <summary>
    ''' Runs one whole count for _filePath and reports it through UpdateTabTotals. On any exception,
    ''' the message goes into the fifth subitem of _selectedItem, so _selectedItem must be set
    ''' before this is called.
    ''' </summary>
    Private Sub CountWithExcel()

        ' Clears the running totals first, because CountWorkbookWords only adds to them.
        ResetTotals()

        ' Switch the thread to a fixed culture while counting
        Dim userCulture As System.Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' The fixed culture governs number formatting during counting, including the string test
        ' on _totalWords in CountWorkbookWords.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(StringTable.GetString886())

        Try

            ' The creation and the three property writes happen only once per form instance, not
            ' once per count.
            If _excelApp Is Nothing Then

                ' The second argument is the server-name parameter of CreateObject.
                _excelApp = CreateObject(StringTable.GetString887(), StringTable.GetString81())
                CallByName(_excelApp, StringTable.GetString888(), CallType.Let, True)
                CallByName(_excelApp, StringTable.GetString889(), CallType.Let, False)
                CallByName(_excelApp, StringTable.GetString844(), CallType.Let, False)

            End If

            ' The collection is fetched again on every count, because the application object
            ' outlives each opened file.
            Dim workbooks As Object = CallByName(_excelApp, StringTable.GetString890(), CallType.Get)
            ' InvokeMember pairs the argument array with the names array by position. Here
            ' _filePath, GetString81 and False go to the parameters named by GetString891,
            ' GetString892 and GetString849, so their order in the callee's signature does not
            ' matter.
            workbooks.GetType().InvokeMember(StringTable.GetString846(), BindingFlags.InvokeMethod, Nothing, workbooks, New Object() {_filePath, StringTable.GetString81(), False}, Nothing, Nothing, New String() {StringTable.GetString891(), StringTable.GetString892(), StringTable.GetString849()})

            ' If this property reads Nothing, counting and the tab update are skipped. Release and
            ' culture restore still follow.
            If CallByName(_excelApp, StringTable.GetString893(), CallType.Get) IsNot Nothing Then
                CountWorkbookWords()
                UpdateTabTotals(StringTable.GetString777())
            End If

            ' Cleanup is written out again in the Catch rather than in a Finally block, so any new
            ' cleanup step must be added to both places.
            releaseObjects()

            ' Set culture back to what the user has it set to
            Threading.Thread.CurrentThread.CurrentCulture = userCulture

        Catch ex As Exception
            ' Only the fifth subitem is changed. The totals keep whatever ResetTotals and any
            ' partial count left in them.
            SetControlText(ResultsList, _selectedItem.SubItems(4), ex.Message)
            _hasError = True
            ' A document the failure left open is released as after a count.
            releaseObjects()
            ' Set culture back to what the user has it set to
            Threading.Thread.CurrentThread.CurrentCulture = userCulture
        End Try
    End Sub

    ''' <summary>
    ''' Adds to the three totals for every index up to the count read from the application object,
    ''' plus figures from shapes when chkExcelShapes is ticked. It expects _excelApp to hold an open
    ''' file, which CountWithExcel ensures before calling it.
    ''' </summary>
    Private Sub CountWorkbookWords()

        ' A failing late-bound call skips only its own statement, so that step adds nothing and
        ' the loop goes on. Errors raised here never reach the Catch in CountWithExcel.
        On Error Resume Next

        Dim shape As Object
        Dim sheetIndex As Integer
        Dim rangeAddress As String
        Dim itemIndex As Integer

        ' A For loop evaluates its upper bound once, so the count is read a single time. A count
        ' of zero skips straight to UpdateLinesAndPages.
        For sheetIndex = 1 To CInt(CallByName(CallByName(CallByName(_excelApp, StringTable.GetString894(), CallType.Get), StringTable.GetString895(), CallType.Get), StringTable.GetString843(), CallType.Get))

            ' The reads below go through an application-level object rather than the sheet at sheetIndex. This
            ' call on sheetIndex must therefore come first, or every pass would count the same sheet.
            CallByName(CallByName(_excelApp, StringTable.GetString895(), CallType.Get, sheetIndex), StringTable.GetString623(), CallType.Method)

            ' The address is read once per pass and spliced into three different query strings, so
            ' all three counts cover the same range.
            rangeAddress = CStr(CallByName(CallByName(CallByName(CallByName(_excelApp, StringTable.GetString896(), CallType.Get), StringTable.GetString897(), CallType.Get), StringTable.GetString898(), CallType.Get), StringTable.GetString899(), CallType.Get))

            ' The addition is late-bound, so the type of the returned value and of _totalWords
            ' decides the result type.
            _totalWords = _totalWords + CallByName(CallByName(_excelApp, StringTable.GetString896(), CallType.Get), StringTable.GetString139(), CallType.Get, StringTable.GetString900() & rangeAddress & StringTable.GetString901() & rangeAddress & StringTable.GetString902() & rangeAddress & StringTable.GetString903())

            ' The culture set in CountWithExcel decides how _totalWords formats here. If that text
            ' starts with the string-table marker, the word total is zeroed and no further sheets
            ' are read. Totals already added to the two character counts are kept.
            If Mid(_totalWords.ToString, 1, 1) = StringTable.GetString904() Then
                _totalWords = 0
                Exit For
            End If

            ' The character counts come from the same call as the word count, with different text
            ' wrapped around rangeAddress.
            _charactersNoSpaces = _charactersNoSpaces + CallByName(CallByName(_excelApp, StringTable.GetString896(), CallType.Get), StringTable.GetString139(), CallType.Get, StringTable.GetString905() & rangeAddress & StringTable.GetString906())
            _charactersWithSpaces = _charactersWithSpaces + CallByName(CallByName(_excelApp, StringTable.GetString896(), CallType.Get), StringTable.GetString139(), CallType.Get, StringTable.GetString907() & rangeAddress & StringTable.GetString908())

            ' Marker text is added only while chkExcelShapes is ticked.
            If chkExcelShapes.Checked = True Then

                ' For Each enumerates the late-bound collection through its enumerator. The shape
                ' type is re-read for each test below.
                For Each shape In CallByName(CallByName(_excelApp, StringTable.GetString896(), CallType.Get), StringTable.GetString870(), CallType.Get)

                    ' Both shape types read their text through the same GetString871,
                    ' GetString216, GetString877 chain. The words added are the characters the
                    ' Replace call drops plus one; for example, a text where Replace drops two
                    ' characters adds 3. _charactersNoSpaces gets the length after Replace, and
                    ' _charactersWithSpaces gets the full length.
                    If CallByName(shape, StringTable.GetString875(), CallType.Get) = 1 Or CallByName(shape, StringTable.GetString875(), CallType.Get) = 17 Then

                        _totalWords = _totalWords + Len(CallByName(CallByName(CallByName(shape, StringTable.GetString871(), CallType.Get), StringTable.GetString216(), CallType.Get), StringTable.GetString877(), CallType.Get)) - Len(Replace(CStr(CallByName(CallByName(CallByName(shape, StringTable.GetString871(), CallType.Get), StringTable.GetString216(), CallType.Get), StringTable.GetString877(), CallType.Get)), StringTable.GetString878(), StringTable.GetString81(), 1)) + 1
                        _charactersNoSpaces = _charactersNoSpaces + Len(Replace(CStr(CallByName(CallByName(CallByName(shape, StringTable.GetString871(), CallType.Get), StringTable.GetString216(), CallType.Get), StringTable.GetString877(), CallType.Get)), StringTable.GetString878(), StringTable.GetString81(), 1))
                        _charactersWithSpaces = _charactersWithSpaces + Len(CallByName(CallByName(CallByName(shape, StringTable.GetString871(), CallType.Get), StringTable.GetString216(), CallType.Get), StringTable.GetString877(), CallType.Get))

                    End If

                    ' The tests are separate Ifs, but the type values are distinct, so a shape
                    ' falls into at most one branch.
                    If CallByName(shape, StringTable.GetString875(), CallType.Get) = 24 Then

                        ' Every item of the collection is counted with the same formula as a
                        ' single shape. Its text is reached through GetString876 instead of the
                        ' GetString871 and GetString216 pair.
                        For itemIndex = 1 To CInt(CallByName(CallByName(shape, StringTable.GetString909(), CallType.Get), StringTable.GetString843(), CallType.Get))
                            _totalWords = _totalWords + Len(CallByName(CallByName(CallByName(CallByName(shape, StringTable.GetString909(), CallType.Get), StringTable.GetString910(), CallType.Get, itemIndex), StringTable.GetString876(), CallType.Get), StringTable.GetString877(), CallType.Get)) - Len(Replace(CStr(CallByName(CallByName(CallByName(CallByName(shape, StringTable.GetString909(), CallType.Get), StringTable.GetString910(), CallType.Get, itemIndex), StringTable.GetString876(), CallType.Get), StringTable.GetString877(), CallType.Get)), StringTable.GetString878(), StringTable.GetString81(), 1)) + 1
                            _charactersNoSpaces = _charactersNoSpaces + Len(Replace(CStr(CallByName(CallByName(CallByName(CallByName(shape, StringTable.GetString909(), CallType.Get), StringTable.GetString910(), CallType.Get, itemIndex), StringTable.GetString876(), CallType.Get), StringTable.GetString877(), CallType.Get)), StringTable.GetString878(), StringTable.GetString81(), 1))
                            _charactersWithSpaces = _charactersWithSpaces + Len(CallByName(CallByName(CallByName(CallByName(shape, StringTable.GetString909(), CallType.Get), StringTable.GetString910(), CallType.Get, itemIndex), StringTable.GetString876(), CallType.Get), StringTable.GetString877(), CallType.Get))
                        Next

                    End If

                    ' Items here use the same text chain as a single shape, one level deeper, so
                    ' each item adds words, spaceless characters and full characters just as a
                    ' single shape does.
                    If CallByName(shape, StringTable.GetString875(), CallType.Get) = 21 Then

                        For itemIndex = 1 To CInt(CallByName(CallByName(shape, StringTable.GetString909(), CallType.Get), StringTable.GetString843(), CallType.Get))
                            _totalWords = _totalWords + Len(CallByName(CallByName(CallByName(CallByName(CallByName(shape, StringTable.GetString909(), CallType.Get), StringTable.GetString910(), CallType.Get, itemIndex), StringTable.GetString871(), CallType.Get), StringTable.GetString216(), CallType.Get), StringTable.GetString877(), CallType.Get)) - Len(Replace(CStr(CallByName(CallByName(CallByName(CallByName(CallByName(shape, StringTable.GetString909(), CallType.Get), StringTable.GetString910(), CallType.Get, itemIndex), StringTable.GetString871(), CallType.Get), StringTable.GetString216(), CallType.Get), StringTable.GetString877(), CallType.Get)), StringTable.GetString878(), StringTable.GetString81(), 1)) + 1
                            _charactersNoSpaces = _charactersNoSpaces + Len(Replace(CStr(CallByName(CallByName(CallByName(CallByName(CallByName(shape, StringTable.GetString909(), CallType.Get), StringTable.GetString910(), CallType.Get, itemIndex), StringTable.GetString871(), CallType.Get), StringTable.GetString216(), CallType.Get), StringTable.GetString877(), CallType.Get)), StringTable.GetString878(), StringTable.GetString81(), 1))
                            _charactersWithSpaces = _charactersWithSpaces + Len(CallByName(CallByName(CallByName(CallByName(CallByName(shape, StringTable.GetString909(), CallType.Get), StringTable.GetString910(), CallType.Get, itemIndex), StringTable.GetString871(), CallType.Get), StringTable.GetString216(), CallType.Get), StringTable.GetString877(), CallType.Get))

                        Next

                    End If

                Next

            End If

        Next

        ' Lines and pages are computed even after the loop stops early.
        UpdateLinesAndPages()

    End Sub

#End Region

End Class
End Namespace
