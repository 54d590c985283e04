' Two link handlers on the main form each open an MDI child form, but only after two gates pass.
' The first gate checks the current login, and the second asks the shared user info whether the
' target form's Name is allowed. Once both pass, the handler plays a sound, shows the child
' through ShowFormAsMdiChild, then sets fields on the My.Forms default instance before calling its
' load method.
Partial Public Class Frm_Main_Home_Page
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the two checks in order and stops at the first one that fails. Only a failure of the
    ''' first check also calls ShowLoginForm before returning.
    ''' </summary>
    Private Sub LinkLabel8_LinkClicked(ByVal d As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        Dim F As Frm_Bank_Save_Mgr
        If Not AppModules.AppFunctions.VerifyCurrentLogin() Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(592346), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(592402))
            AppModules.AppFunctions.ShowLoginForm()
            Return
        End If
        ' Permission is keyed by the target form's Name, read from its My.Forms default instance.
        If Not SharedState.GlobalDefinitions.UserInfo.User_Operation_Allowed(My.Forms.Frm_Bank_Save_Mgr.Name) Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(592418), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(592448))
            Return
        End If
        AppModules.AppFunctions.PlayAssistantSound()
        FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_Bank_Save_Mgr)
        F = My.Forms.Frm_Bank_Save_Mgr
        ' Selection, PI state and isNotLiveSave are all set before GetDataFromDb, so that call
        ' runs with them in place.
        F.ClearContentSelected()
        F.RadioButton_PI.Checked = False
        F.TextBox_PI_Selected.Text = ""
        F.isNotLiveSave = True
        F.GetDataFromDb()
        ' This only clears the local variable, and the default instance stays in My.Forms.
        F = Nothing
    End Sub
    ''' <summary>
    ''' Follows the same gate order as LinkLabel8, and only the login failure opens the login form.
    ''' </summary>
    Private Sub LinkLabel9_LinkClicked(ByVal d As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        Dim F As Frm_PI_Day_Stat
        If Not AppModules.AppFunctions.VerifyCurrentLogin() Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(592464), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(592520))
            AppModules.AppFunctions.ShowLoginForm()
            Return
        End If
        If Not SharedState.GlobalDefinitions.UserInfo.User_Operation_Allowed(My.Forms.Frm_PI_Day_Stat.Name) Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(592536), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(592566))
            Return
        End If

        AppModules.AppFunctions.PlayAssistantSound()
        FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_PI_Day_Stat)
        F = My.Forms.Frm_PI_Day_Stat
        ' The date text is filled before updateTypeSelected and Show_Data run.
        F.txtDateSelected.Text = StringLookup.HiddenStringTable.GetHiddenText(592582)
        F.updateTypeSelected()
        F.Show_Data()
        F = Nothing
    End Sub
End Class
