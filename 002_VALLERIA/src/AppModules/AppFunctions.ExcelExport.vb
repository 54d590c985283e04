' Copies a grid-like object into the first worksheet of the workbook taken from the shared
' ExcelApp, moving a progress object and a status label along as it goes. All grid, sheet and
' progress access is late-bound through CallByName, with member names fetched from GetHiddenText.
' One header row is written first, then one sheet row per grid row; each data row gets its cell
' colours and then its values. The shared ExcelApp must be set before the call, and ExcelWorkbook
' is overwritten as a side effect.
Imports VALLERIA
Imports StringLookup.HiddenStringTable

Namespace Global.AppModules
    Partial Module AppFunctions
        Public Function WriteGridToWorkbook(ByVal source As Object, ByVal progress As Object, ByVal statusLabel As Object, ByVal container As Object) As Object
            Dim rowValues() As Object
            Dim col As Long
            Dim lastCol As Long
            Dim result As Object
            Dim headerValues() As Object
            Dim row As Long
            Dim rowCount As Long
            Dim cellColor As Color
            Dim cellValue As Object
            Dim statusText As String
            Dim sheet As Object
            Dim colorValue As Integer
            Dim dataGrid As Object
            Dim chunkCount As Integer
            statusText = ""
            result = 0
            Try
                ' Reassigns the module-level ExcelWorkbook from the shared ExcelApp, so any other
                ' code reading ExcelWorkbook afterwards sees this workbook.
                ExcelWorkbook = CallByName(CallByName(ExcelApp, GetHiddenText(787406), CallType.Get), GetHiddenText(787428), CallType.Get)
                ' Passing 1 picks the first item of the workbook collection, and every later write
                ' targets it.
                sheet = CallByName(ExcelWorkbook, GetHiddenText(787438), CallType.Get, 1)
                CType(container, Control).Visible = True
                dataGrid = source
                rowCount = CLng(CallByName(dataGrid, GetHiddenText(787462), CallType.Get))
                lastCol = CLng(CallByName(dataGrid, GetHiddenText(787482), CallType.Get))
                chunkCount = CInt(rowCount / 100 + 1)
                ' Initialises the progress object: two members are set to 1 and one to rowCount,
                ' so the loop below runs from 1 up to a ceiling of rowCount.
                CallByName(progress, GetHiddenText(787508), CallType.Let, 1)
                CallByName(progress, GetHiddenText(787526), CallType.Let, rowCount)
                CallByName(progress, GetHiddenText(787544), CallType.Let, 1)
                ' The array has lastCol + 1 slots. Slot 0 comes from a separate, non-indexed
                ' source, and slots 1..lastCol come from grid columns 0..lastCol-1.
                ReDim headerValues(lastCol)
                cellValue = CallByName(CallByName(dataGrid, GetHiddenText(787558), CallType.Get), GetHiddenText(787596), CallType.Get)
                ' Each value is converted the same way. Null or DBNull becomes "", and dates are
                ' kept as they are. Anything else is concatenated after a prefix, which turns
                ' numbers into strings.
                If Not IsEmptyOrDbNull(cellValue) Then
                    If IsDate(cellValue) Then
                        headerValues(0) = cellValue
                    Else
                        headerValues(0) = GetHiddenText(787610) & cellValue
                    End If
                Else
                    headerValues(0) = ""
                End If
                For col = 1 To lastCol
                    cellValue = CallByName(CallByName(CallByName(dataGrid, GetHiddenText(787616), CallType.Get, CInt(col) - 1), GetHiddenText(787634), CallType.Get), GetHiddenText(787658), CallType.Get)
                    If Not IsEmptyOrDbNull(cellValue) Then
                        If IsDate(cellValue) Then
                            headerValues(col) = cellValue
                        Else
                            headerValues(col) = GetHiddenText(787672) & cellValue
                        End If
                    Else
                        headerValues(col) = ""
                    End If
                Next
                ' Assigning the whole array to the range from (1,1) to (1,lastCol+1) fills the
                ' header row in one call rather than one call per cell.
                CallByName(sheet, GetHiddenText(787678), CallType.Let,
                           CallByName(sheet, GetHiddenText(787692), CallType.Get, 1, 1),
                           CallByName(sheet, GetHiddenText(787706), CallType.Get, 1, lastCol + 1),
                           headerValues)
                ReDim rowValues(lastCol)
                ' Grid row r lands on sheet row r + 2 because the header occupies row 1. For
                ' example, grid row 0 becomes sheet row 2.
                For row = 0 To rowCount - 1
                    ' Increments the progress value while it is below its ceiling; otherwise it
                    ' pins the value at the ceiling, so the value never passes rowCount.
                    If CallByName(progress, GetHiddenText(787720), CallType.Get) < CallByName(progress, GetHiddenText(787734), CallType.Get) Then
                        CallByName(progress, GetHiddenText(787752), CallType.Let, CallByName(progress, GetHiddenText(787766), CallType.Get) + 1)
                    Else
                        CallByName(progress, GetHiddenText(787780), CallType.Let, CallByName(progress, GetHiddenText(787794), CallType.Get))
                    End If
                    statusText = GetHiddenText(787812) & CallByName(progress, GetHiddenText(787826), CallType.Get) & GetHiddenText(787844) & CallByName(progress, GetHiddenText(787862), CallType.Get) & GetHiddenText(787876)
                    ' The percentage is value divided by ceiling with zero decimals. For example,
                    ' 50 of 200 shows "25%".
                    statusText &= FormatPercent(CallByName(progress, GetHiddenText(787892), CallType.Get) / CallByName(progress, GetHiddenText(787906), CallType.Get), 0)
                    CType(statusLabel, Label).Text = statusText
                    ' The loop runs synchronously, so this Refresh forces the container to repaint
                    ' and the label text to appear before the export finishes.
                    CType(container, Control).Refresh()
                    cellValue = CallByName(CallByName(CallByName(dataGrid, GetHiddenText(787924), CallType.Get, row), GetHiddenText(787936), CallType.Get), GetHiddenText(787960), CallType.Get)
                    If Not IsEmptyOrDbNull(cellValue) Then
                        If IsDate(cellValue) Then
                            rowValues(0) = cellValue
                        Else
                            rowValues(0) = GetHiddenText(787974) & cellValue
                        End If
                    Else
                        rowValues(0) = ""
                    End If
                    For col = 1 To lastCol
                        cellValue = CallByName(CallByName(CallByName(dataGrid, GetHiddenText(787980), CallType.Get, row), GetHiddenText(787992), CallType.Get, CInt(col) - 1), GetHiddenText(788006), CallType.Get)
                        If Not IsEmptyOrDbNull(cellValue) Then
                            If IsDate(cellValue) Then
                                rowValues(col) = cellValue
                            Else
                                rowValues(col) = GetHiddenText(788020) & cellValue
                            End If
                        Else
                            rowValues(col) = ""
                        End If
                        ' Colour fallback: the cell colour is tried first, then the colour read
                        ' from the row. If both give a Win32 value of 0, white (16777215) is used.
                        ' Both black and an unset colour translate to 0, so either one falls
                        ' through to the next source.
                        cellColor = CType(CallByName(CallByName(CallByName(CallByName(dataGrid, GetHiddenText(788026), CallType.Get, row), GetHiddenText(788038), CallType.Get, CInt(col) - 1), GetHiddenText(788052), CallType.Get), GetHiddenText(788066), CallType.Get), Color)
                        colorValue = ColorTranslator.ToWin32(cellColor)
                        If colorValue = 0 Then
                            cellColor = CType(CallByName(CallByName(CallByName(dataGrid, GetHiddenText(788088), CallType.Get, row), GetHiddenText(788100), CallType.Get), GetHiddenText(788136), CallType.Get), Color)
                            colorValue = ColorTranslator.ToWin32(cellColor)
                            If colorValue = 0 Then
                                colorValue = 16777215
                            End If
                        End If
                        ' The colour of grid column col - 1 fills sheet column col + 1.
                        CallByName(CallByName(CallByName(sheet, GetHiddenText(788158), CallType.Get, row + 2, col + 1), GetHiddenText(788172), CallType.Get), GetHiddenText(788192), CallType.Let, colorValue)
                        If col = lastCol Then
                            ' The final colour is written again to column lastCol + 1.
                            CallByName(CallByName(CallByName(sheet, GetHiddenText(788206), CallType.Get, row + 2, lastCol + 1), GetHiddenText(788220), CallType.Get), GetHiddenText(788240), CallType.Let, colorValue)
                        End If
                    Next
                    ' The row's values are written as one array after its colours, reusing
                    ' rowValues. Every slot is reassigned on each pass, so no stale value survives
                    ' from the previous row.
                    CallByName(sheet, GetHiddenText(788254), CallType.Let,
                               CallByName(sheet, GetHiddenText(788268), CallType.Get, row + 2, 1),
                               CallByName(sheet, GetHiddenText(788282), CallType.Get, row + 2, lastCol + 1),
                               rowValues)
                Next
                dataGrid = Nothing
                ' -1 is the Visual Basic numeric form of True and marks success. Result stays 0 if
                ' anything throws.
                result = -1
            Catch ex As Exception
                ' On any failure the user sees the exception message and the function returns 0.
                ' Rows already written before the error stay on the sheet.
                MsgBox(GetHiddenText(788296) & ex.Message, MsgBoxStyle.Exclamation, GetHiddenText(788332))
            End Try
            Return result
        End Function
    End Module
End Namespace
