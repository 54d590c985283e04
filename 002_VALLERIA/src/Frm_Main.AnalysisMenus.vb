' Opens the analysis and statistics screens from the main window's menu, with one click handler
' per screen, and each handler passes the same gates before it shows its form. A handler first
' calls VerifyCurrentLogin; if that fails, it shows a warning, calls ShowLoginForm and stops. It
' then asks User_Operation_Allowed whether the target form's Name is permitted; if not, it warns
' and stops. Only after both checks pass does it play the assistant sound and open the form,
' usually as an MDI child. The comparison handler adds a registration check between those two
' gates, and the command handler runs no gate.
Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    '菜单 工具-财务-月分析统计-预算分析 事件处理程序
    Private Sub Mnu_Finance_Budget_Analysis_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            ' Both the message text and the caption come from GetHiddenText by numeric key, and
            ' each handler uses its own keys, so editing one screen's messages leaves the others
            ' untouched.
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(574082), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(574138))
            ' ShowLoginForm runs only when VerifyCurrentLogin fails; a failed permission check below shows
            ' its message and exits without calling it.
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If

        ' The permission lookup is keyed on the form's Name property, so renaming the form changes
        ' what User_Operation_Allowed is asked. Reading My.Forms also creates the default instance
        ' if none exists, even when the answer is a refusal.
        If SharedState.GlobalDefinitions.UserInfo.User_Operation_Allowed(My.Forms.Frm_Finance_Budget_Analysis.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(574154), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(574184))
            ' Leaving here skips both the sound and the form, so an instance that is already open
            ' stays as it is.
            Exit Sub
        End If

        ' PlayAssistantSound runs only after both checks pass, so a refused click never reaches it.
        AppModules.AppFunctions.PlayAssistantSound()

        ' The form passed here is the same My.Forms default instance whose Name was checked above,
        ' so repeated clicks hand the same object to ShowFormAsMdiChild until that instance is
        ' disposed.
        FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_Finance_Budget_Analysis)
    End Sub


    '菜单 工具-财务-年终分析统计-委托金储蓄分析 事件处理程序
    Private Sub Mnu_Bank_Save_Analysis_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The gates and messages match the budget handler; only the message keys and the target
        ' form differ.
        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(574200), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(574256))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If

        ' Same order as the budget handler: VerifyCurrentLogin, then the permission check, then
        ' PlayAssistantSound, then the form.
        If SharedState.GlobalDefinitions.UserInfo.User_Operation_Allowed(My.Forms.Frm_Bank_Save_Analysis.Name) = False Then
            ' This refusal shows a message but, unlike the login failure, does not open the login
            ' form, so the current user stays signed in.
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(574272), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(574302))
            Exit Sub
        End If

        AppModules.AppFunctions.PlayAssistantSound()

        FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_Bank_Save_Analysis)
    End Sub


    '菜单 工具-财务-年终分析统计-委托払金支出分析 事件处理程序
    Private Sub Mnu_Bank_Withdraw_Analysis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuWithdrawAnalysis.Click
        ' The Handles clause attaches this handler to MenuWithdrawAnalysis through its WithEvents
        ' field, so no separate AddHandler call is made for it.
        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(574318), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(574374))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If

        If SharedState.GlobalDefinitions.UserInfo.User_Operation_Allowed(My.Forms.Frm_Bank_Withdraw_Analysis.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(574390), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(574420))
            Exit Sub
        End If

        AppModules.AppFunctions.PlayAssistantSound()

        ' The withdrawal form opens as an MDI child of this window, the same as the savings and
        ' budget screens.
        FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_Bank_Withdraw_Analysis)
    End Sub


    '菜单 工具-财务-年终分析统计-水道料汇总 事件处理程序
    Private Sub Mnu_Meter_Record_Analysis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuWaterOilAnalysis.Click
        ' The menu item is named MenuWaterOilAnalysis while the form is Frm_Meter_Record_Analysis,
        ' so changing one of these names does not change the other.
        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(574436), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(574492))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If

        If SharedState.GlobalDefinitions.UserInfo.User_Operation_Allowed(My.Forms.Frm_Meter_Record_Analysis.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(574508), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(574538))
            Exit Sub
        End If

        AppModules.AppFunctions.PlayAssistantSound()

        FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_Meter_Record_Analysis)
    End Sub


    '菜单 工具-人事-证书编号 事件处理程序
    Private Sub Mnu_CertificateNo_Query_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuCertificateNoQuery.Click
        ' The login gate is the same as in the other handlers, and the later steps differ as the
        ' comments below describe.
        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(574554), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(574610))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If

        ' Unlike the other screens, this handler skips PlayAssistantSound and opens the form through
        ' ShowFormAsDialog instead of ShowFormAsMdiChild.
        If SharedState.GlobalDefinitions.UserInfo.User_Operation_Allowed(My.Forms.Frm_CertificateNo_Query.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(574626), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(574656))
            Exit Sub
        End If

        ' Reached only after both checks pass; the form is opened through ShowFormAsDialog, the same
        ' call used for the registration form.
        FormManagement.FormRoutines.ShowFormAsDialog(My.Forms.Frm_CertificateNo_Query)
    End Sub


    ''' <summary>
    ''' No check runs before ShowCommandMenu here, unlike the other menu handlers.
    ''' </summary>
    Private Sub Mnu_Command_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The sender and event arguments are ignored, so the call behaves the same whichever
        ' control raised the click.
        AppModules.AppFunctions.ShowCommandMenu()
    End Sub

    ' 菜单 工具-效益-年-统计分析 事件处理程序
    Private Sub Mnu_PI_Year_Stat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuYearPI.Click

        ' The gate order is the same as in the savings handlers: login first, then permission on
        ' Frm_PI_Year_Stat's Name.
        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(574672), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(574728))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If

        If SharedState.GlobalDefinitions.UserInfo.User_Operation_Allowed(My.Forms.Frm_PI_Year_Stat.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(574744), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(574774))
            Exit Sub
        End If

        AppModules.AppFunctions.PlayAssistantSound()

        ' The year form is shown only after the sound has played, and both happen only when both
        ' gates pass.
        FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_PI_Year_Stat)

    End Sub

    ' 菜单 工具-效益-日-统计分析 事件处理程序
    Private Sub Mnu_PI_Day_Stat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuDayPI.Click

        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(574790), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(574846))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If

        ' The permission key here is Frm_PI_Day_Stat's Name, which is separate from the year
        ' form's key, so a user can be allowed one screen and refused the other.
        If SharedState.GlobalDefinitions.UserInfo.User_Operation_Allowed(My.Forms.Frm_PI_Day_Stat.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(574862), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(574892))
            Exit Sub
        End If

        AppModules.AppFunctions.PlayAssistantSound()

        FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_PI_Day_Stat)

    End Sub

    ' 菜单 工具-效益-比较分析 事件处理程序
    Private Sub Mnu_PI_Compare_Stat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuPICompare.Click

        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(574908), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(574964))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If

        ' Registration is checked before permission, so an unregistered product shows the
        ' registration prompt even to a user who would be refused the screen anyway.
        If SharedState.RuntimeState.jr4x3jYmRgu.Product_Is_Registration() = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(574980), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(575046))
            ' The registration form opens as a dialog and the handler then exits, so even a
            ' successful registration does not reopen the comparison screen; the user must click
            ' the menu again.
            FormManagement.FormRoutines.ShowFormAsDialog(My.Forms.Frm_ProductRegister)
            Exit Sub
        End If

        If SharedState.GlobalDefinitions.UserInfo.User_Operation_Allowed(My.Forms.Frm_PI_Compare_Stat.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(575062), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(575092))
            Exit Sub
        End If

        ' PlayAssistantSound runs only after VerifyCurrentLogin, registration and permission have all passed.
        AppModules.AppFunctions.PlayAssistantSound()

        ' This line is reached only after all three gates pass for the comparison form.
        FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_PI_Compare_Stat)

    End Sub

    'UseType费用统计表
    Private Sub Mnu_Payout_UseType_Stat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuPayoutUseTypeStat.Click

        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(575108), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(575164))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If

        ' The permission name is Frm_Payout_UseType_Stat's Name, so access to this statistics form
        ' is granted separately from the finance analysis screens.
        If SharedState.GlobalDefinitions.UserInfo.User_Operation_Allowed(My.Forms.Frm_Payout_UseType_Stat.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(575180), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(575210))
            Exit Sub
        End If

        AppModules.AppFunctions.PlayAssistantSound()

        ' The form opens as an MDI child, after the same sound the other gated screens play.
        FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_Payout_UseType_Stat)

    End Sub

End Class
