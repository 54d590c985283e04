' Fills the bank withdrawal edit form from the chosen account and sets which payee, purpose and
' transfer controls are usable for the chosen withdraw type. RefreshAccountInfo calls
' GetControlsValues to load the account boxes, then RefreshRelatedControls, then clears the
' voucher fields unless chkKeepVoucher is checked. SetControlsStateByType reads cboWithdrawType
' and current_withdraw_id to show, hide, enable or clear the controls, and it also ends with
' RefreshRelatedControls. GetControlsValues and SetControlsStateByType catch their own exceptions
' and report them in a message box instead of passing them on.
Partial Public Class Frm_Bank_Withdraw_Edit
    Inherits Form

    ''' <summary>
    ''' SetControlsStateByType checks whether this is empty, which decides whether the payee stays
    ''' editable for "Option1" and whether the transfer text is cleared.
    ''' </summary>
    Private current_withdraw_id As String

    Private Sub RefreshAccountInfo()
        GetControlsValues()
        RefreshRelatedControls()
        ' Runs after the account boxes are refreshed, so changing the account drops the voucher
        ' number, image and stored path unless the user asked to keep them.
        If Not chkKeepVoucher.Checked Then
            txtVoucherNo.Text = ""
            picVoucher.ImageLocation = ""
            voucherRelativePath = ""
        End If
    End Sub

    Private Sub SetControlsStateByType()
        Try
            Dim withdrawType As String = cboWithdrawType.Text
            ' With no type chosen, payee and purpose are cleared and locked and the transfer
            ' controls are hidden; their text is left as is here and is only cleared by the later
            ' block when current_withdraw_id is empty.
            If IsEmptyValue(withdrawType) Then
                txtPayee.Text = ""
                txtPayee.Enabled = False
                btnSelectPayee.Visible = False
                txtPurpose.Text = ""
                txtPurpose.Enabled = False
                lblTransferBank.Visible = False
                lblTransferAccount.Visible = False
                lblTransferName.Visible = False
                btnSelectTransferBank.Visible = False
                btnSelectTransferAccount.Visible = False
                btnSelectTransferName.Visible = False
                txtTransferBank.Visible = False
                txtTransferAccount.Visible = False
                txtTransferName.Visible = False
            Else
                Select Case withdrawType
                    ' The payee text is kept in this case, unlike in the other branches, and only
                    ' its editability depends on current_withdraw_id.
                    Case "Option1"
                        ' The payee can be typed or picked only while current_withdraw_id is empty.
                        If IsEmptyValue(current_withdraw_id) Then
                            txtPayee.Enabled = True
                            btnSelectPayee.Visible = True
                        Else
                            txtPayee.Enabled = False
                            btnSelectPayee.Visible = False
                        End If
                        txtPurpose.Text = ""
                        txtPurpose.Enabled = False
                        lblTransferBank.Visible = False
                        lblTransferAccount.Visible = False
                        lblTransferName.Visible = False
                        btnSelectTransferBank.Visible = False
                        btnSelectTransferAccount.Visible = False
                        btnSelectTransferName.Visible = False
                        txtTransferBank.Visible = False
                        txtTransferAccount.Visible = False
                        txtTransferName.Visible = False

                    ' This is the only branch that shows the transfer label, button and text box
                    ' trio; payee and purpose are cleared and locked.
                    Case "Option2"
                        txtPayee.Text = ""
                        txtPayee.Enabled = False
                        btnSelectPayee.Visible = False
                        txtPurpose.Text = ""
                        txtPurpose.Enabled = False
                        lblTransferBank.Visible = True
                        lblTransferAccount.Visible = True
                        lblTransferName.Visible = True
                        btnSelectTransferBank.Visible = True
                        btnSelectTransferAccount.Visible = True
                        btnSelectTransferName.Visible = True
                        txtTransferBank.Visible = True
                        txtTransferAccount.Visible = True
                        txtTransferName.Visible = True

                    ' Every other type value lands here, including "Option3": purpose gets
                    ' "DefaultText" and is editable, and the transfer boxes are emptied and hidden
                    ' whatever current_withdraw_id holds.
                    Case Else
                        txtPayee.Text = ""
                        txtPayee.Enabled = False
                        btnSelectPayee.Visible = False
                        txtPurpose.Text = "DefaultText"
                        txtPurpose.Enabled = True
                        lblTransferBank.Visible = False
                        lblTransferAccount.Visible = False
                        lblTransferName.Visible = False
                        btnSelectTransferBank.Visible = False
                        btnSelectTransferAccount.Visible = False
                        btnSelectTransferName.Visible = False
                        txtTransferBank.Text = ""
                        txtTransferAccount.Text = ""
                        txtTransferName.Text = ""
                        txtTransferBank.Visible = False
                        txtTransferAccount.Visible = False
                        txtTransferName.Visible = False
                End Select
            End If
            ' When current_withdraw_id is empty, transfer text is cleared for every type except "Option3".
            ' This includes "Option2", where those boxes are visible.
            If IsEmptyValue(current_withdraw_id) Then
                If Not withdrawType = "Option3" Then
                    txtTransferBank.Text = ""
                    txtTransferAccount.Text = ""
                    txtTransferName.Text = ""
                End If
            End If
            ' Called only once all visibility and text changes are done, so it sees the final
            ' state of the controls.
            RefreshRelatedControls()
        Catch ex As Exception
            ' The exception is not rethrown, so controls set before the failure keep their new
            ' state.
            MsgBox("根据窗体属性动态设置窗体上的控件状态的过程中收到错误影响，请您修改错误：" & ex.Message, vbExclamation, "设置窗体属性")
        End Try

    End Sub

    Private Sub GetControlsValues()
        Try

            Dim aBankWithdrawInfo As clsBankWithdrawInfo = BankWithdrawInfoInstance
            Dim selectedText As Object = cboAccount.Text
            Dim currentDataToControlArray() As Object
            Dim currentdata As Object
            Dim accountId As Object
            Dim dataToControlArray() As Object

            ' An empty selection clears the five account boxes and returns before any lookup.
            If IsEmptyValue(selectedText) Then
                With Me
                    .txtBankAccountNo.Text = ""
                    .txtAccountName.Text = ""
                    .txtAccountManager.Text = ""
                    .txtPrincipal.Text = ""
                    .txtCurrentValue.Text = ""
                End With
                Exit Sub
            End If

            ' Split with no delimiter splits on spaces, and the third token is the lookup key; for
            ' "A B C" the key is "C". Text with fewer than three tokens throws and ends in the
            ' catch below.
            currentDataToControlArray = Split(selectedText)
            currentdata = currentDataToControlArray(2)
            accountId = BankSaveInfo.Get_Account_Id(currentdata)
            ' The account info string is split on "_" and must give at least nine parts, indexes 0
            ' to 8; fewer parts throw here or on a later line.
            dataToControlArray = Split(BankSaveInfo.Get_Bank_Account_No_Info(accountId), "_")
            With Me
                .txtBankAccountNo.Text = dataToControlArray(0)
                .txtAccountName.Text = dataToControlArray(1)
                .txtAccountManager.Text = dataToControlArray(2)
                .txtPrincipal.Text = FormatValue(dataToControlArray(3), 4)
                ' The parts are passed in the order 5, 7, 6, 3, 4, 8, not in index order, so any
                ' change to the field layout must keep this mapping.
                currentdata = BankSaveInfo.Get_Current_FV(dataToControlArray(5), dataToControlArray(7), dataToControlArray(6), dataToControlArray(3), dataToControlArray(4), dataToControlArray(8))
                .txtCurrentValue.Text = FormatValue(currentdata, 4)
            End With
            aBankWithdrawInfo = Nothing
        Catch ex As Exception
            ' Boxes filled before the error keep their values, so the form can show a partly
            ' updated account.
            MsgBox("获取在当前界面中的值的过程中出现错误：" & ex.Message, vbExclamation, "获取值")
        End Try


    End Sub

End Class
