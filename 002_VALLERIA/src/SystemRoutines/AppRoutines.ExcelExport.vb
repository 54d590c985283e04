' Exports a grid to an Excel file through late-bound COM automation. ExportGridToExcel starts
' Excel and has WriteGridToWorkbook fill the shared ExcelWorkbook field. It saves only when that
' step returns -1, then closes, quits and releases the COM objects. ResetProgressBar sets a bar's
' range and leaves it hidden at its minimum.
Imports VALLERIA
Imports System.Reflection
Namespace Global.SystemRoutines
Partial Module AppRoutines

    ''' <summary>
    ''' Module-level state shared between ExportGridToExcel and WriteGridToWorkbook, and cleared
    ''' after each export.
    ''' </summary>
    Private ExcelApp As Object
    Private ExcelWorkbook As Object

    Sub ResetProgressBar(ByVal bar As Object, ByVal minValue As Integer, ByVal maxValue As Integer)
        bar.Min = minValue
        bar.Max = maxValue
        bar.Visible = True
        bar.Value = bar.Min
        ' The range is minValue To minValue, so the loop body runs exactly once.
        For i = minValue To minValue
            bar.Value = i
        Next i
        bar.Visible = False

        bar.Value = bar.Min
    End Sub

    Function ExportGridToExcel(ByVal filePath As Object, ByVal grid As Object, ByVal progressBar As Object, ByVal lblInfo As Object, ByVal ctlView As Object) As Integer
        Dim exportResult As Integer
        Try
            ExcelApp = CreateObject("Excel.Application")
            ' With alerts off, Excel shows no prompts during the save and close.
            ExcelApp.DisplayAlerts = False
            exportResult = WriteGridToWorkbook(grid, progressBar, lblInfo, ctlView)
            If exportResult = -1 Then ExcelWorkbook.SaveAs(filePath)
            ExcelWorkbook.Close()
            ExcelApp.Quit() '//退出Excel
            ' The IsComObject check keeps ReleaseComObject from throwing on a non-COM value.
            If System.Runtime.InteropServices.Marshal.IsComObject(ExcelApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(ExcelApp)  '//释放EXCEL对象
            ExcelWorkbook = Nothing
            ExcelApp = Nothing
            ' The completion message and the -1 result both need -1 from the export step.
            If exportResult = -1 Then
                With progressBar
                    .Value = .Maximum
                End With
                MsgBox("数据导出完成！", MsgBoxStyle.Exclamation, "持家系统提示")
            End If
            ' Any other result from the export step, for example 5, maps to 0.
            Return If(exportResult = -1, -1, 0)
        Catch ex As Exception
            ' Any exception, including one from CreateObject, is reported to the user and gives a
            ' result of 0.
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
            ExportGridToExcel = 0
        End Try
    End Function

End Module
End Namespace
