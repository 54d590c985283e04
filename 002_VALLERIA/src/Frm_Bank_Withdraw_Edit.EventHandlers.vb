' Event handlers for a bank withdrawal edit form that keep its account, card, cheque and amount
' controls consistent with each other and with a parent form. Picking an account runs
' Load_Account_Details, which fills the read-only account fields from a pipe-delimited info string
' and decides whether the amount is editable and whether the cheque panel shows. Leaving the card
' box validates the card number, then refreshes the card info and the balance. The save handlers
' refresh the parent form's data and totals only after Save_Record succeeds. current_module_name
' and is_form_loaded are shared flags that gate how much of this logic runs.
Partial Public Class Frm_Bank_Withdraw_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When non-empty, Check_Card_No does nothing and Load_Account_Details only sets captions
    ''' instead of prefilling the amount from the database.
    ''' </summary>
    Dim current_module_name As String
    Dim total_value As Double
    ''' <summary>
    ''' Check_Card_No returns at once while this is False, which keeps it from running again during
    ''' its own clearing of the card box.
    ''' </summary>
    Dim is_form_loaded As Boolean

#Region "   SUBs     "
    ''' <summary>
    ''' Builds the account details from the text of the account combo box, or clears them when that
    ''' text is empty. Any exception, including a badly shaped account string, is caught and shown
    ''' in a message box.
    ''' </summary>
    Private Sub Load_Account_Details()
        Try
            Dim my_account_info As clsBankWithdrawInfo
            my_account_info = g_cls_main.Selected_Withdraw_Info
            Dim my_account_text As Object = KryptonComboBox_AccNo.Text
            ' With no account chosen, the amount stays editable and the cheque panel is shown
            ' unless one particular withdraw type is selected.
            If Is_Empty(my_account_text) Then
                With Me
                    .TextBox_Account_Title.Text = ""
                    .TextBox_Bank_Name.Text = ""
                    .TextBox_Branch_Name.Text = ""
                    .TextBox_Opening_Balance.Text = ""
                    .TextBox_Current_Value.Text = ""
                    .TextBox_Amount.Enabled = True
                    .Panel_Cheque.Visible = True
                    Dim my_withdraw_type As String = KryptonComboBox_Withdraw_Type.Text
                    If Not Is_Empty(my_withdraw_type) Then
                        If my_withdraw_type = "801 (م.٧٨٦)" Then
                            .Panel_Cheque.Visible = False
                        End If
                    End If
                    .Label_Amount_Caption.Text = "金额"
                    .Label_Amount_Note.Text = ""
                End With
                Exit Sub
            End If

            ' The account text is split on spaces and its third token is taken as the account
            ' number, so "A B 123" yields "123". Text with fewer than three tokens throws an
            ' exception and ends in the Catch below.
            Dim my_parts() As Object = Split(my_account_text, " ")
            Dim my_selected_acc_no As Object = my_parts(2)
            Dim my_account_id As Object = g_cls_main.gcls_window.Get_Account_Id(my_selected_acc_no)
            ' Positions 0 to 8 of the pipe-delimited info are used: 0 to 2 are shown as text, 3 is
            ' the opening balance, and 3 to 8 feed the current-value calculation.
            Dim my_array() As Object = Split(g_cls_main.gcls_window.Get_Bank_Account_No_Info(my_account_id), "|")
            With Me
                .TextBox_Account_Title.Text = my_array(0)
                .TextBox_Bank_Name.Text = my_array(1)
                .TextBox_Branch_Name.Text = my_array(2)
                .TextBox_Opening_Balance.Text = Format_Amount(my_array(3), 4)
                ' The fields are passed in the order 5, 7, 6, 3, 4, 8 rather than in index order.
                Dim current_fv As Object = g_cls_main.gcls_window.Get_Current_FV(my_array(5), my_array(7), my_array(6), my_array(3), my_array(4), my_array(8))
                .TextBox_Current_Value.Text = Format_Amount(current_fv, 4)
                ' When field 8 equals this marker, the amount is locked and the cheque panel is
                ' hidden. If no module name is set, the amount is first prefilled from the eighth
                ' field of the database record.
                If my_array(8) = "[status]" Then
                    If Is_Empty(current_module_name) Then
                        Dim my_acc_db_info As Object = g_cls_main.gcls_window.GetInfo("account_id", "bank_acc_holder", "account_no", CStr(my_account_id))
                        Dim my_db_array() As Object = Split(my_acc_db_info, "[separator]")
                        .TextBox_Amount.Text = Format_Amount(my_db_array(7), 4)
                        .Label_Amount_Caption.Text = "金额"
                        .Label_Amount_Note.Text = ""
                    Else
                        .Label_Amount_Caption.Text = "金额"
                        .Label_Amount_Note.Text = ""
                    End If
                    .TextBox_Amount.Enabled = False
                    .Panel_Cheque.Visible = False
                Else
                    .TextBox_Amount.Enabled = True
                    .Panel_Cheque.Visible = True
                    .Label_Amount_Caption.Text = "金额"
                    .Label_Amount_Note.Text = ""
                End If
            End With
            my_account_info = Nothing
        Catch ex As Exception
            MsgBox("Error occured while updating the Date in unsaved transaction. Message: " & ex.Message, MsgBoxStyle.Exclamation, "Information")
        End Try

    End Sub

    Private Sub Check_Card_No()
        Try
            ' Validation runs only after the form has loaded and only when no module name is set.
            If Not is_form_loaded Or Not Is_Empty(current_module_name) Then Exit Sub
            Dim my_String_from_textbox As String = KryptonComboBox_Card.Text
            If Is_Empty(my_String_from_textbox) Then Exit Sub
            ' The number that gets validated is the third "[separator]"-delimited part of the card
            ' text.
            Dim my_array() As String = Split(my_String_from_textbox, "[separator]")
            my_String_from_textbox = my_array(2)
            Dim is_valid As Boolean = g_cls_main.gcls_window.isValidCreditCard(my_String_from_textbox)
            If is_valid Then Exit Sub
            MsgBox("[invalid card number]", MsgBoxStyle.Exclamation, "[title]")
            ' The flag is switched off while the box is cleared and focused, so any event this
            ' raises cannot call this check again.
            is_form_loaded = False
            KryptonComboBox_Card.Text = ""
            KryptonComboBox_Card.Focus()
            is_form_loaded = True
        Catch ex As Exception
            MsgBox("Error occured while CHECKING that the Date in unsaved transaction is not TOO big. Message: " & ex.Message, MsgBoxStyle.Exclamation, "Information")
        End Try
    End Sub

    Private Sub Me_ko_band_karo_Check_kar_ky_kesey(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Close()
    End Sub

    Private Sub Button_SHOW_REPORT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Show_Report()
    End Sub

    Private Sub Focus_Amount(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox_Amount.Focus()
    End Sub

    ''' <summary>
    ''' Records an activity entry for this form's module, then zeroes the running total before
    ''' resetting the controls.
    ''' </summary>
    Private Sub Btn_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReset.Click
        g_cls_main.gcls_activity.Insert(g_cls_main.gcls_activity.Get_module_name(Me.Name), "[activity]")
        total_value = 0
        Reset_Form()
    End Sub

    Private Sub Btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSaveContinue.Click
        ' A failed save leaves the form untouched. After a success, the parent is reloaded, then
        ' the card info, the account list and the account details are rebuilt so the form shows
        ' the saved state.
        If Not Save_Record() Then Exit Sub
        With My_Parent_Form
            If Not My_Parent_Form Is Nothing Then
                .Load_Data()
                .Update_Totals()
            End If
        End With
        TextBox_Amount.Focus()
        Refresh_Card_Info()
        Fill_Account_List()
        Load_Account_Details()
    End Sub

    Private Sub Btn_Save_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSaveClose.Click
        Try
            If Not Save_Record() Then Exit Sub
            With My_Parent_Form
                If Not My_Parent_Form Is Nothing Then
                    .Load_Data()
                    .Update_Totals()
                End If
            End With
            Close()
        Catch ex As Exception
            MsgBox("[error message] " & ex.Message, MsgBoxStyle.Exclamation, "[title]")
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: the card is validated first, so a rejected number is cleared before the
    ''' card info and the balance are refreshed.
    ''' </summary>
    Private Sub Card_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAccountNo.Leave
        Check_Card_No()
        Refresh_Card_Info()
        Update_Balance()
    End Sub

    Private Sub Account_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAccountNo.SelectedIndexChanged
        Load_Account_Details()
    End Sub

    ''' <summary>
    ''' The account list depends on the operation date, so a new date refills it.
    ''' </summary>
    Private Sub Date_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpOperateDate.ValueChanged
        Fill_Account_List()
    End Sub

    Private Sub Amount_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmt.Enter
        Select_All_Text(TextBox_Amount)
    End Sub

    Private Sub Amount_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmt.DoubleClick
        ' The calculator opens at the selected tab page's offset within the form, that is, the tab
        ' control's position plus the page's position.
        Show_Calculator(Me, TextBox_Amount, TabControl_Main.Top + TabControl_Main.SelectedTab.Top, TabControl_Main.Left + TabControl_Main.SelectedTab.Left)
    End Sub

    Private Sub Withdraw_Type_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOperateType.SelectedIndexChanged
        Dim my_withdraw_type As Object = KryptonComboBox_Withdraw_Type.Text
        ' An empty type only re-enables the cheque inputs. It leaves the panel's visibility alone
        ' and skips Update_Balance.
        If Is_Empty(my_withdraw_type) Then
            TextBox_Cheque_No.Enabled = True
            DateTimePicker_Cheque_Date.Enabled = True
            Exit Sub
        End If
        ' This type clears the cheque number and disables and hides the cheque inputs. Any other
        ' non-empty type enables and shows them.
        If my_withdraw_type = "[withdraw type]" Then
            TextBox_Cheque_No.Text = ""
            TextBox_Cheque_No.Enabled = False
            DateTimePicker_Cheque_Date.Enabled = False
            Panel_Cheque.Visible = False
        Else
            TextBox_Cheque_No.Enabled = True
            DateTimePicker_Cheque_Date.Enabled = True
            Panel_Cheque.Visible = True
        End If
        Update_Balance()
    End Sub

    Private Sub Button_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Open_Account_List()
    End Sub

    Private Sub Button_Calculator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumber.Click
        Show_Calculator(Me, TextBox_Amount, TabControl_Main.Top + TabControl_Main.SelectedTab.Top, TabControl_Main.Left + TabControl_Main.SelectedTab.Left)
    End Sub

    Private Sub Amount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmt.TextChanged
        ' The amount-in-words label is redrawn on every text change, including changes made in
        ' code such as prefilling or resets.
        Show_Amount_In_Words(TextBox_Amount, Label_Amount_In_Words)
    End Sub
#End Region

End Class
