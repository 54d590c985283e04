Imports VALLERIA
Imports d5N5F4RpdWOUL186dq.tP2EFTTpDdevTJcmwC

Namespace Global.ETSTJN66JF2kELy8Kc
    Partial Module UNpdn3jjtgQwQ1GIbO
        ''' <summary>
        ''' Returns -1 only after every row is written, or 0 if any step throws. The error then goes
        ''' to a message box and is not rethrown.
        ''' </summary>
        Public Function X0Axg0jiIdD(ByVal source As Object, ByVal progress As Object, ByVal statusLabel As Object, ByVal container As Object) As Object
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
                sm3xHmBUdBv = CallByName(CallByName(eQfxHCawBIA, zbPxagZoIwl(787406), CallType.Get), zbPxagZoIwl(787428), CallType.Get)
                sheet = CallByName(sm3xHmBUdBv, zbPxagZoIwl(787438), CallType.Get, 1)
                CType(container, Control).Visible = True
                dataGrid = source
                rowCount = CLng(CallByName(dataGrid, zbPxagZoIwl(787462), CallType.Get))
                lastCol = CLng(CallByName(dataGrid, zbPxagZoIwl(787482), CallType.Get))
                chunkCount = CInt(rowCount / 100 + 1)
                CallByName(progress, zbPxagZoIwl(787508), CallType.Let, 1)
                CallByName(progress, zbPxagZoIwl(787526), CallType.Let, rowCount)
                CallByName(progress, zbPxagZoIwl(787544), CallType.Let, 1)
                ' Index 0 holds the row header and 1..lastCol hold the columns. So lastCol = 3
                ' gives 4 cells, written to sheet columns 1 to 4.
                ReDim headerValues(lastCol)
                cellValue = CallByName(CallByName(dataGrid, zbPxagZoIwl(787558), CallType.Get), zbPxagZoIwl(787596), CallType.Get)
                ' Dates keep their type. Other values get the prefix, and values flagged here
                ' become an empty string.
                If Not KntxQzGMOsb(cellValue) Then
                    If IsDate(cellValue) Then
                        headerValues(0) = cellValue
                    Else
                        headerValues(0) = zbPxagZoIwl(787610) & cellValue
                    End If
                Else
                    headerValues(0) = ""
                End If
                For col = 1 To lastCol
                    ' Grid columns are zero-based while the array is shifted by one for the row
                    ' header, hence col - 1.
                    cellValue = CallByName(CallByName(CallByName(dataGrid, zbPxagZoIwl(787616), CallType.Get, CInt(col) - 1), zbPxagZoIwl(787634), CallType.Get), zbPxagZoIwl(787658), CallType.Get)
                    If Not KntxQzGMOsb(cellValue) Then
                        If IsDate(cellValue) Then
                            headerValues(col) = cellValue
                        Else
                            headerValues(col) = zbPxagZoIwl(787672) & cellValue
                        End If
                    Else
                        headerValues(col) = ""
                    End If
                Next
                ' The whole header row goes to the sheet in a single range assignment from (1, 1)
                ' to (1, lastCol + 1).
                CallByName(sheet, zbPxagZoIwl(787678), CallType.Let,
                           CallByName(sheet, zbPxagZoIwl(787692), CallType.Get, 1, 1),
                           CallByName(sheet, zbPxagZoIwl(787706), CallType.Get, 1, lastCol + 1),
                           headerValues)
                ReDim rowValues(lastCol)
                ' Sheet row is row + 2 because row 1 holds the headers. Grid row 0 lands on sheet
                ' row 2.
                For row = 0 To rowCount - 1
                    ' The step stops at the upper bound, so the bar never passes its limit.
                    If CallByName(progress, zbPxagZoIwl(787720), CallType.Get) < CallByName(progress, zbPxagZoIwl(787734), CallType.Get) Then
                        CallByName(progress, zbPxagZoIwl(787752), CallType.Let, CallByName(progress, zbPxagZoIwl(787766), CallType.Get) + 1)
                    Else
                        CallByName(progress, zbPxagZoIwl(787780), CallType.Let, CallByName(progress, zbPxagZoIwl(787794), CallType.Get))
                    End If
                    statusText = zbPxagZoIwl(787812) & CallByName(progress, zbPxagZoIwl(787826), CallType.Get) & zbPxagZoIwl(787844) & CallByName(progress, zbPxagZoIwl(787862), CallType.Get) & zbPxagZoIwl(787876)
                    ' Percentage is current over limit, e.g. 50 of 200 gives 25%. With no rows the
                    ' loop never runs, so this division is skipped.
                    statusText &= FormatPercent(CallByName(progress, zbPxagZoIwl(787892), CallType.Get) / CallByName(progress, zbPxagZoIwl(787906), CallType.Get), 0)
                    CType(statusLabel, Label).Text = statusText
                    ' The loop runs on the UI thread, so the label only repaints through this
                    ' forced refresh.
                    CType(container, Control).Refresh()
                    cellValue = CallByName(CallByName(CallByName(dataGrid, zbPxagZoIwl(787924), CallType.Get, row), zbPxagZoIwl(787936), CallType.Get), zbPxagZoIwl(787960), CallType.Get)
                    If Not KntxQzGMOsb(cellValue) Then
                        If IsDate(cellValue) Then
                            rowValues(0) = cellValue
                        Else
                            rowValues(0) = zbPxagZoIwl(787974) & cellValue
                        End If
                    Else
                        rowValues(0) = ""
                    End If
                    For col = 1 To lastCol
                        cellValue = CallByName(CallByName(CallByName(dataGrid, zbPxagZoIwl(787980), CallType.Get, row), zbPxagZoIwl(787992), CallType.Get, CInt(col) - 1), zbPxagZoIwl(788006), CallType.Get)
                        If Not KntxQzGMOsb(cellValue) Then
                            If IsDate(cellValue) Then
                                rowValues(col) = cellValue
                            Else
                                rowValues(col) = zbPxagZoIwl(788020) & cellValue
                            End If
                        Else
                            rowValues(col) = ""
                        End If
                        cellColor = CType(CallByName(CallByName(CallByName(CallByName(dataGrid, zbPxagZoIwl(788026), CallType.Get, row), zbPxagZoIwl(788038), CallType.Get, CInt(col) - 1), zbPxagZoIwl(788052), CallType.Get), zbPxagZoIwl(788066), CallType.Get), Color)
                        colorValue = ColorTranslator.ToWin32(cellColor)
                        ' ToWin32 gives 0 for an unset colour and for black alike. Either falls
                        ' back to the row colour, then to 16777215 (white).
                        If colorValue = 0 Then
                            cellColor = CType(CallByName(CallByName(CallByName(dataGrid, zbPxagZoIwl(788088), CallType.Get, row), zbPxagZoIwl(788100), CallType.Get), zbPxagZoIwl(788136), CallType.Get), Color)
                            colorValue = ColorTranslator.ToWin32(cellColor)
                            If colorValue = 0 Then
                                colorValue = 16777215
                            End If
                        End If
                        ' The colour of grid column col - 1 fills sheet column col + 1.
                        CallByName(CallByName(CallByName(sheet, zbPxagZoIwl(788158), CallType.Get, row + 2, col + 1), zbPxagZoIwl(788172), CallType.Get), zbPxagZoIwl(788192), CallType.Let, colorValue)
                        If col = lastCol Then
                            ' The final colour is written again to column lastCol + 1.
                            CallByName(CallByName(CallByName(sheet, zbPxagZoIwl(788206), CallType.Get, row + 2, lastCol + 1), zbPxagZoIwl(788220), CallType.Get), zbPxagZoIwl(788240), CallType.Let, colorValue)
                        End If
                    Next
                    CallByName(sheet, zbPxagZoIwl(788254), CallType.Let,
                               CallByName(sheet, zbPxagZoIwl(788268), CallType.Get, row + 2, 1),
                               CallByName(sheet, zbPxagZoIwl(788282), CallType.Get, row + 2, lastCol + 1),
                               rowValues)
                Next
                dataGrid = Nothing
                result = -1
            Catch ex As Exception
                MsgBox(zbPxagZoIwl(788296) & ex.Message, MsgBoxStyle.Exclamation, zbPxagZoIwl(788332))
            End Try
            Return result
        End Function
    End Module
End Namespace
