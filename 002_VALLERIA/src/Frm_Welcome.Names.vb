''' <summary>
''' The names Frm_Welcome.vb uses for the log and for where the welcome flag is kept: the row
''' Set_Name = "Always_Display" of Set_Info (read at start by clsSystemInfo.Always_Display_Welcome_Flag).
''' </summary>
Partial Public Class Frm_Welcome

    Private Const g_InfoPath As String = "Set_Info"
    Private Const g_ZT_INFO As String = "Set_Name"
    Private Const g_PTNAME As String = "Set_Name|Set_Value"
    Private Const KEY_HeadStr As String = ""

    Private ReadOnly Property g_SQLStr_InsertSysWorkInfo As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private Sub DisposeForm(ByVal frm As Form)
        FormHelper.ReleaseForm(frm)
    End Sub

End Class
