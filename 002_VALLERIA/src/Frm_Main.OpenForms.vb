' Puts two checks, in a fixed order, in front of each menu and toolbar entry that opens a
' bookkeeping form. Check_System_State runs first, and on failure a warning is shown and
' On_System_State_Failed is called. Next, User_Operation_Allowed is checked against the target
' form's Name. Only when both pass does control reach a shared opener: Open_Mgr_Form for
' management forms, or Before_Open_Analysis then Open_Analysis_Form for analysis forms. Every
' handler leaves with Exit Sub at its first failed check, and several serve a menu item and a
' toolbar button through one Handles clause.
Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    Private Sub Open_Bank_Save_Mgr(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuBankSaving.Click
        ' The state check comes before the permission check, so a bad system state is reported and
        ' handled even for a user who would also be refused access.
        If Not Check_System_State() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            ' MsgBox blocks until the user dismisses it, so On_System_State_Failed runs only after
            ' the warning is closed.
            Call On_System_State_Failed()
            Exit Sub
        End If
        ' Permission is looked up by the form's Name string, so renaming the form changes which
        ' rights entry is consulted.
        If Not User_Operation_Allowed(Frm_Bank_Save_Mgr.Name) Then
            MsgBox("您無權訪問往來戶管理表，請聯系系統管理員。", MsgBoxStyle.Exclamation, "無權訪問！")
            Exit Sub
        End If
        '调取保存管理
        Call Open_Mgr_Form(Frm_Bank_Save_Mgr)
    End Sub

    ''' <summary>
    ''' Uses the same gate sequence as the bank saving handler and ends in the management opener for
    ''' the withdrawal form.
    ''' </summary>
    Private Sub Open_Bank_Withdraw_Mgr(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuWithdraw.Click
        If Not Check_System_State() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Call On_System_State_Failed()
            Exit Sub
        End If
        If Not User_Operation_Allowed(Frm_Bank_Withdraw_Mgr.Name) Then
            MsgBox("您無權訪問銀行提現管理表，請聯系系統管理員。", MsgBoxStyle.Exclamation, "無權訪問！")
            Exit Sub
        End If
        '调取银行提现管理
        Call Open_Mgr_Form(Frm_Bank_Withdraw_Mgr)
    End Sub


    ''' <summary>
    ''' Reached only from the toolbar input button, this handler opens fixed-asset management rather
    ''' than its analysis view.
    ''' </summary>
    Private Sub Open_FixedAssets_Mgr(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolFixedAssetInput.Click
        If Not Check_System_State() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Call On_System_State_Failed()
            Exit Sub
        End If

        If Not User_Operation_Allowed(Frm_FixedAssets_Mgr.Name) Then
            MsgBox("您無權訪問固定資产管理表，請聯系系統管理員。", MsgBoxStyle.Exclamation, "無權訪問！")
            Exit Sub
        End If
        '调取固定资产管理表
        Call Open_Mgr_Form(Frm_FixedAssets_Mgr)

    End Sub

    ''' <summary>
    ''' Analysis handlers differ from management ones only in calling Before_Open_Analysis ahead of
    ''' Open_Analysis_Form.
    ''' </summary>
    Private Sub Open_FixedAssets_Analysis(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuFixedAssetAnalysis.Click
        If Not Check_System_State() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Call On_System_State_Failed()
            Exit Sub
        End If

        If Not User_Operation_Allowed(Frm_FixedAssets_Analysis.Name) Then
            MsgBox("您無權訪問货物进销存分析，請聯系系統管理員。", MsgBoxStyle.Exclamation, "無權訪問！")
            Exit Sub
        End If

        ' Before_Open_Analysis must run before the analysis form is opened, and it is skipped
        ' entirely when either check fails.
        Call Before_Open_Analysis()
        Call Open_Analysis_Form(Frm_FixedAssets_Analysis)
    End Sub

    ''' <summary>
    ''' One handler serves both the menu item and the toolbar button, so either click follows an
    ''' identical path.
    ''' </summary>
    Private Sub Open_Payout_Analysis(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuPayoutAnalysis.Click, ToolPayoutAnalysis.Click
        If Not Check_System_State() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Call On_System_State_Failed()
            Exit Sub
        End If

        If Not User_Operation_Allowed(Frm_Payout_Analysis.Name) Then
            MsgBox("您無權訪問收付款日記账，請聯系系統管理員。", MsgBoxStyle.Exclamation, "無權訪問！")
            Exit Sub
        End If

        '调取收付款分析
        Call Before_Open_Analysis()
        Call Open_Analysis_Form(Frm_Payout_Analysis)
    End Sub

    Private Sub Open_Finance_Budget_Analysis(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuBudgetAnalysis.Click, ToolBudgetAnalysis.Click
        If Not Check_System_State() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Call On_System_State_Failed()
            Exit Sub
        End If

        If Not User_Operation_Allowed(Frm_Finance_Budget_Analysis.Name) Then
            MsgBox("您無權訪問收支预算分析表，請聯系系統管理員。", MsgBoxStyle.Exclamation, "無權訪問！")
            Exit Sub
        End If

        '调取收支预算分析表
        Call Before_Open_Analysis()
        Call Open_Analysis_Form(Frm_Finance_Budget_Analysis)
    End Sub

    ''' <summary>
    ''' Follows the analysis path: state check, permission by form Name, preparation, then opening.
    ''' </summary>
    Private Sub Open_I_P_Balance_Analysis(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuBalanceAnalysis.Click, ToolBalanceAnalysis.Click
        If Not Check_System_State() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Call On_System_State_Failed()
            Exit Sub
        End If

        If Not User_Operation_Allowed(Frm_I_P_Balance_Analysis.Name) Then
            MsgBox("您無權訪問應收應付分析，請聯系系統管理員。", MsgBoxStyle.Exclamation, "無權訪問！")
            Exit Sub
        End If

        Call Before_Open_Analysis()
        Call Open_Analysis_Form(Frm_I_P_Balance_Analysis)
    End Sub

    ''' <summary>
    ''' The permission check here also guards the preparation step, so a refused user never triggers
    ''' Before_Open_Analysis.
    ''' </summary>
    Private Sub Open_Bank_Save_Analysis(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuBankSavingAnalysis.Click, ToolSaveAnalysis.Click
        If Not Check_System_State() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Call On_System_State_Failed()
            Exit Sub
        End If
        '调取往来户分析
        If Not User_Operation_Allowed(Frm_Bank_Save_Analysis.Name) Then
            MsgBox("您無權訪問往来戶分析，請聯系系統管理員。", MsgBoxStyle.Exclamation, "無權訪問！")
            Exit Sub
        End If
        Call Before_Open_Analysis()
        Call Open_Analysis_Form(Frm_Bank_Save_Analysis)
    End Sub

    ''' <summary>
    ''' Toolbar counterpart of Open_FixedAssets_Analysis: it checks the same permission name and
    ''' opens the same form through the same two calls, so a change to one handler should be
    ''' mirrored in the other.
    ''' </summary>
    Private Sub Open_FixedAssets_Analysis2(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolFixedAssetAnalysis.Click
        If Not Check_System_State() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Call On_System_State_Failed()
            Exit Sub
        End If
        If Not User_Operation_Allowed(Frm_FixedAssets_Analysis.Name) Then
            MsgBox("您無權訪問designated storage，請聯系系統管理員。", MsgBoxStyle.Exclamation, "無權訪問！")
            Exit Sub
        End If
        Call Before_Open_Analysis()
        Call Open_Analysis_Form(Frm_FixedAssets_Analysis)
    End Sub

    '码表管理
    Private Sub Open_Meter_Record_Mgr(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolWaterOilInput.Click
        ' Wired to the toolbar water/oil input button, this handler takes the management path with
        ' no analysis preparation.
        If Not Check_System_State() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Call On_System_State_Failed()
            Exit Sub
        End If
        If Not User_Operation_Allowed(Frm_Meter_Record_Mgr.Name) Then
            MsgBox("您無權訪問记录管理表，請聯系系統管理員。", MsgBoxStyle.Exclamation, "無權訪問！")
            Exit Sub
        End If
        '调取码表管理
        Call Open_Mgr_Form(Frm_Meter_Record_Mgr)
    End Sub

End Class
