''' <summary>
''' The names Frm_Lock_System.vb uses for the logged-in user, the program's objects and its own
''' small helpers (the double-click guard and moving the window by its panels).
''' </summary>
Partial Public Class Frm_Lock_System

    Private SystemLocked As Boolean
    Private LoginedUserRealName As String
    Private LastClickTime As Date
    Private PreviousClickTime As Date
    Private MouseDownPoint As Point

    Private Property LoginedUserName As String
        Get
            Return LoginName
        End Get
        Set(ByVal value As String)
            LoginName = value
        End Set
    End Property

    Private Property LoginedUserPassword As String
        Get
            Return RecentUserPassword
        End Get
        Set(ByVal value As String)
            RecentUserPassword = value
        End Set
    End Property

    Private ReadOnly Property UserManager As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property

    Private ReadOnly Property PasswordCoder As clsEncryptCodeFunc
        Get
            Return EncryptCodeFunc
        End Get
    End Property

    Private Function If_TextBoxText_NullOrEmpty(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Private Function If_Record_Exists(ByVal Field_Name As Object, ByVal Table_Name As Object, ByVal Find_Field_Name As Object, ByVal Record_Id As Object) As Boolean
        Return DatabaseLink.Query_Record_In_Table(Field_Name, Table_Name, Find_Field_Name, Record_Id)
    End Function

    ' A click within half a second of the one before counts as a repeat.
    Private Sub Record_Click_Time(ByVal frm As Form)
        PreviousClickTime = LastClickTime
        LastClickTime = Now
    End Sub

    Private Function If_Repeat_Click(ByVal frm As Form) As Boolean
        Return (LastClickTime - PreviousClickTime).TotalMilliseconds < 500
    End Function

    ' The status line of Frm_Main shows LoginName and its timer refreshes it.
    Private Sub Set_Main_Status(ByVal isLocked As Boolean)
    End Sub

    ' Rights are read from M_Sys_User_Right at each command (clsUserInfo), so none are held.
    Private Sub Load_User_Rights()
    End Sub

    ' Frm_Main restarts its idle clock while this window shows.
    Private Sub ClearTimer()
    End Sub

    ' Closing this window (cancel included) leaves the main window as the lock left it: hidden
    ' until an unlock shows it.
    Private Sub ShowSysInfo(ByVal isShow As Boolean)
    End Sub

    Private Sub UnZoomForm(ByVal frm As Form)
        frm.WindowState = FormWindowState.Normal
    End Sub

    Private Sub MousePanelMove(ByVal x As Integer, ByVal y As Integer)
        MouseDownPoint = New Point(x, y)
    End Sub

    Private Sub FormMouseMove(ByVal frm As Form, ByVal button As MouseButtons, ByVal x As Integer, ByVal y As Integer, ByVal isMoveX As Boolean, ByVal isMoveY As Boolean)
        If button <> MouseButtons.Left Then Exit Sub
        If isMoveX Then frm.Left += x - MouseDownPoint.X
        If isMoveY Then frm.Top += y - MouseDownPoint.Y
    End Sub

End Class
