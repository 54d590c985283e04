''' <summary>
''' The shared flag and routines that the update dialog (Frm_UpdateMsgBox) reads and calls.
''' </summary>
Public Class PublicStatic
    ''' <summary>
    ''' True when the last update check (UpdateModule.CheckUpdate) found a newer version: only then
    ''' is the dialog's confirm button, which starts the updater, usable.
    ''' </summary>
    Public Shared ReEditReport As Boolean

    '记录系统运作资料（更新提示窗口的操作）
    Public Shared Sub WriteSysLog(ByVal strOperation As String)
        SystemLogRecord.Insert(SystemLogRecord.Get_module_name("Frm_UpdateMsgBox"), strOperation)
    End Sub

    '直接退出主程序（不再询问），以便更新程序替换它
    Public Shared Sub ExitProgram()
        My.Forms.Frm_Main.DirectQuitApplication = True
        Application.Exit()
    End Sub
End Class
