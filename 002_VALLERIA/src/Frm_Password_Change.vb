''' <summary>
''' Lets the signed-in user replace their password. On load the user name is copied from
''' modGlobal.strUserName and the three password boxes are cleared. The confirm button runs a series
''' of checks, and the first one that fails shows a message, moves focus to the offending box and
''' saves nothing. Only when all checks pass does the shared modGlobal.objUserInfo verify the old
''' password and store the new one. Closing the form logs the exit and removes it from modForms'
''' open-form list.
''' </summary>
Public Class Frm_Password_Change
    '
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub CmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConfirm.Click
        Call int_btn_confirm()
    End Sub
    ''' <summary>
    ''' The checks run in a fixed order: form-wide validation, old password empty, new password
    ''' empty, new password length, confirmation empty, match, and finally the old password against
    ''' the store.
    ''' </summary>
    Private Sub int_btn_confirm()
        Dim str_confirm_password As Object
        Dim str_new_password As Object
        Dim str_old_password As Object
        Dim str_user_name As Object
        Dim objUser As clsUserInfo
        '
        Call modFunction.Form_Text_Trim(Me)
        ' A True result stops the save before any field is read.
        If modFunction.Check_Form_Input(Me) Then
            Exit Sub
        End If
        '
        str_user_name = txtUserName.Text
        str_old_password = txtOldPassword.Text
        str_new_password = txtNewPassword.Text
        str_confirm_password = txtConfirmPassword.Text
        '
        If modFunction.Is_Empty(str_old_password) Then
            MsgBox("原密码不能为空。", MsgBoxStyle.Exclamation, "提示")
            txtOldPassword.Focus()
            Exit Sub
        End If
        '
        If modFunction.Is_Empty(str_new_password) Then
            MsgBox("新密码不能为空。", MsgBoxStyle.Exclamation, "提示")
            txtNewPassword.Focus()
            Exit Sub
        End If
        '
        If Len(str_new_password) < 4 Then
            MsgBox("密码至少需要4位数，请检查。", MsgBoxStyle.Exclamation, "提示")
            txtNewPassword.Text = ""
            txtNewPassword.Focus()
            Exit Sub
        End If
        '
        If modFunction.Is_Empty(str_confirm_password) Then
            MsgBox("确认新密码不能为空。", MsgBoxStyle.Exclamation, "提示")
            txtConfirmPassword.Focus()
            Exit Sub
        End If
        '
        If str_new_password <> str_confirm_password Then
            MsgBox("两次输入的新密码不一致，请检查。", MsgBoxStyle.Exclamation, "提示")
            txtNewPassword.Text = ""
            txtConfirmPassword.Text = ""
            txtNewPassword.Focus()
            Exit Sub
        End If
        '
        objUser = modGlobal.objUserInfo
        ' The old password is verified only after every new-password check passes, so a wrong old
        ' password is reported last.
        If objUser.Check_Pwd_Flag(str_user_name, str_old_password) = False Then
            MsgBox("输入的原密码错误，请检查。", MsgBoxStyle.Exclamation, "提示")
            txtOldPassword.Text = ""
            txtOldPassword.Focus()
            Exit Sub
        End If
        '
        objUser.Password_Modify(str_user_name, str_new_password)
        ' Closing raises FormClosed, which logs the exit and removes this form from the open-form
        ' list; both the Close button and a successful save go through it.
        Me.Close()
        ' This clears only the local reference; modGlobal.objUserInfo stays set.
        objUser = Nothing
    End Sub

    Private Sub Frm_Password_Change_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        objLog.Insert(objLog.Get_module_name(Me.Name), "FormClosed - 退出密码修改窗体")
        modForms.Opened_Form_Remove(Me)
    End Sub
    ''' <summary>
    ''' Starts the form with the current user name and all three password boxes empty.
    ''' </summary>
    Private Sub int_form_init()
        With Me
            .txtUserName.Text = modGlobal.strUserName
            .txtOldPassword.Text = ""
            .txtNewPassword.Text = ""
            .txtConfirmPassword.Text = ""
        End With
    End Sub

    ''' <summary>
    ''' This handler and Frm_Password_Change_Load both handle MyBase.Load; this one logs and fills
    ''' the fields, and the other puts the cursor in the old-password box.
    ''' </summary>
    Private Sub Frm_Password_Change_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        objLog.Insert(objLog.Get_module_name(Me.Name), "Init")
        Call int_form_init()
    End Sub

    Private Sub Frm_Password_Change_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtOldPassword.Focus()
    End Sub
End Class
