''' <summary>
''' A lock screen that blocks the application until a password is entered again, then brings back
''' the main window. On load it sets the global SystemLocked flag, fills in the logged-in user's
''' name and shows the prompt. The confirm handler checks both boxes, the account and the unlock
''' permission, and may switch the global session to another user. It then hides this form,
''' maximizes Frm_Main and clears the lock flag. The two public flags work with FormClosing and
''' FormClosed: a close is cancelled unless one of them is set first, and any close not marked by
''' IsCloseThisForm is logged as unexpected.
''' </summary>
Public Class Frm_Lock_System
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True just before a deliberate Close; FormClosing cancels every close while this is
    ''' False, and FormClosed resets it to False.
    ''' </summary>
    Public IsCloseThisForm As Boolean '是否关闭此窗体的标记
    ''' <summary>
    ''' When True, FormClosing never cancels, and FormClosed stops after logging and disconnecting
    ''' instead of calling ShowSysInfo and UnZoomForm.
    ''' </summary>
    Public IsCloseThisFormInQuitApp As Boolean '是否关闭此窗体的标记，用于退出系统前锁定系统

    ''' <summary>
    ''' A left-button press in the non-client area; combined with the HTCAPTION hit-test code it
    ''' means a press on the title bar.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTCAPTION As Integer = 2
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Try
            '当鼠标左键点击标题栏时
            If (m.Msg = WM_NCLBUTTONDOWN) And (m.WParam.ToInt32 = HTCAPTION) Then
                ' Returning before MyBase.WndProc swallows the title-bar press, so Windows never
                ' starts the default drag-to-move.
                Return
            End If

            MyBase.WndProc(m)
        Catch ex As Exception
            MsgBox("窗体移动消息处理错误：" & ex.Message, MsgBoxStyle.Exclamation, "提醒")
        End Try
    End Sub

    ''' <summary>
    ''' Runs from Load; the lock flag is set before the boxes are filled, and the password box is
    ''' emptied so no earlier text survives.
    ''' </summary>
    Private Sub Init_Lock_Form()
        SystemLocked = True
        With Me
            .txtUserName.Text = LoginedUserName
            .txtPassword.Text = ""
        End With
        Call Show_Lock_Info()
    End Sub

    Private Sub Show_Lock_Info()
        ' The minutes value is fixed text here, so the label always reads "...已超过30分钟没有操作...",
        ' whatever the real idle time.
        Dim objMinutes As Object = "30"
        Dim objInfo As Object = "登录系统已超过" & objMinutes
        objInfo &= "分钟没有操作，因此锁定系统；请输入用户" & LoginedUserName & "的登录密码"
        objInfo &= "并点击确定按钮，即可解锁系统！"
        LabelInfo.Text = CStr(objInfo)
    End Sub

    ''' <summary>
    ''' Clears a placeholder only when both the gray color and the placeholder text match, so the
    ''' same words typed in black are kept as real input.
    ''' </summary>
    Private Sub Clear_Default_TextBoxText()
        Try
            With txtUserName
                If Not If_TextBoxText_NullOrEmpty(.Text) Then
                    If .ForeColor = Color.Gray And .Text = "请输入用户名" Then
                        .Text = ""
                        .ForeColor = Color.Black
                    End If
                End If
            End With
            With txtPassword
                If Not If_TextBoxText_NullOrEmpty(.Text) Then
                    If .ForeColor = Color.Gray And .Text = "请输入密码" Then
                        ' Masking is switched back on before clearing, because txtPassword_Leave
                        ' turns it off to show the placeholder readably.
                        .PasswordChar = "●"c
                        .Text = ""
                        .ForeColor = Color.Black
                    End If
                End If
            End With
        Catch ex As Exception
            MsgBox("清除默认提示文字时错误：" & ex.Message, MsgBoxStyle.Exclamation, "提醒")
        End Try
    End Sub

    Private Sub Frm_LockSystem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SysLog.Insert("锁定系统窗体", "加载")
        Call Init_Lock_Form()
    End Sub

    Private Sub CmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConfirm.Click
        Try
            ' The click is recorded before If_Repeat_Click is asked, and a True answer ends the
            ' handler before any check runs.
            Call Record_Click_Time(Me)
            If (If_Repeat_Click(Me) = True) Then Exit Sub

            Dim objUserName As Object = txtUserName.Text
            Dim objPassword As Object = txtPassword.Text

            '检查用户名是否为空
            If (If_TextBoxText_NullOrEmpty(objUserName) = True) Then
                MsgBox("登陆名不可以为空.", MsgBoxStyle.Exclamation, "提醒")
                txtUserName.Focus()
                Exit Sub
            End If
            ' Gray "请输入用户名" is the placeholder set by txtUserName_Leave, so it is treated the same
            ' as an empty name.
            If txtUserName.ForeColor = Color.Gray And objUserName = "请输入用户名" Then
                MsgBox("登陆名不可以为空.", MsgBoxStyle.Exclamation, "提醒")
                txtUserName.Focus()
                Exit Sub
            End If

            '检查密码是否为空
            If (If_TextBoxText_NullOrEmpty(objPassword) = True) Then
                MsgBox("登录密码不可以为空.", MsgBoxStyle.Exclamation, "提醒")
                txtPassword.Focus()
                Exit Sub
            End If
            If txtPassword.ForeColor = Color.Gray And objPassword = "请输入密码" Then
                MsgBox("登录密码不可以为空.", MsgBoxStyle.Exclamation, "提醒")
                txtPassword.Focus()
                Exit Sub
            End If

            '检查用户名是否存在
            If objUserName = "SuperAdmin" Then
            Else
                ' The account name "SuperAdmin" skips both existence lookups below but still goes
                ' through the unlock permission check.
                If Not UserManager.User_Acc_In_Db(objUserName) Then
                    MsgBox("不能解锁系统，原因：登陆名不存在.", MsgBoxStyle.Exclamation, "提醒")
                    txtUserName.Text = ""
                    txtPassword.Text = ""
                    txtUserName.Focus()
                    Exit Sub
                End If
                ' This second lookup against the UserSet table must also succeed; either failure
                ' clears both boxes and returns focus to the name box.
                Dim blnExists As Boolean = If_Record_Exists("*", "UserSet", "UserAccount", objUserName)
                If Not blnExists Then
                    MsgBox("不能解锁系统，原因：登陆名无效.", MsgBoxStyle.Exclamation, "提醒")
                    txtUserName.Text = ""
                    txtPassword.Text = ""
                    txtUserName.Focus()
                    Exit Sub
                End If
            End If

            ' LoginedUserName still holds the user who locked the system here, because it is only
            ' overwritten after the permission check passes.
            Dim objMsg As Object = "不能解锁系统，原因：密码错误或无权解锁用户【" & LoginedUserName & "】锁定的系统."

            '检查是否允许解锁系统
            If Not UserManager.User_Unlock_System_Allowed(Me.Name, objUserName, objPassword) Then
                MsgBox(objMsg, MsgBoxStyle.Exclamation, "提醒")
                txtPassword.Text = ""
                txtPassword.Focus()
                Exit Sub
            End If

            ' Unlocking as a different user switches the whole session. For example, if the system
            ' was locked by user A and unlocked as B, the globals then describe B, the main status
            ' is reset and rights are reloaded. A No answer leaves the session untouched.
            If objUserName <> LoginedUserName Then
                If MsgBox("确定要以用户【" & objUserName & "】的身份解锁系统吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "确认") = MsgBoxResult.No Then
                    txtPassword.Text = ""
                    txtPassword.Focus()
                    Exit Sub
                End If

                LoginedUserName = CStr(objUserName) '设置全局用户名是已解锁用户
                Dim objRealName As Object = UserManager.Get_User_Name_From_Account(objUserName)
                ' Falls back to the account name when no real name is found, so
                ' LoginedUserRealName is never left empty.
                If If_TextBoxText_NullOrEmpty(objRealName) Then
                    objRealName = objUserName
                End If
                LoginedUserRealName = CStr(objRealName)
                ' The global password is stored in the form returned by PasswordCoder.My_Encode,
                ' not as the typed text.
                LoginedUserPassword = CStr(PasswordCoder.My_Encode(objPassword))
                IsCloseThisForm = True
                Call Set_Main_Status(False)
                Call Load_User_Rights()
                Call ClearTimer()
            End If

            ' Must be set before Close so that FormClosing lets the close through and FormClosed
            ' takes its early exit.
            IsCloseThisForm = True

            Me.Visible = False
            Me.Close()

            '还原主窗体
            Dim frmMain As Frm_Main = My.Forms.Frm_Main
            frmMain.Visible = True
            frmMain.WindowState = FormWindowState.Maximized
            frmMain.Activate()
            frmMain = Nothing

            ' Cleared only after the main form is restored; if anything above throws, the catch
            ' leaves SystemLocked True.
            SystemLocked = False '设置系统可以操作
        Catch ex As Exception
            MsgBox("解锁系统时错误：" & ex.Message, MsgBoxStyle.Exclamation, "提醒")
        End Try
    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        ' Closes without unlocking: SystemLocked stays True and the main form is not restored
        ' here.
        IsCloseThisForm = True
        Me.Close()
    End Sub

    Private Sub Frm_LockSystem_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            ' A deliberate close only resets the flag; this keeps the next unflagged close on the
            ' unexpected-close path.
            If (IsCloseThisForm = True) Then
                IsCloseThisForm = False
                Exit Sub
            End If

            ' Reached only for a close not marked by IsCloseThisForm: it is logged as unexpected
            ' and the database is disconnected.
            SysLog.Insert("锁定系统窗体", "意外关闭")
            DbAccess.DbDisconnect()

            If (IsCloseThisFormInQuitApp = True) Then Exit Sub

            ' Skipped during application quit; exceptions from this handler are silently ignored.
            Call ShowSysInfo(True)
            Call UnZoomForm(Me)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Frm_LockSystem_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' On every activation focus goes to the password box and any gray placeholders are
        ' cleared.
        Me.Activate()
        Me.txtPassword.Focus()
        Call Clear_Default_TextBoxText()
    End Sub

    Private Sub Frm_LockSystem_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Checked first, so quitting the application closes the form even while
            ' IsCloseThisForm is False.
            If IsCloseThisFormInQuitApp = True Then
                Exit Sub
            End If

            ' Setting e.Cancel keeps the lock screen open against any unflagged close, such as the
            ' window close button.
            If IsCloseThisForm = False Then
                e.Cancel = True
                Exit Sub
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtPassword_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.Enter
        Try
            ' Same placeholder test as Clear_Default_TextBoxText, run each time the password box
            ' gains focus.
            With txtPassword
                If Not If_TextBoxText_NullOrEmpty(.Text) Then
                    If .ForeColor = Color.Gray And .Text = "请输入密码" Then
                        .PasswordChar = "●"c
                        .Text = ""
                        .ForeColor = Color.Black
                    End If
                End If
            End With
        Catch ex As Exception
            MsgBox("设置密码框为默认值时错误：" & ex.Message, MsgBoxStyle.Exclamation, "提醒")
        End Try
    End Sub

    Private Sub txtPassword_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.Leave
        Try
            With txtPassword
                If If_TextBoxText_NullOrEmpty(.Text) Then
                    ' ChrW(0) turns masking off so the gray placeholder is readable;
                    ' txtPassword_Enter restores the mask.
                    .PasswordChar = ChrW(0)
                    .Text = "请输入密码"
                    .ForeColor = Color.Gray
                End If
            End With
        Catch ex As Exception
            MsgBox("设置密码框为非默认值时错误：" & ex.Message, MsgBoxStyle.Exclamation, "提醒")
        End Try
    End Sub

    Private Sub txtUserName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.Enter
        Try
            With txtUserName
                If Not If_TextBoxText_NullOrEmpty(.Text) Then
                    If .ForeColor = Color.Gray And .Text = "请输入用户名" Then
                        .Text = ""
                        .ForeColor = Color.Black
                    End If
                End If
            End With
        Catch ex As Exception
            MsgBox("设置用户名为默认值时错误：" & ex.Message, MsgBoxStyle.Exclamation, "提醒")
        End Try
    End Sub

    Private Sub txtUserName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.Leave
        Try
            With txtUserName
                ' Only an empty box gets the placeholder back, so a typed name is left as it is
                ' when focus moves away.
                If If_TextBoxText_NullOrEmpty(.Text) Then
                    .Text = "请输入用户名"
                    .ForeColor = Color.Gray
                End If
            End With
        Catch ex As Exception
            MsgBox("还原默认用户名时错误：" & ex.Message, MsgBoxStyle.Exclamation, "提醒")
        End Try
    End Sub

    Private Sub SplitMainSub_Panel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SplitMainSub.Panel1.MouseDown
        ' Presses on each of the three panels pass their coordinates to MousePanelMove.
        MousePanelMove(e.X, e.Y)
    End Sub

    Private Sub SplitMainSub_Panel2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SplitMainSub.Panel2.MouseDown
        MousePanelMove(e.X, e.Y)
    End Sub

    Private Sub SplitMain_Panel2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SplitMain.Panel2.MouseDown
        MousePanelMove(e.X, e.Y)
    End Sub

    Private Sub SplitMainSub_Panel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SplitMainSub.Panel1.MouseMove
        ' Moves over each panel are passed to FormMouseMove with this form and the pressed button.
        FormMouseMove(Me, e.Button, e.X, e.Y, True, False)
    End Sub

    Private Sub SplitMainSub_Panel2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SplitMainSub.Panel2.MouseMove
        FormMouseMove(Me, e.Button, e.X, e.Y, True, False)
    End Sub

    Private Sub SplitMain_Panel2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SplitMain.Panel2.MouseMove
        FormMouseMove(Me, e.Button, e.X, e.Y, True, False)
    End Sub

End Class
