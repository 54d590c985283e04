' Event handlers for a bank savings entry form. Selection changes on the card number, save type,
' save period and valid date each run a fixed sequence of the form's lookup and recalculation
' routines. The save buttons go through Check_And_Save, and a false result keeps the form as it
' is. The transfer button checks the login and the user's permission, then copies this form's
' values into the shared transfer form and shows it as a dialog. The isCodeCheckEnabled flag and
' the account id together decide whether a typed card code is checked against the database.
Imports System.Data.OleDb
Imports ADODB
Imports JRO
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.xml
Imports VB = Microsoft.VisualBasic

Partial Public Class Frm_Bank_Save_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when checking is enabled, the card text is not empty and no account id is held.
    ''' The text must split into at least three parts, because indexes 1 and 2 are read. A shorter
    ''' split throws, and the Catch shows that error as a message.
    ''' </summary>
    Private Sub Check_Account_Code()
        Dim s_Text, s_Query, s_Type, s_Code, s_Key
        Dim s_TmpStr() As Object
        Try
            If Not isCodeCheckEnabled Then
                Exit Sub
            End If
            s_Text = Me.txtCardNo.Text
            If AppModules.AppFunctions.IsEmptyOrDbNull(s_Text) Or Not AppModules.AppFunctions.IsEmptyOrDbNull(m_AccountId) Then
                Exit Sub
            End If
            s_TmpStr = Split(CStr(s_Text), StringLookup.HiddenStringTable.GetHiddenText(317704))
            s_Code = s_TmpStr(2)
            s_Type = s_TmpStr(1)
            If s_Type <> StringLookup.HiddenStringTable.GetHiddenText(317710) Then
                Exit Sub
            End If
            ' Doubling single quotes keeps a quote typed in the code inside the SQL literal when
            ' the code is joined into the query text.
            s_Key = Replace(CStr(s_Code), "'", "''") & StringLookup.HiddenStringTable.GetHiddenText(317718)
            s_Query = StringLookup.HiddenStringTable.GetHiddenText(317730) & s_Key & StringLookup.HiddenStringTable.GetHiddenText(317832)
            SharedState.GlobalDefinitions.Rs = SharedState.GlobalDefinitions.DatabaseLink.QueryExt(CStr(s_Query))
            ' Any returned row means the code is rejected. The flag is cleared while the text is
            ' emptied so that a change handler set off by the clearing returns at once instead of
            ' checking again.
            If Not SharedState.GlobalDefinitions.Rs.EOF Then
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(317838), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(317896))
                isCodeCheckEnabled = False
                Me.txtCardNo.Text = ""
                Me.txtCardNo.Focus()
                isCodeCheckEnabled = True
            End If
        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(317912) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(317948))
        End Try
    End Sub
    Private Sub Frm_Bank_Save_Edit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' When the form was not opened from the main manager, a method on the parent form is
            ' called by name through late binding. The flag is then set to true, so a second pass
            ' through this handler makes no second call.
            If Not isOpenedFromMainMgr Then
                CallByName(My_Parent_Form, StringLookup.HiddenStringTable.GetHiddenText(317964), CallType.Method)
                isOpenedFromMainMgr = True
            End If
            ' The close is logged before the form's memory is released, while Me.Name is still
            ' readable.
            SharedState.GlobalDefinitions.SystemLogRecord.Insert(SharedState.GlobalDefinitions.SystemLogRecord.Get_module_name(Me.Name), StringLookup.HiddenStringTable.GetHiddenText(317998))
            FormManagement.FormRoutines.ReleaseMemoryOnFormClose(Me)
        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(318006) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(318042))
        End Try
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
    Private Sub Btn_Execute_Click(sender As Object, e As EventArgs)
        ' Hands off to the shared save routine without checks of its own.
        btnSave_Click()
    End Sub
    Private Sub Btn_Amount_Focus_Click(sender As Object, e As EventArgs)
        Me.txtPrincipalAmt.Focus()
    End Sub
    Private Sub Btn_Refresh_Click(sender As Object, e As EventArgs)
        ' Logs the action, then recalculates the fee.
        SharedState.GlobalDefinitions.SystemLogRecord.Insert(SharedState.GlobalDefinitions.SystemLogRecord.Get_module_name(Me.Name), StringLookup.HiddenStringTable.GetHiddenText(318058))
        Calculate_Fee()
    End Sub
    Private Sub Btn_Save_Next_Click(sender As Object, e As EventArgs) Handles CmdSaveContinue.Click
        Try
            ' After a successful save, the input is cleared and the card info, end date, save type
            ' list and rates are rebuilt in this order. The save type handling and the profit rate
            ' both run after the list is reloaded.
            If Not Check_And_Save() Then
                Exit Sub
            End If
            Me.txtPrincipalAmt.Focus()
            Clear_Save_Input()
            Load_Card_Info()
            Calc_End_Date()
            LoadSaveTypeList()
            Save_Type_Changed()
            Calculate_Profit_Rate()
            Debosit_Amount_Changed()
        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(318066) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(318102))
        End Try
    End Sub
    Private Sub Btn_Save_Close_Click(sender As Object, e As EventArgs) Handles CmdSaveClose.Click
        ' The form closes only when the save succeeds, so a failed check leaves the entered values
        ' in place.
        If Not Check_And_Save() Then
            Exit Sub
        End If
        Close()
    End Sub
    Private Sub Btn_Next_Click(sender As Object, e As EventArgs) Handles dtpValidDate.ValueChanged
        ' Runs when the valid date changes. The end date is recomputed first because the profit
        ' rate is calculated after it.
        Calc_End_Date()
        Calculate_Profit_Rate()
    End Sub
    Private Sub Btn_Check_Click(sender As Object, e As EventArgs) Handles txtCardNo.SelectedValueChanged
        ' Runs when the card selection changes. The duplicate check can clear the card text before
        ' the controls are enabled or disabled and the card info is loaded.
        Check_Account_Code()
        Disable_Enable_Controls()
        Load_Card_Info()
        LoadSaveTypeList()
    End Sub
    Private Sub Btn_Reset_Click(sender As Object, e As EventArgs) Handles txtSavePeriod.SelectedValueChanged
        ' Runs when the save period changes. It follows the same order as the date change, then
        ' updates the deposit amount.
        Calc_End_Date()
        Calculate_Profit_Rate()
        Debosit_Amount_Changed()
    End Sub
    Private Sub Btn_New_Click(sender As Object, e As EventArgs) Handles txtSaveType.SelectedValueChanged
        ' Runs when the save type changes. The type is applied before the profit rate and card
        ' info are refreshed.
        Save_Type_Changed()
        Calculate_Profit_Rate()
        Load_Card_Info()
        Debosit_Amount_Changed()
    End Sub
    Private Sub Btn_Transfer_Click(sender As Object, e As EventArgs) Handles CmdTranferLiveSave.Click
        ' The first check comes before the permission check. When it fails, the message is shown
        ' and ShowLoginForm runs before leaving.
        If Not AppModules.AppFunctions.VerifyCurrentLogin() Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(318118), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(318174))
            AppModules.AppFunctions.ShowLoginForm()
            Exit Sub
        End If
        ' The permission is looked up by the button's name together with this form's name.
        If SharedState.GlobalDefinitions.UserInfo.User_Cmd_Operation_Allowed(Me.CmdTranferLiveSave.Name, Me.Name) = False Then
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(318190), MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(318220))
            Exit Sub
        End If
        Try
            ' Fills the default instance of the transfer form field by field before showing it.
            With My.Forms.Frm_Bank_Transfer_Live
                .AccountId = m_AccountId
                .dtpValidDate.Value = Me.dtpValidDate.Value
                .txtAccountNo.Text = Me.txtAccountNo.Text
                .txtCardNo.Text = Me.txtCardNo.Text
                .txtCoinType.Text = Me.txtCoinType.Text
                .txtCardType.Text = Me.txtCardType.Text
                .txtPerson.Text = Me.txtPerson.Text
                .txtBankName.Text = Me.txtBankName.Text
                .txtBankAddress.Text = Me.txtBankAddress.Text
                .txtSaveType.Text = Me.txtSaveType.Text
                .txtSavePeriod.Text = Me.txtSavePeriod.Text
                .txtEndDate.Text = Me.txtEndDate.Text
                .txtCountDown.Text = Me.txtCountDown.Text
                .txtPrincipalAmt.Text = Me.txtPrincipalAmt.Text
                .txtYearRate.Text = Me.txtYearRate.Text
                .txtCurrentInterest.Text = Me.txtCurrentInterest.Text
                .txtCurrentFV.Text = Me.txtCurrentFV.Text
                .txtInterestTax.Text = Me.txtInterestTax.Text
                .txtCurrRealInterest.Text = Me.txtCurrRealInterest.Text
                ' The tax rate comes from the shared fee rate, not from this form. For example, a
                ' rate of 0.2 is shown as "20.0000%".
                .txtTaxRate.Text = FormatPercent(SharedState.RuntimeState.FeeRate, 4)
                .txtCurrRealFV.Text = Me.txtCurrRealFV.Text
                .txtCurrProfitRateInFV.Text = Me.txtCurrProfitRateInFV.Text
                .txtCurrProfitRateInPrincipal.Text = Me.txtCurrProfitRateInPrincipal.Text
                .txtPmtAmt.Text = Me.txtPmtAmt.Text
                FormManagement.FormRoutines.ShowFormAsDialog(My.Forms.Frm_Bank_Transfer_Live)
            End With
        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(318236) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(318272))
        End Try
    End Sub
    Private Sub Txt_Amount_Validated(sender As Object, e As EventArgs) Handles txtPrincipalAmt.Validated
        Dim d_Diff As Double
        ' Values outside 0 to 10000000000000 end the handler early, so the current amount and the
        ' rates are left unchanged.
        If Not AppModules.AppFunctions.ValidateNumericInput(Me.txtPrincipalAmt, 0.0, 10000000000000.0) Then
            Exit Sub
        End If
        With Me
            If IsNumeric(.txtPrincipalAmt.Text) And IsNumeric(.txtLimitBank.Text) Then
                ' The difference is read from the raw text before the amount is reformatted. For
                ' example, 5000 minus a limit of 2000 gives 3000, rounded to 4 places.
                d_Diff = CDbl(.txtPrincipalAmt.Text) - CDbl(.txtLimitBank.Text)
                .txtAmtCurrent.Text = CStr(AppModules.AppFunctions.RoundAndFormatNum(d_Diff, 4))
            End If
        End With
        AppModules.AppFunctions.FormatControlNumber(Me.txtPrincipalAmt)
        Calculate_Profit_Rate()
    End Sub
    Private Sub Txt_Amount_Enter(sender As Object, e As EventArgs)
        ' Places the number keyboard at the selected tab page's offset added to the tab control's
        ' own position.
        AppModules.AppFunctions.ShowNumberKeyboard(Me, Me.txtPrincipalAmt, Me.TabMain.Top + Me.TabMain.SelectedTab.Top, Me.TabMain.Left + Me.TabMain.SelectedTab.Left)
    End Sub
    Private Sub Btn_Clear_Click(sender As Object, e As EventArgs)
        ' Sets the large number label, then reruns the form's load routine through a direct call
        ' rather than through the Load event.
        Me.LabelBigNum.Text = StringLookup.HiddenStringTable.GetHiddenText(318288)
        ' The counter goes back to zero before Frm_Bank_Save_Edit_Load runs.
        accountFillFlag = 0
        Frm_Bank_Save_Edit_Load()
    End Sub
End Class
