' Menu click handlers for the main MDI window put each management or analysis screen behind two
' checks and then open it as an MDI child. A gated handler first calls VerifyCurrentLogin. It then
' passes the target form's Name to User_Operation_Allowed, so permissions are keyed by form name.
' Only when both checks pass is the screen opened, usually after PlayAssistantSound and through
' ShowFormAsMdiChild. The remaining handlers skip the checks and call FormRoutines,
' OpenLockSystemForm, cMIdMY8eB3k or Me.Close directly.
Imports SharedState.RuntimeState
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports System.Management


Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only when attached with AddHandler or called
    ''' directly. The same holds for every handler here that lacks one.
    ''' </summary>
    Private Sub FamilyMemberMgr_Click(ByVal d As Object, ByVal e As System.EventArgs)
        ' This check runs before the permission check. When it fails, the message is shown,
        ' ShowLoginForm is called, and the handler returns without opening any screen.
        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            ' Both strings come from GetHiddenText by numeric key. The first key gives the message
            ' text and the second gives the title, and each handler has its own pair.
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(571840), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(571896))
            ' MsgBox is modal, so the user must dismiss the warning before ShowLoginForm runs and
            ' the login form appears.
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If
        ' Reading My.Forms.Frm_Family_Member_Mgr creates the default instance if none exists, so
        ' the form object is built even when permission is then refused. The key is the form's
        ' Name property, so renaming the form changes which permission entry is checked.
        If User_Operation_Allowed(My.Forms.Frm_Family_Member_Mgr.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(571912), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(571942))
            Exit Sub
        End If
        ' PlayAssistantSound runs only after both checks pass, and always before the screen is opened.
        AppModules.AppFunctions.PlayAssistantSound()
        ' The default instance is passed, so a click while this screen is still open hands the
        ' same form object to ShowFormAsMdiChild again instead of a new one.
        FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_Family_Member_Mgr)
    End Sub
    Private Sub MenuActionOne_Click(ByVal d As Object, ByVal e As System.EventArgs)
        ' This handler runs with no login or permission check, as do MenuActionTwo,
        ' MenuActionThree, LockSystem and ExitApp.
        FormManagement.FormRoutines.MaxAllForm(False)
    End Sub

    Private Sub MenuActionTwo_Click(ByVal d As Object, ByVal e As System.EventArgs)
        FormManagement.FormRoutines.CloseSonForm(False)
    End Sub
    ''' <summary>
    ''' The Handles clause wires this to MenuHouseSetting, so it fires for that menu item without
    ''' any AddHandler call. The gate is otherwise the same as in the family member handler.
    ''' </summary>
    Private Sub HouseMgr_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuHouseSetting.Click
        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(571958), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(572014))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If
        If User_Operation_Allowed(My.Forms.Frm_House_Mgr.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(572030), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(572060))
            Exit Sub
        End If
        AppModules.AppFunctions.PlayAssistantSound()
        FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_House_Mgr)

    End Sub

    Private Sub MenuActionThree_Click(ByVal d As Object, ByVal e As System.EventArgs)
        ' This handler only forwards to cMIdMY8eB3k and adds no checks of its own.
        cMIdMY8eB3k()

    End Sub

    Private Sub FinanceForecast_Click(ByVal d As Object, ByVal e As System.EventArgs)
        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(572076), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(572132))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If
        If User_Operation_Allowed(My.Forms.Frm_Finance_Forecast.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(572148), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(572178))
            Exit Sub
        End If
        AppModules.AppFunctions.PlayAssistantSound()
        FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_Finance_Forecast)

    End Sub

    ''' <summary>
    ''' This handler opens the same Frm_Finance_Forecast and checks the same permission name as
    ''' FinanceForecast_Click, and only the message keys differ. Both menu entries therefore lead to
    ''' one screen under one permission, and changing the permission for one changes it for both.
    ''' </summary>
    Private Sub FinanceForecastTwo_Click(ByVal d As Object, ByVal e As System.EventArgs)
        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(572194), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(572250))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If
        If User_Operation_Allowed(My.Forms.Frm_Finance_Forecast.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(572266), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(572296))
            Exit Sub
        End If
        AppModules.AppFunctions.PlayAssistantSound()
        FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_Finance_Forecast)
    End Sub
    Private Sub LockSystem_Click(ByVal d As Object, ByVal e As System.EventArgs)
        ' No VerifyCurrentLogin check is made here, so this handler reaches OpenLockSystemForm
        ' even when the login check in the other handlers would fail.
        OpenLockSystemForm()
    End Sub

    Private Sub ExitApp_Click(ByVal d As Object, ByVal e As System.EventArgs)
        ' Any exception raised while closing, including one from FormClosing or FormClosed
        ' handlers, is caught and discarded, so the click always returns normally. If a
        ' FormClosing handler cancels, the form just stays open.
        Try
            Me.Close()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub PayoutAnalysis_Click(ByVal d As Object, ByVal e As System.EventArgs)
        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(572312), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(572368))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If
        If User_Operation_Allowed(My.Forms.Frm_Payout_Analysis.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(572384), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(572414))
            Exit Sub
        End If
        AppModules.AppFunctions.PlayAssistantSound()
        FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_Payout_Analysis)
    End Sub
    ''' <summary>
    ''' The Handles clause wires this to MenuIncomeAnalysis. Its permission key is the Name of
    ''' Frm_Income_Analysis, which is separate from the Frm_Income_Mgr key used by IncomeMgr_Click.
    ''' </summary>
    Private Sub IncomeAnalysis_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuIncomeAnalysis.Click
        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(572430), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(572486))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If
        If User_Operation_Allowed(My.Forms.Frm_Income_Analysis.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(572502), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(572532))
            Exit Sub
        End If
        AppModules.AppFunctions.PlayAssistantSound()
        FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_Income_Analysis)
    End Sub

    ''' <summary>
    ''' This handler gates on the Name of Frm_I_P_Balance_Analysis, a screen with its own permission
    ''' entry apart from the payout and income analysis forms.
    ''' </summary>
    Private Sub IPBalanceAnalysis_Click(ByVal d As Object, ByVal e As System.EventArgs)
        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(572548), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(572604))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If
        If User_Operation_Allowed(My.Forms.Frm_I_P_Balance_Analysis.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(572620), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(572650))
            Exit Sub
        End If
        AppModules.AppFunctions.PlayAssistantSound()
        FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_I_P_Balance_Analysis)
    End Sub

    ''' <summary>
    ''' The Handles clause wires this to MenuPayout. The login and permission gate matches the other
    ''' handlers, and only the opening step below differs.
    ''' </summary>
    Private Sub PayoutMgr_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuPayout.Click
        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(572666), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(572722))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If
        If User_Operation_Allowed(My.Forms.Frm_Payout_Mgr.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(572738), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(572768))
            Exit Sub
        End If
        ' Unlike most screens here, this one opens through ShowMdiChildAndRefresh, and PlayAssistantSound is not
        ' called first. Keep that difference in mind when making the handlers alike.
        FormManagement.FormRoutines.ShowMdiChildAndRefresh(My.Forms.Frm_Payout_Mgr)
    End Sub

    ''' <summary>
    ''' The Handles clause wires this to MenuIncome. The income and payout managers are the only two
    ''' screens in these handlers that open without PlayAssistantSound.
    ''' </summary>
    Private Sub IncomeMgr_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuIncome.Click
        If AppModules.AppFunctions.VerifyCurrentLogin() = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(572784), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(572840))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If
        If User_Operation_Allowed(My.Forms.Frm_Income_Mgr.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(572856), vbOKOnly + vbExclamation, StringLookup.HiddenStringTable.GetHiddenText(572886))
            Exit Sub
        End If
        ' This takes the same path as the payout manager: ShowMdiChildAndRefresh, with no PlayAssistantSound call
        ' before it.
        FormManagement.FormRoutines.ShowMdiChildAndRefresh(My.Forms.Frm_Income_Mgr)
    End Sub

End Class
