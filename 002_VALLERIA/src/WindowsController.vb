''' <summary>
''' 电脑的控制: desktop, explorer, monitor, lock, standby, hibernate, shutdown, reboot and log off,
''' through the Windows calls of Win32Api (user32, powrprof, shell32).
''' </summary>
Public Class WindowsController
    Private Const EWX_LOGOFF As Integer = 0
    Private Const EWX_SHUTDOWN As Integer = 1
    Private Const EWX_REBOOT As Integer = 2
    Private Const EWX_FORCE As Integer = 4
    Private Const EWX_POWEROFF As Integer = 8
    Private Const WM_COMMAND As Integer = &H111
    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const MIN_ALL As Integer = 419
    Private Const SC_MONITORPOWER As Integer = &HF170
    Private Const MONITOR_OFF As Integer = 2
    Private Const SW_SHOWNORMAL As Integer = 1

    '显示桌面(最小化所有窗口)
    Public Sub DisplayDesktop()
        ' The command goes to the taskbar window, found by its class name Shell_TrayWnd, not to a
        ' form of this program.
        Win32Api.SendMessage(Win32Api.FindWindow("Shell_TrayWnd", Nothing), WM_COMMAND, MIN_ALL, 0)
    End Sub

    '打开资源管理器
    Public Sub OpenResourceBrowser()
        Win32Api.ShellExecute(IntPtr.Zero, "open", "explorer.exe", "", "", SW_SHOWNORMAL)
    End Sub

    '关闭显示器
    Public Sub MonitorOff(ByVal frm As Form)
        ' Any form of the program can carry the system command; MONITOR_OFF (2) asks for the off
        ' state.
        Win32Api.SendMessage(frm.Handle, WM_SYSCOMMAND, SC_MONITORPOWER, MONITOR_OFF)
    End Sub

    '锁定电脑
    Public Sub computerLock()
        Win32Api.LockWorkStation()
    End Sub

    '待机
    Public Sub Suspend()
        ' The first argument picks the state: False suspends to standby, while True in Hibernate
        ' hibernates.
        Win32Api.SetSuspendState(False, False, False)
    End Sub

    '休眠
    Public Sub Hibernate()
        Win32Api.SetSuspendState(True, False, False)
    End Sub

    '关机
    Public Sub ShutDown()
        ' EWX_SHUTDOWN Or EWX_POWEROFF is 1 Or 8 = 9, so the machine also powers off, not just
        ' shuts down.
        Win32Api.ExitWindowsEx(EWX_SHUTDOWN Or EWX_POWEROFF, 0)
    End Sub

    '强制关机
    Public Sub ShutDownForced()
        ' EWX_FORCE (4) is added, giving 13, so running applications are closed without waiting
        ' for them.
        Win32Api.ExitWindowsEx(EWX_SHUTDOWN Or EWX_POWEROFF Or EWX_FORCE, 0)
    End Sub

    '重新启动
    Public Sub Reboot()
        Win32Api.ExitWindowsEx(EWX_REBOOT, 0)
    End Sub

    '强制重新启动
    Public Sub RebootForced()
        Win32Api.ExitWindowsEx(EWX_REBOOT Or EWX_FORCE, 0)
    End Sub

    '注销
    Public Sub LogOff()
        ' EWX_LOGOFF is 0, so it alone asks only for a log-off of the current user.
        Win32Api.ExitWindowsEx(EWX_LOGOFF, 0)
    End Sub
End Class
