' Validates the withdrawal form, asks the user to confirm, then stores the withdrawal and the
' balance changes that follow from it. Save_Withdraw reads the inputs into locals and runs the
' checks in a fixed order. On the first failure it shows a message, focuses the control at fault
' and leaves through Exit Try with a False result. After a Yes it saves the withdrawal, updates
' the source balance and, for a transfer, the target balance, and can add an income or payout
' record linked by the withdrawal id. Edit_Id, Old_Amount and Old_Family_Member_Id on the form
' decide between create and edit, and After_Save_Withdraw runs last.
Imports VALLERIA.Common
Imports VALLERIA.Globals
Imports VALLERIA.Texts

Partial Public Class Frm_Bank_Withdraw_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every step through After_Save_Withdraw is reached. It returns False
    ''' when a check fails, when the user answers No, or when any exception is caught.
    ''' </summary>
    Private Function Save_Withdraw() As Boolean

        Dim save_detail As String = ""
        ' The balance results stay 0 unless the save section assigns them. new_z_balance stays 0
        ' when the target balance box is blank.
        Dim new_bank_balance As Double = 0
        Dim new_z_balance As Double = 0
        ' This is the change this save makes to balances: the full amount for a new record, or the
        ' new amount minus Old_Amount for an edit.
        Dim net_amount As Double = 0
        ' Filled only when the payment type is the one at 350156. It holds the second segment of
        ' the target account text, and later checks compare against it.
        Dim z_account_type As String = ""
        Dim save_result As Boolean = False

        ' These are declared As Object, so the arithmetic and comparisons on them below are
        ' late-bound and convert from the control text at run time.
        Dim z_account_id, deposit_count, month_count As Object
        Dim z_account_arr() As Object
        Dim account_info_arr() As Object
        Dim z_account_text_arr() As Object
        Dim bank_balance, z_balance As Object
        Dim confirm_message As String

        Dim balance_message, account_id, withdraw_id As Object
        Dim withdraw_date As Date
        Dim bank_account_text, withdraw_amount, family_member_id, remark As Object
        Dim attachment_file, withdraw_type, payment_type, z_account_text As Object
        Dim reference_no, cheque_no, cheque_date, document_no As Object
        Dim member_id As Object

        Dim limit_account_text, limit_bank_text, limit_type As String
        Dim bank_account_arr(), limit_account_arr(), limit_bank_arr() As String
        Dim total_deposit, total_withdraw, remain_balance As Double
        Dim limit_message, balance_sqlStr, limit_bank_name, limit_bank_id, max_amount_text As String
        Dim transfer_account_id As String

        Dim income_amount, income_balance, income_bank_balance As Double
        Dim income_id, income_detail, income_separator, income_member, income_account_no, income_sign As String
        Dim income_date As Date
        Dim income_note, income_attachment As String

        Dim payout_amount, payout_balance, payout_bank_balance As Double
        Dim payout_detail, payout_separator, payout_member, payout_id, payout_account_no, payout_sign As String
        Dim payout_date As Date
        Dim payout_note, payout_attachment As String

        Dim withdraw_saving As clsBankWithdrawInfo
        Dim bank_saving As clsBankSaveInfo
        Dim income_saving As clsIncomeInfo
        Dim payout_saving As clsPayoutInfo

        ' Validation failures leave through Exit Try. That skips everything up to Return while
        ' save_result is still False, and the Catch block is not used for them.
        Try
            '------Get data----------------------------------------------------------------------------------------------------
            withdraw_date = Dtp_Withdraw_Date.Value
            bank_account_text = Cbo_Bank_Account_Id.Text
            withdraw_type = Cbo_Withdraw_Type.Text
            payment_type = Cbo_Payment_Type.Text
            z_account_text = Cbo_Z_Account_Id.Text
            reference_no = CommonFunctions.GetInputValue(Txt_Reference_No)
            cheque_no = CommonFunctions.GetInputValue(Txt_Cheque_No)
            cheque_date = CommonFunctions.GetInputValue(Txt_Cheque_Date)
            document_no = CommonFunctions.GetInputValue(Txt_Document_No)
            withdraw_amount = CommonFunctions.GetInputValue(Txt_Withdraw_Amount)
            family_member_id = cmbFamilyMemberId.Text
            remark = CommonFunctions.GetInputValue(Txt_Remark)
            bank_balance = Txt_Bank_Balance.Text
            z_balance = Txt_Z_Balance.Text
            attachment_file = Txt_Attachment_File.Text

            ' Switches to the first tab before any check runs, so a failed check that focuses a
            ' control starts from that page.
            TabControl_Main.SelectTab(0)

            '-------------------------------------------------------------Check Validate---------------------------------------------------------------------------
            If CommonFunctions.IsBlank(bank_account_text) Then
                ' Each required-field check below follows the same pattern: message, clear the
                ' control, focus it, open its list when it is a combo box, then Exit Try.
                MsgBox(TextTable.GetText(350034), MsgBoxStyle.Exclamation, TextTable.GetText(350056))
                Cbo_Bank_Account_Id.Text = ""
                Cbo_Bank_Account_Id.Focus()
                Cbo_Bank_Account_Id.DroppedDown = True
                Exit Try
            End If

            If CommonFunctions.IsBlank(withdraw_type) Then
                MsgBox(TextTable.GetText(350072), MsgBoxStyle.Exclamation, TextTable.GetText(350094))
                Cbo_Withdraw_Type.Text = ""
                Cbo_Withdraw_Type.Focus()
                Cbo_Withdraw_Type.DroppedDown = True
                Exit Try
            End If

            ' A payment type is required only for withdrawal types other than the one at 350110.
            If withdraw_type <> TextTable.GetText(350110) Then
                If CommonFunctions.IsBlank(payment_type) Then
                    MsgBox(TextTable.GetText(350118), MsgBoxStyle.Exclamation, TextTable.GetText(350140))
                    Cbo_Payment_Type.Text = ""
                    Cbo_Payment_Type.Focus()
                    Cbo_Payment_Type.DroppedDown = True
                    Exit Try
                End If

                If payment_type = TextTable.GetText(350156) Then
                    If CommonFunctions.IsBlank(z_account_text) Then
                        MsgBox(TextTable.GetText(350164), MsgBoxStyle.Exclamation, TextTable.GetText(350190))
                        Cbo_Z_Account_Id.Text = ""
                        Cbo_Z_Account_Id.Focus()
                        Cbo_Z_Account_Id.DroppedDown = True
                        Exit Try
                    End If
                    ' The source and target are compared by their full combo text, so choosing the
                    ' same entry in both boxes is refused.
                    If bank_account_text = z_account_text Then
                        MsgBox(TextTable.GetText(350206), MsgBoxStyle.Exclamation, TextTable.GetText(350240))
                        Cbo_Z_Account_Id.Text = ""
                        Cbo_Z_Account_Id.Focus()
                        Cbo_Z_Account_Id.DroppedDown = True
                        Exit Try
                    End If
                    ' The type is the second segment of the target text. Text with fewer segments
                    ' raises an index error, which the Catch block reports.
                    z_account_arr = Split(CStr(z_account_text), TextTable.GetText(350256), -1, CompareMethod.Binary)
                    z_account_type = CStr(z_account_arr(1))
                End If
            End If

            If CommonFunctions.IsBlank(withdraw_amount) Then
                MsgBox(TextTable.GetText(350262), MsgBoxStyle.Exclamation, TextTable.GetText(350280))
                Txt_Withdraw_Amount.Text = ""
                Txt_Withdraw_Amount.Focus()
                Exit Try
            End If

            ' The amount must pass the range check of 0 to 10000000000000. If it fails, the method
            ' exits without its own message.
            If Not CommonFunctions.ValidateNumberInput(Txt_Withdraw_Amount, 0, 10000000000000.0, "", False, False) Then Exit Try

            If withdraw_type <> TextTable.GetText(350296) Then
                ' Multiplying by 1 forces a numeric comparison of the late-bound texts. A string
                ' comparison would rank "9" above "10"; here 9 > 10 is False, so the check passes.
                If withdraw_amount * 1 > bank_balance * 1 Then
                    MsgBox(TextTable.GetText(350304), MsgBoxStyle.Exclamation, TextTable.GetText(350340))
                    ' For a target account of the type at 350356, the entered amount is kept after
                    ' the message instead of being cleared.
                    If Not (z_account_type = TextTable.GetText(350356)) Then
                        Txt_Withdraw_Amount.Text = ""
                        Txt_Withdraw_Amount.Focus()
                    End If
                    Exit Try
                End If
            End If

            '------Check remain balance----------------------------------------------------------------------------------------
            limit_account_text = ""
            limit_bank_text = ""
            ' The limit account and the bank text it applies to come either from the main
            ' selection, for the withdrawal type at 350368, or from the target selection, for the
            ' payment type at 350376.
            If withdraw_type = TextTable.GetText(350368) Then
                limit_account_text = Cbo_Limit_Account.Text
                limit_bank_text = Cbo_Bank_Account_Id.Text
            ElseIf Not CommonFunctions.IsBlank(payment_type) Then
                If payment_type = TextTable.GetText(350376) Then
                    limit_account_text = Cbo_Z_Limit_Account.Text
                    limit_bank_text = Cbo_Z_Account_Id.Text
                End If
            End If

            If Not CommonFunctions.IsBlank(limit_account_text) Then
                limit_account_arr = Split(limit_account_text, TextTable.GetText(350384), -1, CompareMethod.Binary)
                limit_type = limit_account_arr(1)
                ' The limit is enforced only when the second segment of the limit text equals the
                ' text at 350390. Other types skip the remaining-balance check.
                If limit_type = TextTable.GetText(350390) Then
                    limit_bank_arr = Split(limit_bank_text, TextTable.GetText(350400), -1, CompareMethod.Binary)
                    ' The account name is the third segment of the combo text, and Get_Account_Id
                    ' resolves it to the id placed into the query text.
                    limit_bank_name = limit_bank_arr(2)
                    limit_bank_id = CStr(GlobalData.Bank_Save_Info.Get_Account_Id(limit_bank_name))
                    balance_sqlStr = TextTable.GetText(350406) & limit_bank_id & TextTable.GetText(350508)
                    GlobalData.Query_Rs = GlobalData.DB.QueryExt(balance_sqlStr)
                    ' CDbl on the two query fields throws if a field holds no number. The Catch
                    ' block then reports the error and nothing is saved.
                    total_withdraw = CDbl(GlobalData.Query_Rs.Fields(TextTable.GetText(350514)).Value)
                    total_deposit = CDbl(GlobalData.Query_Rs.Fields(TextTable.GetText(350544)).Value)
                    remain_balance = total_deposit - total_withdraw
                    limit_message = TextTable.GetText(350578) & CommonFunctions.RoundNumber(remain_balance, 4) & TextTable.GetText(350626)
                    If Not CommonFunctions.IsBlank(Edit_Id) Then
                        ' When editing, the record's old amount is added back as available.
                        ' Example: deposits 1000, withdrawals 700, Old_Amount 200 gives 300 + 200
                        ' = 500, so 450 passes and 600 is refused.
                        remain_balance += Old_Amount * 1
                        limit_message = TextTable.GetText(350632) & CommonFunctions.RoundNumber(total_deposit - total_withdraw, 4) _
                                        & TextTable.GetText(350704) & CommonFunctions.RoundNumber(Old_Amount, 4) _
                                        & TextTable.GetText(350710) & CommonFunctions.RoundNumber(remain_balance, 4) _
                                        & TextTable.GetText(350716)
                    End If
                    ' Both sides are rounded to 4 decimals, so floating-point noise in the
                    ' subtraction cannot refuse an amount equal to the remaining balance.
                    If Math.Round(CDbl(withdraw_amount), 4) > Math.Round(remain_balance, 4) Then
                        MsgBox(limit_message, MsgBoxStyle.Exclamation, TextTable.GetText(350722))
                        max_amount_text = ""
                        ' On refusal the amount box is reset to the old amount when editing. For a
                        ' new record (Old_Amount 0) it is left empty.
                        If Old_Amount > 0 Then
                            max_amount_text = CStr(CommonFunctions.RoundNumber(Old_Amount, 4))
                        End If
                        Txt_Withdraw_Amount.Text = max_amount_text
                        Txt_Withdraw_Amount.Focus()
                        Exit Try
                    End If
                End If
            End If

            '------Family member----------------------------------------------------------------------------------------------
            If CommonFunctions.IsBlank(family_member_id) Then
                MsgBox(TextTable.GetText(350738), MsgBoxStyle.Exclamation, TextTable.GetText(350758))
                cmbFamilyMemberId.Text = ""
                cmbFamilyMemberId.Focus()
                cmbFamilyMemberId.DroppedDown = True
                Exit Try
            End If

            ' The enabled check runs only when the member differs from the one already on the
            ' record. An edit that keeps the member saves even if that member would now fail the
            ' check.
            If family_member_id <> Old_Family_Member_Id Then
                If Not GlobalData.Member_Info.isFamilyMemberEnabled(cmbFamilyMemberId, CStr(family_member_id), TextTable.GetText(350774)) Then
                    Exit Try
                End If
            End If

            ' Cheque details (document no, cheque no, date) are required only for the payment type
            ' at 350784, and they are checked in that order.
            If payment_type = TextTable.GetText(350784) Then
                If CommonFunctions.IsBlank(document_no) Then
                    MsgBox(TextTable.GetText(350792), MsgBoxStyle.Exclamation, TextTable.GetText(350814))
                    Txt_Document_No.Text = ""
                    Txt_Document_No.Focus()
                    Exit Try
                End If
                If CommonFunctions.IsBlank(cheque_no) Then
                    MsgBox(TextTable.GetText(350830), MsgBoxStyle.Exclamation, TextTable.GetText(350852))
                    Txt_Cheque_No.Text = ""
                    Txt_Cheque_No.Focus()
                    Exit Try
                End If
                If CommonFunctions.IsBlank(cheque_date) Then
                    MsgBox(TextTable.GetText(350868), MsgBoxStyle.Exclamation, TextTable.GetText(350890))
                    Txt_Cheque_Date.Text = ""
                    Txt_Cheque_Date.Focus()
                    Exit Try
                End If
            End If

            ' This deposit-count rule applies only to new records whose target account type is the
            ' one at 350906. Edits skip it.
            If CommonFunctions.IsBlank(Edit_Id) Then
                If z_account_type = TextTable.GetText(350906) Then
                    account_info_arr = Split(CStr(z_account_text), TextTable.GetText(350918), -1, CompareMethod.Binary)
                    account_id = account_info_arr(2)
                    z_account_id = GlobalData.Bank_Save_Info.Get_Account_Id(account_id)
                    account_info_arr = Split(CStr(GlobalData.Bank_Save_Info.Get_Bank_Account_No_Info(z_account_id)), TextTable.GetText(350924), -1, CompareMethod.Binary)
                    ' Int truncates the quotient. Example: target balance 650 and amount 100 give
                    ' 6.
                    deposit_count = Int(z_balance / withdraw_amount)
                    ' Months are counted from the date in field 7 of the target account info to
                    ' today, using the interval text at 350930.
                    month_count = GlobalData.Date_Util.copyDatedif(CDate(account_info_arr(7)), Today, TextTable.GetText(350930))
                    ' The save is refused if the count exceeds the months elapsed. Otherwise it is
                    ' refused if the count reaches the limit in field 6 of the account info.
                    If deposit_count > month_count Then
                        MsgBox(TextTable.GetText(350936), MsgBoxStyle.Exclamation, TextTable.GetText(350970))
                        Exit Try
                    ElseIf deposit_count >= account_info_arr(6) Then
                        MsgBox(TextTable.GetText(350986), MsgBoxStyle.Exclamation, TextTable.GetText(351030))
                        Exit Try
                    End If
                End If
            End If

            If Not CommonFunctions.IsBlank(attachment_file) Then
                ' A typed attachment path must point to an existing file. A blank path skips this
                ' check.
                If Not IO.File.Exists(CStr(attachment_file)) Then
                    MsgBox(TextTable.GetText(351046), MsgBoxStyle.Exclamation, TextTable.GetText(351082))
                    Exit Try
                End If
            End If

            '------Confirm----------------------------------------------------------------------------------------------------
            If Not CommonFunctions.IsBlank(Edit_Id) Then
                confirm_message = TextTable.GetText(351098)
                ' Example: an edit from 200 to 450 gives a net amount of 250, and an edit from 300
                ' to 200 gives -100. All balance and income/payout steps use this value.
                net_amount = CDbl(withdraw_amount - Old_Amount)
            Else
                confirm_message = TextTable.GetText(351116)
                net_amount = CDbl(withdraw_amount)
            End If

            ' Answering No leaves with False before anything is written.
            If MsgBox(confirm_message, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, TextTable.GetText(351140)) = MsgBoxResult.No Then
                Exit Try
            End If

            '------Save data---------------------------------------------------------------------------------------------------------
            member_id = GlobalData.Member_Info.Get_Member_Id(family_member_id)
            ' The third segment of the bank account text is the key that Get_Account_Id turns into
            ' the account id used for the saved record and the balance update.
            bank_account_arr = Split(CStr(bank_account_text), TextTable.GetText(351156), -1, CompareMethod.Binary)
            account_id = bank_account_arr(2)
            account_id = GlobalData.Bank_Save_Info.Get_Account_Id(account_id)

            withdraw_saving = GlobalData.Bank_Withdraw_Info
            ' An edit reuses Edit_Id, so Save_Data receives the existing id. A new record takes a
            ' fresh id from Get_New_Id.
            If Not CommonFunctions.IsBlank(Edit_Id) Then
                withdraw_id = Edit_Id
            Else
                withdraw_id = withdraw_saving.Get_New_Id()
            End If

            If withdraw_type <> TextTable.GetText(351162) Then
                ' The balances start from the form's balance boxes. Example: bank 1000, target
                ' 400, net 250 gives a bank balance of 750 and a target balance of 650.
                new_bank_balance = CDbl(bank_balance * 1 - net_amount * 1)
                If Not CommonFunctions.IsBlank(z_balance) Then
                    new_z_balance = CDbl(z_balance * 1 + net_amount * 1)
                End If
            Else
                ' For the withdrawal type at 351162, the net amount is added to the bank balance
                ' and no target balance is computed.
                new_bank_balance = CDbl(bank_balance * 1 + net_amount * 1)
            End If

            If Not CommonFunctions.IsBlank(attachment_file) Then
                ' voucherRelativePath is a form member rather than a local. It is assigned here
                ' only when an attachment is given, and it is appended as the last value of the
                ' record.
                voucherRelativePath = CommonFunctions.GetAttachmentPath(CStr(attachment_file), CStr(withdraw_id), withdraw_date)
            End If

            ' The record is one string with values joined in a fixed order by separator texts.
            ' Inserting or moving a value shifts every value after it.
            save_detail = withdraw_id & TextTable.GetText(351170)
            save_detail &= account_id & TextTable.GetText(351176)
            save_detail &= CommonFunctions.FormatDateText(CStr(withdraw_date), TextTable.GetText(351182)) & TextTable.GetText(351206)
            save_detail &= withdraw_type & TextTable.GetText(351212)
            save_detail &= payment_type & TextTable.GetText(351218)
            transfer_account_id = ""
            ' The transfer target id is filled only for the payment type at 351224. Otherwise an
            ' empty value holds its place in the record.
            If payment_type = TextTable.GetText(351224) Then
                z_account_text_arr = Split(CStr(z_account_text), TextTable.GetText(351232), -1, CompareMethod.Binary)
                transfer_account_id = CStr(GlobalData.Bank_Save_Info.Get_Account_Id(z_account_text_arr(2)))
            End If
            save_detail &= transfer_account_id & TextTable.GetText(351238)
            save_detail &= reference_no & TextTable.GetText(351244)
            save_detail &= document_no & TextTable.GetText(351250)
            save_detail &= cheque_no & TextTable.GetText(351256)
            save_detail &= cheque_date & TextTable.GetText(351262)
            save_detail &= withdraw_amount & TextTable.GetText(351268)
            save_detail &= member_id & TextTable.GetText(351274)
            save_detail &= remark & TextTable.GetText(351280)
            ' User name and current time are appended twice, as two consecutive user/time pairs.
            save_detail &= GlobalData.User_Name & TextTable.GetText(351286)
            save_detail &= CommonFunctions.DateTimeToText(Now) & TextTable.GetText(351292)
            save_detail &= GlobalData.User_Name & TextTable.GetText(351298)
            save_detail &= CommonFunctions.DateTimeToText(Now) & TextTable.GetText(351304)
            save_detail &= voucherRelativePath

            withdraw_saving.Save_Data(TextTable.GetText(351310), TextTable.GetText(351354), TextTable.GetText(351390), save_detail _
                                      , CStr(withdraw_id), TextTable.GetText(351880), TextTable.GetText(351896), True)
            ' Setting the variable to Nothing clears only this local reference.
            ' GlobalData.Bank_Withdraw_Info still holds the object.
            withdraw_saving = Nothing

            '------Update bank balance----------------------------------------------------------------------------------------
            bank_saving = GlobalData.Bank_Save_Info
            ' Writes the precomputed new balance for the source account. The account info is then
            ' read back, so the message below shows the stored values.
            bank_saving.Update_Custom(TextTable.GetText(351912), TextTable.GetText(351948), CStr(account_id), TextTable.GetText(351972), CStr(new_bank_balance))

            account_info_arr = Split(CStr(GlobalData.Bank_Save_Info.Get_Bank_Account_No_Info(account_id)), TextTable.GetText(352002), -1, CompareMethod.Binary)
            ' The message uses fields 2, 8, 1, 7, 6 and 3 of the account info, with field 3
            ' rounded to 4 decimals. A shorter info string raises an index error that the Catch
            ' block reports.
            balance_message = TextTable.GetText(352008) & bank_account_arr(2) & TextTable.GetText(352024) & account_info_arr(2) _
                              & TextTable.GetText(352038) & account_info_arr(8) & TextTable.GetText(352056) & account_info_arr(1)
            balance_message &= TextTable.GetText(352072) & account_info_arr(7) & TextTable.GetText(352090) & account_info_arr(6) _
                               & TextTable.GetText(352104) & CommonFunctions.RoundNumber(account_info_arr(3), 4) & TextTable.GetText(352132)
            MsgBox(balance_message, MsgBoxStyle.Exclamation, TextTable.GetText(352138))

            ' The second balance update runs only for a transfer to a target account that is not
            ' of the type at 351162, using new_z_balance as computed above.
            If Not CommonFunctions.IsBlank(transfer_account_id) AndAlso withdraw_type <> TextTable.GetText(351162) Then
                ' account_id is overwritten with the target account id here. The sections below
                ' use bank_account_arr(2) rather than account_id when they need the source
                ' account.
                z_account_text_arr = Split(CStr(z_account_text), TextTable.GetText(352154), -1, CompareMethod.Binary)
                account_id = z_account_text_arr(2)
                account_id = GlobalData.Bank_Save_Info.Get_Account_Id(account_id)
                bank_saving.Update_Custom(TextTable.GetText(352160), TextTable.GetText(352196), CStr(account_id), TextTable.GetText(352220), CStr(new_z_balance))

                account_info_arr = Split(CStr(GlobalData.Bank_Save_Info.Get_Bank_Account_No_Info(account_id)), TextTable.GetText(352250), -1, CompareMethod.Binary)
                balance_message = TextTable.GetText(352256) & z_account_text_arr(2) & TextTable.GetText(352272) & account_info_arr(2) _
                                  & TextTable.GetText(352286) & account_info_arr(8) & TextTable.GetText(352304) & account_info_arr(1)
                balance_message &= TextTable.GetText(352320) & account_info_arr(7) & TextTable.GetText(352338) & account_info_arr(6) _
                                   & TextTable.GetText(352352) & CommonFunctions.RoundNumber(account_info_arr(3), 4) & TextTable.GetText(352380)
                MsgBox(balance_message, MsgBoxStyle.Exclamation, TextTable.GetText(352386))
            End If
            bank_saving = Nothing

            '------Income---------------------------------------------------------------------------------------------------------
            If Not CommonFunctions.IsBlank(withdraw_type) Then
                ' An income record is added only for the withdrawal type at 352402 and a nonzero
                ' net amount. An edit that leaves the amount unchanged adds nothing.
                If withdraw_type = TextTable.GetText(352402) And net_amount <> 0 Then
                    income_saving = GlobalData.Income_Info
                    income_note = CStr(TextTable.GetText(352410) & CommonFunctions.RoundNumber(net_amount, 4) & TextTable.GetText(352438))
                    income_id = income_saving.Get_New_Id()
                    income_account_no = Txt_Bank_Account_No.Text
                    ' The balance shown comes from the form box as it was before this save, not
                    ' from new_bank_balance.
                    income_bank_balance = CDbl(Txt_Bank_Balance.Text)
                    ' A new record uses the full typed amount. An edit uses only the difference,
                    ' so the income entry covers just the change.
                    income_amount = CDbl(Txt_Withdraw_Amount.Text)
                    If Not CommonFunctions.IsBlank(Edit_Id) Then
                        income_amount = net_amount
                    End If
                    ' Example: a form balance of 1000 and an amount of 250 give 1250 in the income
                    ' description.
                    income_balance = income_bank_balance + income_amount
                    income_member = cmbFamilyMemberId.Text
                    income_separator = TextTable.GetText(352466)
                    income_date = withdraw_date
                    ' An edit dates the income entry today, not with the withdrawal date.
                    If Not CommonFunctions.IsBlank(Edit_Id) Then
                        income_date = Today
                    End If

                    ' income_detail is a readable summary joined by the separator at 352466. It is
                    ' stored as a single value inside the record string.
                    income_detail = TextTable.GetText(352474) & income_separator
                    income_detail &= TextTable.GetText(352504) & Format(income_date, TextTable.GetText(352518)) & income_separator
                    income_detail &= TextTable.GetText(352540) & bank_account_arr(2) & income_separator
                    income_detail &= TextTable.GetText(352550) & income_account_no & income_separator
                    income_detail &= TextTable.GetText(352562) & CommonFunctions.RoundNumber(income_bank_balance, 4) & income_separator
                    income_detail &= TextTable.GetText(352578) & CommonFunctions.RoundNumber(income_amount, 4) & income_separator
                    income_detail &= TextTable.GetText(352596) & CommonFunctions.RoundNumber(income_balance, 4) & income_separator
                    income_detail &= TextTable.GetText(352612) & income_member & income_separator

                    income_sign = TextTable.GetText(352624)
                    ' A negative amount, from an edit that lowered the withdrawal, selects the
                    ' alternative sign text. Example: 300 edited to 200 gives -100.
                    If income_amount < 0 Then
                        income_sign = TextTable.GetText(352654)
                    End If

                    income_attachment = ""
                    If Not CommonFunctions.IsBlank(attachment_file) Then
                        ' The attachment path is built with the income id, so this entry gets its
                        ' own path separate from the withdrawal's.
                        income_attachment = CommonFunctions.GetAttachmentPath(CStr(attachment_file), income_id, withdraw_date)
                    End If

                    save_detail = income_id & TextTable.GetText(352684)
                    save_detail &= CommonFunctions.FormatDateText(CStr(income_date), TextTable.GetText(352690)) & TextTable.GetText(352714)
                    save_detail &= income_sign & TextTable.GetText(352720)
                    save_detail &= TextTable.GetText(352726)
                    save_detail &= CStr(income_amount) & TextTable.GetText(352742)
                    save_detail &= TextTable.GetText(352748)
                    save_detail &= TextTable.GetText(352756)
                    save_detail &= TextTable.GetText(352764) & bank_account_arr(2) & TextTable.GetText(352788)
                    save_detail &= member_id & TextTable.GetText(352796)
                    save_detail &= income_detail & TextTable.GetText(352802)
                    save_detail &= CStr(True) & TextTable.GetText(352808)
                    save_detail &= GlobalData.User_Name & TextTable.GetText(352814)
                    save_detail &= CommonFunctions.DateTimeToText(Now) & TextTable.GetText(352820)
                    save_detail &= GlobalData.User_Name & TextTable.GetText(352826)
                    save_detail &= CommonFunctions.DateTimeToText(Now) & TextTable.GetText(352832)
                    save_detail &= income_attachment

                    ' The withdrawal id is passed next to the record so the income entry is tied
                    ' to this withdrawal.
                    income_saving.Save_Data(TextTable.GetText(352838), TextTable.GetText(352858), TextTable.GetText(352880), save_detail _
                                            , CStr(withdraw_id), income_note, TextTable.GetText(353196), True)
                    income_saving = Nothing
                End If
            End If

            '------Payout---------------------------------------------------------------------------------------------------------
            If Not CommonFunctions.IsBlank(payment_type) Then
                ' A payout record is added only for the payment type at 353212 and a nonzero net
                ' amount. It follows the same rules as the income entry for amount, date and sign.
                If payment_type = TextTable.GetText(353212) And net_amount <> 0 Then
                    payout_saving = GlobalData.Payout_Info
                    payout_note = CStr(TextTable.GetText(353220) & CommonFunctions.RoundNumber(net_amount, 4) & TextTable.GetText(353248))
                    payout_id = payout_saving.Get_New_Id()
                    payout_account_no = Txt_Bank_Account_No.Text
                    payout_bank_balance = CDbl(Txt_Bank_Balance.Text)
                    payout_amount = CDbl(Txt_Withdraw_Amount.Text)
                    If Not CommonFunctions.IsBlank(Edit_Id) Then
                        payout_amount = net_amount
                    End If
                    ' The amount is subtracted here. Example: a form balance of 1000 and an amount
                    ' of 250 give 750.
                    payout_balance = payout_bank_balance - payout_amount
                    payout_member = cmbFamilyMemberId.Text
                    payout_separator = TextTable.GetText(353276)
                    payout_date = withdraw_date
                    If Not CommonFunctions.IsBlank(Edit_Id) Then
                        payout_date = Today
                    End If

                    payout_detail = TextTable.GetText(353284) & payout_separator
                    payout_detail &= TextTable.GetText(353314) & Format(payout_date, TextTable.GetText(353328)) & payout_separator
                    payout_detail &= TextTable.GetText(353350) & bank_account_arr(2) & payout_separator
                    payout_detail &= TextTable.GetText(353360) & payout_account_no & payout_separator
                    payout_detail &= TextTable.GetText(353372) & CommonFunctions.RoundNumber(payout_bank_balance, 4) & payout_separator
                    ' The amount is shown negated in the description: 250 appears as -250, and an
                    ' edit of -100 appears as 100.
                    payout_detail &= TextTable.GetText(353388) & CommonFunctions.RoundNumber(payout_amount * -1, 4) & payout_separator
                    payout_detail &= TextTable.GetText(353410) & CommonFunctions.RoundNumber(payout_balance, 4) & payout_separator
                    ' Unlike the income summary, the payout summary also carries the document,
                    ' cheque number and cheque date.
                    payout_detail &= TextTable.GetText(353426) & document_no & payout_separator
                    payout_detail &= TextTable.GetText(353440) & cheque_no & payout_separator
                    payout_detail &= TextTable.GetText(353454) & cheque_date & payout_separator
                    payout_detail &= TextTable.GetText(353468) & payout_member & payout_separator

                    payout_sign = TextTable.GetText(353480)
                    If payout_amount < 0 Then
                        payout_sign = TextTable.GetText(353510)
                    End If

                    payout_attachment = ""
                    If Not CommonFunctions.IsBlank(attachment_file) Then
                        ' The path is built with the payout id, not the withdrawal id.
                        payout_attachment = CommonFunctions.GetAttachmentPath(CStr(attachment_file), payout_id, withdraw_date)
                    End If

                    save_detail = payout_id & TextTable.GetText(353540)
                    save_detail &= CommonFunctions.FormatDateText(CStr(payout_date), TextTable.GetText(353546)) & TextTable.GetText(353570)
                    save_detail &= payout_sign & TextTable.GetText(353576)
                    save_detail &= TextTable.GetText(353582)
                    save_detail &= CStr(payout_amount) & TextTable.GetText(353598)
                    save_detail &= TextTable.GetText(353604)
                    save_detail &= TextTable.GetText(353612)
                    save_detail &= TextTable.GetText(353620) & bank_account_arr(2) & TextTable.GetText(353644)
                    save_detail &= member_id & TextTable.GetText(353652)
                    save_detail &= payout_detail & TextTable.GetText(353658)
                    save_detail &= CStr(True) & TextTable.GetText(353664)
                    save_detail &= GlobalData.User_Name & TextTable.GetText(353670)
                    save_detail &= CommonFunctions.DateTimeToText(Now) & TextTable.GetText(353676)
                    save_detail &= GlobalData.User_Name & TextTable.GetText(353682)
                    save_detail &= CommonFunctions.DateTimeToText(Now) & TextTable.GetText(353688)
                    save_detail &= payout_attachment

                    ' The payout is linked to the withdrawal through withdraw_id, just like the
                    ' income entry.
                    payout_saving.Save_Data(TextTable.GetText(353694), TextTable.GetText(353714), TextTable.GetText(353736), save_detail _
                                            , CStr(withdraw_id), payout_note, TextTable.GetText(354052), True)
                    payout_saving = Nothing
                End If
            End If

            ' save_result becomes True only after every write above has run without an exception.
            save_result = True
            After_Save_Withdraw()

        Catch ex As Exception
            ' Any exception, including index errors from the text splits and failed conversions,
            ' lands here and shows its message. Writes already made by earlier Save_Data or
            ' Update_Custom calls are not undone by this method.
            MsgBox(TextTable.GetText(354068) & ex.Message, MsgBoxStyle.Exclamation, TextTable.GetText(354104))
        End Try

        Return save_result
    End Function

End Class
