''' <summary>
''' The names the pieces of Frm_ShouZhiPlan_Add use for its controls, objects and helpers. The
''' designer lays the form out under its own control names; each of those that is one of the
''' fields declared in Frm_ShouZhiPlan_Add.vb sets and reads that field, and the pieces' other
''' names for the same control read it.
''' </summary>
Partial Public Class Frm_ShouZhiPlan_Add

#Region "The designer's names of the declared controls"
    ''' <summary>
    ''' Getting and setting go straight to dtpStartDate, so replacing the picker here also changes
    ''' what dtp_StartDate and DTB_Begin return. Check_And_Save_Plan reads this picker as the plan's
    ''' start date. For a one-time plan it also copies this picker's value into the end date.
    ''' </summary>
    Friend Property pkrSaveDate() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartDate
        End Get
        Set(ByVal value As System.Windows.Forms.DateTimePicker)
            dtpStartDate = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to dtpEndDate, the end date that Check_And_Save_Plan compares with both the start
    ''' date and today. Each date or term failure puts the focus back on this picker.
    ''' </summary>
    Friend Property pkrEndDate() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndDate
        End Get
        Set(ByVal value As System.Windows.Forms.DateTimePicker)
            dtpEndDate = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to txtOccurFreq. Its text must match one of the cycle names in Check_And_Save_Plan
    ''' exactly. Any other text gives the term "0天", which falls in the 365-day band.
    ''' </summary>
    Friend Property txtYears() As System.Windows.Forms.ComboBox
        Get
            Return txtOccurFreq
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtOccurFreq = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to nudCustomDay. Its Value is used only when the cycle is "自定义天数". For example, 45
    ''' becomes "45天", which falls in the ≤1825 band and allows up to 7300 days between start and
    ''' end.
    ''' </summary>
    Friend Property txtPlanSum() As System.Windows.Forms.NumericUpDown
        Get
            Return nudCustomDay
        End Get
        Set(ByVal value As System.Windows.Forms.NumericUpDown)
            nudCustomDay = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to lbDay; nothing in these pieces reads or writes its text.
    ''' </summary>
    Friend Property Label310() As System.Windows.Forms.Label
        Get
            Return lbDay
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            lbDay = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to txtSubject, the name box. When the item id is blank, the save clears
    ''' txtSubjectId but focuses this box.
    ''' </summary>
    Friend Property txtPlansName() As System.Windows.Forms.TextBox
        Get
            Return txtSubject
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtSubject = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to txtSubjectId. Its raw text, not cleaned like the other inputs, is the item that
    ''' is checked first for blank. It is also passed to IsAmountOverLimit and written into the
    ''' ItemName column.
    ''' </summary>
    Friend Property txtStandard() As System.Windows.Forms.TextBox
        Get
            Return txtSubjectId
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtSubjectId = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to txtProject. Its cleaned text is the expense type, saved as ZhiChuType. When
    ''' blank, the save clears it, focuses it and opens its list.
    ''' </summary>
    Friend Property txtPlanMark() As System.Windows.Forms.ComboBox
        Get
            Return txtProject
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtProject = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to txtAmt. Its cleaned text is the amount. It must be non-blank and pass
    ''' ValidateNumericInput with bounds 0 and 10000000000000 before IsAmountOverLimit is asked.
    ''' </summary>
    Friend Property txtDaiLiName() As System.Windows.Forms.TextBox
        Get
            Return txtAmt
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtAmt = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to txtAmount. Its cleaned text is the price, saved in the Price column. It gets the
    ''' same blank and range checks as txtAmt, and only then is Calc_Amount run.
    ''' </summary>
    Friend Property txtDaiLiCode() As System.Windows.Forms.TextBox
        Get
            Return txtAmount
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtAmount = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to txtUnit, whose cleaned text is saved as Category.
    ''' </summary>
    Friend Property txtAccountType() As System.Windows.Forms.ComboBox
        Get
            Return txtUnit
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtUnit = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to txtTotalAmt. It is not among the fields that Check_And_Save_Plan joins into the
    ''' saved record.
    ''' </summary>
    Friend Property txtWBLX() As System.Windows.Forms.TextBox
        Get
            Return txtTotalAmt
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtTotalAmt = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to LabelBigNum, the same label that lb_AmountText returns.
    ''' </summary>
    Friend Property lblRangeInfo() As System.Windows.Forms.Label
        Get
            Return LabelBigNum
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelBigNum = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to txtOccurSource, the source combo saved in the Source column.
    ''' </summary>
    Friend Property txtRangeType() As System.Windows.Forms.ComboBox
        Get
            Return txtOccurSource
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtOccurSource = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to txtFamilyMember. Its cleaned text is checked for blank, then turned into an id
    ''' by FamilyMember.Get_Member_Id before being written.
    ''' </summary>
    Friend Property txtPlanChengBanJigou() As System.Windows.Forms.ComboBox
        Get
            Return txtFamilyMember
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtFamilyMember = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to txtAccountNo. A non-blank text must hold at least three "|"-separated parts,
    ''' because the third part is what BankSaveInfo.Get_Account_Id looks up.
    ''' </summary>
    Friend Property txtDeptID() As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtAccountNo = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to txtPlanName. Its cleaned text is the plan number: it is required, at most 100
    ''' characters, and must not already exist according to ShouZhiPlanInfo.IsExist_In_Db.
    ''' </summary>
    Friend Property txtKeHuName() As System.Windows.Forms.TextBox
        Get
            Return txtPlanName
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtPlanName = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to LinkLabel_Amt.
    ''' </summary>
    Friend Property lnkDaillistSelect() As System.Windows.Forms.LinkLabel
        Get
            Return LinkLabel_Amt
        End Get
        Set(ByVal value As System.Windows.Forms.LinkLabel)
            LinkLabel_Amt = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to CmdSaveContinue. As with every property in this region, assigning here replaces
    ''' the field itself, so all other names for the control see the new button.
    ''' </summary>
    Friend Property btnok() As System.Windows.Forms.Button
        Get
            Return CmdSaveContinue
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdSaveContinue = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to CmdSaveClose.
    ''' </summary>
    Friend Property btnKeHuSelect() As System.Windows.Forms.Button
        Get
            Return CmdSaveClose
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdSaveClose = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to CmdReset.
    ''' </summary>
    Friend Property Button1() As System.Windows.Forms.Button
        Get
            Return CmdReset
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdReset = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to CmdClose.
    ''' </summary>
    Friend Property btnQuoteAdd() As System.Windows.Forms.Button
        Get
            Return CmdClose
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdClose = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to CmdFamilyAdd.
    ''' </summary>
    Friend Property btnCancel() As System.Windows.Forms.Button
        Get
            Return CmdFamilyAdd
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdFamilyAdd = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to CmdSubjectAdd.
    ''' </summary>
    Friend Property btnQueryGuiDang() As System.Windows.Forms.Button
        Get
            Return CmdSubjectAdd
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdSubjectAdd = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to lblSeparatorTop.
    ''' </summary>
    Friend Property lblLine1() As System.Windows.Forms.Label
        Get
            Return lblSeparatorTop
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            lblSeparatorTop = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to lblSeparatorBottom.
    ''' </summary>
    Friend Property lblLine2() As System.Windows.Forms.Label
        Get
            Return lblSeparatorBottom
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            lblSeparatorBottom = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to myToolTip, the one tooltip that ToolTip_Main and WWBB_TooltipOBJ also return.
    ''' </summary>
    Friend Property toolTip1() As System.Windows.Forms.ToolTip
        Get
            Return myToolTip
        End Get
        Set(ByVal value As System.Windows.Forms.ToolTip)
            myToolTip = value
        End Set
    End Property
#End Region

#Region "The pieces' names of the controls"
    ''' <summary>
    ''' This region only reads. Each property returns whatever the field holds at the time of the
    ''' call, so it follows any replacement made through the designer names above and cannot itself
    ''' reassign the field.
    ''' </summary>
    Private ReadOnly Property dtp_StartDate() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property

    Private ReadOnly Property DTB_Begin() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property

    ''' <summary>
    ''' dtp_EndDate, dtpEnd and DTB_Date all return dtpEndDate, so a change made through any of them
    ''' applies to the one end-date picker.
    ''' </summary>
    Private ReadOnly Property dtp_EndDate() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property

    Private ReadOnly Property dtpEnd() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property

    Private ReadOnly Property DTB_Date() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property

    ''' <summary>
    ''' Both cb_Type and txtPeriod are the frequency combo whose text picks the term.
    ''' </summary>
    Private ReadOnly Property cb_Type() As System.Windows.Forms.ComboBox
        Get
            Return txtOccurFreq
        End Get
    End Property

    Private ReadOnly Property txtPeriod() As System.Windows.Forms.ComboBox
        Get
            Return txtOccurFreq
        End Get
    End Property

    ''' <summary>
    ''' nudNval and TB_Money both return nudCustomDay, the custom day count, although TB_Money's
    ''' name does not suggest a count.
    ''' </summary>
    Private ReadOnly Property nudNval() As System.Windows.Forms.NumericUpDown
        Get
            Return nudCustomDay
        End Get
    End Property

    Private ReadOnly Property TB_Money() As System.Windows.Forms.NumericUpDown
        Get
            Return nudCustomDay
        End Get
    End Property

    Private ReadOnly Property lblDay() As System.Windows.Forms.Label
        Get
            Return lbDay
        End Get
    End Property

    ''' <summary>
    ''' txtObj and TB_Proto both return txtPlanName, the plan number box.
    ''' </summary>
    Private ReadOnly Property txtObj() As System.Windows.Forms.TextBox
        Get
            Return txtPlanName
        End Get
    End Property

    Private ReadOnly Property TB_Proto() As System.Windows.Forms.TextBox
        Get
            Return txtPlanName
        End Get
    End Property

    ''' <summary>
    ''' cmbSubject, cb_Subject and TB_Destination all return txtProject, the expense type combo.
    ''' </summary>
    Private ReadOnly Property cmbSubject() As System.Windows.Forms.ComboBox
        Get
            Return txtProject
        End Get
    End Property

    Private ReadOnly Property cb_Subject() As System.Windows.Forms.ComboBox
        Get
            Return txtProject
        End Get
    End Property

    Private ReadOnly Property TB_Destination() As System.Windows.Forms.ComboBox
        Get
            Return txtProject
        End Get
    End Property

    ''' <summary>
    ''' tb_Code returns the item id box. lst_Code, txtRule and TB_Explain below return the item name
    ''' box txtSubject.
    ''' </summary>
    Private ReadOnly Property tb_Code() As System.Windows.Forms.TextBox
        Get
            Return txtSubjectId
        End Get
    End Property

    Private ReadOnly Property lst_Code() As System.Windows.Forms.TextBox
        Get
            Return txtSubject
        End Get
    End Property

    Private ReadOnly Property txtRule() As System.Windows.Forms.TextBox
        Get
            Return txtSubject
        End Get
    End Property

    Private ReadOnly Property TB_Explain() As System.Windows.Forms.TextBox
        Get
            Return txtSubject
        End Get
    End Property

    ''' <summary>
    ''' tb_Price, tb_Input and txtRepresent all return txtAmt, the amount box, not the price box.
    ''' </summary>
    Private ReadOnly Property tb_Price() As System.Windows.Forms.TextBox
        Get
            Return txtAmt
        End Get
    End Property

    Private ReadOnly Property tb_Input() As System.Windows.Forms.TextBox
        Get
            Return txtAmt
        End Get
    End Property

    Private ReadOnly Property txtRepresent() As System.Windows.Forms.TextBox
        Get
            Return txtAmt
        End Get
    End Property

    ''' <summary>
    ''' tb_Quantity and txtCount return txtAmount, which Check_And_Save_Plan saves as the price.
    ''' </summary>
    Private ReadOnly Property tb_Quantity() As System.Windows.Forms.TextBox
        Get
            Return txtAmount
        End Get
    End Property

    Private ReadOnly Property txtCount() As System.Windows.Forms.TextBox
        Get
            Return txtAmount
        End Get
    End Property

    ''' <summary>
    ''' tb_Amount, txtRefund and TB_Record return txtTotalAmt.
    ''' </summary>
    Private ReadOnly Property tb_Amount() As System.Windows.Forms.TextBox
        Get
            Return txtTotalAmt
        End Get
    End Property

    Private ReadOnly Property txtRefund() As System.Windows.Forms.TextBox
        Get
            Return txtTotalAmt
        End Get
    End Property

    Private ReadOnly Property TB_Record() As System.Windows.Forms.TextBox
        Get
            Return txtTotalAmt
        End Get
    End Property

    Private ReadOnly Property lb_AmountText() As System.Windows.Forms.Label
        Get
            Return LabelBigNum
        End Get
    End Property

    ''' <summary>
    ''' cmbKind returns txtUnit, the category combo.
    ''' </summary>
    Private ReadOnly Property cmbKind() As System.Windows.Forms.ComboBox
        Get
            Return txtUnit
        End Get
    End Property

    ''' <summary>
    ''' cmbMode and TB_Organ both return txtOccurSource, the source combo.
    ''' </summary>
    Private ReadOnly Property cmbMode() As System.Windows.Forms.ComboBox
        Get
            Return txtOccurSource
        End Get
    End Property

    Private ReadOnly Property TB_Organ() As System.Windows.Forms.ComboBox
        Get
            Return txtOccurSource
        End Get
    End Property

    ''' <summary>
    ''' cmbFamily and cb_Member both return txtFamilyMember.
    ''' </summary>
    Private ReadOnly Property cmbFamily() As System.Windows.Forms.ComboBox
        Get
            Return txtFamilyMember
        End Get
    End Property

    Private ReadOnly Property cb_Member() As System.Windows.Forms.ComboBox
        Get
            Return txtFamilyMember
        End Get
    End Property

    ''' <summary>
    ''' cmbAccountNo, cmbAccountType and cb_Account all return txtAccountNo, whose "|"-separated
    ''' text gives the account lookup key.
    ''' </summary>
    Private ReadOnly Property cmbAccountNo() As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo
        End Get
    End Property

    Private ReadOnly Property cmbAccountType() As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo
        End Get
    End Property

    Private ReadOnly Property cb_Account() As System.Windows.Forms.ComboBox
        Get
            Return txtAccountNo
        End Get
    End Property

    ''' <summary>
    ''' Returns Label11, the label for the account box.
    ''' </summary>
    Private ReadOnly Property lblAccountNo() As System.Windows.Forms.Label
        Get
            Return Label11
        End Get
    End Property

    Private ReadOnly Property ToolTip_Main() As System.Windows.Forms.ToolTip
        Get
            Return myToolTip
        End Get
    End Property

    Private ReadOnly Property WWBB_TooltipOBJ() As System.Windows.Forms.ToolTip
        Get
            Return myToolTip
        End Get
    End Property
#End Region

#Region "Objects, texts and helpers"
    ''' <summary>
    ''' Returns the shared SystemLogRecord object.
    ''' </summary>
    Private ReadOnly Property Oper_Log() As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    ''' <summary>
    ''' gAccount and Data_Access return the same BankSaveInfo object, so any state set through one
    ''' is seen through the other.
    ''' </summary>
    Private ReadOnly Property gAccount() As clsBankSaveInfo
        Get
            Return BankSaveInfo
        End Get
    End Property

    ' Get_BankSave_Account_No_Disp is a member of clsBankWithdrawInfo.
    Private ReadOnly Property gBankSave() As clsBankWithdrawInfo
        Get
            Return BankWithdrawInfo
        End Get
    End Property

    Private ReadOnly Property Data_Access() As clsBankSaveInfo
        Get
            Return BankSaveInfo
        End Get
    End Property

    ' The message texts of the closing routines are empty, as the program's other message texts.
    Private Const cs_Sys_MsgBoxStyle As String = ""
    Private Const cs_sys_MsgBoxTitle As String = ""

    ''' <summary>
    ''' Decode passes the id to StringLookup.HiddenStringTable.GetHiddenText and returns its result
    ''' unchanged.
    ''' </summary>
    Private NotInheritable Class StrDecoder
        Public Shared Function Decode(ByVal id As Integer) As String
            Return StringLookup.HiddenStringTable.GetHiddenText(id)
        End Function
    End Class

    ''' <summary>
    ''' Init_Form and Clear_Form both run CtrlInit. Clearing after a save therefore leaves the
    ''' controls in the same state as when the form is first set up.
    ''' </summary>
    Private Sub Init_Form()
        CtrlInit()
    End Sub

    ''' <summary>
    ''' InitCombo runs before LoadComboItems, so the items are loaded into combos that have already
    ''' been set up.
    ''' </summary>
    Private Sub Load_Data()
        InitCombo()
        LoadComboItems()
    End Sub

    Private Sub Clear_Form()
        CtrlInit()
    End Sub

    ''' <summary>
    ''' Delegates to Clear_Input; no other work is done here.
    ''' </summary>
    Private Sub InitOtherCtrl()
        Clear_Input()
    End Sub

    ''' <summary>
    ''' Returns the result of Check_And_Save_Plan. It is True only after the record is saved; any
    ''' failed check, a No answer or a save exception gives False.
    ''' </summary>
    Private Function Save_Plan() As Boolean
        Return Check_And_Save_Plan()
    End Function

    ''' <summary>
    ''' Recalculates through Calc_Amount, the same step that Check_And_Save_Plan runs once the price
    ''' has passed its checks.
    ''' </summary>
    Private Sub Update_Summary()
        Calc_Amount()
    End Sub

    ''' <summary>
    ''' Both code handlers do the same thing: they only refresh the amount summary.
    ''' </summary>
    Private Sub On_CodeMatched()
        Update_Summary()
    End Sub

    Private Sub On_CodeOther()
        Update_Summary()
    End Sub

    ''' <summary>
    ''' Passes all six arguments through to FillComboFromSql unchanged.
    ''' </summary>
    Private Sub CmbAddstr(ByVal ctrl As Object, ByVal sqlName As Object, ByVal h As Boolean, ByVal m As Boolean, ByVal n As String, ByVal o As Boolean)
        SystemRoutines.AppRoutines.FillComboFromSql(ctrl, sqlName, h, m, n, o)
    End Sub

    ''' <summary>
    ''' Fixes the two Boolean flags to False and calls the five-argument form of FillComboFromSql.
    ''' </summary>
    Private Sub CmbSetItems(ByVal ctrl As Object, ByVal sqlName As Object, ByVal n As String)
        SystemRoutines.AppRoutines.FillComboFromSql(ctrl, sqlName, False, False, n)
    End Sub

    ' The texts of the entry checks are empty when blank.
    Private Function CheckAll_Str(ByVal Text As Object) As Boolean
        ' Returns IsEmptyValue's result unchanged, so True means the value is blank and the check
        ' has failed.
        Return IsEmptyValue(Text)
    End Function

    ''' <summary>
    ''' The value is formatted by Format_Num with Digits as given, and the result is converted to a
    ''' String.
    ''' </summary>
    Private Function Get_String_ByCharLen(ByVal Value As Object, ByVal Digits As Integer) As String
        Return CStr(Format_Num(Value, Digits))
    End Function

    ''' <summary>
    ''' Opens the combo's list, as Check_And_Save_Plan does directly for each blank combo.
    ''' </summary>
    Private Sub Show_DropDown(ByVal cbo As System.Windows.Forms.ComboBox)
        cbo.DroppedDown = True
    End Sub

    ' The subject picker, filling the code box and the name box.
    Private Sub Show_SelectList(ByVal frm As Object, ByVal idBox As Object, ByVal nameBox As Object, ByVal filter As String)
        ' Passes the form, both boxes and the filter through to ShowSubjectTree unchanged.
        AppModules.AppFunctions.ShowSubjectTree(frm, idBox, nameBox, filter)
    End Sub

    ''' <summary>
    ''' frm is not used. Only the text box's selection changes, beginning at start and spanning
    ''' length characters.
    ''' </summary>
    Private Sub Set_Cursor(ByVal frm As Object, ByVal txt As System.Windows.Forms.TextBox, ByVal start As Integer, ByVal length As Integer)
        txt.Select(start, length)
    End Sub

    ' The amount in capital Chinese numerals.
    Private Sub Show_Money_Upper(ByVal txt As System.Windows.Forms.Control, ByVal lbl As System.Windows.Forms.Label)
        ' Converts the control's raw text, without cleaning, into the label's text through
        ' AmountToChineseCapitals.
        lbl.Text = SystemRoutines.AppRoutines.AmountToChineseCapitals(txt.Text)
    End Sub

    Private Sub Remove_Form(ByVal frm As System.Windows.Forms.Form)
        ' Delegates to Dispose_Form_Controls with the given form.
        Dispose_Form_Controls(frm)
    End Sub
#End Region

End Class
