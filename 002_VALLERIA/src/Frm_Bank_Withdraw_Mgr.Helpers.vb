''' <summary>
''' The names the pieces of Frm_Bank_Withdraw_Mgr (and the withdrawal analysis that opens it) use for
''' the controls its designer (Frm_Bank_Withdraw_Mgr.Layout.Designer.vb) creates, and the helpers they call.
''' </summary>
Partial Public Class Frm_Bank_Withdraw_Mgr

#Region "控件名"
    ''' <summary>
    ''' Many alias properties are mapped onto a small set of designer controls, so several names
    ''' share one control: dgvBankWithdraw, DGV_data, DataPageSet, Dgv_WithdrawDetailInfo and vsgrid
    ''' all return dgvList, and a value set through one alias is seen through every other. Private
    ''' aliases serve the form's own partial files, while the Friend ones let other classes in the
    ''' assembly fill the search fields and reach the grid and buttons. Short wrappers forward to
    ''' form procedures or shared helpers, and some are empty or return fixed values. StringStore,
    ''' AppText and DecryptText all pass an id to the same hidden-text lookup, so one id gives the
    ''' same text through any of them.
    ''' </summary>
    Private ReadOnly Property dgvBankWithdraw() As System.Windows.Forms.DataGridView
        Get
            Return dgvList
        End Get
    End Property

    Private ReadOnly Property DGV_data() As System.Windows.Forms.DataGridView
        Get
            Return dgvList
        End Get
    End Property

    Private ReadOnly Property Dgv_WithdrawDetailInfo() As System.Windows.Forms.DataGridView
        Get
            Return dgvList
        End Get
    End Property

    Private ReadOnly Property DataPageSet() As System.Windows.Forms.DataGridView
        Get
            Return dgvList
        End Get
    End Property

    ''' <summary>
    ''' DataViewText makes this box visible and fills it through this alias, so RichTextBox_Detail,
    ''' pnlDetail and rtb_info_detail show that same text.
    ''' </summary>
    Private ReadOnly Property rtbRichTextBox() As System.Windows.Forms.RichTextBox
        Get
            Return richMsg
        End Get
    End Property

    Private ReadOnly Property RichTextBox_Detail() As System.Windows.Forms.RichTextBox
        Get
            Return richMsg
        End Get
    End Property

    Private ReadOnly Property pnlDetail() As System.Windows.Forms.RichTextBox
        Get
            Return richMsg
        End Get
    End Property

    Private ReadOnly Property lblStatus() As System.Windows.Forms.Label
        Get
            Return lblMsg
        End Get
    End Property

    Private ReadOnly Property Label_Status() As System.Windows.Forms.FolderBrowserDialog
        Get
            Return FolderBrowserDialog1
        End Get
    End Property

    ''' <summary>
    ''' tsBtn_Add and btn_add both return bbtnFind, so enabling or hiding the button through either
    ''' name affects the same toolbar item.
    ''' </summary>
    Private ReadOnly Property tsBtn_Add() As System.Windows.Forms.ToolStripButton
        Get
            Return bbtnFind
        End Get
    End Property

    Private ReadOnly Property DataToolAdd_Edit() As System.Windows.Forms.ToolStripButton
        Get
            Return bbtnEdit
        End Get
    End Property

    Private ReadOnly Property DataToolAdd_Delete() As System.Windows.Forms.ToolStripButton
        Get
            Return bbtnDel
        End Get
    End Property

    ''' <summary>
    ''' SetMoveButtons and the two view procedures switch the four navigation buttons through these
    ''' aliases. These properties decide which toolbar items are actually enabled or disabled.
    ''' </summary>
    Private ReadOnly Property First_Button() As System.Windows.Forms.ToolStripButton
        Get
            Return mnu_ClosePopup
        End Get
    End Property

    Private ReadOnly Property Back_SearchButton() As System.Windows.Forms.ToolStripButton
        Get
            Return mnu_newRecord
        End Get
    End Property

    Private ReadOnly Property After_SearchButton() As System.Windows.Forms.ToolStripButton
        Get
            Return ToolStripButton1
        End Get
    End Property

    Private ReadOnly Property Last_Button() As System.Windows.Forms.ToolStripButton
        Get
            Return tsbtnFindInList
        End Get
    End Property

    ''' <summary>
    ''' DataViewText enables these three aliases and DataViewTable disables them. Because they
    ''' return bbtnAdd, bbtnLayout and btnajlr, those toolbar items follow the view mode.
    ''' </summary>
    Private ReadOnly Property TextMode_Button1() As System.Windows.Forms.ToolStripButton
        Get
            Return bbtnAdd
        End Get
    End Property

    Private ReadOnly Property TextMode_Button2() As System.Windows.Forms.ToolStripButton
        Get
            Return bbtnLayout
        End Get
    End Property

    Private ReadOnly Property TextMode_Button3() As System.Windows.Forms.ToolStripButton
        Get
            Return btnajlr
        End Get
    End Property

    ''' <summary>
    ''' txSearch_Cont, txSearch_Company, txtBillNo, txt_WithdrawAudit_RecordCode and txt_card_no all
    ''' return txtBillCode, so these search fields are really one text box.
    ''' </summary>
    Private ReadOnly Property txSearch_Cont() As System.Windows.Forms.TextBox
        Get
            Return txtBillCode
        End Get
    End Property

    Private ReadOnly Property txSearch_Company() As System.Windows.Forms.TextBox
        Get
            Return txtBillCode
        End Get
    End Property

    ''' <summary>
    ''' dtpToDate, dtpEnd, dt_WithdrawAudit_TranversalDateTo and dtp_end_date share dtpBillTime. The
    ''' start-date aliases all share tstapTime.
    ''' </summary>
    Private ReadOnly Property dtpToDate() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpBillTime
        End Get
    End Property

    Private ReadOnly Property dtpFromDate() As System.Windows.Forms.DateTimePicker
        Get
            Return tstapTime
        End Get
    End Property

    Private ReadOnly Property dtpStart() As System.Windows.Forms.DateTimePicker
        Get
            Return tstapTime
        End Get
    End Property

    Private ReadOnly Property dtpEnd() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpBillTime
        End Get
    End Property

    Private ReadOnly Property chkDate() As System.Windows.Forms.CheckBox
        Get
            Return chkIsLimitTime
        End Get
    End Property

    Private ReadOnly Property txtBillNo() As System.Windows.Forms.TextBox
        Get
            Return txtBillCode
        End Get
    End Property

    Private ReadOnly Property cboType() As System.Windows.Forms.ComboBox
        Get
            Return cboInvoiceCategory
        End Get
    End Property

    Private ReadOnly Property txtAccount() As System.Windows.Forms.TextBox
        Get
            Return txtAmount
        End Get
    End Property

    Private ReadOnly Property cboDept() As System.Windows.Forms.ComboBox
        Get
            Return cmebNeedDeptName
        End Get
    End Property

    Private ReadOnly Property cboState() As System.Windows.Forms.ComboBox
        Get
            Return cboStockStore
        End Get
    End Property

    Private ReadOnly Property txtOperator() As System.Windows.Forms.TextBox
        Get
            Return tstbApplyCode
        End Get
    End Property

    Private ReadOnly Property cboMode() As System.Windows.Forms.ComboBox
        Get
            Return cboInvoiceTitle
        End Get
    End Property

    Private ReadOnly Property dt_WithdrawAudit_TranversalDateFrom() As System.Windows.Forms.DateTimePicker
        Get
            Return tstapTime
        End Get
    End Property

    Private ReadOnly Property dt_WithdrawAudit_TranversalDateTo() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpBillTime
        End Get
    End Property

    Private ReadOnly Property SkinCmb_WithdrawQuery_PrepareDept() As System.Windows.Forms.ComboBox
        Get
            Return cmebNeedDeptName
        End Get
    End Property

    Private ReadOnly Property SkinCmb_WithdrawQuery_Account() As System.Windows.Forms.ComboBox
        Get
            Return cboInvoiceTitle
        End Get
    End Property

    Private ReadOnly Property txt_WithdrawAudit_Prepare() As System.Windows.Forms.TextBox
        Get
            Return tstbApplyCode
        End Get
    End Property

    Private ReadOnly Property txt_WithdrawAudit_FundUse() As System.Windows.Forms.ComboBox
        Get
            Return cboStockStore
        End Get
    End Property

    Private ReadOnly Property txt_WithdrawAudit_BankName() As System.Windows.Forms.TextBox
        Get
            Return txtProvider
        End Get
    End Property

    Private ReadOnly Property txt_WithdrawAudit_Payee() As System.Windows.Forms.TextBox
        Get
            Return txtAmount
        End Get
    End Property

    Private ReadOnly Property txt_WithdrawAudit_Remark() As System.Windows.Forms.TextBox
        Get
            Return tstbSB
        End Get
    End Property

    Private ReadOnly Property txt_WithdrawAudit_Director() As System.Windows.Forms.ComboBox
        Get
            Return cboInvoiceCategory
        End Get
    End Property

    Private ReadOnly Property chkYN_BudgetYN() As System.Windows.Forms.CheckBox
        Get
            Return chkIsLimitTime
        End Get
    End Property

    Private ReadOnly Property txt_WithdrawAudit_RecordCode() As System.Windows.Forms.TextBox
        Get
            Return txtBillCode
        End Get
    End Property

#End Region

#Region "取款分析转来的条件"
    ''' <summary>
    ''' These Friend aliases return the same controls as the private ones above. A caller outside
    ''' the form that sets dtp_start_date therefore changes the value that dtpFromDate and dtpStart
    ''' read.
    ''' </summary>
    Friend ReadOnly Property dtp_start_date() As System.Windows.Forms.DateTimePicker
        Get
            Return tstapTime
        End Get
    End Property

    Friend ReadOnly Property dtp_end_date() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpBillTime
        End Get
    End Property

    Friend ReadOnly Property chk_all() As System.Windows.Forms.CheckBox
        Get
            Return chkIsLimitTime
        End Get
    End Property

    Friend ReadOnly Property txt_keyword() As System.Windows.Forms.TextBox
        Get
            Return txtProvider
        End Get
    End Property

    Friend ReadOnly Property txt_account_no() As System.Windows.Forms.ComboBox
        Get
            Return cboInvoiceTitle
        End Get
    End Property

    Friend ReadOnly Property txt_card_no() As System.Windows.Forms.TextBox
        Get
            Return txtBillCode
        End Get
    End Property

    Friend ReadOnly Property txt_user_name() As System.Windows.Forms.ComboBox
        Get
            Return cmebNeedDeptName
        End Get
    End Property

    Friend ReadOnly Property txt_remark() As System.Windows.Forms.TextBox
        Get
            Return tstbSB
        End Get
    End Property

    Friend ReadOnly Property txt_amount() As System.Windows.Forms.TextBox
        Get
            Return txtAmount
        End Get
    End Property

    Friend ReadOnly Property txt_memo() As System.Windows.Forms.TextBox
        Get
            Return tstbApplyCode
        End Get
    End Property

    Friend ReadOnly Property txt_operator() As System.Windows.Forms.ComboBox
        Get
            Return cboInvoiceCategory
        End Get
    End Property

    Friend ReadOnly Property txt_note() As System.Windows.Forms.ComboBox
        Get
            Return cboStockStore
        End Get
    End Property

    Friend ReadOnly Property rtb_info_detail() As System.Windows.Forms.RichTextBox
        Get
            Return richMsg
        End Get
    End Property

    Friend ReadOnly Property vsgrid() As System.Windows.Forms.DataGridView
        Get
            Return dgvList
        End Get
    End Property

    Friend ReadOnly Property btn_add() As System.Windows.Forms.ToolStripButton
        Get
            Return bbtnFind
        End Get
    End Property

    Friend ReadOnly Property btn_edit() As System.Windows.Forms.ToolStripButton
        Get
            Return bbtnEdit
        End Get
    End Property

    Friend ReadOnly Property btn_delete() As System.Windows.Forms.ToolStripButton
        Get
            Return bbtnDel
        End Get
    End Property

#End Region

#Region "数据与过程"
    ''' <summary>
    ''' RsSearch has no storage of its own. Reading or assigning it reads or replaces the Rs field,
    ''' so both names always hold the same object.
    ''' </summary>
    Private Property RsSearch() As Object
        Get
            Return Rs
        End Get
        Set(ByVal value As Object)
            Rs = value
        End Set
    End Property

    Private ReadOnly Property SysIni() As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Private ReadOnly Property GridSetting() As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property DataGridSet() As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    ' The account number of an account id (the grid's column 11 holds the id).
    Private ReadOnly Property AccountUtil() As clsBankSaveInfo
        Get
            Return BankSaveInfo
        End Get
    End Property

    Private ReadOnly Property AnalysisStatus() As clsBankWithdrawInfo
        Get
            Return BankWithdrawInfo
        End Get
    End Property

    Private ReadOnly Property g_CurrentUser() As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property

    ''' <summary>
    ''' The SQL is returned unchanged.
    ''' </summary>
    Private Function Get_Query_Text(ByVal Sql As String) As String
        Return Sql
    End Function

    ' The query's conditions (GetCondition) as the continuation of "where 1=1".
    Private Function Get_Filter_Condition() As String
        ' GetCondition is expected to return either an empty value or text that begins with the
        ' 7-character " where ".
        Dim Condition As String = GetCondition()
        If IsEmptyValue(Condition) Then Return ""
        ' Len(" where ") is 7, so Mid starts at character 8. For example, " where a=1 and b=2"
        ' becomes " and a=1 and b=2", which can follow "where 1=1". The first 7 characters are
        ' dropped whatever they are.
        Return " and " & Mid(Condition, Len(" where ") + 1)
    End Function

    Private Function Get_Total_Text() As Object
        Return GetSearchCondition()
    End Function

    ''' <summary>
    ''' The value is only formatted with the given number of digits. Nothing here quotes it for SQL.
    ''' </summary>
    Private Function GetSqlValue(ByVal Value As Object, ByVal Digits As Integer) As Object
        Return Format_Amount(Value, Digits)
    End Function

    ''' <summary>
    ''' The grid and SQL are passed straight to ColorGridRows, together with the ColorByPrefix flag.
    ''' </summary>
    Private Sub Save_Grid_Query(ByVal Grid As Object, ByVal Sql As String, ByVal ColorByPrefix As Boolean)
        AppModules.AppFunctions.ColorGridRows(Grid, Sql, ColorByPrefix)
    End Sub

    ''' <summary>
    ''' The body is empty, so Update_Totals currently changes nothing.
    ''' </summary>
    Private Sub Calc_Grid_Total()
    End Sub

    ' What the withdrawal editor calls on the form that opened it after a save.
    Public Sub Load_Data()
        ' The grid is reloaded the same way Query_String and DeleteRecord reload it, so any
        ' current selection may be replaced.
        GetDataFromDb()
    End Sub

    Public Sub Update_Totals()
        Calc_Grid_Total()
    End Sub

    ' The query form's lists, then its conditions and the list.
    Private Sub Query_Save_Form()
        GetUseDept()
    End Sub

    Private Sub Init_Form()
        FormInit()
    End Sub

    Private Sub Query_String()
        GetDataFromDb()
    End Sub

    Private Sub Show_Current_Record()
        ' MoveToSelectedRow returns at once when no row is selected. Otherwise it scrolls to the
        ' row and refreshes the navigation buttons.
        MoveToSelectedRow()
    End Sub

    Private Function Is_Edit_Allowed() As Boolean
        ' Like butDel_Click, this looks up the right by the form's Name, so renaming the form
        ' changes the result.
        Return User_Operation_Allowed(Me.Name)
    End Function

    Private Sub Show_Edit_Denied()
    End Sub

    Private Function Is_Record_Locked(ByVal Id As Object) As Boolean
        ' Id is ignored and False is always returned, so no record is ever reported as locked.
        Return False
    End Function

    ' The command whose right butDel_Click checks: the delete button.
    Private Function CurrentUser() As ToolStripItem
        ' butDel_Click uses this item's Name as the command name. Renaming bbtnDel therefore
        ' changes which right is checked.
        Return bbtnDel
    End Function

    Private Function DecryptText(ByVal Id As Integer) As String
        ' The id goes to the same lookup as StringTable.GetString and TextTable.GetText.
        Return StringLookup.HiddenStringTable.GetHiddenText(Id)
    End Function

    Private ReadOnly Property Refresh_On_Close() As Boolean
        Get
            ' Always False.
            Return False
        End Get
    End Property

    Private Sub Refresh_Main_Form()
    End Sub

    Private Sub Save_Form_Settings()
    End Sub

    Private Sub Column_Setting()
    End Sub

    Private Sub Show_Summary()
    End Sub

    Private Sub Open_SingleDocument(ByVal frm As Object)
        ' The form object is passed to ShowForm as it is.
        ShowForm(frm)
    End Sub

    Private Sub Print_RichText(ByVal rtb As Object)
        ' Printing, print preview and page setup all pass the rich-text object to the matching
        ' Tools.UiHelper routine.
        Tools.UiHelper.PrintText(rtb)
    End Sub

    Private Sub PrintPreview_RichText(ByVal rtb As Object)
        Tools.UiHelper.PrintPreviewText(rtb)
    End Sub

    Private Sub PageSetup_RichText(ByVal rtb As Object)
        Tools.UiHelper.PageSetupText(rtb)
    End Sub
#End Region

End Class

''' <summary>
''' The helpers the withdrawal manager calls under these names.
''' </summary>
Class FuncLib
    ' The code of a "code-name" list entry, or the text itself.
    Public Shared Function GetControlCode(ByVal ctrl As Object) As String
        ' GetControlValue gives the control's text, and everything before the first hyphen is
        ' taken as the code.
        Dim Text As String = GetControlValue(ctrl)
        ' For "01-Cash", InStr gives 3 and Left takes 2 characters, giving "01". "01-A-B" also
        ' gives "01". A leading hyphen gives "", and text without a hyphen is returned whole.
        If InStr(Text, "-") > 0 Then Return Strings.Left(Text, InStr(Text, "-") - 1)
        Return Text
    End Function

    Public Shared Function FormatDateString(ByVal Value As Object, ByVal FormatText As String) As String
        ' The value and format text are forwarded unchanged to FormatDate.
        Return FormatDate(Value, FormatText)
    End Function

    Public Shared Function IsNull(ByVal Value As Object) As Boolean
        ' Emptiness is decided by IsEmptyValue, the same test Get_Filter_Condition uses on the
        ' condition text.
        Return IsEmptyValue(Value)
    End Function

    Public Shared Function BuildSqlEquals(ByVal FieldName As String, ByVal Value As Object) As String
        ' Each single quote is doubled and the value is always wrapped as text. For example,
        ' FieldName "name" with O'Brien gives name = 'O''Brien'. CStr turns Nothing into an empty
        ' string but throws on DBNull.
        Return FieldName & " = '" & Replace(CStr(Value), "'", "''") & "'"
    End Function

    Public Shared Function IsLoginValid() As Boolean
        ' Login state comes from IsUserLoggedIn.
        Return IsUserLoggedIn()
    End Function

    Public Shared Sub BackToLoginForm()
        ' The login form is only shown here. The caller decides what happens afterwards;
        ' butDel_Click, for example, does not retry the delete.
        AppModules.AppFunctions.ShowLoginForm()
    End Sub
End Class

Namespace StringStore
    Class StringTable
        ''' <summary>
        ''' StringStore and AppText expose the same lookup under two names, so ids such as 361780
        ''' resolve identically through either.
        ''' </summary>
        Public Shared Function GetString(ByVal id As Integer) As String
            Return StringLookup.HiddenStringTable.GetHiddenText(id)
        End Function
    End Class
End Namespace

Namespace AppText
    Class TextTable
        Public Shared Function GetText(ByVal id As Integer) As String
            Return StringLookup.HiddenStringTable.GetHiddenText(id)
        End Function
    End Class
End Namespace

Namespace AppAccess
    Class PermissionModule
        ''' <summary>
        ''' Permission returns the shared UserInfo object, so butDel_Click's permission check runs
        ''' User_Cmd_Operation_Allowed on that object.
        ''' </summary>
        Public Shared ReadOnly Property Permission() As clsUserInfo
            Get
                Return UserInfo
            End Get
        End Property
    End Class
End Namespace

Class Frm_Privilege_Manager
    ''' <summary>
    ''' Both arguments are forwarded unchanged to Public_Main.User_Cmd_Operation_Allowed, and its
    ''' result is returned as it is.
    ''' </summary>
    Public Shared Function User_Cmd_Operation_Allowed(ByVal CmdName As Object, ByVal FormName As Object) As Boolean
        Return Public_Main.User_Cmd_Operation_Allowed(CmdName, FormName)
    End Function
End Class
