' Event handlers for the bank savings edit form: the number keypad, a foreign-currency conversion
' dialog, showing or hiding the auto-transfer period fields, and picking, clearing and viewing a
' voucher image. The limit field's Leave handler checks its range and, while m_AccountId is empty
' or DBNull, writes principal minus limit into txtAmtCurrent. m_AccountId and voucherRelativePath
' are the form state these handlers share.
Partial Class Frm_Bank_Save_Edit
    Inherits System.Windows.Forms.Form

    Private Sub OpenForeignCurrency_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdForeignCurrencyToRMB.Click
        Dim foreignAmount As String
        foreignAmount = txtCurrentFV.Text
        ' Numeric text is passed through CDbl and back, so "012.50" reaches the dialog as "12.5".
        ' Any other text is passed on unchanged.
        If IsNumeric(foreignAmount) Then
            foreignAmount = CStr(CDbl(foreignAmount))
        End If
        With My.Forms.Frm_BankForeignCurrencyToRMB
            .ForeignCurrencyAmt = foreignAmount
            Call FormManagement.FormRoutines.ShowFormAsDialog(My.Forms.Frm_BankForeignCurrencyToRMB)
        End With
    End Sub
    Private Sub ClearUseData_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Has no Handles clause here. It only reruns Calculate_Profit_Rate, the same as the link
        ' click below.
        Call Calculate_Profit_Rate()
    End Sub
    Private Sub ShowOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIsAutoTransferSave.CheckedChanged
        ' Both conditions are required, so a hidden checkbox that is still checked keeps the
        ' period input and its label hidden.
        If (cbIsAutoTransferSave.Checked = True) And (cbIsAutoTransferSave.Visible = True) Then
            txtAutoTransferSavePeriod.Visible = True
            lblAutoTransferSave.Visible = True
        Else
            txtAutoTransferSavePeriod.Visible = False
            lblAutoTransferSave.Visible = False
        End If
    End Sub
    Private Sub SetDivTotalAmount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNumber.Click
        ' Adds the selected tab page's offset to TabMain's, so the keypad opens at that page's
        ' position on the form.
        Call AppModules.AppFunctions.ShowNumberKeyboard(Me, txtPrincipalAmt, TabMain.Top + TabMain.SelectedTab.Top, TabMain.Left + TabMain.SelectedTab.Left)
    End Sub
    Private Sub AmountLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLimitBank.Leave
        Dim AccountBalance As Double
        Dim amounts As Boolean
        ' If the check on txtLimitBank with bounds 0 and 10000000000000.0 fails, leave at once, so
        ' txtAmtCurrent keeps its previous value.
        amounts = Not AppModules.AppFunctions.ValidateNumericInput(txtLimitBank, 0, 10000000000000.0)
        If amounts Then
            Exit Sub
        End If
        With Me
            ' The net amount is filled in only while no account id is set; once m_AccountId holds
            ' a value, txtAmtCurrent is left alone.
            amounts = AppModules.AppFunctions.IsEmptyOrDbNull(m_AccountId)
            If amounts Then
                If (IsNumeric(.txtPrincipalAmt.Text) And IsNumeric(.txtLimitBank.Text)) Then
                    ' The text values are converted implicitly. For example, principal "5000"
                    ' minus limit "1200" gives 3800, which is rounded and formatted to 4 decimal
                    ' places.
                    AccountBalance = .txtPrincipalAmt.Text - .txtLimitBank.Text
                    .txtAmtCurrent.Text = CStr(AppModules.AppFunctions.RoundAndFormatNum(AccountBalance, 4))
                End If
            End If
        End With
        ' This runs whenever the check on txtLimitBank passed, even if no net amount was written.
        Call AppModules.AppFunctions.FormatControlNumber(txtLimitBank)
    End Sub

    Private Sub SetDivAmount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNumber1.Click
        Call AppModules.AppFunctions.ShowNumberKeyboard(Me, txtLimitBank, TabMain.Top + TabMain.SelectedTab.Top, TabMain.Left + TabMain.SelectedTab.Left)
    End Sub
    Private Sub SetDivAmountAgain_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Targets txtLimitBank, the same as SetDivAmount_Click, but has no Handles clause here.
        Call AppModules.AppFunctions.ShowNumberKeyboard(Me, txtLimitBank, TabMain.Top + TabMain.SelectedTab.Top, TabMain.Left + TabMain.SelectedTab.Left)
    End Sub
    Private Sub CopyColour_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call FormManagement.FormRoutines.CopyBackColor(txtPrincipalAmt, LinkLabel_Amt)
    End Sub
    Private Sub OpenBankCardMgr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCardAdd.Click
        Call My.Forms.Frm_Bank_Card_Mgr.Open_Add_Form(Me, False)
    End Sub
    Private Sub CheckBank_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_Amt.LinkClicked
        Call Calculate_Profit_Rate()
    End Sub
    Private Sub OpenPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' Passes the delete button, the path box and the picture box so that the helper can reset
        ' all three together.
        Call AppModules.AppFunctions.ClearVoucherImage(cmdDelete, txtFilePath, picVoucher)
    End Sub
    Private Sub CreateUserControl_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picVoucher.MouseClick
        Call SystemRoutines.AppRoutines.ShowVoucherFullScreen(Me, picVoucher)
    End Sub
    Private Sub InputByScan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFilePathSelected.Click
        ' The voucher file is chosen against voucherRelativePath and m_AccountId, and the result
        ' goes into txtFilePath and picVoucher.
        Call AppModules.AppFunctions.SelectVoucherImage(voucherRelativePath, StringLookup.HiddenStringTable.GetHiddenText(318300), StringLookup.HiddenStringTable.GetHiddenText(318336), "", StringLookup.HiddenStringTable.GetHiddenText(318386), m_AccountId, txtFilePath, picVoucher, Me)
    End Sub

End Class
