Partial Public Class Frm_Bank_Save_Edit
    Inherits System.Windows.Forms.Form

    ' The names the pieces of this window use for its controls (declared in Frm_Bank_Save_Edit.vb)
    ' and for the program's objects and routines.

#Region "窗口的打开"
    ' 打开窗口：加载下拉框；新增时清空输入，修改时读出存款记录
    Private Sub Frm_Bank_Save_Edit_FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The three flags are held False for the whole of LoadAllComboBox and set True only
            ' after it returns, so any code that reads them while the lists are being filled sees
            ' False; if LoadAllComboBox throws, control jumps to the Catch and all three stay
            ' False.
            isComboLoaded = False
            isCardCheckEnabled = False
            InnerChangeFlag = False
            LoadAllComboBox()
            isComboLoaded = True
            isCardCheckEnabled = True
            InnerChangeFlag = True
            ' The mode is chosen only by m_AccountId: an empty or DBNull key means a new record,
            ' and any other value means the stored record with that key is read back for editing.
            If AppModules.AppFunctions.IsEmptyOrDbNull(m_AccountId) Then
                Text = "新增存款"
                Empty()
                ' In new mode the card and start date can be picked, while edit mode locks both,
                ' so an existing record keeps the card id and date it was saved with.
                txtCardNo.Enabled = True
                dtpValidDate.Enabled = True
                CmdSaveContinue.Enabled = True
                CmdTranferLiveSave.Enabled = False
                cbVoucherContinueAdd.Visible = True
                cmdDelete.Visible = False
                ' Enter presses CmdSaveContinue when adding and CmdSaveClose when editing,
                ' matching which of the two save buttons is enabled in each mode.
                AcceptButton = CmdSaveContinue
            Else
                Text = "修改存款"
                ' Besides filling the controls, LoadBankSaveInfo sets accountSerial and
                ' voucherRelativePath, which Check_And_Save reuses for an existing record, so this
                ' load has to run before a save in edit mode.
                LoadBankSaveInfo()
                txtCardNo.Enabled = False
                dtpValidDate.Enabled = False
                CmdSaveContinue.Enabled = False
                CmdTranferLiveSave.Enabled = True
                cbVoucherContinueAdd.Visible = False
                cmdDelete.Visible = True
                AcceptButton = CmdSaveClose
            End If
            ' Runs after the mode settings in both branches, so whatever it enables or disables is
            ' applied on top of them.
            Disable_Enable_Controls()
            TabMain.SelectTab(0)
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    ' 重置：按新增或修改重新显示窗口
    Private Sub CmdReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdReset.Click
        ' Re-runs the whole load: the combo lists are rebuilt, and the form is either cleared (new
        ' mode) or read again from the database (edit mode), so unsaved edits are discarded.
        Frm_Bank_Save_Edit_FormLoad(sender, e)
    End Sub

    ' 保存存款记录；成功时返回 True
    Private Function Check_And_Save() As Boolean
        Dim cardNo, saveType, savePeriod, principal, yearRate, rateText As Object
        Dim cardId, id, serial, pmt, transferPeriod As Object
        Dim message As String
        Dim parts() As String
        ' Every early Exit Function and every caught exception leaves the result False; only the
        ' line after Save_Data sets it True.
        Check_And_Save = False
        Try
            ' The first tab is selected before any check moves focus to a control.
            TabMain.SelectTab(0)
            cardNo = Get_Control_Value(txtCardNo)
            saveType = Get_Control_Value(txtSaveType)
            savePeriod = Get_Control_Value(txtSavePeriod)
            principal = Get_Control_Value(txtPrincipalAmt)
            rateText = Get_Control_Value(txtYearRate)

            ' The checks run in a fixed order (card, type, period, principal, principal range,
            ' rate) and stop at the first failure, focusing that control and opening its drop-down
            ' where it has one.
            If IsEmptyValue(cardNo) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                txtCardNo.Focus()
                txtCardNo.DroppedDown = True
                Exit Function
            End If
            If IsEmptyValue(saveType) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                txtSaveType.Focus()
                txtSaveType.DroppedDown = True
                Exit Function
            End If
            If IsEmptyValue(savePeriod) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                txtSavePeriod.Focus()
                txtSavePeriod.DroppedDown = True
                Exit Function
            End If
            If IsEmptyValue(principal) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                txtPrincipalAmt.Focus()
                Exit Function
            End If
            ' The principal is checked against the bounds 0.0 and 10000000000000.0 (1E13); how
            ' those bounds and the failure message are handled is inside ValidateNumericInput.
            If Not AppModules.AppFunctions.ValidateNumericInput(txtPrincipalAmt, 0.0, 10000000000000.0) Then Exit Function
            ' 年利率可写成 0.0275 或 2.75%
            yearRate = rateText
            ' A non-numeric, non-empty rate loses its last character and, if the rest is numeric,
            ' is divided by 100: "2.75%" becomes "2.75" and then 0.0275, while "0.0275" is numeric
            ' and is kept unchanged. Text such as "abc" becomes "ab", which still fails the next
            ' check.
            If Not IsNumeric(yearRate) And Not IsEmptyValue(yearRate) Then
                yearRate = Strings.Left(yearRate, Len(yearRate) - 1)
                If IsNumeric(yearRate) Then yearRate = yearRate / 100
            End If
            If Not IsNumeric(yearRate) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                txtYearRate.Text = ""
                txtYearRate.Focus()
                Exit Function
            End If

            ' The confirmation comes after all validation, so answering No discards nothing and
            ' the function returns False.
            If MsgBox("", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "") = MsgBoxResult.No Then Exit Function

            ' The card text is split on "-" and its last segment is looked up as the card number;
            ' LoadBankSaveInfo shows the card as bank name, card type and card number joined by
            ' "-", so the last segment is the card number.
            parts = Split(CStr(cardNo), "-")
            cardId = cls_Bank_Card_Info.Get_Bank_Card_Id(parts(UBound(parts)))
            ' A new record gets a fresh id and a serial derived from its card id, while an
            ' existing one keeps m_AccountId and the serial read from index 1 by LoadBankSaveInfo.
            If IsEmptyValue(m_AccountId) Then
                id = cls_Bank_Save_Info.Get_New_Id()
                serial = cls_Bank_Save_Info.Get_New_Account_Serial(cardId)
            Else
                id = m_AccountId
                serial = accountSerial
            End If
            ' The payment amount and the transfer period fall back to 0 when they are not numeric,
            ' including empty text, so those slots in the record always hold a number.
            pmt = txtPmtAmt.Text
            If Not IsNumeric(pmt) Then pmt = 0
            transferPeriod = cls_Bank_Save_Info.Get_Bank_Save_Period(txtAutoTransferSavePeriod.Text)
            If Not IsNumeric(transferPeriod) Then transferPeriod = 0
            ' The voucher is copied only when a new file path was chosen; otherwise
            ' voucherRelativePath keeps the relative path loaded from index 25, because
            ' LoadBankSaveInfo empties txtFilePath. The id is obtained first because the copy uses
            ' it.
            If Not IsEmptyValue(txtFilePath.Text) Then
                voucherRelativePath = Copy_Voucher_File(txtFilePath.Text, CStr(id), dtpValidDate.Value)
            End If

            ' 按 FieldsBankSave 的顺序，以 "|" 连接
            message = id & "|"
            ' Each slot lands at the same index that LoadBankSaveInfo reads back: 0 id, 1 serial,
            ' 2 account no, 3 card id, 4 currency, 5 type, 6 principal, 7 payment, 8 rate, 9 start
            ' date, and so on up to 25 for the voucher path.
            message &= serial & "|"
            message &= txtAccountNo.Text & "|"
            message &= cardId & "|"
            message &= txtCoinType.Text & "|"
            message &= saveType & "|"
            ' CDbl writes the principal as a number rather than the formatted display text.
            message &= CDbl(principal) & "|"
            message &= pmt & "|"
            message &= yearRate & "|"
            ' Dates are written as yyyy-MM-dd text. Index 9 here is what LoadBankSaveInfo later
            ' feeds to CDate when it works out the due date.
            message &= FormatDate(dtpValidDate.Value, "yyyy-MM-dd") & "|"
            ' The chosen period name is turned back into its stored value, the reverse of
            ' Get_Bank_Save_Period_Name applied to index 10 on load.
            message &= cls_Bank_Save_Info.Get_Bank_Save_Period(savePeriod) & "|"
            message &= cbIsAutoTransferSave.Checked & "|"
            message &= transferPeriod & "|"
            message &= txtTransferSaveIlluminate.Text & "|"
            ' Stores the inverse of the checkbox, matching the inversion LoadBankSaveInfo applies
            ' to index 14: a checked box is saved as False.
            message &= IIf(cbIsEnabled.Checked, False, True) & "|"
            message &= txtRemark.Text & "|"
            ' Creator and modifier (indices 16 to 19) are both filled with the current login name
            ' and time on every save, new or edit.
            message &= LoginName & "|"
            message &= Format_Date_Time(Now) & "|"
            message &= LoginName & "|"
            message &= Format_Date_Time(Now) & "|"
            message &= FormatDate(dtpStartDate.Value, "yyyy-MM-dd") & "|"
            message &= FormatDate(dtpExpireDate.Value, "yyyy-MM-dd") & "|"
            message &= nudBillDay.Value & "|"
            message &= nudRepaymentDay.Value & "|"
            ' A non-numeric limit is stored as 0, which LoadBankSaveInfo then reads back as a
            ' numeric limit of 0.
            message &= IIf(IsNumeric(txtLimitBank.Text), txtLimitBank.Text, 0) & "|"
            ' The last field has no trailing "|", so the record splits into 26 fields, indices 0
            ' to 25.
            message &= voucherRelativePath

            ' The id is passed again as the key for the row being written.
            cls_Bank_Save_Info.Save_Data(TableBankSave, KeyBankSave, FieldsBankSave, message, CStr(id), "", "", True)
            ' The result is set before the parent refresh, so if one of the late-bound calls below
            ' throws, the Catch shows a message but the function still returns True because the
            ' record was already saved.
            Check_And_Save = True

            ' CallByName looks up the two methods by name at run time on My_Parent_Form; a missing
            ' method raises an exception that the Catch below turns into a message.
            If isOpenedFromMainMgr Then
                CallByName(My_Parent_Form, "DataViewTable", CallType.Method)
                CallByName(My_Parent_Form, "GetDataFromDb", CallType.Method)
            End If
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Function

    ' 银行卡窗口添加银行卡后刷新银行卡列表
    Public Sub f_Refresh()
        ' Public so another form can call it and have this form rebuild its card list.
        UpdateComboItem()
    End Sub
#End Region

#Region "Frm_Bank_Save_Edit.LoadCombos.vb"
    ''' <summary>
    ''' Each property in this region returns an existing control of this form under another name;
    ''' nothing is created, so reading or writing through the alias changes the same control.
    ''' Several names share one control, e.g. cmbClass, Cmb_Bank and CmBo_Bank_Save_Member all
    ''' return txtCardNo.
    ''' </summary>
    Private ReadOnly Property txtBillDate As System.Windows.Forms.DateTimePicker
        Get
            Return dtpValidDate
        End Get
    End Property
    Private ReadOnly Property txtVoucherNo As System.Windows.Forms.TextBox
        Get
            Return txtAccountNo
        End Get
    End Property
    Private ReadOnly Property cmbClass As System.Windows.Forms.ComboBox
        Get
            Return txtCardNo
        End Get
    End Property
    Private ReadOnly Property cmbVoucherClass As System.Windows.Forms.ComboBox
        Get
            Return txtSaveType
        End Get
    End Property
    Private ReadOnly Property txtHandler As System.Windows.Forms.TextBox
        Get
            Return txtPerson
        End Get
    End Property
    Private ReadOnly Property cmbPayType As System.Windows.Forms.ComboBox
        Get
            Return txtSavePeriod
        End Get
    End Property
    Private ReadOnly Property cmbCurrency As System.Windows.Forms.ComboBox
        Get
            Return txtCoinType
        End Get
    End Property
    Private ReadOnly Property txtPayee As System.Windows.Forms.TextBox
        Get
            Return txtBankName
        End Get
    End Property
    Private ReadOnly Property txtAmount As System.Windows.Forms.TextBox
        Get
            Return txtPrincipalAmt
        End Get
    End Property
    Private ReadOnly Property chkIsAutoAmount As System.Windows.Forms.CheckBox
        Get
            Return cbIsAutoTransferSave
        End Get
    End Property
    Private ReadOnly Property txtAmountUpper As System.Windows.Forms.Label
        Get
            Return LabelBigNum
        End Get
    End Property
    Private ReadOnly Property chkIsCheck As System.Windows.Forms.CheckBox
        Get
            Return cbIsEnabled
        End Get
    End Property
    Private ReadOnly Property txtCheckNo As System.Windows.Forms.TextBox
        Get
            Return txtYearRate
        End Get
    End Property
    Private ReadOnly Property txtInvoiceTicketNo As System.Windows.Forms.TextBox
        Get
            Return txtTransferSaveIlluminate
        End Get
    End Property
    Private ReadOnly Property txtSummary As System.Windows.Forms.TextBox
        Get
            Return txtBankAddress
        End Get
    End Property
    Private ReadOnly Property mchView_info As System.Windows.Forms.TextBox
        Get
            Return txtCountDown
        End Get
    End Property
    Private ReadOnly Property txtAttachNo As System.Windows.Forms.TextBox
        Get
            Return txtFilePath
        End Get
    End Property
    Private ReadOnly Property cmbSettleMode As System.Windows.Forms.ComboBox
        Get
            Return txtAutoTransferSavePeriod
        End Get
    End Property
    Private ReadOnly Property cmbAccountName As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo_1
        End Get
    End Property

    ' 新的账号 (卡号加序号)
    Private Sub ReGetVoucherNo()
        ' Delegates to Load_Card_Info and does nothing else.
        Load_Card_Info()
    End Sub

    Private Sub SetDefaultValues()
        ' VB's Split always returns at least one element, so index 0 exists even when the list has
        ' no "|"; the first currency entry becomes the default before the type-change logic runs.
        txtCoinType.Text = Split(CoinTypeList, "|")(0)
        Save_Type_Changed()
    End Sub

    Private Sub RefreshAmountState()
        Calculate_Profit_Rate()
    End Sub

    Private Function myIsNotEmpty(ByVal Value As Object) As Boolean
        ' Simply the negation of IsEmptyValue, so it follows whatever that helper treats as empty.
        Return Not IsEmptyValue(Value)
    End Function

    ' 用 M_Sql_Table 中的 SQL 填充下拉框
    Private Sub myLoadComboBox(ByVal ctrl As Object, ByVal SqlName As String, ByVal h As Boolean, ByVal m As Boolean, ByVal n As String, ByVal o As Boolean)
        ' All six arguments are passed through unchanged; how they are used is decided by
        ' FillComboFromSql.
        SystemRoutines.AppRoutines.FillComboFromSql(ctrl, SqlName, h, m, n, o)
    End Sub
#End Region

#Region "Frm_Bank_Save_Edit.PrepareForm.vb"
    ''' <summary>
    ''' Another set of alias names for the same designer controls. Some overlap with the region
    ''' above, e.g. Txt_Amount and txtAmount both return txtPrincipalAmt, and Lbl_Amount_Note and
    ''' txtAmountUpper both return LabelBigNum.
    ''' </summary>
    Private ReadOnly Property Lbl_Mode As System.Windows.Forms.Label
        Get
            Return lblPrincipal
        End Get
    End Property
    Private ReadOnly Property Dtp_Open_Date As System.Windows.Forms.DateTimePicker
        Get
            Return dtpValidDate
        End Get
    End Property
    Private ReadOnly Property Cmb_Bank As System.Windows.Forms.ComboBox
        Get
            Return txtCardNo
        End Get
    End Property
    Private ReadOnly Property Cmb_Account_Type As System.Windows.Forms.ComboBox
        Get
            Return txtSaveType
        End Get
    End Property
    Private ReadOnly Property Lbl_Account_No As System.Windows.Forms.Label
        Get
            Return Label233
        End Get
    End Property
    Private ReadOnly Property Txt_Account_No As System.Windows.Forms.TextBox
        Get
            Return txtAccountNo
        End Get
    End Property
    Private ReadOnly Property Txt_Civil_Id As System.Windows.Forms.TextBox
        Get
            Return txtCardType
        End Get
    End Property
    Private ReadOnly Property Lbl_Status As System.Windows.Forms.Label
        Get
            Return LabelAccount
        End Get
    End Property
    Private ReadOnly Property Chk_Print As System.Windows.Forms.CheckBox
        Get
            Return cbVoucherContinueAdd
        End Get
    End Property
    Private ReadOnly Property Pnl_Edit As System.Windows.Forms.TabPage
        Get
            Return TabPageSystem
        End Get
    End Property
    Private ReadOnly Property Btn_Clear As System.Windows.Forms.Button
        Get
            Return CmdReset
        End Get
    End Property
    Private ReadOnly Property Btn_Save As System.Windows.Forms.Button
        Get
            Return CmdSaveContinue
        End Get
    End Property
    Private ReadOnly Property Btn_Browse As System.Windows.Forms.Button
        Get
            Return CmdFilePathSelected
        End Get
    End Property
    Private ReadOnly Property Dtp_Start_Date As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property
    Private ReadOnly Property Lbl_Amount_Note As System.Windows.Forms.Label
        Get
            Return LabelBigNum
        End Get
    End Property
    Private ReadOnly Property Txt_Amount As System.Windows.Forms.TextBox
        Get
            Return txtPrincipalAmt
        End Get
    End Property
    Private ReadOnly Property Cmb_Currency As System.Windows.Forms.ComboBox
        Get
            Return txtCoinType
        End Get
    End Property
    Private ReadOnly Property Btn_Update As System.Windows.Forms.Button
        Get
            Return CmdSaveClose
        End Get
    End Property
    Private ReadOnly Property Txt_Customer_Name As System.Windows.Forms.TextBox
        Get
            Return txtPerson
        End Get
    End Property
    Private ReadOnly Property Txt_Notes As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
    End Property
    Private ReadOnly Property Chk_Active As System.Windows.Forms.CheckBox
        Get
            Return cbIsEnabled
        End Get
    End Property
    Private ReadOnly Property Txt_Email As System.Windows.Forms.TextBox
        Get
            Return txtBankName
        End Get
    End Property
    Private ReadOnly Property Txt_Address As System.Windows.Forms.TextBox
        Get
            Return txtBankAddress
        End Get
    End Property
    Private ReadOnly Property Txt_Mobile As System.Windows.Forms.TextBox
        Get
            Return txtLimitBank
        End Get
    End Property
    Private ReadOnly Property Txt_Phone As System.Windows.Forms.TextBox
        Get
            Return txtAmtCurrent
        End Get
    End Property
    Private ReadOnly Property Chk_Renew As System.Windows.Forms.CheckBox
        Get
            Return cbIsAutoTransferSave
        End Get
    End Property
    Private ReadOnly Property Dtp_End_Date As System.Windows.Forms.DateTimePicker
        Get
            Return dtpExpireDate
        End Get
    End Property
    Private ReadOnly Property Num_Period As System.Windows.Forms.NumericUpDown
        Get
            Return nudBillDay
        End Get
    End Property
    Private ReadOnly Property Num_Rate As System.Windows.Forms.NumericUpDown
        Get
            Return nudRepaymentDay
        End Get
    End Property
    Private ReadOnly Property Txt_Interest As System.Windows.Forms.TextBox
        Get
            Return txtYearRate
        End Get
    End Property
    Private ReadOnly Property Txt_Voucher_No As System.Windows.Forms.TextBox
        Get
            Return txtFilePath
        End Get
    End Property
    Private ReadOnly Property Pic_Voucher As System.Windows.Forms.PictureBox
        Get
            Return picVoucher
        End Get
    End Property
    Private ReadOnly Property Cmb_Status As System.Windows.Forms.ComboBox
        Get
            Return txtAutoTransferSavePeriod
        End Get
    End Property
    Private ReadOnly Property Tab_Main As System.Windows.Forms.TabControl
        Get
            Return TabMain
        End Get
    End Property

    ''' <summary>
    ''' These wrappers each forward to one routine, and the target does not always match the
    ''' wrapper's name: Refresh_Grid runs Calc_End_Date, Load_Movements runs
    ''' Disable_Enable_Controls, and Calc_Balance runs Calculate_Profit_Rate. Go by the call, not
    ''' the name.
    ''' </summary>
    Private Sub Fill_Combos()
        LoadAllComboBox()
    End Sub

    Private Sub Load_Account_Data()
        ' Goes through LoadBankSaveInfo, so it carries the same effects, including closing the
        ' form when the key is not in the database.
        LoadBankSaveInfo()
    End Sub

    Private Sub Set_New_Defaults()
        SetDefaultValues()
    End Sub

    Private Sub Refresh_Grid()
        Calc_End_Date()
    End Sub

    Private Sub Load_Movements()
        Disable_Enable_Controls()
    End Sub

    Private Sub Calc_Balance()
        Calculate_Profit_Rate()
    End Sub
#End Region

#Region "Frm_Bank_Save_Edit.LoadSaveInfo.vb .. .10.vb"

    ''' <summary>
    ''' Groups shared read-only accessors for objects held outside this form; each getter returns
    ''' the object it wraps on every read, so the code in this form and elsewhere works on the same
    ''' instances.
    ''' </summary>
    Private Class SharedData
        Public Class PublicObjects
            Public Shared ReadOnly Property BankQuery As clsBankSaveInfo
                Get
                    ' BankQuery and the form's cls_Bank_Save_Info both return BankSaveInfo, so
                    ' loading through one and saving through the other use a single object.
                    Return BankSaveInfo
                End Get
            End Property

            Public Shared ReadOnly Property BankCardQuery As clsBankCard
                Get
                    Return BankCard
                End Get
            End Property

            Public Shared ReadOnly Property BankWithdrawInfo As clsBankWithdrawInfo
                Get
                    Return SharedState.GlobalDefinitions.BankWithdrawInfo
                End Get
            End Property

            Public Shared ReadOnly Property Database As clsDatabaseLink
                Get
                    Return DatabaseLink
                End Get
            End Property

            ''' <summary>
            ''' The only settable member here: getting and setting go straight to Rs, so assigning
            ''' Nothing through QueryRecordset, as LoadSaveTypeList does after closing it, clears Rs
            ''' itself for any other code that reads it.
            ''' </summary>
            Public Shared Property QueryRecordset As Object
                Get
                    Return Rs
                End Get
                Set(ByVal value As Object)
                    Rs = value
                End Set
            End Property
        End Class
    End Class

    ''' <summary>
    ''' Thin static forwarders to the program's helper modules; the results are whatever those
    ''' helpers return.
    ''' </summary>
    Private Class CommonTools
        Public Class CommonFunctions
            Public Shared Function FormatDecimal(ByVal Value As Object, Optional ByVal Digits As Integer = 4) As Object
                Return Modules.CommonFunctions.FormatDecimal(Value, Digits)
            End Function

            ''' <summary>
            ''' The default "yyyy-MM-dd" applies only when no format is passed; LoadBankSaveInfo
            ''' passes "" explicitly, so what it gets is decided by Public_Main.FormatDateText.
            ''' </summary>
            Public Shared Function FormatDateText(ByVal Value As Object, Optional ByVal FormatText As String = "yyyy-MM-dd") As String
                Return Public_Main.FormatDateText(Value, FormatText)
            End Function

            ''' <summary>
            ''' Turns the stored relative voucher path into the path the picture box loads, while
            ''' the relative form is kept for saving.
            ''' </summary>
            Public Shared Function GetAbsolutePath(ByVal RelativePath As Object) As Object
                Return SystemRoutines.AppRoutines.GetVoucherAbsolutePath(RelativePath)
            End Function

            Public Shared Function IsEmptyValue(ByVal Value As Object) As Boolean
                Return Public_Main.IsEmptyValue(Value)
            End Function
        End Class
    End Class

    ''' <summary>
    ''' Instance-level accessors for the same module objects; Check_And_Save reaches the save-info
    ''' and card lookups through these.
    ''' </summary>
    Private ReadOnly Property cls_Bank_Save_Info As clsBankSaveInfo
        Get
            Return BankSaveInfo
        End Get
    End Property

    Private ReadOnly Property cls_Bank_Card_Info As clsBankCard
        Get
            Return BankCard
        End Get
    End Property

    Private ReadOnly Property cls_DB As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Private ReadOnly Property cls_Member_Info As clsFamilyMember
        Get
            Return FamilyMember
        End Get
    End Property

#End Region

#Region "Frm_Bank_Save_Edit.PointAndSave.vb"
    ''' <summary>
    ''' Alias names for controls used by the account balance lookup and related fields;
    ''' CmBo_Bank_Save_Point returns txtAccountNo_1, the combo that GetBankAccountValue splits on
    ''' "-".
    ''' </summary>
    Private ReadOnly Property CmBo_Bank_Save_Point As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo_1
        End Get
    End Property
    Private ReadOnly Property CmBo_Bank_Save_Style As System.Windows.Forms.TextBox
        Get
            Return txtAmtCurrent
        End Get
    End Property
    Private ReadOnly Property TxBx_Bank_UseMoney_OverView As System.Windows.Forms.TextBox
        Get
            Return txtTransferSaveIlluminate
        End Get
    End Property
    Private ReadOnly Property DTP_Bank_SaveTime As System.Windows.Forms.DateTimePicker
        Get
            Return dtpValidDate
        End Get
    End Property
    Private ReadOnly Property TxBx_Bank_Save_Summary As System.Windows.Forms.TextBox
        Get
            Return txtBankName
        End Get
    End Property
    Private ReadOnly Property TxBx_Bank_Save_Handler As System.Windows.Forms.TextBox
        Get
            Return txtPerson
        End Get
    End Property
    Private ReadOnly Property TxBx_Bank_Save_Note As System.Windows.Forms.TextBox
        Get
            Return txtBankAddress
        End Get
    End Property
    Private ReadOnly Property TxBx_Bank_SaveMoney As System.Windows.Forms.TextBox
        Get
            Return txtPrincipalAmt
        End Get
    End Property
    Private ReadOnly Property CmBo_Bank_Save_Member As System.Windows.Forms.ComboBox
        Get
            Return txtCardNo
        End Get
    End Property
    Private ReadOnly Property TxBx_Bank_Save_Remark As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
    End Property
    Private ReadOnly Property TabCtrl_Bank_Save As System.Windows.Forms.TabControl
        Get
            Return TabMain
        End Get
    End Property

    ''' <summary>
    ''' Returns the same object as SharedData.PublicObjects.BankWithdrawInfo.
    ''' </summary>
    Private ReadOnly Property Bank_Withdraw_Info As clsBankWithdrawInfo
        Get
            Return SharedState.GlobalDefinitions.BankWithdrawInfo
        End Get
    End Property

    Private ReadOnly Property Member_Info As clsFamilyMember
        Get
            Return FamilyMember
        End Get
    End Property

    Private ReadOnly Property Login_User_Name As String
        Get
            Return LoginName
        End Get
    End Property

    Private Function Format_Time(ByVal Value As Object) As String
        ' Forwards the value to Format_Date_Time and returns its text unchanged.
        Return Format_Date_Time(Value)
    End Function

    Private Function Format_Info(ByVal Value As Object, ByVal Digits As Integer) As Object
        ' Forwards to Format_Number with the digit count given by the caller.
        Return Format_Number(Value, Digits)
    End Function

    ' 所选活期账户的余额
    Private Function Get_Balance_Money() As Double
        ' The balance is the fourth "|" field of the account info for the account picked in
        ' txtAccountNo_1, converted with CDbl.
        Return GetBankAccountValue()
    End Function

    ' 用途说明，接在记录之后
    Private Function Get_Use_Info(ByVal UseText As Object, ByVal Id As Object, ByVal UseDate As Object) As String
        ' The result is just UseText converted to a string.
        Return CStr(UseText)
    End Function
#End Region

#Region "Frm_Bank_Save_Edit.ProfitAndFee.vb"
    Private ReadOnly Property Text_Current_FV As System.Windows.Forms.TextBox
        Get
            Return txtCurrentFV
        End Get
    End Property
    Private ReadOnly Property Text_Current_Interest As System.Windows.Forms.TextBox
        Get
            Return txtCurrentInterest
        End Get
    End Property
    Private ReadOnly Property Text_Fee_Rate As System.Windows.Forms.TextBox
        Get
            Return txtTaxRate
        End Get
    End Property
    Private ReadOnly Property Text_Current_Fee As System.Windows.Forms.TextBox
        Get
            Return txtInterestTax
        End Get
    End Property
    Private ReadOnly Property Text_Current_Net_Interest As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealInterest
        End Get
    End Property
    Private ReadOnly Property Text_Current_Net As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealFV
        End Get
    End Property
    Private ReadOnly Property Text_Current_Profit_Rate As System.Windows.Forms.TextBox
        Get
            Return txtCurrProfitRateInFV
        End Get
    End Property
    Private ReadOnly Property Text_Current_Year_Rate As System.Windows.Forms.TextBox
        Get
            Return txtCurrProfitRateInPrincipal
        End Get
    End Property
    Private ReadOnly Property Text_FV As System.Windows.Forms.TextBox
        Get
            Return txtTotalFV
        End Get
    End Property
    Private ReadOnly Property Text_FV_Interest As System.Windows.Forms.TextBox
        Get
            Return txtTotalInterest
        End Get
    End Property
    Private ReadOnly Property Text_FV_Fee As System.Windows.Forms.TextBox
        Get
            Return txtInterestTax1
        End Get
    End Property
    Private ReadOnly Property Text_FV_Net_Interest As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealInterest1
        End Get
    End Property
    Private ReadOnly Property Text_FV_Net As System.Windows.Forms.TextBox
        Get
            Return txtCurrRealFV1
        End Get
    End Property
    Private ReadOnly Property Text_FV_Profit_Rate As System.Windows.Forms.TextBox
        Get
            Return txtTotalProfitRateInFV
        End Get
    End Property
    Private ReadOnly Property Text_FV_Year_Rate As System.Windows.Forms.TextBox
        Get
            Return txtTotalProfitRateInPrincipal
        End Get
    End Property
    ''' <summary>
    ''' The last six properties return input controls (rate, start date, period, type, principal,
    ''' payment) that the computed boxes above depend on.
    ''' </summary>
    Private ReadOnly Property Text_Interest_Rate As System.Windows.Forms.TextBox
        Get
            Return txtYearRate
        End Get
    End Property
    Private ReadOnly Property Pick_Start_Time As System.Windows.Forms.DateTimePicker
        Get
            Return dtpValidDate
        End Get
    End Property
    Private ReadOnly Property Text_Bank_Save As System.Windows.Forms.ComboBox
        Get
            Return txtSavePeriod
        End Get
    End Property
    Private ReadOnly Property ComboBox_Bank_Adjust As System.Windows.Forms.ComboBox
        Get
            Return txtSaveType
        End Get
    End Property
    Private ReadOnly Property Text_Save_Money As System.Windows.Forms.TextBox
        Get
            Return txtPrincipalAmt
        End Get
    End Property
    Private ReadOnly Property Text_Adjust_Value As System.Windows.Forms.TextBox
        Get
            Return txtPmtAmt
        End Get
    End Property
#End Region

End Class
