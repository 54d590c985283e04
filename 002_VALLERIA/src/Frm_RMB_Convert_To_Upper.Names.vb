''' <summary>
''' 金额输入的公用过程 (人民币大小写、收入录入等窗体调用): 大写金额、范围检查、格式化和数字键盘。
''' </summary>
Friend Class CAcc
    '小写金额转为人民币大写
    Public Shared Function ToUpperMoney(ByVal amount As Object) As String
        Return SystemRoutines.AppRoutines.AmountToChineseCapitals(amount)
    End Function

    '检查金额是否为数字并在 minValue 到 maxValue 之间 (不合格时提示并清空)
    Public Shared Function CheckAcc(ByVal txt As Object, ByVal minValue As Double, ByVal maxValue As Double) As Boolean
        Return CheckNumberRange(txt, minValue, maxValue)
    End Function

    '金额显示为两位小数的格式，如 "1,900.00"
    Public Shared Sub SetAcc(ByVal txt As Object)
        txt.Text = CStr(Format_Amount(txt.Text, 2))
    End Sub

    '在文本框下方显示数字键盘
    Public Shared Sub ShowNumPad(ByVal frm As Object, ByVal txt As Object, ByVal yOffset As Integer, ByVal xOffset As Integer)
        Show_Calculator(frm, txt, yOffset, xOffset)
    End Sub
End Class

Partial Public Class Frm_RMB_Convert_To_Upper

    ' The names this window uses for the operation log and for releasing a closed window.
    Private Class GetIniFile
        Public Shared ReadOnly Property GetIniFileInstance As clsSystemLogRecord
            Get
                Return SystemLogRecord
            End Get
        End Property
    End Class

    Private Class cCommonFun
        Public Shared Sub RemoveFromList(ByVal frm As Form)
            FormManagement.FormRoutines.ReleaseMemoryOnFormClose(frm)
        End Sub
    End Class

End Class
