' Copies a grid-like object's headers, cell values and cell background colours into the first
' worksheet of a new workbook created on the shared ExcelApp, and keeps that workbook in the
' module-level ExcelWorkbook. WriteGridToWorkbook writes one header row, then one sheet row per
' grid row. The row header goes in sheet column 1, and the grid column at zero-based index n goes
' in sheet column n+2. While it loops, it advances the progress bar and redraws the view so the
' label shows how far it has got. It returns -1 on success and 0 after any exception, which it
' reports in a message box.
Imports VALLERIA
Namespace Global.SystemRoutines
Partial Module AppRoutines

    Function WriteGridToWorkbook(ByVal dgResart As Object, ByVal SysProsBar As Object, ByVal lblInfo As Object, ByVal ctlView As Object) As Object
        Dim ResunStr As String = ""
        Dim WorksheetOb As Object
        Dim HeaderArr() As Object
        Dim RowArr() As Object
        Dim ColIdx As Long
        Dim ColCount As Long
        Dim RowIdx As Long
        Dim RowTotal As Long
        Dim CellValue As Object
        Dim CellColor As Integer
        Dim CellBackColor As Color
        Dim StepCount As Integer
        ' This stays 0 unless every row has been written, so callers can test for -1.
        WriteGridToWorkbook = 0
        Try
            ExcelWorkbook = ExcelApp.Workbooks.Add
            WorksheetOb = ExcelWorkbook.Worksheets(1)
            CType(ctlView, Control).Visible = True
            With dgResart
                RowTotal = .RowCount
                ColCount = .ColumnCount
                StepCount = CInt(RowTotal / 100 + 1)
                SysProsBar.Minimum = 1
                SysProsBar.Maximum = RowTotal
                SysProsBar.Value = SysProsBar.Minimum
                ' ReDim with ColCount gives ColCount+1 slots, 0 to ColCount. Slot 0 holds the
                ' top-left header and slot k holds column k-1's header, so 3 columns fill A1:D1.
                ReDim HeaderArr(ColCount)
                CellValue = .TopLeftHeaderCell.Value
                If Not IsEmptyValue(CellValue) Then
                    If IsDate(CellValue) Then
                        HeaderArr(0) = CellValue
                    Else
                        ' The leading apostrophe makes Excel store the value as text. Date values
                        ' go in unprefixed so they stay dates.
                        HeaderArr(0) = "'" & CellValue
                    End If
                Else
                    HeaderArr(0) = ""
                End If
                For ColIdx = 1 To ColCount
                    CellValue = .Columns(CInt(ColIdx) - 1).HeaderCell.Value
                    If Not IsEmptyValue(CellValue) Then
                        If IsDate(CellValue) Then
                            HeaderArr(ColIdx) = CellValue
                        Else
                            HeaderArr(ColIdx) = "'" & CellValue
                        End If
                    Else
                        HeaderArr(ColIdx) = ""
                    End If
                Next ColIdx
                ' A one-dimensional array assigned to a one-row range fills it left to right in a
                ' single call.
                WorksheetOb.Range(WorksheetOb.Cells(1, 1), WorksheetOb.Cells(1, ColCount + 1)) = HeaderArr
                ReDim RowArr(ColCount)

                For RowIdx = 0 To RowTotal - 1
                    With SysProsBar
                        ' Value starts at Minimum (1) and is bumped before each row, then held at
                        ' Maximum so it never goes past it.
                        If .Value < .Maximum Then
                            .Value += 1
                        Else
                            .Value = .Maximum
                        End If
                    End With
                    ResunStr = "导出总数为" & SysProsBar.Maximum & "条，当前导出第" & SysProsBar.Value & "条，已完成 "
                    ResunStr &= FormatPercent(SysProsBar.Value / SysProsBar.Maximum, 0)
                    CType(lblInfo, Label).Text = ResunStr
                    ' Repainting on every row lets the label update while this loop keeps the UI
                    ' thread busy.
                    CType(ctlView, Control).Refresh()
                    CellValue = .Rows(RowIdx).HeaderCell.Value
                    If Not IsEmptyValue(CellValue) Then
                        If IsDate(CellValue) Then
                            RowArr(0) = CellValue
                        Else
                            RowArr(0) = "'" & CellValue
                        End If
                    Else
                        RowArr(0) = ""
                    End If
                    For ColIdx = 1 To ColCount
                        CellValue = .Rows(RowIdx).Cells(CInt(ColIdx) - 1).Value
                        If Not IsEmptyValue(CellValue) Then
                            If IsDate(CellValue) Then
                                RowArr(ColIdx) = CellValue
                            Else
                                RowArr(ColIdx) = "'" & CellValue
                            End If
                        Else
                            RowArr(ColIdx) = ""
                        End If
                        CellBackColor = CType(.Rows(RowIdx).Cells(CInt(ColIdx) - 1).Style.BackColor, Color)
                        CellColor = ColorTranslator.ToWin32(CellBackColor)
                        ' ToWin32 gives 0 for an unset style colour, so the row's default style
                        ' colour is tried next, then a fixed colour value.
                        If CellColor = 0 Then
                            CellBackColor = CType(.Rows(RowIdx).DefaultCellStyle.BackColor, Color)
                            CellColor = ColorTranslator.ToWin32(CellBackColor)
                            If CellColor = 0 Then
                                CellColor = 16777215
                            End If
                        End If
                        ' Sheet row RowIdx+2 and column ColIdx+1 skip the header row and the
                        ' row-header column, so grid row 0, column 0 lands in B2.
                        WorksheetOb.Cells(RowIdx + 2, ColIdx + 1).Interior.Color = CellColor
                        ' Colours go to the same sheet column as their values; the final column
                        ' is set once more below.
                        If ColIdx = ColCount Then
                            WorksheetOb.Cells(RowIdx + 2, ColCount + 1).Interior.Color = CellColor
                        End If
                    Next ColIdx
                    ' Values are written after their colours, one range assignment per row.
                    WorksheetOb.Range(WorksheetOb.Cells(RowIdx + 2, 1), WorksheetOb.Cells(RowIdx + 2, ColCount + 1)) = RowArr
                Next RowIdx
            End With
            WriteGridToWorkbook = -1
        Catch ex As Exception
            ' Any failure, including Excel automation errors, ends the export here with the return
            ' value still 0.
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Function
End Module
End Namespace
