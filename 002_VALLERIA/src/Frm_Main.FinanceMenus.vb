' Handles the main form's finance menu and toolbar clicks, and each handler opens one finance
' window only after passing a chain of checks. Every handler first asks mdl_Main whether a user is
' logged in; if not, it shows a warning box, opens the login form and stops. Next it asks the
' current user whether the operation is allowed, using the target form's Name as the key, and the
' two state analysis handlers also require product registration before that. A window that passes
' opens either as a dialog through Frm_Dialog_Show, or as an MDI child through Frm_MDI_Child_Show
' after mdl_Main.Prepare_Child_Show.
Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    Private Sub tsmi_FinanceItem_T_R_C_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles ToolRMBUpperLower.Click
        If mdl_Main.User_Is_Logged_In() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            ' The login form opens after the warning and before Exit Sub, so the requested window
            ' is not opened by this click even if the login then succeeds.
            mdl_Main.Login_Form_Show()
            Exit Sub
        End If
        ' The permission key is the Name of Frm_RMB_Convert_To_Upper, so renaming that form
        ' changes which permission entry is checked; a refusal exits without offering a login.
        If mdl_Public.Current_User.User_Operation_Allowed(Frm_RMB_Convert_To_Upper.Name) = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        Frm_Dialog_Show(Frm_RMB_Convert_To_Upper)
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one has no Handles clause and no permission check; after the
    ''' login check it passes control to Finance_Tool_Show.
    ''' </summary>
    Private Sub tsmi_FinanceItem_Tool_Click(ByVal d As Object, ByVal e As System.EventArgs)
        If mdl_Main.User_Is_Logged_In() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            mdl_Main.Login_Form_Show()
            Exit Sub
        End If
        Finance_Tool_Show()
    End Sub

    Private Sub tsmi_FinanceItem_CashR_CashC_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuFinanceStateAnalysis.Click
        '如果仅浏览（未登录），提示后退出。
        If mdl_Main.User_Is_Logged_In() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            mdl_Main.Login_Form_Show()
            Exit Sub
        End If
        ' Registration is checked before permission, so on an unregistered product the
        ' registration warning appears whatever rights the user holds.
        If mdl_Public.Product_Info.Product_Is_Registration() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If mdl_Public.Current_User.User_Operation_Allowed(Frm_Finance_State_Analysis.Name) = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        Frm_Dialog_Show(Frm_Finance_State_Analysis)
    End Sub

    ''' <summary>
    ''' This is the toolbar twin of the menu handler above, with the same three checks in the same
    ''' order, so a change to either should be made to both.
    ''' </summary>
    Private Sub tsb_Finance_State_Analysis_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles ToolFinanceStateAnalysis.Click
        If mdl_Main.User_Is_Logged_In() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            mdl_Main.Login_Form_Show()
            Exit Sub
        End If
        If mdl_Public.Product_Info.Product_Is_Registration() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If mdl_Public.Current_User.User_Operation_Allowed(Frm_Finance_State_Analysis.Name) = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        Frm_Dialog_Show(Frm_Finance_State_Analysis)
    End Sub

    Private Sub tsmi_Finance_Holiday_View_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuHolidayView.Click
        If mdl_Main.User_Is_Logged_In() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            mdl_Main.Login_Form_Show()
            Exit Sub
        End If
        ' The holiday view skips the registration check and opens as a dialog once login and
        ' permission pass.
        If mdl_Public.Current_User.User_Operation_Allowed(Frm_Holiday_View.Name) = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        Frm_Dialog_Show(Frm_Holiday_View)
    End Sub


    Private Sub tsmi_Fiance_Budget_Mgr_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuBudget.Click
        '如果仅浏览（未登录），提示后退出。
        If mdl_Main.User_Is_Logged_In() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            mdl_Main.Login_Form_Show()
            Exit Sub
        End If
        If mdl_Public.Current_User.User_Operation_Allowed(Frm_Finance_Budget_Mgr.Name) = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        ' Prepare_Child_Show runs only after both checks pass, so a refused click never triggers
        ' it before the child window is shown.
        mdl_Main.Prepare_Child_Show()
        Frm_MDI_Child_Show(Frm_Finance_Budget_Mgr)
    End Sub


    ''' <summary>
    ''' Despite its name, this handler opens the payout window from the ToolPayoutInput button.
    ''' </summary>
    Private Sub tmi_FinaceDept_ReportDept_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles ToolPayoutInput.Click
        '如果仅浏览（未登录），提示后退出。
        If mdl_Main.User_Is_Logged_In() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            mdl_Main.Login_Form_Show()
            Exit Sub
        End If
        If mdl_Public.Current_User.User_Operation_Allowed(Frm_Payout_Mgr.Name) = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        mdl_Main.Prepare_Child_Show()
        Frm_MDI_Child_Show(Frm_Payout_Mgr)
    End Sub

    Private Sub tmi_FinaceDept_IncomeDept_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles ToolIncomeInput.Click
        '如果仅浏览（未登录），提示后退出。
        If mdl_Main.User_Is_Logged_In() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            mdl_Main.Login_Form_Show()
            Exit Sub
        End If
        ' The income window follows the same sequence as the payout handler: login, permission
        ' keyed by Frm_Income_Mgr.Name, prepare, then MDI show.
        If mdl_Public.Current_User.User_Operation_Allowed(Frm_Income_Mgr.Name) = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        mdl_Main.Prepare_Child_Show()
        Frm_MDI_Child_Show(Frm_Income_Mgr)
    End Sub

    Private Sub tsmi_saveoperation_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles ToolSaveInput.Click
        '如果仅浏览（未登录），提示后退出。
        If mdl_Main.User_Is_Logged_In() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            mdl_Main.Login_Form_Show()
            Exit Sub
        End If
        ' The bank save handler and the withdraw handler below follow the same pattern, and each
        ' is keyed by its own form's Name.
        If mdl_Public.Current_User.User_Operation_Allowed(Frm_Bank_Save_Mgr.Name) = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        mdl_Main.Prepare_Child_Show()
        Frm_MDI_Child_Show(Frm_Bank_Save_Mgr)
    End Sub

    Private Sub tsmi_withdrawoperation_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles ToolWithdrawInput.Click
        '如果仅浏览（未登录），提示后退出。
        If mdl_Main.User_Is_Logged_In() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            mdl_Main.Login_Form_Show()
            Exit Sub
        End If
        If mdl_Public.Current_User.User_Operation_Allowed(Frm_Bank_Withdraw_Mgr.Name) = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        ' The withdraw window reaches the same preparation step before it is shown as an MDI
        ' child.
        mdl_Main.Prepare_Child_Show()
        Frm_MDI_Child_Show(Frm_Bank_Withdraw_Mgr)
    End Sub

End Class
