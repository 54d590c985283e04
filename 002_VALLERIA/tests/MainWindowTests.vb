Imports System.Reflection

' The main window as the program joins it, on a fresh database made from the schema (FreshDatabase).
' A timer stands in for the user: at the login window it types a wrong password first and the right
' one next, and it answers every message box with Yes or OK (Mono's MessageBoxForm; the texts are
' recorded). Frm_Main_Load refuses to start while another process of the same name runs (its
' single-instance check): where another test host runs, the start test checks that refusal.
Public Class MainWindowTests
    Inherits FreshDatabase

    ''' <summary>
    ''' This is the login the timer types. The first try prefixes the password with "wrong-" so it
    ''' is refused, and the second try uses it as is.
    ''' </summary>
    Private Const AdminAccount As String = "admin"
    Private Const AdminPassword As String = "admin"

    ''' <summary>
    ''' UserTick counts each login it fills; the start test expects two, the wrong try and the right
    ''' one.
    ''' </summary>
    Private loginTries As Integer

    ''' <summary>
    ''' Looks up a visible open form by its Name and returns Nothing while none is shown, which the
    ''' waits and UserTick read as not yet open.
    ''' </summary>
    Private Shared Function OpenForm(ByVal name As String) As Form
        Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Name = name AndAlso f.Visible)
    End Function

    ''' <summary>
    ''' Runs on each tick of the WinForms timer, so only while the UI thread pumps messages. It
    ''' answers at most one message box per tick and then returns, so the login is never filled
    ''' while a box is open.
    ''' </summary>
    Private Sub UserTick(ByVal sender As Object, ByVal e As EventArgs)
        ' ToList copies the open forms first, since answering a box closes it and would change
        ' Application.OpenForms during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(Ctl(f, "msgbox_text")))
                Dim buttons As MessageBoxButtons = CType(Ctl(f, "msgbox_buttons"), MessageBoxButtons)
                Dim yesNo As Boolean = buttons = MessageBoxButtons.YesNo OrElse buttons = MessageBoxButtons.YesNoCancel
                ' Yes/No boxes get Yes and all others get OK, so the exit confirmation is accepted
                ' and the main window closes.
                f.DialogResult = If(yesNo, DialogResult.Yes, DialogResult.OK)
                Return
            End If
        Next
        Dim login As Form = OpenForm("Frm_Login")
        If login Is Nothing Then Return
        loginTries += 1
        CType(Ctl(login, "txtUserName"), TextBox).Text = AdminAccount
        CType(Ctl(login, "txtPassword"), TextBox).Text = If(loginTries = 1, "wrong-" & AdminPassword, AdminPassword)
        ' Confirmed after this tick returns: the login's own message box then gets its answer.
        login.BeginInvoke(New MethodInvoker(Sub() Run(login, "CmdConfirm_Click", login, EventArgs.Empty)))
    End Sub

    ''' <summary>
    ''' Starts the 200 ms timer before act, and stops and disposes it in Finally, so a failing
    ''' assert leaves no timer answering boxes for later tests. act must keep the message loop
    ''' running for any tick to happen.
    ''' </summary>
    Private Function WithUser(Of T)(ByVal act As Func(Of T)) As T
        Dim user As New Timer With {.Interval = 200}
        AddHandler user.Tick, AddressOf UserTick
        user.Start()
        Try
            Return act()
        Finally
            user.Stop()
            user.Dispose()
        End Try
    End Function

    <Fact>
    Public Sub StartLogsInShowsMenusAndHomePageAndExitCloses()
        WithUser(Function()
                     Dim main As VALLERIA.Frm_Main = DefaultForm(Of VALLERIA.Frm_Main)()
                     ' Counted before Show, while this host has not yet been refused; more than
                     ' one process of the same name means the refusal path is taken.
                     Dim others As Boolean = Process.GetProcessesByName(Process.GetCurrentProcess().ProcessName).Length > 1
                     main.Show()
                     If others Then
                         Assert.True(WaitFor(Function() Messages.Contains("程序已经在运行，不能重复启动！"), 30))
                         Return True
                     End If
                     ' If the home page never shows, the failure carries the recorded messages,
                     ' which tell where the start stopped.
                     Assert.True(WaitFor(Function() OpenForm("Frm_Main_Home_Page") IsNot Nothing, 60), "no home page; messages: " & String.Join(" / ", Messages))

                     ' 错误的密码被拒绝，第二次用正确的密码登录
                     Assert.Equal(2, loginTries)
                     Assert.Equal(AdminAccount, SharedState.GlobalDefinitions.LoginName)
                     Assert.True(main.Visible)
                     ' The home page opens as an MDI child of the main window.
                     Assert.Same(main, OpenForm("Frm_Main_Home_Page").MdiParent)
                     Dim menus As ToolStripItemCollection = CType(Ctl(main, "JALTAZO_Menu"), MenuStrip).Items
                     For Each name As String In {"MenuFile", "MenuFinanceManage", "MenuDataChartAnalysis", "MenuStatisticReport", "MenuPlanManage", "MenuParameterSetting", "MenuSystemSetting", "MenuAnalysisTool", "MenuWindows", "MenuHelp"}
                         Assert.True(menus.ContainsKey(name), name)
                     Next

                     ' 窗口›层叠
                     CType(Ctl(main, "MenuCascade"), ToolStripMenuItem).PerformClick()
                     ' Cascade leaves every MDI child in the normal state, with none minimized or
                     ' maximized.
                     Assert.True(main.MdiChildren.All(Function(f) f.WindowState = FormWindowState.Normal))

                     ' 退出：确认 (是) 后主窗体关闭
                     CType(Ctl(main, "MenuExit"), ToolStripMenuItem).PerformClick()
                     ' Either state counts as closed, since the main window may be hidden or
                     ' disposed once the exit is confirmed.
                     Assert.True(WaitFor(Function() main.IsDisposed OrElse Not main.Visible, 60))
                     Return True
                 End Function)
    End Sub

    <Fact>
    Public Sub KeepOnTopTogglesTheWindowAndItsMenuCheck()
        ' The main window is never shown here; the menu click alone sets TopMost and the check
        ' state.
        Using main As New VALLERIA.Frm_Main()
            CType(Ctl(main, "MenuKeepOnTop"), ToolStripMenuItem).PerformClick()
            Assert.True(main.TopMost)
            Assert.Equal(CheckState.Checked, CType(Ctl(main, "MenuKeepOnTop"), ToolStripMenuItem).CheckState)
            CType(Ctl(main, "MenuKeepOnTop"), ToolStripMenuItem).PerformClick()
            Assert.False(main.TopMost)
        End Using
    End Sub

    <Fact>
    Public Sub BackgroundMusicPlaysPausesAndStopsThroughThePlayer()
        ' A temporary file serves as the song; only the player's URL and play state are checked,
        ' not the sound itself.
        Dim song As String = IO.Path.GetTempFileName()
        Using main As New VALLERIA.Frm_Main()
            Dim player As AxWMPLib.AxWindowsMediaPlayer = CType(Ctl(main, "BackgroundSound"), AxWMPLib.AxWindowsMediaPlayer)
            main.PlayBackgroundSound(song, False, False)
            Assert.Equal(song, player.URL)
            Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, player.playState)
            CType(Ctl(main, "MenuPauseBS"), ToolStripMenuItem).PerformClick()
            Assert.Equal(WMPLib.WMPPlayState.wmppsPaused, player.playState)
            CType(Ctl(main, "MenuStopBS"), ToolStripMenuItem).PerformClick()
            Assert.Equal(WMPLib.WMPPlayState.wmppsStopped, player.playState)
        End Using
        ' The file is deleted only after Using has disposed the window and its player.
        IO.File.Delete(song)
    End Sub

    <Fact>
    Public Sub LockShowsTheLockWindow()
        ' The watch timer looks for the lock window every 300 ms and cancels it through the
        ' window's own handler, setting seen. WithUser still answers any message box in the
        ' meantime.
        Dim shown As Boolean = WithUser(Function()
                                            Dim seen As Boolean
                                            Dim watch As New Timer With {.Interval = 300}
                                            AddHandler watch.Tick, Sub()
                                                                       Dim lock As Form = OpenForm("Frm_Lock_System")
                                                                       If lock Is Nothing Then Return
                                                                       seen = True
                                                                       Run(lock, "CmdCancel_Click", lock, EventArgs.Empty)
                                                                   End Sub
                                            ' Started before the click, so it is already ticking
                                            ' when the lock window appears.
                                            watch.Start()
                                            Using main As New VALLERIA.Frm_Main()
                                                CType(Ctl(main, "MenuLockSystem"), ToolStripMenuItem).PerformClick()
                                            End Using
                                            watch.Stop()
                                            Return seen
                                        End Function)
        Assert.True(shown, "no lock window; messages: " & String.Join(" / ", Messages))
        ' Cancelling the lock window is a normal close, so no 意外关闭 row is logged.
        Assert.Equal(0, CInt(Scalar("select count(*) from SystemLog where SystemLog_Operation='意外关闭'")))
    End Sub
End Class
