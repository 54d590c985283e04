Imports VALLERIA
Namespace Global.SystemRoutines
Partial Module GeneralModel
    ' 数值保留 digits 位小数 (2 位或 4 位)
    Private Function ChangePrecision(ByVal Value As Object, Optional ByVal Digits As Object = 4) As Object
        ' Digits defaults to 4 when omitted; rounding and any handling of empty or non-numeric
        ' Value come from gfStr2Deci, whose result is returned as is.
        Return modPublic_System.gfStr2Deci(Value, Digits)
    End Function
End Module
End Namespace
