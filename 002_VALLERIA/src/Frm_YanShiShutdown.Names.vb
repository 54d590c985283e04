Partial Public Class Frm_YanShiShutdown

    ' The names this window uses for the stored settings (table YanShi), the log and the empty test.

    Private ReadOnly Property g_SysInfo As clsSystemInfo
        Get
            Return SystemInfo
        End Get
    End Property

    Private ReadOnly Property g_World_Sys_Info As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private Function g_IsNullValue(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

End Class
