' Sets the form up either to edit an existing bank saving account or to enter a new one, choosing
' by whether Account_Id holds a value. The edit path locks the identifying fields, loads the
' stored account and lets the amount and currency be changed only for one account type. The new
' path clears the inputs, shows a generated account number and applies defaults. Both paths then
' set Is_Head to True and refresh the grid, the movements and the balance in that order. Any
' exception is caught and shown in a message box, so a failure leaves the form partly prepared.
Partial Public Class Frm_Bank_Save_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing or empty selects new-account mode in Prepare_Form, and any other value selects edit
    ''' mode.
    ''' </summary>
    Dim Account_Id As String
    Dim Is_Head As Boolean
    Dim Is_Initialized As Boolean
    Dim Is_Refresh_Needed As Boolean
    Dim Selected_Index As Integer
    Dim Selected_Code As String

    Private Sub Prepare_Form()
        Try
            ' Is_Head stays False while the controls are filled and becomes True only just before
            ' the refresh calls.
            Is_Head = False
            Is_Initialized = True
            Is_Refresh_Needed = True
            Lbl_Mode.Text = TextData.TextTable.GetText(308324)
            Selected_Index = 0
            Selected_Code = ""
            Fill_Combos()
            If Not String.IsNullOrEmpty(Account_Id) Then
                Text = TextData.TextTable.GetText(308336)
                Dtp_Open_Date.Enabled = False
                Cmb_Bank.Enabled = False
                Cmb_Account_Type.Enabled = False
                Lbl_Account_No.Visible = False
                Txt_Account_No.Text = ""
                Txt_Account_No.Visible = False
                Lbl_Mode.Visible = False
                Txt_Civil_Id.ReadOnly = True
                Btn_Delete.Visible = True
                Lbl_Status.Visible = True
                Chk_Print.Checked = False
                Chk_Print.Visible = False
                Pnl_Edit.Visible = True
                Btn_Clear.Visible = False
                Btn_Save.Enabled = False
                Btn_Browse.Enabled = False
                Dtp_Start_Date.Enabled = False
                ' Loading runs after the controls are locked and before the account-type test, so
                ' the test reads the stored type rather than a default.
                Load_Account_Data()
                ' Only when the loaded type equals this text are the amount and currency left
                ' editable; for any other type the note is shown and both are locked.
                If Cmb_Account_Type.Text = TextData.TextTable.GetText(308344) Then
                    Lbl_Amount_Note.Visible = False
                    Txt_Amount.ReadOnly = False
                    Cmb_Currency.Enabled = True
                Else
                    Lbl_Amount_Note.Visible = True
                    Txt_Amount.ReadOnly = True
                    Cmb_Currency.Enabled = False
                End If
                AcceptButton = Btn_Update
            Else
                With Me
                    .Text = TextData.TextTable.GetText(308352)
                    .Dtp_Open_Date.Value = Today
                    .Cmb_Currency.Text = TextData.TextTable.GetText(308360)
                    .Txt_Civil_Id.Text = ""
                    .Txt_Customer_Name.Text = ""
                    .Txt_Amount.Text = ""
                    .Txt_Notes.Text = ""
                    .Chk_Active.Checked = False
                    .Txt_Email.Text = ""
                    .Txt_Address.Text = ""
                    .Txt_Mobile.Text = ""
                    .Txt_Phone.Text = ""
                    .Dtp_Open_Date.Enabled = True
                    .Cmb_Bank.Enabled = True
                    .Cmb_Account_Type.Enabled = True
                    .Cmb_Currency.Enabled = True
                    .Btn_Delete.Visible = False
                    .Lbl_Status.Visible = False
                    .Lbl_Status.Text = ""
                    .Lbl_Account_No.Visible = True
                    ' The account number is built from an account id looked up through a
                    ' text-table key, and it is shown only in new mode.
                    Dim Acc_Id As String = CStr(DataLayer.DbAccess.Accounts_Data.Get_Account_Id(TextData.TextTable.GetText(308372)))
                    .Txt_Account_No.Text = CStr(DataLayer.DbAccess.BankSave_Data.Get_BankSave_Account_No_Disp(TextData.TextTable.GetText(308420), Acc_Id))
                    .Txt_Account_No.Visible = True
                    .Lbl_Mode.Visible = True
                    .Lbl_Amount_Note.Visible = False
                    .Txt_Civil_Id.ReadOnly = False
                    .Txt_Amount.ReadOnly = False
                    .Btn_Clear.Visible = True
                    .Btn_Save.Enabled = True
                    .Btn_Browse.Enabled = True
                    .Chk_Renew.Checked = False
                    .Dtp_Start_Date.Value = Today
                    ' Example: if today is 10 March, the end date defaults to 10 March of the next
                    ' year, paired with 8 periods and a rate of 6.
                    .Dtp_End_Date.Value = DateAdd(DateInterval.Year, 1, Today)
                    .Num_Period.Value = 8
                    .Num_Rate.Value = 6
                    .Txt_Interest.Text = ""
                    .Dtp_Start_Date.Enabled = True
                    .Txt_Voucher_No.Text = ""
                    .Pic_Voucher.ImageLocation = ""
                    voucherRelativePath = ""
                    .Chk_Print.Checked = False
                    .Chk_Print.Visible = True
                    .Pnl_Edit.Visible = False
                    .AcceptButton = .Btn_Save
                End With
                ' Runs after the With block, so any value it sets replaces the one given above.
                Set_New_Defaults()
            End If
            Is_Head = True
            Refresh_Grid()
            Load_Movements()
            Calc_Balance()
            ' For this status the delete button and status label are hidden again, even though
            ' edit mode showed them.
            If Cmb_Status.Text = TextData.TextTable.GetText(308516) Then
                Btn_Delete.Visible = False
                Lbl_Status.Visible = False
            End If
            Tab_Main.SelectTab(0)
        Catch ex As Exception
            ' The text-table prefix is joined to the exception message.
            MsgBox(TextData.TextTable.GetText(308526) + ex.Message, MsgBoxStyle.Exclamation, TextData.TextTable.GetText(308562))
        End Try
    End Sub
End Class
