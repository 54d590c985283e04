''' <summary>
''' The names the pieces of Frm_Bank_Withdraw_Edit use for the controls of its designer (the layout in
''' Frm_Bank_Withdraw_Edit.Designer.vb names them one way, the declarations in Frm_Bank_Withdraw_Edit.vb
''' another, and the code a third), and the helpers they call.
''' </summary>
Partial Public Class Frm_Bank_Withdraw_Edit

#Region "设计器中的控件名"
    ''' <summary>
    ''' Every property in this region reads or writes a field that holds a designer control, so the
    ''' getter always returns whatever that field holds at the moment of the call. A set replaces
    ''' the field itself, and every other property that returns TabMain then sees the new control,
    ''' including Tab_All and TabControl_Main. The setter only swaps the reference: it does not add
    ''' the new control to the form's Controls or remove the old one.
    ''' </summary>
    Private Property TbAll() As System.Windows.Forms.TabControl
        Get
            Return TabMain
        End Get
        Set(ByVal value As System.Windows.Forms.TabControl)
            TabMain = value
        End Set
    End Property

    ''' <summary>
    ''' The input page that holds the account, amount and transfer boxes. Other code reads it only
    ''' through this name.
    ''' </summary>
    Private Property Tab_InputInfo() As System.Windows.Forms.TabPage
        Get
            Return TabPageEdit
        End Get
        Set(ByVal value As System.Windows.Forms.TabPage)
            TabPageEdit = value
        End Set
    End Property

    ''' <summary>
    ''' The voucher page. Its path box, picture and keep box are reached through their own
    ''' properties further down.
    ''' </summary>
    Private Property TabPage2() As System.Windows.Forms.TabPage
        Get
            Return TabPageVouchers
        End Get
        Set(ByVal value As System.Windows.Forms.TabPage)
            TabPageVouchers = value
        End Set
    End Property

    ''' <summary>
    ''' The page with the creator and modifier boxes. Pnl_Edit_Info returns the same page, typed as
    ''' a TabPage rather than a panel.
    ''' </summary>
    Private Property Tab_ShowInfo() As System.Windows.Forms.TabPage
        Get
            Return TabPageSystem
        End Get
        Set(ByVal value As System.Windows.Forms.TabPage)
            TabPageSystem = value
        End Set
    End Property

    ''' <summary>
    ''' Despite the cheque in its name, this returns the operation date picker, the same control as
    ''' dtp_Date and Dtp_Withdraw_Date. Date_Changed is bound with Handles to dtpOperateDate.
    ''' Because Handles needs a WithEvents field, assigning a new picker here moves that handler to
    ''' the new picker, and each later date change refills the account list.
    ''' </summary>
    Private Property DTP_103_Cheque_Date() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpOperateDate
        End Get
        Set(ByVal value As System.Windows.Forms.DateTimePicker)
            dtpOperateDate = value
        End Set
    End Property

    Private Property Lb_100_Bank2() As System.Windows.Forms.Label
        Get
            Return Label3
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label3 = value
        End Set
    End Property

    ''' <summary>
    ''' The account combo. Nine names in this class lead to txtAccountNo, including cboAccount,
    ''' KryptonComboBox_AccNo and KryptonComboBox_Card. Account_Changed and Card_Leave are bound to
    ''' it, so a control set here takes over both the selection-change reload and the leave-time
    ''' card check.
    ''' </summary>
    Private Property Cmb_2() As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtAccountNo = value
        End Set
    End Property

    Private Property Lb_7() As System.Windows.Forms.Label
        Get
            Return Label9
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label9 = value
        End Set
    End Property

    ''' <summary>
    ''' The box that receives field 0 of the account info string. Txt_Bank_Account_No,
    ''' TextBox_Account_Title and txtBankAccountNo all return it, so GetControlsValues and
    ''' Load_Account_Details both write into this one box.
    ''' </summary>
    Private Property TB_102_Credited_Bank_Acct() As System.Windows.Forms.TextBox
        Get
            Return txtCardNo
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCardNo = value
        End Set
    End Property

    Private Property Lb_102_Credited_Bank_Acct() As System.Windows.Forms.Label
        Get
            Return Label11
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label11 = value
        End Set
    End Property

    ''' <summary>
    ''' Receives field 1 of the account info string, through TextBox_Bank_Name in one reader and
    ''' txtAccountName in the other.
    ''' </summary>
    Private Property Tb_4() As System.Windows.Forms.TextBox
        Get
            Return txtCoinType
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCoinType = value
        End Set
    End Property

    Private Property Lb_90() As System.Windows.Forms.Label
        Get
            Return Label27
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label27 = value
        End Set
    End Property

    ''' <summary>
    ''' Receives field 3, formatted with four as the second argument to the formatter. Its aliases
    ''' are TextBox_Opening_Balance and txtPrincipal.
    ''' </summary>
    Private Property Tb_107_Credited_Amount() As System.Windows.Forms.TextBox
        Get
            Return txtPrincipalAmt
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtPrincipalAmt = value
        End Set
    End Property

    Private Property Lb_107_Credited_Acct() As System.Windows.Forms.Label
        Get
            Return Label233
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label233 = value
        End Set
    End Property

    ''' <summary>
    ''' The current value box. It holds the formatted result of Get_Current_FV and is also reachable
    ''' as Txt_Bank_Balance, TextBox_Current_Value and txtCurrentValue.
    ''' </summary>
    Private Property tb_104_Clerk() As System.Windows.Forms.TextBox
        Get
            Return txtCurrentFV
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrentFV = value
        End Set
    End Property

    Private Property Lb_104_Charge_Clerk() As System.Windows.Forms.Label
        Get
            Return Label6
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label6 = value
        End Set
    End Property

    ''' <summary>
    ''' Receives field 2 of the account info string, as TextBox_Branch_Name or txtAccountManager
    ''' depending on which reader fills it.
    ''' </summary>
    Private Property Tb_7() As System.Windows.Forms.TextBox
        Get
            Return txtPerson
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtPerson = value
        End Set
    End Property

    Private Property Lb_111_Bank_Item() As System.Windows.Forms.Label
        Get
            Return Label7
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label7 = value
        End Set
    End Property

    ''' <summary>
    ''' The combo that Withdraw_Type_Changed listens to. Load_Account_Details reads it as
    ''' KryptonComboBox_Withdraw_Type to decide whether the cheque label shows. Note that
    ''' cboWithdrawType is a different combo (txtUseType).
    ''' </summary>
    Private Property Cmb_8() As System.Windows.Forms.ComboBox
        Get
            Return txtOperateType
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtOperateType = value
        End Set
    End Property

    Private Property Lb_108_Exchange_Rate() As System.Windows.Forms.Label
        Get
            Return Label10
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label10 = value
        End Set
    End Property

    ''' <summary>
    ''' The type combo that SetControlsStateByType reads as cboWithdrawType. Its text picks which of
    ''' the payee, purpose and transfer controls are enabled or visible.
    ''' </summary>
    Private Property Cmb_9() As System.Windows.Forms.ComboBox
        Get
            Return txtUseType
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtUseType = value
        End Set
    End Property

    Private Property Lb_103_Check_No() As System.Windows.Forms.Label
        Get
            Return Label18
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label18 = value
        End Set
    End Property

    ''' <summary>
    ''' A second account combo with the 1 suffix. cmb_Cash_Account_No and the two Cbo_Z properties
    ''' return it, and none of the shown handlers listen to it.
    ''' </summary>
    Private Property Cmb_10() As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo1
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtAccountNo1 = value
        End Set
    End Property

    Private Property Lb_104_Bank_Slip_No() As System.Windows.Forms.Label
        Get
            Return Label21
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label21 = value
        End Set
    End Property

    Private Property Tb_11() As System.Windows.Forms.TextBox
        Get
            Return txtCardNo1
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCardNo1 = value
        End Set
    End Property

    Private Property Lb_104() As System.Windows.Forms.Label
        Get
            Return Label16
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label16 = value
        End Set
    End Property

    Private Property Tb_12() As System.Windows.Forms.TextBox
        Get
            Return txtCoinType1
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCoinType1 = value
        End Set
    End Property

    Private Property Tb_13() As System.Windows.Forms.TextBox
        Get
            Return txtPrincipalAmt1
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtPrincipalAmt1 = value
        End Set
    End Property

    Private Property Tb_107_Cancel_Item() As System.Windows.Forms.TextBox
        Get
            Return txtCurrentFV1
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCurrentFV1 = value
        End Set
    End Property

    Private Property Tb_15() As System.Windows.Forms.TextBox
        Get
            Return txtPerson1
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtPerson1 = value
        End Set
    End Property

    ''' <summary>
    ''' The purpose box. txtPurpose, Txt_Description and Txt_Reference_No all return it, so
    ''' SetControlsStateByType writing "DefaultText" into txtPurpose puts that text here.
    ''' </summary>
    Private Property TB_110_Agent() As System.Windows.Forms.TextBox
        Get
            Return txtUseIlluminate
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtUseIlluminate = value
        End Set
    End Property

    ''' <summary>
    ''' The amount box. Amount_Enter, Amount_DoubleClick and Amount_TextChanged are bound to txtAmt
    ''' with Handles, so a box assigned here gets select-all on enter, the calculator on
    ''' double-click and the words label on each change.
    ''' </summary>
    Private Property TB_106_Amount() As System.Windows.Forms.TextBox
        Get
            Return txtAmt
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtAmt = value
        End Set
    End Property

    ''' <summary>
    ''' A PictureBox, not a button. Button_Calculator_Click handles its Click and opens the
    ''' calculator over the amount box.
    ''' </summary>
    Private Property Pic_Icon() As System.Windows.Forms.PictureBox
        Get
            Return btnNumber
        End Get
        Set(ByVal value As System.Windows.Forms.PictureBox)
            btnNumber = value
        End Set
    End Property

    Private Property LinkLabel1() As System.Windows.Forms.LinkLabel
        Get
            Return LinkLabel_TotalAmt
        End Get
        Set(ByVal value As System.Windows.Forms.LinkLabel)
            LinkLabel_TotalAmt = value
        End Set
    End Property

    ''' <summary>
    ''' The label that Show_Amount_In_Words overwrites on each amount change. It is reached as
    ''' Label_Amount_In_Words and txtBigMoney.
    ''' </summary>
    Private Property Lb_111_Comment() As System.Windows.Forms.Label
        Get
            Return LabelBigNum
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelBigNum = value
        End Set
    End Property

    ''' <summary>
    ''' The operator combo. cmb_Member_Name and cmbFamilyMemberId return it as well.
    ''' </summary>
    Private Property Cmb_18() As System.Windows.Forms.ComboBox
        Get
            Return txtOperatePerson
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtOperatePerson = value
        End Set
    End Property

    ''' <summary>
    ''' CmdFamilyAdd opens the family member form. SetControlsStateByType hides or shows it through
    ''' btnSelectPayee, so the add button appears only when the "Option1" type is chosen for a new
    ''' record.
    ''' </summary>
    Private Property Btn_Search2() As System.Windows.Forms.Button
        Get
            Return CmdFamilyAdd
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdFamilyAdd = value
        End Set
    End Property

    ''' <summary>
    ''' CmdBankSaveAdd opens the deposit entry form. Btn_Select_Account returns the same button.
    ''' </summary>
    Private Property Btn_Search1() As System.Windows.Forms.Button
        Get
            Return CmdBankSaveAdd
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdBankSaveAdd = value
        End Set
    End Property

    ''' <summary>
    ''' The remark box. txtPayee, Txt_Member_Id and Txt_Remark all return it, so every time
    ''' SetControlsStateByType clears the payee, the remark text is gone too.
    ''' </summary>
    Private Property Tb_19_Memo() As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtRemark = value
        End Set
    End Property

    Private Property Lb_120() As System.Windows.Forms.Label
        Get
            Return LabelRemark
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelRemark = value
        End Set
    End Property

    ''' <summary>
    ''' The transfer account box, also returned by txtTransferAccount and Cmb_Item_Id. It is the box
    ''' SetControlsStateByType shows and clears for the transfer types.
    ''' </summary>
    Private Property Tb_20() As System.Windows.Forms.TextBox
        Get
            Return txtOutAccountNo
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtOutAccountNo = value
        End Set
    End Property

    Private Property Lb_122() As System.Windows.Forms.Label
        Get
            Return LabelOut
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelOut = value
        End Set
    End Property

    ''' <summary>
    ''' txtOutAccountName is also TextBox_Cheque_No, Txt_Cheque_No and txtTransferName. When
    ''' Withdraw_Type_Changed clears the cheque number for the matched type, the transfer name is
    ''' cleared too.
    ''' </summary>
    Private Property TB_111_Comment() As System.Windows.Forms.TextBox
        Get
            Return txtOutAccountName
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtOutAccountName = value
        End Set
    End Property

    Private Property Lb_124() As System.Windows.Forms.Label
        Get
            Return LabelOut1
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelOut1 = value
        End Set
    End Property

    ''' <summary>
    ''' txtOutBankName is also txtTransferBank and DateTimePicker_Cheque_Date. Enabling or disabling
    ''' the "cheque date" therefore enables or disables this text box.
    ''' </summary>
    Private Property Tb_22() As System.Windows.Forms.TextBox
        Get
            Return txtOutBankName
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtOutBankName = value
        End Set
    End Property

    Private Property Lb_128() As System.Windows.Forms.Label
        Get
            Return LabelOut2
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelOut2 = value
        End Set
    End Property

    ''' <summary>
    ''' LabelOut_1 to LabelOut_3 are labels that SetControlsStateByType shows and hides as the
    ''' transfer selection buttons.
    ''' </summary>
    Private Property Lb_Mark134() As System.Windows.Forms.Label
        Get
            Return LabelOut_1
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelOut_1 = value
        End Set
    End Property

    Private Property Lb_Mark135() As System.Windows.Forms.Label
        Get
            Return LabelOut_2
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelOut_2 = value
        End Set
    End Property

    Private Property Lb_Mark136() As System.Windows.Forms.Label
        Get
            Return LabelOut_3
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelOut_3 = value
        End Set
    End Property

    ''' <summary>
    ''' LabelTransfer stands behind four names: this one, Lbl_Info, Panel_Cheque and
    ''' Label_Amount_Note. Load_Account_Details sets Panel_Cheque visible and Label_Amount_Note to
    ''' empty text, so for an ordinary account this label ends up shown with no text.
    ''' </summary>
    Private Property Lb_Mark137() As System.Windows.Forms.Label
        Get
            Return LabelTransfer
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelTransfer = value
        End Set
    End Property

    ''' <summary>
    ''' The delete button on the voucher page.
    ''' </summary>
    Private Property Btn_Tab2_5() As System.Windows.Forms.Button
        Get
            Return cmdDelete
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            cmdDelete = value
        End Set
    End Property

    ''' <summary>
    ''' The keep box on the voucher page. RefreshAccountInfo reads it as chkKeepVoucher, and when it
    ''' is checked the voucher path and picture survive an account change.
    ''' </summary>
    Private Property Chk_Tab2() As System.Windows.Forms.CheckBox
        Get
            Return cbVoucherContinueAdd
        End Get
        Set(ByVal value As System.Windows.Forms.CheckBox)
            cbVoucherContinueAdd = value
        End Set
    End Property

    ''' <summary>
    ''' Btn_files_Click handles this button's Click and opens the upload form, passing
    ''' voucherRelativePath and m_sVoucherNumb.
    ''' </summary>
    Private Property Btn_Tab2_3() As System.Windows.Forms.Button
        Get
            Return CmdFilePathSelected
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdFilePathSelected = value
        End Set
    End Property

    ''' <summary>
    ''' txtFilePath is also txtVoucherNo, Txt_Voucher_Path and Txt_Attachment_File. When
    ''' RefreshAccountInfo clears the voucher number, it empties this path box.
    ''' </summary>
    Private Property Tb_Tab2_Path() As System.Windows.Forms.TextBox
        Get
            Return txtFilePath
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtFilePath = value
        End Set
    End Property

    ''' <summary>
    ''' RefreshAccountInfo clears its ImageLocation along with the path unless the keep box is
    ''' checked.
    ''' </summary>
    Private Property Pic_Tab2() As System.Windows.Forms.PictureBox
        Get
            Return picVoucher
        End Get
        Set(ByVal value As System.Windows.Forms.PictureBox)
            picVoucher = value
        End Set
    End Property

    Private Property Lb_Show_16() As System.Windows.Forms.Label
        Get
            Return LabelCreator
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelCreator = value
        End Set
    End Property

    ''' <summary>
    ''' The creator box on the system page. txt_Pre_Undistributed returns it as well.
    ''' </summary>
    Private Property TB_101_Credited_Bank() As System.Windows.Forms.TextBox
        Get
            Return txtCreator
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCreator = value
        End Set
    End Property

    Private Property Lb_Show_17() As System.Windows.Forms.Label
        Get
            Return LabelCreateDate
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelCreateDate = value
        End Set
    End Property

    ''' <summary>
    ''' The creation date box, also returned by txt_Document_No.
    ''' </summary>
    Private Property TB_105_Bank_Serial_Number() As System.Windows.Forms.TextBox
        Get
            Return txtCreateDate
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCreateDate = value
        End Set
    End Property

    Private Property Lb_Show_18() As System.Windows.Forms.Label
        Get
            Return LabelModifier
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelModifier = value
        End Set
    End Property

    ''' <summary>
    ''' The modifier box, also returned by txt_Pre_Document_No.
    ''' </summary>
    Private Property Tb_Show_14() As System.Windows.Forms.TextBox
        Get
            Return txtModifier
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtModifier = value
        End Set
    End Property

    Private Property Lb_Show_19() As System.Windows.Forms.Label
        Get
            Return LabelModifyDate
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelModifyDate = value
        End Set
    End Property

    ''' <summary>
    ''' The modification date box, also returned by txt_Other_Information.
    ''' </summary>
    Private Property Tb_103_Is_Tran_Bank() As System.Windows.Forms.TextBox
        Get
            Return txtModifyDate
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtModifyDate = value
        End Set
    End Property

    ''' <summary>
    ''' The close button. Its Click handler only calls Close, so FormClosed then runs the tracking
    ''' call.
    ''' </summary>
    Private Property btn_cancel() As System.Windows.Forms.Button
        Get
            Return CmdClose
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdClose = value
        End Set
    End Property

    ''' <summary>
    ''' CmdReset logs an activity, zeroes total_value and clears the entry through Reset_Form.
    ''' </summary>
    Private Property Btn_Func2() As System.Windows.Forms.Button
        Get
            Return CmdReset
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdReset = value
        End Set
    End Property

    ''' <summary>
    ''' CmdSaveClose saves, refreshes the parent and closes. Btn_Save and Btn_Update return the same
    ''' button.
    ''' </summary>
    Private Property Btn_Func3() As System.Windows.Forms.Button
        Get
            Return CmdSaveClose
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdSaveClose = value
        End Set
    End Property

    ''' <summary>
    ''' CmdSaveContinue saves and keeps the form open, then refocuses the amount and reloads the
    ''' account list and details. CMD_Add returns it as well.
    ''' </summary>
    Private Property ShuKin_Btn() As System.Windows.Forms.Button
        Get
            Return CmdSaveContinue
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdSaveContinue = value
        End Set
    End Property

    ''' <summary>
    ''' The voucher file dialog. No shown handler opens it.
    ''' </summary>
    Private Property OpenFileDialog1() As System.Windows.Forms.OpenFileDialog
        Get
            Return ofdVoucher
        End Get
        Set(ByVal value As System.Windows.Forms.OpenFileDialog)
            ofdVoucher = value
        End Set
    End Property

    ' The marks and captions of the layout that the declarations have no name for.
    Friend WithEvents Lb_Mark133 As System.Windows.Forms.Label
    Friend WithEvents Lb_Mark132 As System.Windows.Forms.Label
    Friend WithEvents Lb_Mark131 As System.Windows.Forms.Label
    Friend WithEvents Lb_Mark130 As System.Windows.Forms.Label
    Friend WithEvents Lb_Mark129 As System.Windows.Forms.Label
    Friend WithEvents Lb_110_Bank_Agent As System.Windows.Forms.Label
    Friend WithEvents Lb_107_Credited_Amount As System.Windows.Forms.Label
    ''' <summary>
    ''' Label_Amount_Caption returns this field, so Load_Account_Details writes the amount caption
    ''' here. It is a Friend field with no property, so other code in the assembly can reach it
    ''' directly.
    ''' </summary>
    Friend WithEvents Lb_103_Check_No_Cancel_Bank_Acnt As System.Windows.Forms.Label
    Friend WithEvents Lb_114 As System.Windows.Forms.Label
    Friend WithEvents Lb_112 As System.Windows.Forms.Label
    Friend WithEvents Lb_108 As System.Windows.Forms.Label
    Friend WithEvents Lb_105_Confirm_date2 As System.Windows.Forms.Label
#End Region

#Region "代码中的控件名"
    ''' <summary>
    ''' The properties in this region have no setter, so replacing a control has to go through the
    ''' designer-name properties or the fields. Each getter still follows its field, so it sees a
    ''' control assigned there.
    ''' </summary>
    Private ReadOnly Property dtp_Date() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpOperateDate
        End Get
    End Property

    Private ReadOnly Property Dtp_Withdraw_Date() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpOperateDate
        End Get
    End Property

    ''' <summary>
    ''' cmb_Account_No, Cbo_Bank_Account_Id and Cbo_Limit_Account return the same account combo as
    ''' cboAccount below.
    ''' </summary>
    Private ReadOnly Property cmb_Account_No() As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo
        End Get
    End Property

    Private ReadOnly Property Cbo_Bank_Account_Id() As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo
        End Get
    End Property

    Private ReadOnly Property Cbo_Limit_Account() As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo
        End Get
    End Property

    Private ReadOnly Property cboAccount() As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo
        End Get
    End Property

    Private ReadOnly Property KryptonComboBox_AccNo() As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo
        End Get
    End Property

    ''' <summary>
    ''' KryptonComboBox_Card returns the account combo, not a separate card box. Check_Card_No
    ''' splits this text on "[separator]", while Load_Account_Details splits the same text on a
    ''' space: for "A B C" the space split gives part 2 = "C".
    ''' </summary>
    Private ReadOnly Property KryptonComboBox_Card() As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo
        End Get
    End Property

    ''' <summary>
    ''' These three return the second account combo, kept apart from the main one.
    ''' </summary>
    Private ReadOnly Property cmb_Cash_Account_No() As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo1
        End Get
    End Property

    Private ReadOnly Property Cbo_Z_Account_Id() As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo1
        End Get
    End Property

    Private ReadOnly Property Cbo_Z_Limit_Account() As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo1
        End Get
    End Property

    Private ReadOnly Property Txt_Amount() As System.Windows.Forms.TextBox
        Get
            Return txtAmt
        End Get
    End Property

    Private ReadOnly Property Txt_Withdraw_Amount() As System.Windows.Forms.TextBox
        Get
            Return txtAmt
        End Get
    End Property

    ''' <summary>
    ''' The name Load_Account_Details uses. Disabling it for the matched status locks the same box
    ''' the amount handlers listen to.
    ''' </summary>
    Private ReadOnly Property TextBox_Amount() As System.Windows.Forms.TextBox
        Get
            Return txtAmt
        End Get
    End Property

    Private ReadOnly Property txtMoney() As System.Windows.Forms.TextBox
        Get
            Return txtAmt
        End Get
    End Property

    Private ReadOnly Property cmb_Member_Name() As System.Windows.Forms.ComboBox
        Get
            Return txtOperatePerson
        End Get
    End Property

    Private ReadOnly Property cmbFamilyMemberId() As System.Windows.Forms.ComboBox
        Get
            Return txtOperatePerson
        End Get
    End Property

    Private ReadOnly Property cmb_Currency() As System.Windows.Forms.ComboBox
        Get
            Return txtOperateType
        End Get
    End Property

    Private ReadOnly Property Cbo_Withdraw_Type() As System.Windows.Forms.ComboBox
        Get
            Return txtOperateType
        End Get
    End Property

    ''' <summary>
    ''' Read by Load_Account_Details and Withdraw_Type_Changed. It is txtOperateType, not the combo
    ''' SetControlsStateByType reads.
    ''' </summary>
    Private ReadOnly Property KryptonComboBox_Withdraw_Type() As System.Windows.Forms.ComboBox
        Get
            Return txtOperateType
        End Get
    End Property

    Private ReadOnly Property cmb_Withdraw_Type() As System.Windows.Forms.ComboBox
        Get
            Return txtUseType
        End Get
    End Property

    Private ReadOnly Property Cbo_Payment_Type() As System.Windows.Forms.ComboBox
        Get
            Return txtUseType
        End Get
    End Property

    ''' <summary>
    ''' SetControlsStateByType reads this one. The two type combos are separate controls, so a value
    ''' chosen in one does not drive the checks made on the other.
    ''' </summary>
    Private ReadOnly Property cboWithdrawType() As System.Windows.Forms.ComboBox
        Get
            Return txtUseType
        End Get
    End Property

    Private ReadOnly Property Txt_Cash_Withdraw_No() As System.Windows.Forms.TextBox
        Get
            Return txtOutAccountName
        End Get
    End Property

    Private ReadOnly Property Txt_Cheque_No() As System.Windows.Forms.TextBox
        Get
            Return txtOutAccountName
        End Get
    End Property

    ''' <summary>
    ''' Withdraw_Type_Changed blanks and disables the cheque number through this name, which also
    ''' blanks the transfer name.
    ''' </summary>
    Private ReadOnly Property TextBox_Cheque_No() As System.Windows.Forms.TextBox
        Get
            Return txtOutAccountName
        End Get
    End Property

    ''' <summary>
    ''' SetControlsStateByType hides and clears the transfer name through this name.
    ''' </summary>
    Private ReadOnly Property txtTransferName() As System.Windows.Forms.TextBox
        Get
            Return txtOutAccountName
        End Get
    End Property

    Private ReadOnly Property Cmb_Item_Id() As System.Windows.Forms.TextBox
        Get
            Return txtOutAccountNo
        End Get
    End Property


    Private ReadOnly Property txtTransferAccount() As System.Windows.Forms.TextBox
        Get
            Return txtOutAccountNo
        End Get
    End Property

    Private ReadOnly Property txt_Alias() As System.Windows.Forms.TextBox
        Get
            Return txtOutBankName
        End Get
    End Property

    Private ReadOnly Property Txt_Cheque_Date() As System.Windows.Forms.TextBox
        Get
            Return txtOutBankName
        End Get
    End Property

    Private ReadOnly Property txtTransferBank() As System.Windows.Forms.TextBox
        Get
            Return txtOutBankName
        End Get
    End Property

    ''' <summary>
    ''' Declared as a TextBox, so only members shared with TextBox, such as Enabled and Text, can be
    ''' used through it.
    ''' </summary>
    Private ReadOnly Property DateTimePicker_Cheque_Date() As System.Windows.Forms.TextBox
        Get
            Return txtOutBankName
        End Get
    End Property

    Private ReadOnly Property Txt_Description() As System.Windows.Forms.TextBox
        Get
            Return txtUseIlluminate
        End Get
    End Property

    Private ReadOnly Property Txt_Reference_No() As System.Windows.Forms.TextBox
        Get
            Return txtUseIlluminate
        End Get
    End Property

    ''' <summary>
    ''' For types other than "Option1" and "Option2", SetControlsStateByType enables this box and
    ''' fills "DefaultText". The other branches empty and disable it.
    ''' </summary>
    Private ReadOnly Property txtPurpose() As System.Windows.Forms.TextBox
        Get
            Return txtUseIlluminate
        End Get
    End Property

    Private ReadOnly Property Txt_Member_Id() As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
    End Property

    Private ReadOnly Property Txt_Remark() As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
    End Property

    ''' <summary>
    ''' Enabled only for "Option1" while current_withdraw_id is empty. Clearing it clears the remark
    ''' box.
    ''' </summary>
    Private ReadOnly Property txtPayee() As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
    End Property

    Private ReadOnly Property txt_Pre_Undistributed() As System.Windows.Forms.TextBox
        Get
            Return txtCreator
        End Get
    End Property

    Private ReadOnly Property txt_Document_No() As System.Windows.Forms.TextBox
        Get
            Return txtCreateDate
        End Get
    End Property

    Private ReadOnly Property txt_Pre_Document_No() As System.Windows.Forms.TextBox
        Get
            Return txtModifier
        End Get
    End Property

    Private ReadOnly Property txt_Other_Information() As System.Windows.Forms.TextBox
        Get
            Return txtModifyDate
        End Get
    End Property

    Private ReadOnly Property Lbl_Info() As System.Windows.Forms.Label
        Get
            Return LabelTransfer
        End Get
    End Property

    Private ReadOnly Property Txt_Voucher_Path() As System.Windows.Forms.TextBox
        Get
            Return txtFilePath
        End Get
    End Property

    Private ReadOnly Property Txt_Attachment_File() As System.Windows.Forms.TextBox
        Get
            Return txtFilePath
        End Get
    End Property

    ''' <summary>
    ''' RefreshAccountInfo empties the voucher number through this name, which empties the file path
    ''' box.
    ''' </summary>
    Private ReadOnly Property txtVoucherNo() As System.Windows.Forms.TextBox
        Get
            Return txtFilePath
        End Get
    End Property

    Private ReadOnly Property Pic_Voucher() As System.Windows.Forms.PictureBox
        Get
            Return picVoucher
        End Get
    End Property

    Private ReadOnly Property Chk_Save_New() As System.Windows.Forms.CheckBox
        Get
            Return cbVoucherContinueAdd
        End Get
    End Property

    ''' <summary>
    ''' RefreshAccountInfo checks this box before clearing the voucher fields.
    ''' </summary>
    Private ReadOnly Property chkKeepVoucher() As System.Windows.Forms.CheckBox
        Get
            Return cbVoucherContinueAdd
        End Get
    End Property

    Private ReadOnly Property Pnl_Edit_Info() As System.Windows.Forms.TabPage
        Get
            Return TabPageSystem
        End Get
    End Property

    Private ReadOnly Property Btn_Select_Member() As System.Windows.Forms.Button
        Get
            Return CmdFamilyAdd
        End Get
    End Property

    ''' <summary>
    ''' Hiding btnSelectPayee hides the family member add button, since both names return
    ''' CmdFamilyAdd.
    ''' </summary>
    Private ReadOnly Property btnSelectPayee() As System.Windows.Forms.Button
        Get
            Return CmdFamilyAdd
        End Get
    End Property

    Private ReadOnly Property Btn_Select_Account() As System.Windows.Forms.Button
        Get
            Return CmdBankSaveAdd
        End Get
    End Property

    Private ReadOnly Property Btn_Save() As System.Windows.Forms.Button
        Get
            Return CmdSaveClose
        End Get
    End Property

    Private ReadOnly Property Btn_Update() As System.Windows.Forms.Button
        Get
            Return CmdSaveClose
        End Get
    End Property

    Private ReadOnly Property CMD_Add() As System.Windows.Forms.Button
        Get
            Return CmdSaveContinue
        End Get
    End Property

    Private ReadOnly Property Tab_All() As System.Windows.Forms.TabControl
        Get
            Return TabMain
        End Get
    End Property

    ''' <summary>
    ''' Amount_DoubleClick and Button_Calculator_Click add this control's Top and Left to the
    ''' selected page's Top and Left to position the calculator.
    ''' </summary>
    Private ReadOnly Property TabControl_Main() As System.Windows.Forms.TabControl
        Get
            Return TabMain
        End Get
    End Property

    Private ReadOnly Property Txt_Bank_Balance() As System.Windows.Forms.TextBox
        Get
            Return txtCurrentFV
        End Get
    End Property

    Private ReadOnly Property TextBox_Current_Value() As System.Windows.Forms.TextBox
        Get
            Return txtCurrentFV
        End Get
    End Property

    ''' <summary>
    ''' GetControlsValues writes the formatted current value here.
    ''' </summary>
    Private ReadOnly Property txtCurrentValue() As System.Windows.Forms.TextBox
        Get
            Return txtCurrentFV
        End Get
    End Property

    Private ReadOnly Property Txt_Z_Balance() As System.Windows.Forms.TextBox
        Get
            Return txtCurrentFV1
        End Get
    End Property

    Private ReadOnly Property Txt_Bank_Account_No() As System.Windows.Forms.TextBox
        Get
            Return txtCardNo
        End Get
    End Property

    Private ReadOnly Property TextBox_Account_Title() As System.Windows.Forms.TextBox
        Get
            Return txtCardNo
        End Get
    End Property

    Private ReadOnly Property txtBankAccountNo() As System.Windows.Forms.TextBox
        Get
            Return txtCardNo
        End Get
    End Property

    Private ReadOnly Property TextBox_Bank_Name() As System.Windows.Forms.TextBox
        Get
            Return txtCoinType
        End Get
    End Property

    Private ReadOnly Property txtAccountName() As System.Windows.Forms.TextBox
        Get
            Return txtCoinType
        End Get
    End Property

    Private ReadOnly Property TextBox_Branch_Name() As System.Windows.Forms.TextBox
        Get
            Return txtPerson
        End Get
    End Property

    Private ReadOnly Property txtAccountManager() As System.Windows.Forms.TextBox
        Get
            Return txtPerson
        End Get
    End Property

    Private ReadOnly Property TextBox_Opening_Balance() As System.Windows.Forms.TextBox
        Get
            Return txtPrincipalAmt
        End Get
    End Property

    Private ReadOnly Property txtPrincipal() As System.Windows.Forms.TextBox
        Get
            Return txtPrincipalAmt
        End Get
    End Property

    Private ReadOnly Property lblTransferAccount() As System.Windows.Forms.Label
        Get
            Return LabelOut
        End Get
    End Property

    Private ReadOnly Property lblTransferName() As System.Windows.Forms.Label
        Get
            Return LabelOut1
        End Get
    End Property

    Private ReadOnly Property lblTransferBank() As System.Windows.Forms.Label
        Get
            Return LabelOut2
        End Get
    End Property

    ''' <summary>
    ''' A label treated as a button. Only its Visible is changed by the shown code.
    ''' </summary>
    Private ReadOnly Property btnSelectTransferAccount() As System.Windows.Forms.Label
        Get
            Return LabelOut_1
        End Get
    End Property

    Private ReadOnly Property btnSelectTransferName() As System.Windows.Forms.Label
        Get
            Return LabelOut_2
        End Get
    End Property

    Private ReadOnly Property btnSelectTransferBank() As System.Windows.Forms.Label
        Get
            Return LabelOut_3
        End Get
    End Property

    ''' <summary>
    ''' Visible here is the visibility of LabelTransfer, not of a panel, so hiding the "cheque
    ''' panel" hides only that label.
    ''' </summary>
    Private ReadOnly Property Panel_Cheque() As System.Windows.Forms.Label
        Get
            Return LabelTransfer
        End Get
    End Property

    Private ReadOnly Property Label_Amount_Caption() As System.Windows.Forms.Label
        Get
            Return Lb_103_Check_No_Cancel_Bank_Acnt
        End Get
    End Property

    ''' <summary>
    ''' Same label as Panel_Cheque. Every branch of Load_Account_Details that sets this note sets it
    ''' to empty text.
    ''' </summary>
    Private ReadOnly Property Label_Amount_Note() As System.Windows.Forms.Label
        Get
            Return LabelTransfer
        End Get
    End Property

    Private ReadOnly Property Label_Amount_In_Words() As System.Windows.Forms.Label
        Get
            Return LabelBigNum
        End Get
    End Property

    Private ReadOnly Property txtBigMoney() As System.Windows.Forms.Label
        Get
            Return LabelBigNum
        End Get
    End Property

    ''' <summary>
    ''' LabelRemark, the caption next to the remark box.
    ''' </summary>
    Private ReadOnly Property LabelTip() As System.Windows.Forms.Label
        Get
            Return LabelRemark
        End Get
    End Property

#End Region

#Region "数据与过程"
    ''' <summary>
    ''' The id of the record being edited. Form load copies it into the module name and the current
    ''' id as well.
    ''' </summary>
    Private ReadOnly Property Edit_Id() As String
        Get
            Return WithdrawId
        End Get
    End Property

    Private ReadOnly Property Old_Amount() As Double
        Get
            Return dblOld_Amount
        End Get
    End Property

    Private ReadOnly Property Old_Family_Member_Id() As String
        Get
            Return strMember_Name
        End Get
    End Property

    ''' <summary>
    ''' This and BankWithdrawInfoInstance return the same BankWithdrawInfo value. GetControlsValues
    ''' takes its copy through BankWithdrawInfoInstance.
    ''' </summary>
    Private ReadOnly Property cls_Bank_Save_Account_FullText_column() As clsBankWithdrawInfo
        Get
            Return BankWithdrawInfo
        End Get
    End Property

    Private ReadOnly Property BankWithdrawInfoInstance() As clsBankWithdrawInfo
        Get
            Return BankWithdrawInfo
        End Get
    End Property

    Private ReadOnly Property cls_Member_Info_column() As clsFamilyMember
        Get
            Return FamilyMember
        End Get
    End Property

    ' The withdrawal table and its key, and the stored SQL that shows an account.
    Private Const TableName_Save_Account_Text As String = TableBankWithdraw
    ''' <summary>
    ''' Const initialisers must be constant expressions, so TableBankWithdraw and KeyBankWithdraw
    ''' are constants fixed when the code is compiled.
    ''' </summary>
    Private Const FullText_Bank As String = KeyBankWithdraw
    Private Const TableName_Save_Account As String = "ACCOUNT_NO_DISP"

    ' A combo's list from the SQL stored under its name, or under the filter's name when one is
    ' given (the active accounts and members for a new withdrawal).
    Private Sub MYStringCombo(ByVal ctrl As Object, ByVal SqlName As String, ByVal a As Boolean, ByVal b As Boolean, ByVal Filter As String, ByVal c As Boolean)
        ' A non-empty Filter replaces SqlName entirely. For example, ("X", Filter "") fills from
        ' "X", while ("X", Filter "Y") fills from "Y" and never uses "X". Only ctrl, SqlName and
        ' Filter reach FillComboBox.
        If IsEmptyValue(Filter) Then
            FillComboBox(ctrl, SqlName)
        Else
            FillComboBox(ctrl, Filter)
        End If
    End Sub

    Private Function Save_Record() As Boolean
        ' The Boolean is the only gate for both save buttons: False skips the parent refresh, the
        ' reloads and the close.
        Return Save_Withdraw()
    End Function

    Private Sub After_Save_Withdraw()
    End Sub

    Private Sub Reset_Form()
        ' Btn_New_Click zeroes total_value before this call, so Clear_Entry runs with the total
        ' already at zero.
        Clear_Entry()
    End Sub

    Private Sub Fill_Account_List()
        ' Runs on every date change and after each save-and-continue, so the combo list is rebuilt
        ' before the account details are read from it.
        UpdateComboItem()
    End Sub

    Private Sub Refresh_Card_Info()
        ' Refresh_Card_Info, Update_Balance and RefreshRelatedControls all run
        ' Load_Account_Details. Card_Leave therefore reloads the account twice, once through this
        ' method and once through Update_Balance.
        Load_Account_Details()
    End Sub

    Private Sub Update_Balance()
        Load_Account_Details()
    End Sub

    Private Sub RefreshRelatedControls()
        ' RefreshAccountInfo runs GetControlsValues first and then this method, so both write the
        ' same boxes. The "|" split of Load_Account_Details runs last, and its values are the ones
        ' left showing. SetControlsStateByType also ends here, so the cheque label visibility is
        ' settled by the account status after every type change.
        Load_Account_Details()
    End Sub

    Private Sub Button_Visible()
    End Sub

    Private Sub Display_Form_Text()
    End Sub

    Private Sub Set_Default_Value()
    End Sub

    Private Sub Show_Report()
    End Sub

    Private Sub Open_Account_List()
    End Sub

    Private Function Get_Voucher_Path(ByVal RelativePath As Object) As String
        ' GetVoucherFullPath gets the relative path untouched, and its result is converted with
        ' CStr before it is returned.
        Return CStr(Modules.CommonFunctions.GetVoucherFullPath(RelativePath))
    End Function

    Private Sub Select_All_Text(ByVal txt As TextBox)
        ' Called on Enter of the amount box, so typing replaces the whole amount instead of adding
        ' to it.
        txt.SelectAll()
    End Sub

    ' The amount in Chinese capitals (AppRoutines.AmountToChineseCapitals).
    Private Sub Show_Amount_In_Words(ByVal txt As Control, ByVal lbl As Control)
        ' Amount_TextChanged calls this on every change of the amount box, so the label follows
        ' each keystroke. The conversion gets the raw text as typed.
        lbl.Text = SystemRoutines.AppRoutines.AmountToChineseCapitals(txt.Text)
    End Sub

    Private Function GetFlowFormName() As String
        Return ""
    End Function

    Private Function GetEmployeeID() As String
        Return ""
    End Function

    Private Function GetFlowName() As String
        Return ""
    End Function

    ' The withdrawal being edited (empty for a new one) is the one the manager passed in.
    Private Sub Frm_Bank_Withdraw_Edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' All three fields get the same value, so current_module_name and current_withdraw_id are
        ' always empty or set together. When empty, the payee can be edited, the card check runs
        ' and the status amount is prefilled. When set, all three stay off.
        strTrancation_No = WithdrawId
        current_module_name = WithdrawId
        current_withdraw_id = WithdrawId
        ' CheckFormControl runs while is_form_loaded is still False, so any card check it sets off
        ' returns at once. The flag turns True only after it finishes.
        CheckFormControl()
        is_form_loaded = True
    End Sub
#End Region

End Class

''' <summary>
''' The helpers the withdrawal editor calls under these names.
''' </summary>
Class ADOClass
    ' The number in the control, in Chinese capitals.
    Public Shared Sub MsgText(ByVal ctrl As Object)
        ' The control is late-bound, so any object with a readable and writable Text works. Its
        ' own number is replaced by the capitals, so calling it twice converts text that is
        ' already converted.
        ctrl.Text = SystemRoutines.AppRoutines.AmountToChineseCapitals(ctrl.Text)
    End Sub
End Class

Class StringPool
    Public Shared Function GetString(ByVal id As Integer) As String
        ' GetString and TextTable.GetText pass the same id to the same lookup, so one id gives the
        ' same text through either class.
        Return StringLookup.HiddenStringTable.GetHiddenText(id)
    End Function
End Class

Namespace Texts
    Class TextTable
        Public Shared Function GetText(ByVal id As Integer) As String
            Return StringLookup.HiddenStringTable.GetHiddenText(id)
        End Function
    End Class
End Namespace

Class g_cls_main
    Public Shared ReadOnly Property Selected_Withdraw_Info() As clsBankWithdrawInfo
        Get
            ' Load_Account_Details takes this value into my_account_info and drops the reference
            ' again at the end.
            Return BankWithdrawInfo
        End Get
    End Property

    Public Shared ReadOnly Property gcls_window() As clsBankSaveInfo
        Get
            ' Every account lookup in Load_Account_Details goes through this property: the account
            ' id, the info string, the current value, the holder record and the card check.
            Return BankSaveInfo
        End Get
    End Property

    Public Shared ReadOnly Property gcls_activity() As clsSystemLogRecord
        Get
            ' Btn_New_Click writes its activity entry through this log object, using the module
            ' name derived from the form's Name.
            Return SystemLogRecord
        End Get
    End Property
End Class

Namespace FormTracking
    Class Temporary
        Public Shared Sub DestroyingWithdraw(ByVal frm As Form)
        End Sub
    End Class
End Namespace
