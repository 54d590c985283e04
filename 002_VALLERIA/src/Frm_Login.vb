''' <summary>
''' 用户登录: the account and password are checked against M_Sys_User through UserInfo. On success
''' the account is kept in LoginName and the main window shows again. Closed without a login, the
''' program quits.
''' </summary>
Public Class Frm_Login
    Public IsCloseThisFormInQuitApp As Boolean '是否关闭此窗体的标记，用于退出系统
    Friend IsLogined As Boolean '是否已登录成功

    '显示当前日期时间
    Public Sub DisplayDateTime()
        LabelDateTime.Text = Format(Now, "yyyy-MM-dd HH:mm:ss")
    End Sub

    Private Sub Frm_Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IsLogined = False
        IsCloseThisFormInQuitApp = False
        txtUserName.Text = SharedState.LoginName
        txtPassword.Text = ""
        Call DisplayDateTime()
    End Sub

    Private Sub CmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConfirm.Click
        Try
            Dim objUserName As Object = Trim(txtUserName.Text)
            Dim objPassword As Object = txtPassword.Text

            '检查用户名是否为空
            If objUserName = "" Then
                MsgBox("登陆名不可以为空.", MsgBoxStyle.Exclamation, "提醒")
                txtUserName.Focus()
                Exit Sub
            End If

            '检查用户名及密码
            If Not SharedState.UserInfo.CheckUserAccountDirected(objUserName, SharedState.EncryptCodeFunc.md5(objPassword, 32)) Then
                MsgBox("登录名或密码错误，或该用户已停用.", MsgBoxStyle.Exclamation, "提醒")
                txtPassword.Text = ""
                txtPassword.Focus()
                Exit Sub
            End If

            SharedState.LoginName = CStr(objUserName)
            IsLogined = True
            Me.Close()

            '还原主窗体
            Dim frmMain As Frm_Main = My.Forms.Frm_Main
            frmMain.Visible = True
            frmMain.WindowState = FormWindowState.Maximized
            frmMain.Activate()
            frmMain = Nothing
        Catch ex As Exception
            MsgBox("登录系统时错误：" & ex.Message, MsgBoxStyle.Exclamation, "提醒")
        End Try
    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closed without a login (and not by the program's own quit), the program quits without asking.
    ''' </summary>
    Private Sub Frm_Login_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If IsLogined Or IsCloseThisFormInQuitApp Then Exit Sub
        Dim frmMain As Frm_Main = My.Forms.Frm_Main
        frmMain.IsQuitApplicationNoQuestion = True
        ' Closed after this dialog's own loop ends: while it runs the main window is disabled and
        ' Mono drops a close request sent to a disabled window.
        frmMain.BeginInvoke(New MethodInvoker(AddressOf frmMain.Close))
        frmMain = Nothing
    End Sub
End Class
