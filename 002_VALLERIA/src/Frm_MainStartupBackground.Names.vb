' Names that the start window uses and no piece defines: the start-up progress is the one the
' start-up worker (AppRoutines.DoStartupWork) sets; after this window closes comes the login.
Partial Class Frm_MainStartupBackground

    Private m_MouseX As Integer
    Private m_MouseY As Integer

    Private Property StartupProgress As Integer
        Get
            Return RuntimeState.StartupPercent
        End Get
        Set(ByVal value As Integer)
            RuntimeState.StartupPercent = value
        End Set
    End Property

    ' 启动工作：在线程池线程上运行；工作结束后 (出错的步骤已提示) 启动窗体关闭
    Private Sub OpenMainFrm(ByVal state As Object)
        SystemRoutines.AppRoutines.DoStartupWork()
        StartupProgress = 100
    End Sub

    ' 启动窗体关闭后 (主窗体的消息循环里)：登录，登录成功后显示提示与欢迎窗体，打开默认的子窗体
    Private Sub AfterStartupClosed()
        My.Forms.Frm_Main.BeginInvoke(New MethodInvoker(AddressOf LoginAndOpenStartForms))
    End Sub

    Private Sub LoginAndOpenStartForms()
        AppModules.AppFunctions.ShowLoginForm()
        If Not My.Forms.Frm_Login.IsLogined Then Exit Sub
        My.Forms.Frm_Main.InformationAndTipFormSet()
        SystemRoutines.AppRoutines.OpenDefaultWindow()
    End Sub

    Private Sub SetFormRegionEllipse(ByVal frm As Form)
        FormManagement.FormRoutines.SetFormRoundCorners(frm)
    End Sub

    Private Sub SetMouse(ByVal X As Integer, ByVal Y As Integer)
        m_MouseX = X
        m_MouseY = Y
    End Sub

    Private Sub ShowMessageCursor(ByVal frm As Form, ByVal Button As MouseButtons, ByVal X As Integer, ByVal Y As Integer, ByVal isMove As Boolean, ByVal isTip As Boolean)
        If isMove And Button = MouseButtons.Left Then
            frm.Left += X - m_MouseX
            frm.Top += Y - m_MouseY
        End If
    End Sub

End Class
