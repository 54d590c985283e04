Imports VALLERIA
Namespace Global.SystemRoutines
Partial Module clsSystemProcess
    Private G_IsQuitDirectly As Boolean = True               ' 关闭主窗体时直接退出
    Private G_CurrWorkingPath As String = ""
    Private G_CurrUserName As String = ""
    Private G_CurrMainTableName As String = ""
    Private G_My_User_Account_On_Last_Login As String = ""   ' 上次登录的用户

    ' 当前登录的用户
    Private Property G_MyUserAccount As String
        Get
            ' The property keeps no state of its own: reads and writes both go to LoginName, so
            ' the two names always show the same value.
            Return LoginName
        End Get
        Set(ByVal value As String)
            LoginName = value
        End Set
    End Property

    Private ReadOnly Property G_AppInstallPath As String
        Get
            ' Read-only alias of AppPath; with no setter, the path can change only through AppPath
            ' itself.
            Return AppPath
        End Get
    End Property

    ' 系统恢复的当前步骤完成：本程序没有分步恢复，无事可做
    Private Sub CompleteRestoreProcessSystemCurrStep(ByVal isCompleted As Boolean)
    End Sub

    Private Sub LoadforminextractiveForm(ByVal frm As Object)
        ' Only forwards frm to ShowForm, so how the form is shown is decided there.
        ShowForm(frm)
    End Sub
End Module
End Namespace
