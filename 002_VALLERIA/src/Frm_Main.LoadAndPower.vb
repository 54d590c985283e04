' Handles the main window's startup, the power actions and hiding to the tray. Load refuses to
' start a second instance, starts the speech manager and system info, records the start times,
' applies settings, shows the startup form, runs initapp and finally starts the main timer. Each
' power method asks for Yes/No confirmation and then hands the action to a windowscontroller; all
' of them except hibernate stop speech first. Hiding to the tray closes the search form, hides the
' window, drops the database connection and sets IsHiddenToTray. The tray menu item plays an exit
' sound before hiding.
Imports System.Net.Sockets
Imports System.Data.SqlClient
Imports ADODB
Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    Private isFormHidden As Boolean
    Private lastActiveTime As DateTime
    Private backtime As Integer
    Private currAppStartTime As DateTime
    ''' <summary>
    ''' Stays False for the whole of Load and becomes True only after the timer has started, so code
    ''' reading it can tell whether startup has finished.
    ''' </summary>
    Private isAppInitialized As Boolean

    ''' <summary>
    ''' Every power method follows the same pattern: a No answer returns before any controller is
    ''' created, and any exception from the controller is reported in a message box instead of
    ''' propagating. Hibernate is the only one that leaves speech running.
    ''' </summary>
    Public Sub XiuMianComputer()
        Try
            '休眠
            If MsgBox("确定要进入休眠状态吗？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "警告") = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim pr As New windowscontroller()
            pr.Hibernate()
        Catch ex As Exception
            MsgBox("操作出错，错误消息：" & ex.Message, MsgBoxStyle.Exclamation, "操作出错")
        End Try

    End Sub

    Public Sub RestartComputer()
        Try
            '重新启动
            If MsgBox("确定要重新启动计算机吗？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "警告") = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim pr As New windowscontroller()
            SpeechManager.StopSpeech()
            pr.Reboot()
        Catch ex As Exception
            MsgBox("操作出错，错误消息：" & ex.Message, MsgBoxStyle.Exclamation, "操作出错")
        End Try

    End Sub

    Public Sub ShutdownComputer()
        Try
            '关机
            If MsgBox("确定要关闭计算机吗？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "警告") = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim pr As New windowscontroller()
            SpeechManager.StopSpeech()
            pr.ShutDown()
        Catch ex As Exception
            MsgBox("操作出错，错误消息：" & ex.Message, MsgBoxStyle.Exclamation, "操作出错")
        End Try

    End Sub

    Public Sub RestartComputerForcedComputer()
        Try
            '强制重新启动
            If MsgBox("确定要强制重新启动计算机吗？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "警告") = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim pr As New windowscontroller()
            SpeechManager.StopSpeech()
            pr.RebootForced()
        Catch ex As Exception
            MsgBox("操作出错，错误消息：" & ex.Message, MsgBoxStyle.Exclamation, "操作出错")
        End Try

    End Sub

    Public Sub ShutdownEnforcedComputer()
        Try
            '强制关机
            If MsgBox("确定要强制关闭计算机吗？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "警告") = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim pr As New windowscontroller()
            SpeechManager.StopSpeech()
            pr.ShutDownForced()
        Catch ex As Exception
            MsgBox("操作出错，错误消息：" & ex.Message, MsgBoxStyle.Exclamation, "操作出错")
        End Try

    End Sub


    Private Sub HideToTray()
        Try

            Dim sTipsDescrip As String

            With Frm_NoteAffairFind
                If .Visible Then
                    .Close()
                End If
            End With

            Dim pn As NotifyIcon

            ' The window is hidden before the database link is dropped, and the balloon then tells
            ' the user how to bring it back.
            Me.Visible = False
            PublicModule.DbApi.DbApiDisconnect()

            pn = NotifyIcon1
            sTipsDescrip = "程序已隐藏到系统托盘。"
            sTipsDescrip += Environment.NewLine
            sTipsDescrip += "双击托盘图标可以重新打开主窗口。"
            pn.BalloonTipText = sTipsDescrip
            pn.BalloonTipTitle = "提示"
            ' The argument is a timeout in milliseconds, and Windows may clamp it to its own
            ' limits.
            pn.ShowBalloonTip(20)
            pn = Nothing

            PublicModule.IsHiddenToTray = True

        Catch ex As Exception
            MsgBox("程序退出信息一条消息出现在任务栏。如果隐藏在托盘中，请点击托盘该消息自动展开，然后点击托盘图标或者按 Ctrl+Alt+A 快捷键唤起应用程序。$$ 托管系统已经截获了您要关闭桌面提示操作系统程序的指令，阻止了操作系统关闭该程序，防止恶意程序篡改系统注册表。" & vbCrLf & vbCrLf & "更多信息请在下面的显示桌面操作系统对话框中通过““推荐权限系统””或者托管管理子系统查看““应用程序禁止对话框生效信息)" & ex.Message, MsgBoxStyle.Exclamation, "托管管理子系统提示信息")
        End Try

    End Sub


    Private Sub Frm_Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            DirectQuitApplication = False
            Dim sTipsDescrip As String

            IsPausePopNotifyForm = True
            isAppInitialized = False

            Dim currProcess As Process = Process.GetCurrentProcess()

            ' A second process with the same name means another copy is already running. The tray
            ' icon is disposed before exiting so it does not linger in the notification area.
            If Process.GetProcessesByName(currProcess.ProcessName).Length > 1 Then
                MsgBox("程序已经在运行，不能重复启动！", MsgBoxStyle.Exclamation, "提示")
                DirectQuitApplication = True
                NotifyIcon1.Dispose()
                Application.Exit()
                Exit Sub
            End If

            Dim aProcesses As Process() = Process.GetProcessesByName(currProcess.ProcessName)

            Dim i = 0

            While i < aProcesses.Length

                Dim p As Process = aProcesses(i)

                Dim isMe = (p.Id <> currProcess.Id) And (p.MainModule.FileName = currProcess.MainModule.FileName)

                If isMe Then
                    p.Kill()
                End If
                i = i + 1
            End While

            ' Speech is initialized, then system info is loaded, then speech is started, so
            ' InitSystemInfo runs between the two speech calls.
            SpeechManager.Initialize()
            InitSystemInfo()
            SpeechManager.Start()

            currAppRunTimeOnStart = Now()
            ' The boot time is derived by subtracting uptime from now. TickCount goes negative
            ' after about 24.9 days, so masking it to 32 unsigned bits keeps it positive. For
            ' example, a TickCount of 3,600,500 ms gives Int(3600.5) = 3600 seconds, which puts
            ' the boot time one hour before Now.
            computerStartTime = DateAdd(DateInterval.Second, Int((CLng(Environment.TickCount) And &HFFFFFFFFL) / 1000) * -1, Now)
            lastActiveTime = Now
            backtime = 0
            currAppStartTime = Now()

            LoadStartupSettings()

            FormManager.ShowStartupForm(Frm_MainStartupBackground)
            ' Media Player volume runs from 0 to 100.
            AxWindowsMediaPlayer1.settings.volume = 90

            With Me
                sTipsDescrip = "欢迎使用本系统"
                .miMnuAppBackgroundColor.Text = sTipsDescrip
                .lbl_AppOpenedTime.Text = sTipsDescrip
                .miMnuAppBackgroundColor.ForeColor = Color.Black
                .lbl_AppOpenedTime.ForeColor = Color.Black
            End With

            isFormHidden = False
            ' The timer starts only after initapp returns, and isAppInitialized is set only after
            ' that.
            Call initapp()
            '启动时间定时器
            JALTAZO_Timer.Start()
            isAppInitialized = True
            ' In standard WinForms behaviour, MenuWindows then lists the open MDI child windows.
            JALTAZO_Menu.MdiWindowListItem = MenuWindows

            IsQuitApplicationNoQuestion = False
        Catch ex As Exception
            MsgBox("托管应用程序退出操作，可能引起未知故障($$ 程序退出信息一条消息出现在任务栏。如果隐藏在托盘中，请点击托盘该消息自动展开，然后点击托盘图标或者按 Ctrl+Alt+A 快捷键唤起应用程序。$$ 源消息：" & ex.Message, MsgBoxStyle.Exclamation, "应用程序托管管理系统故障")
        End Try

    End Sub

    Private Sub miEvalLast_Click(sender As Object, e As EventArgs)
        Me.Visible = False
    End Sub

    Private Sub miHideToTray_Click(sender As Object, e As EventArgs) Handles MenuHideNotifyIcon.Click
        Dim sSoundFile As String
        sSoundFile = PublicModule.AppPath & "\Sound\Exit.wav"
        StopBackgroundSound()
        ' The current background sound is stopped first so that the exit sound replaces it.
        PlayBackgroundSound(sSoundFile, False, False)
        HideToTray()
    End Sub
End Class
