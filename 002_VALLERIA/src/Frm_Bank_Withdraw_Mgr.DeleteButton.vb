' Handles the delete button and the message box links on this withdrawal form; deletion runs only
' after the login and permission checks pass.
Partial Public Class Frm_Bank_Withdraw_Mgr
    Inherits Form

    Private Sub butDel_Click(ByVal d As System.Object, ByVal e As System.EventArgs)
        Dim h As Boolean
        ' A user who is not logged in gets a warning and the login form, and nothing is deleted.
        h = Not AppCommon.CommonModule.IsUserLoggedIn()
        If h Then
            MsgBox(AppText.TextTable.GetText(364208), MsgBoxStyle.Exclamation, AppText.TextTable.GetText(364264))
            AppCommon.CommonModule.ShowLoginForm()
        Else
            ' The permission lookup uses the user name and this form's Name, so renaming the form
            ' changes which rule applies.
            h = Not AppAccess.PermissionModule.Permission.User_Cmd_Operation_Allowed(CurrentUser().Name, Me.Name) '动态判断用户登录权限-操作权限
            If h Then
                MsgBox(AppText.TextTable.GetText(364280), MsgBoxStyle.Exclamation, AppText.TextTable.GetText(364310))
            Else
                '--SQl 刷新显示数据集
                DataViewTable()
                DeleteRecord()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The clicked link text goes to the file opener unchanged.
    ''' </summary>
    Private Sub txtExecl_LinkClicked(ByVal d As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles richMsg.LinkClicked
        '打开Excel文件
        AppCommon.CommonModule.OpenLinkFile(e.LinkText)
    End Sub

End Class
