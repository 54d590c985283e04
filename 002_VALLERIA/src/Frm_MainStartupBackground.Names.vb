' Names that the start window uses and no piece defines: the start-up progress is the one the
' start-up worker (kpIQrfgo5pplo2IeCt.kf9rVKXEs5f) sets; after this window closes comes the login.
Partial Class Frm_MainStartupBackground

    Private m_MouseX As Integer
    Private m_MouseY As Integer

    Private Property StartupProgress As Integer
        Get
            Return Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.e83rv2WAO70
        End Get
        Set(ByVal value As Integer)
            Brf5n7tIvJ7pLFRHXQ.Q1u4259LAcLdGDuoAF.e83rv2WAO70 = value
        End Set
    End Property

    ' 启动工作：在线程池线程上运行；工作结束后 (出错的步骤已提示) 启动窗体关闭
    Private Sub OpenMainFrm(ByVal state As Object)
        afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.kf9rVKXEs5f()
        StartupProgress = 100
    End Sub

    ' 启动窗体关闭后 (主窗体的消息循环里)：登录，登录成功后显示提示与欢迎窗体，打开默认的子窗体
    Private Sub AfterStartupClosed()
        My.Forms.Frm_Main.BeginInvoke(New MethodInvoker(AddressOf LoginAndOpenStartForms))
    End Sub

    Private Sub LoginAndOpenStartForms()
        ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.ShowLoginForm()
        If Not My.Forms.Frm_Login.IsLogined Then Exit Sub
        My.Forms.Frm_Main.InformationAndTipFormSet()
        afPP5F3PPY0qOlwCnf.kpIQrfgo5pplo2IeCt.KGBrV3XRrjY()
    End Sub

    Private Sub SetFormRegionEllipse(ByVal frm As Form)
        psywy1tnGLnxifcMxZ.Y2bbfd11ILFS4BuoVH.CUixID5QStE(frm)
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
