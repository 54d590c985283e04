Imports VALLERIA
Imports System.Reflection
Namespace Global.afPP5F3PPY0qOlwCnf
Partial Module kpIQrfgo5pplo2IeCt

    Private cHIrRvbkEYC As Object
    Private HJgrRSiWP9C As Object

    Sub jLdrV6WjWjn(ByVal c As Object, ByVal dsd As Integer, ByVal gtd As Integer)
        c.Min = dsd
        c.Max = gtd
        c.Visible = True
        c.Value = c.Min
        ' The range is dsd To dsd, so the loop body runs exactly once.
        For i = dsd To dsd
            c.Value = i
        Next i
        c.Visible = False

        c.Value = c.Min
    End Sub

    Function trGrV4TpAL6(ByVal ds As Object, ByVal dg As Object, ByVal xp As Object, ByVal TJ As Object, ByVal sjg As Object) As Integer
        Dim exportResult As Integer
        Try
            cHIrRvbkEYC = CreateObject("Excel.Application")
            ' Suppresses Excel prompts so SaveAs does not stop to ask about overwriting.
            cHIrRvbkEYC.DisplayAlerts = False
            exportResult = q9lrVk019Tx(dg, xp, TJ, sjg)
            If exportResult = -1 Then HJgrRSiWP9C.SaveAs(ds)
            HJgrRSiWP9C.Close()
            cHIrRvbkEYC.Quit() '//退出Excel
            If System.Runtime.InteropServices.Marshal.IsComObject(cHIrRvbkEYC) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(cHIrRvbkEYC)  '//释放EXCEL对象
            HJgrRSiWP9C = Nothing
            cHIrRvbkEYC = Nothing
            ' The completion message and the -1 result both need -1 from the export step.
            If exportResult = -1 Then
                With xp
                    .Value = .Maximum
                End With
                MsgBox("数据导出完成！", MsgBoxStyle.Exclamation, "持家系统提示")
            End If
            Return If(exportResult = -1, -1, 0)
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
            ' Any error shows its message and returns 0.
            trGrV4TpAL6 = 0
        End Try
    End Function

End Module
End Namespace
