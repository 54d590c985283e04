''' <summary>
''' The names the add-reminder form uses for the log and the settings store (where the reminders
''' are kept), and the helpers it calls as CommonFun.X and TPria.X.
''' </summary>
Partial Public Class Frm_Affairs_Remind_Add

    Private ReadOnly Property ReN As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private ReadOnly Property mm As clsSystemInfo
        Get
            Return SystemInfo
        End Get
    End Property

End Class

Class CommonFun
    Public Shared Function GetSafeText(ByVal ctrl As Object) As String
        Return SystemRoutines.AppRoutines.GetSafeText(ctrl)
    End Function

    Public Shared Function IsNothingOrEmpty(ByVal Value As Object) As Boolean
        Return Public_Main.IsNothingOrEmpty(Value)
    End Function

    Public Shared Sub DropFileToTextBox(ByVal e As Object, ByVal txt As Object, ByVal tabs As Object, ByVal tabIndex As Integer)
        SystemRoutines.AppRoutines.DropMediaFile(e, txt, tabs, tabIndex)
    End Sub
End Class

Class TPria
    ' 事务提醒有变：到期的事务提醒窗
    Public Shared Sub Refresh_Task()
        FormFunction.RefreshRemindInfo()
    End Sub

    Public Shared Sub CloseTaskID(ByVal frm As Object)
    End Sub
End Class
