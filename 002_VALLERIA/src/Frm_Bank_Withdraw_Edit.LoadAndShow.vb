' Loads a bank withdrawal entry form and shows it either as a new entry or as an edit of a stored
' record, chosen by whether a transaction number is held. CheckFormControl drives the setup: it
' fills the combo boxes, then either locks the key fields and reads the stored record through
' Show_Withdraw_Info, or resets the fields to defaults for a new entry. The transaction number
' must be set before CheckFormControl runs, because both the combo filters and the mode choice
' read it. Load_Combo_Item, CheckFormControl and Show_Withdraw_Info show errors in a message box
' instead of rethrowing them.
Partial Class Frm_Bank_Withdraw_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key of the record being edited; when empty, the form is in new-entry mode.
    ''' </summary>
    Private strTrancation_No As String
    ''' <summary>
    ''' Amount as stored before editing, taken from field 10 of the loaded record, so later code can
    ''' compare it with the amount now typed in.
    ''' </summary>
    Private dblOld_Amount As Double
    ''' <summary>
    ''' Set to True at the start of CheckFormControl.
    ''' </summary>
    Private IsFormControl As Boolean
    ''' <summary>
    ''' Member name looked up from the stored record's member key when an existing entry is shown.
    ''' </summary>
    Private strMember_Name As String

    ''' <summary>
    ''' Blanks every input, including the voucher path and preview, and unticks save-as-new without
    ''' changing the mode or the enabled state of controls, then refreshes the buttons and title.
    ''' </summary>
    Private Sub Clear_Entry()

        With Me
            .dtp_Date.Value = Today
            .cmb_Account_No.Text = ""
            .cmb_Cash_Account_No.Text = ""
            .Txt_Amount.Text = ""
            .cmb_Member_Name.Text = ""
            .cmb_Currency.Text = ""
            .Txt_Cash_Withdraw_No.Text = ""
            .Cmb_Item_Id.Text = ""
            .txt_Alias.Text = ""
            .Txt_Description.Text = ""
            .cmb_Withdraw_Type.Text = ""
            .Txt_Member_Id.Text = ""
            .txt_Pre_Undistributed.Text = ""
            .txt_Document_No.Text = ""
            .txt_Pre_Document_No.Text = ""
            .txt_Other_Information.Text = ""
            .Lbl_Info.Text = ""
            .Txt_Voucher_Path.Text = ""
            .Pic_Voucher.ImageLocation = ""

            voucherRelativePath = ""
            .Chk_Save_New.Checked = False

            Button_Visible()
            Display_Form_Text()
        End With
    End Sub

    ''' <summary>
    ''' Fills the withdraw type and currency lists from the pipe-separated lists, then the account
    ''' and member combos; a new entry limits these to active accounts and members, while an edit
    ''' passes no filter, so a record that refers to one that is no longer active can still be
    ''' shown.
    ''' </summary>
    Private Sub Load_Combo_Item()
        Dim arrWithdraw_Type() As Object
        Dim arrCurrency() As Object
        Dim Is_New As Boolean
        Dim strFilter As String
        Dim strMember_Filter As String
        Try

            strFilter = ""
            strMember_Filter = ""

            Is_New = Is_Empty_Text(strTrancation_No)
            If Is_New = True Then
                strFilter = "ACTIVE_ACCOUNT"
                strMember_Filter = "ACTIVE_MEMBER"
            End If

            With cmb_Withdraw_Type
                .BeginUpdate()
                ' For example, a list "a|b|c" splits into the three items a, b and c, which become
                ' the combo's data source.
                arrWithdraw_Type = Split(UseTypeList, "|")
                .DataSource = arrWithdraw_Type
                .EndUpdate()
            End With

            With cmb_Currency
                .BeginUpdate()
                arrCurrency = Split(OperateTypeList, "|")
                .DataSource = arrCurrency
                .EndUpdate()
            End With

            MYStringCombo(cmb_Account_No, "ACCOUNT_NO", True, False, strFilter, True)
            MYStringCombo(cmb_Cash_Account_No, "CASH_ACCOUNT_NO", True, False, strFilter, True)
            MYStringCombo(cmb_Member_Name, "MEMBER_NAME", True, False, strMember_Filter, True)

        Catch ex As Exception
            MsgBox("ERROR : " & ex.Message, MsgBoxStyle.Exclamation, "Load_Combo_Item")
        End Try

    End Sub

    ''' <summary>
    ''' Reloads only the account and member combos with the same mode-based filters as
    ''' Load_Combo_Item, leaving the type and currency lists as they are.
    ''' </summary>
    Public Sub UpdateComboItem()
        Dim strItem As String
        Dim sqlName As String
        Dim Is_New As Boolean

        strItem = ""
        sqlName = ""

        Is_New = Is_Empty_Text(strTrancation_No)
        If Is_New = True Then
            strItem = "ACTIVE_ACCOUNT"
            sqlName = "ACTIVE_MEMBER"
        End If

        MYStringCombo(cmb_Account_No, "ACCOUNT_NO", True, False, strItem, True)
        MYStringCombo(cmb_Cash_Account_No, "CASH_ACCOUNT_NO", True, False, strItem, True)
        MYStringCombo(cmb_Member_Name, "MEMBER_NAME", True, False, sqlName, True)

    End Sub

    ' The member editor opened by the member button calls this when it closes.
    Public Sub fun_refresh_all()
        UpdateComboItem()
    End Sub


    ''' <summary>
    ''' Must run after strTrancation_No is set, because both the combo filters and the choice
    ''' between edit and new mode depend on it.
    ''' </summary>
    Private Sub CheckFormControl()
        Dim IsEdit As Boolean
        Try
            IsFormControl = True

            Load_Combo_Item()

            ' A non-empty transaction number means an existing record is being edited.
            IsEdit = Not Is_Empty_Text(strTrancation_No)

            If IsEdit Then
                Text = "Edit"
                ' In edit mode the date, both accounts, currency and type are locked, and save and
                ' add are disabled, so only the remaining fields can change through Btn_Update.
                dtp_Date.Enabled = False
                cmb_Account_No.Enabled = False
                cmb_Cash_Account_No.Enabled = False
                cmb_Currency.Enabled = False
                cmb_Withdraw_Type.Enabled = False
                Chk_Save_New.Checked = False
                Chk_Save_New.Visible = False
                Pnl_Edit_Info.Visible = True
                Btn_Select_Member.Visible = False
                Btn_Select_Account.Visible = False
                Btn_Save.Enabled = False
                CMD_Add.Enabled = False
                AcceptButton = Btn_Update

                Show_Withdraw_Info()
            Else
                With Me
                    .Text = "New"
                    .dtp_Date.Value = Today
                    .cmb_Account_No.Text = ""
                    .cmb_Cash_Account_No.Text = ""
                    .Txt_Amount.Text = ""
                    .cmb_Member_Name.Text = ""
                    ' A new entry starts with fixed default texts for currency and withdraw type,
                    ' which Set_Default_Value may then change.
                    .cmb_Currency.Text = "取出"
                    .Txt_Cash_Withdraw_No.Text = ""
                    .Cmb_Item_Id.Text = ""
                    .txt_Alias.Text = ""
                    .Txt_Description.Text = ""
                    .cmb_Withdraw_Type.Text = "生活"
                    .Txt_Member_Id.Text = ""

                    .dtp_Date.Enabled = True
                    .cmb_Account_No.Enabled = True
                    .cmb_Cash_Account_No.Enabled = True
                    .cmb_Currency.Enabled = True
                    .cmb_Withdraw_Type.Enabled = True

                    .Txt_Voucher_Path.Text = ""
                    .Pic_Voucher.ImageLocation = ""
                    voucherRelativePath = ""

                    .Chk_Save_New.Checked = False
                    .Chk_Save_New.Visible = True
                    .Pnl_Edit_Info.Visible = False
                    .Btn_Select_Member.Visible = True
                    .Btn_Select_Account.Visible = True
                    .Btn_Save.Enabled = True
                    .CMD_Add.Enabled = True
                    .AcceptButton = .Btn_Save
                End With

                Set_Default_Value()
            End If

            Lbl_Info.Text = ""

            Button_Visible()
            Display_Form_Text()

            ' Always brings the first tab forward, whatever tab was open before.
            Tab_All.SelectTab(0)

        Catch ex As Exception
            MsgBox("ERROR : " & ex.Message, MsgBoxStyle.Exclamation, "CheckFormControl ")
        End Try
    End Sub


    ''' <summary>
    ''' Reads the stored record as one pipe-separated string and copies each numbered field into its
    ''' control; index 0 is not used here.
    ''' </summary>
    Private Sub Show_Withdraw_Info()
        Dim strmotioandamountInfo() As Object
        Dim strInfo As String
        Dim objAccount_Id As Object
        Dim strVoucher_Path As String

        Try
            ' If the key is no longer in the table, the form closes instead of showing empty
            ' fields.
            If Not cls_Bank_Save_Account_FullText_column.In_Db(TableName_Save_Account_Text, FullText_Bank, strTrancation_No) Then
                MsgBox("Record not found.", MsgBoxStyle.Exclamation, "Withdraw")
                Close()
                Exit Sub
            End If

            strInfo = cls_Bank_Save_Account_FullText_column.GetInfo(TableName_Save_Account_Text, FullText_Bank, FieldsBankWithdraw, strTrancation_No)

            strmotioandamountInfo = Split(strInfo, "|")

            ' Field 2 is the date; the assignment converts the text to a date and throws if it
            ' cannot be read as one, which the Catch below reports.
            dtp_Date.Value = strmotioandamountInfo(2)

            objAccount_Id = strmotioandamountInfo(1)
            ' Fields 1 and 5 hold account ids, not display text, so each one is turned into its
            ' display account number before being shown.
            cmb_Account_No.Text = cls_Bank_Save_Account_FullText_column.Get_BankSave_Account_No_Disp(TableName_Save_Account, objAccount_Id)

            cmb_Currency.Text = strmotioandamountInfo(3)
            cmb_Withdraw_Type.Text = strmotioandamountInfo(4)

            objAccount_Id = strmotioandamountInfo(5)
            cmb_Cash_Account_No.Text = cls_Bank_Save_Account_FullText_column.Get_BankSave_Account_No_Disp(TableName_Save_Account, objAccount_Id)

            Txt_Amount.Text = Format_Number(strmotioandamountInfo(10), 4)
            ' For example, a stored amount of 250 appears in the text box formatted to 4 places,
            ' while dblOld_Amount keeps the value 250.
            dblOld_Amount = strmotioandamountInfo(10)

            ' Field 11 is the member key used for the name lookup, and field 12 is shown
            ' separately as the member id.
            strMember_Name = cls_Member_Info_column.Get_Member_Name(strmotioandamountInfo(11))
            cmb_Member_Name.Text = strMember_Name

            Txt_Cash_Withdraw_No.Text = strmotioandamountInfo(8)
            Cmb_Item_Id.Text = strmotioandamountInfo(7)
            txt_Alias.Text = strmotioandamountInfo(9)
            Txt_Description.Text = strmotioandamountInfo(6)
            Txt_Member_Id.Text = strmotioandamountInfo(12)
            txt_Pre_Undistributed.Text = strmotioandamountInfo(13)
            txt_Document_No.Text = strmotioandamountInfo(14)
            txt_Pre_Document_No.Text = strmotioandamountInfo(15)
            txt_Other_Information.Text = strmotioandamountInfo(16)

            ' The path box is cleared because it only holds a newly chosen file; the stored
            ' voucher is kept in voucherRelativePath and shown in the picture box.
            Txt_Voucher_Path.Text = ""

            ' Field 17 is kept relative for saving, and Get_Voucher_Path resolves it to the
            ' location the picture box loads.
            voucherRelativePath = strmotioandamountInfo(17)
            strVoucher_Path = Get_Voucher_Path(strmotioandamountInfo(17))
            Pic_Voucher.ImageLocation = strVoucher_Path

            Button_Visible()
            Display_Form_Text()

        Catch ex As Exception
            MsgBox("ERROR : " & ex.Message, MsgBoxStyle.Exclamation, "Show_Withdraw_Info")
        End Try

    End Sub
End Class
