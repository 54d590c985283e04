Partial Public Class Frm_Bank_Save_Mgr
    Inherits System.Windows.Forms.Form

    ' The names the pieces of this window use for its controls (declared in Frm_Bank_Save_Mgr.vb)
    ' and for the program's objects and routines.

#Region "Frm_Bank_Save_Mgr.InitForm.vb"
    ''' <summary>
    ''' tbDeviceUnit returns txtSaveType, and txtProStyle in the Filter region returns the same
    ''' combo, so either name reads or changes the one control.
    ''' </summary>
    Private ReadOnly Property tbDeviceUnit As System.Windows.Forms.ComboBox
        Get
            Return txtSaveType
        End Get
    End Property
    ''' <summary>
    ''' tbBelongUnit returns txtIsEnabled, which cboProExpiedDate in the Filter region also returns.
    ''' </summary>
    Private ReadOnly Property tbBelongUnit As System.Windows.Forms.ComboBox
        Get
            Return txtIsEnabled
        End Get
    End Property
    Private ReadOnly Property tbDeviceType As System.Windows.Forms.ComboBox
        Get
            Return txtCardType
        End Get
    End Property
    Private ReadOnly Property tbQueryText As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
    End Property
    ''' <summary>
    ''' The start-date picker is also reached as Begin_Date_DateTimePicker and dtpMinDate, so
    ''' changing its value through any of these names changes the others too.
    ''' </summary>
    Private ReadOnly Property tbDateStart As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property
    Private ReadOnly Property tbDateEnd As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property
    ''' <summary>
    ''' The date check box cbDateInclude is also returned by chkSaveDate and by the Friend property
    ''' RadioButton_PI.
    ''' </summary>
    Private ReadOnly Property cbCheckSecui As System.Windows.Forms.CheckBox
        Get
            Return cbDateInclude
        End Get
    End Property
    Private ReadOnly Property tbDeviceId As System.Windows.Forms.TextBox
        Get
            Return txtCardNo
        End Get
    End Property
    Private ReadOnly Property tbDeviceName As System.Windows.Forms.TextBox
        Get
            Return txtBankName
        End Get
    End Property
    Private ReadOnly Property tbDeviceZone As System.Windows.Forms.TextBox
        Get
            Return txtBankAddress
        End Get
    End Property
    ''' <summary>
    ''' txtStartPeriod is also returned by Condition1_TextBox and txtMinSaveAmount, and txtEndPeriod
    ''' by tbDeviceAddress, Condition2_TextBox and txtMaxSaveAmount.
    ''' </summary>
    Private ReadOnly Property tNo As System.Windows.Forms.TextBox
        Get
            Return txtStartPeriod
        End Get
    End Property
    Private ReadOnly Property tbDeviceAddress As System.Windows.Forms.TextBox
        Get
            Return txtEndPeriod
        End Get
    End Property
    Private ReadOnly Property tbBsNumber As System.Windows.Forms.ComboBox
        Get
            Return txtSavePerson
        End Get
    End Property
    ''' <summary>
    ''' These three properties return toolbar items that Btn_Print_Text, Btn_Save_Text and
    ''' Btn_Show_Table in the DeleteAndNavigate region return as well.
    ''' </summary>
    Private ReadOnly Property tbBsCount As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolMagnify
        End Get
    End Property
    Private ReadOnly Property cbFunctionSuccess As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolShrink
        End Get
    End Property
    Private ReadOnly Property tbFunctionCount As System.Windows.Forms.ToolStripMenuItem
        Get
            Return DataToolViewWay_Table
        End Get
    End Property

    ' 查询条件的下拉框 (存款类型、是否可用、卡类型与存款人)
    Private Sub Frm_Bank_Save_Mgr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InitComboData()
        ' The person combo is filled after InitComboData. The Filter region reads this same
        ' control through txtContactName, and other classes in the assembly can reach it as
        ' TextBox_PI_Selected.
        SystemRoutines.AppRoutines.FillComboFromSql(txtSavePerson, "FamilyMember")
    End Sub

    ' 给查询框加上提示
    Private Sub ShowTip(ByVal ctrl As Control, ByVal TipText As String, ByVal IsBalloon As Boolean, ByVal ShowAlways As Boolean, ByVal TipTitle As String, ByVal IsActive As Boolean)
        ' Each call makes its own ToolTip, so the balloon, title and active settings belong to
        ' this tip alone and do not change tips set by earlier calls.
        Dim tip As New ToolTip
        tip.IsBalloon = IsBalloon
        tip.ShowAlways = ShowAlways
        tip.ToolTipTitle = TipTitle
        tip.Active = IsActive
        tip.SetToolTip(ctrl, TipText)
    End Sub

    Private Function PadCode(ByVal Value As Object, ByVal Width As Integer) As String
        ' Concatenating with "" turns Nothing into an empty string before padding. PadRight adds
        ' spaces up to Width and never cuts a longer value; for example, PadCode(42, 5) gives "42"
        ' followed by three spaces.
        Return CStr(Value & "").PadRight(Width)
    End Function

    ''' <summary>
    ''' GlobalLib.ModGlobal.GridSetting resolves to this nested class inside the form. Because the
    ''' property is Shared, DataGridViewSetting has to be reachable without a form instance.
    ''' </summary>
    Private Class GlobalLib
        Public Class ModGlobal
            Public Shared ReadOnly Property GridSetting As clsDataGridViewSetting
                Get
                    Return DataGridViewSetting
                End Get
            End Property
        End Class
    End Class
#End Region

#Region "Frm_Bank_Save_Mgr.LoadData.vb"
    Private ReadOnly Property Begin_Date_DateTimePicker As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property
    Private ReadOnly Property End_Date_DateTimePicker As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property
    Private ReadOnly Property Condition1_TextBox As System.Windows.Forms.TextBox
        Get
            Return txtStartPeriod
        End Get
    End Property
    Private ReadOnly Property Condition2_TextBox As System.Windows.Forms.TextBox
        Get
            Return txtEndPeriod
        End Get
    End Property
    ''' <summary>
    ''' DataView is returned here, by dgvBankSave and by dgv_Bank_Save, and Show_Summary_Data reads
    ''' its rows directly.
    ''' </summary>
    Private ReadOnly Property Bank_Save_DataGridView As System.Windows.Forms.DataGridView
        Get
            Return DataView
        End Get
    End Property
    Private ReadOnly Property Analysis_Status_Label As System.Windows.Forms.Label
        Get
            Return LabelReturnInfo
        End Get
    End Property

    Private Class Mod_Common_Func
        Public Shared Function Is_Empty_Data(ByVal Value As Object) As Boolean
            Return IsEmptyValue(Value)
        End Function

        Public Shared Function Get_Query_SQL(ByVal SqlName As String) As String
            Return GetSqlText(SqlName)
        End Function

        ' 表格所显示数据的查询语句
        Public Shared Sub Update_Grid_Query(ByVal grid As DataGridView, ByVal sql As String, ByVal isReload As Boolean)
            ' Only the grid's Tag is set, and the query is not run here. Code that later reads
            ' grid.Tag gets this SQL text.
            grid.Tag = sql
        End Sub
    End Class

    Private Class Mod_Global_Var
        ''' <summary>
        ''' Rs is shared state, so setting this property replaces the value every other reader of Rs
        ''' sees.
        ''' </summary>
        Public Shared Property ADODB_Recordset As Object
            Get
                Return Rs
            End Get
            Set(ByVal value As Object)
                Rs = value
            End Set
        End Property

        Public Shared ReadOnly Property DB_Access As clsDatabaseLink
            Get
                Return DatabaseLink
            End Get
        End Property

        Public Shared ReadOnly Property A_Bank_Info As clsBankSaveInfo
            Get
                Return BankSaveInfo
            End Get
        End Property

        ''' <summary>
        ''' This returns the same DataGridViewSetting object as GlobalLib.ModGlobal.GridSetting and
        ''' gTextDisplay.
        ''' </summary>
        Public Shared ReadOnly Property Grid_Setting As clsDataGridViewSetting
            Get
                Return DataGridViewSetting
            End Get
        End Property
    End Class

    Private Function Get_Query_Condition_SQL() As String
        Return GetFilterString()
    End Function

    Private Sub Show_Grid_Cell_Data(ByVal vRow As Object, ByVal vCol As Object, ByVal vVal As Object)
        SetGridCellValue(vRow, vCol, vVal)
    End Sub

    ' 合计：本金 (第 15 列) 与当前本息 (第 18 列)
    Private SummaryPrincipal As Double
    ''' <summary>
    ''' Both totals keep the figures from the last Show_Summary_Data call, and Get_Summary_Text only
    ''' reads them, so the sums must be taken first.
    ''' </summary>
    Private SummaryCurrentFV As Double

    Private Sub Show_Summary_Data()
        ' Resetting to zero stops a second call from adding onto the previous totals.
        SummaryPrincipal = 0
        SummaryCurrentFV = 0
        ' Column indexes are zero-based, so Cells(14) is the 15th column and Cells(17) the 18th.
        ' Cells that are not numeric are skipped, so principals 1000, "" and 2500 give a total of
        ' 3500.
        For Each row As DataGridViewRow In DataView.Rows
            If IsNumeric(row.Cells(14).Value) Then SummaryPrincipal += CDbl(row.Cells(14).Value)
            If IsNumeric(row.Cells(17).Value) Then SummaryCurrentFV += CDbl(row.Cells(17).Value)
        Next
    End Sub

    Private Function Get_Summary_Text() As String
        ' RowCount is read when this runs, but the sums come from the last Show_Summary_Data call.
        ' Rows added after that call are therefore counted but not summed.
        Return "共 " & DataView.RowCount & " 笔，本金合计 " & Format_Number(SummaryPrincipal, 2) & "，当前本息合计 " & Format_Number(SummaryCurrentFV, 2)
    End Function
#End Region

#Region "Frm_Bank_Save_Mgr.Filter.vb"
    Private ReadOnly Property dgvBankSave As System.Windows.Forms.DataGridView
        Get
            Return DataView
        End Get
    End Property
    Private ReadOnly Property dtpMinDate As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property
    Private ReadOnly Property dtpMaxDate As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property
    Private ReadOnly Property chkSaveDate As System.Windows.Forms.CheckBox
        Get
            Return cbDateInclude
        End Get
    End Property
    Private ReadOnly Property txtMinSaveAmount As System.Windows.Forms.TextBox
        Get
            Return txtStartPeriod
        End Get
    End Property
    Private ReadOnly Property txtMaxSaveAmount As System.Windows.Forms.TextBox
        Get
            Return txtEndPeriod
        End Get
    End Property
    ''' <summary>
    ''' txtBankCode returns txtCardNo and txtAccountNo returns txtBankAddress, the controls also
    ''' returned by tbDeviceId and tbDeviceZone.
    ''' </summary>
    Private ReadOnly Property txtBankCode As System.Windows.Forms.TextBox
        Get
            Return txtCardNo
        End Get
    End Property
    Private ReadOnly Property txtAccountNo As System.Windows.Forms.TextBox
        Get
            Return txtBankAddress
        End Get
    End Property
    Private ReadOnly Property txtContactName As System.Windows.Forms.ComboBox
        Get
            Return txtSavePerson
        End Get
    End Property
    Private ReadOnly Property cboProExpiedDate As System.Windows.Forms.ComboBox
        Get
            Return txtIsEnabled
        End Get
    End Property
    ''' <summary>
    ''' txtPhoneNo returns the remark box txtRemark, which tbQueryText also returns.
    ''' </summary>
    Private ReadOnly Property txtPhoneNo As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
    End Property
    Private ReadOnly Property txtProStyle As System.Windows.Forms.ComboBox
        Get
            Return txtSaveType
        End Get
    End Property
    Private ReadOnly Property txtProName As System.Windows.Forms.ComboBox
        Get
            Return txtCardType
        End Get
    End Property

    ' 查询条件的连接符与各条件所查的列 (存款 b，银行卡 c，家庭成员 f)
    Private Const STR_AND As String = " And "
    ''' <summary>
    ''' The spaces are part of the constants, so plain concatenation gives valid SQL text. For
    ''' example, BankType_EN_SaveDate_1 &amp; STR_GREATER_PRE gives "b.Valid_Date &gt;= ".
    ''' </summary>
    Private Const STR_GREATER_PRE As String = " >= "
    Private Const STR_SMALLER_EQUAL_PRE As String = " <= "
    ''' <summary>
    ''' This is a single quote used to open and close text values in the built SQL.
    ''' </summary>
    Private Const QUOTE_PRE As String = "'"
    Private Const BankType_EN_SaveDate_1 As String = "b.Valid_Date"
    Private Const BankType_EN_SaveAmount_1 As String = "b.Save_Period"
    Private Const BankType_EN_BankName As String = "c.Bank_Name"
    Private Const BankType_EN_BankCode As String = "c.Card_No"
    Private Const BankType_EN_AccountNo As String = "c.Bank_Address"
    Private Const BankType_EN_ContactName As String = "f.Member_Name"
    ''' <summary>
    ''' The expression yields the strings 'True' or 'False' from b.Enable_Flag, so a condition on it
    ''' must compare with those texts rather than with a Boolean.
    ''' </summary>
    Private Const BankType_EN_Remark As String = "iif(b.Enable_Flag, 'True', 'False')"
    Private Const BankType_EN_PhoneNo As String = "b.Remark"
    Private Const BankType_EN_ProStyle As String = "b.Save_Type"
    Private Const BankType_EN_ProName As String = "c.Card_Type"
    ' 定期存款 (存款类型不是活期) 的列值为 "0"
    Private Const BankType_EN_OutSaveCardMoneyDate_Text As String = "iif(b.Save_Type = '活期', '1', '0')"

    Private Class CommonLib
        Public Class Utils
            Public Shared Function IsEmptyValue(ByVal Value As Object) As Boolean
                ' The name is qualified with Public_Main so it reaches that module's IsEmptyValue
                ' instead of calling this same Shared function again.
                Return Public_Main.IsEmptyValue(Value)
            End Function

            Public Shared Function GetInputText(ByVal ctrl As Object) As String
                Return GetTrimmedText(ctrl)
            End Function

            Public Shared Function FormatValue(ByVal Value As Object, ByVal FormatText As String) As String
                Return Public_Main.FormatValue(Value, FormatText)
            End Function

            Public Shared Function BuildLike(ByVal Prefix As String, ByVal Value As Object) As String
                ' Each single quote in the value is doubled so it stays inside a quoted SQL
                ' literal, and no closing quote is added. For example, BuildLike("x = '", "a'b")
                ' gives "x = 'a''b", and a value of Nothing gives the prefix alone.
                Return Prefix & Replace(CStr(Value & ""), "'", "''")
            End Function
        End Class
    End Class

    Private Class FormLib
        Public Class FormUtils
            Public Shared Sub ShowChildForm(ByVal frm As Object)
                ' This makes the same call as LIB_Show_Form.
                FormManagement.FormRoutines.ShowFormModalOrModeless(frm)
            End Sub
        End Class
    End Class
#End Region

#Region "Frm_Bank_Save_Mgr.DeleteAndNavigate.vb"
    ''' <summary>
    ''' DataGridView2 returns the RichTextBox rtbDataView, not a grid. lc_SetSheet and GetObjFocus
    ''' use the same control.
    ''' </summary>
    Private ReadOnly Property DataGridView2 As System.Windows.Forms.RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property
    Private ReadOnly Property Btn_Print_Text As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolMagnify
        End Get
    End Property
    Private ReadOnly Property Btn_Save_Text As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolShrink
        End Get
    End Property
    Private ReadOnly Property Btn_Show_Table As System.Windows.Forms.ToolStripMenuItem
        Get
            Return DataToolViewWay_Table
        End Get
    End Property
    ''' <summary>
    ''' The navigation buttons map as follows: Btn_First to DataToolFirst, Btn_Prev to
    ''' DataToolPreview, Btn_Last to DataToolLast and Btn_Next to DataToolNext.
    ''' </summary>
    Private ReadOnly Property Btn_First As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolFirst
        End Get
    End Property
    Private ReadOnly Property Btn_Prev As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolPreview
        End Get
    End Property
    Private ReadOnly Property Btn_Last As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolLast
        End Get
    End Property
    Private ReadOnly Property Btn_Next As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolNext
        End Get
    End Property

    ''' <summary>
    ''' gBankSaveInfo, Mod_Global_Var.A_Bank_Info and g_BankSaveInfo all return the same
    ''' BankSaveInfo object.
    ''' </summary>
    Private ReadOnly Property gBankSaveInfo As clsBankSaveInfo
        Get
            Return BankSaveInfo
        End Get
    End Property

    Private ReadOnly Property gRegInfo As clsProductRegInfo
        Get
            Return ProductRegInfo
        End Get
    End Property

    ''' <summary>
    ''' gUserMgr and g_User both return UserInfo.
    ''' </summary>
    Private ReadOnly Property gUserMgr As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property

    Private ReadOnly Property gTextDisplay As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    ' 文本显示时按日期分组的列 (存入日期)
    Private Class sheet_type
        Public Const my_sheet_type_bank_save As Integer = 2
    End Class

    Private Function LIB_User_Logged_In() As Boolean
        Return IsUserLoggedIn()
    End Function

    Private Sub LIB_Show_Login_Form()
        ShowLoginForm()
    End Sub

    Private Sub LIB_Show_Form(ByVal frm As Object)
        FormManagement.FormRoutines.ShowFormModalOrModeless(frm)
    End Sub

    Private Function LIB_Is_Empty(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    ''' <summary>
    ''' The result is passed on as Object, just as Format_Number returns it, without converting it
    ''' to a string.
    ''' </summary>
    Private Function LIB_Format_Number(ByVal Value As Object, ByVal Digits As Integer) As Object
        Return Format_Number(Value, Digits)
    End Function

    ' 删除记录的凭证文件
    Private Sub LIB_Delete_Relate_Data(ByVal TableName As String, ByVal KeyField As String, ByVal VoucherField As String, ByVal Id As Object, ByVal ModuleNo As Integer)
        SystemRoutines.AppRoutines.DeleteVoucherListFile(TableName, KeyField, VoucherField, Id, 0)
    End Sub

    ' 未接到工具栏的“首条”
    Private Sub DataToolFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolFirst.Click
        Select_First_Row()
    End Sub
#End Region

#Region "Frm_Bank_Save_Mgr.LinkClick.vb"
    Private Sub lc_SetSheet()
        ' The page setup applies to rtbDataView, the text view, and not to the DataView grid.
        Tools.UiHelper.PageSetupText(rtbDataView)
    End Sub

    Private Class ShellHelper
        Public Class Launcher
            Public Shared Sub OpenLink(ByVal Link As String)
                Open_Link(Link)
            End Sub
        End Class
    End Class
#End Region

#Region "Frm_Bank_Save_Mgr_Ext.vb"
    Private ReadOnly Property dgv_Bank_Save As System.Windows.Forms.DataGridView
        Get
            Return DataView
        End Get
    End Property
    Private ReadOnly Property btn_Modify As System.Windows.Forms.ToolStripButton
        Get
            ' btn_Modify returns DataToolMidify, so the name has to be written as it stands.
            Return DataToolMidify
        End Get
    End Property
    Private ReadOnly Property btn_Delete As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolDelete
        End Get
    End Property
    Private ReadOnly Property btn_Output As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolOutData
        End Get
    End Property
    ''' <summary>
    ''' txt_Output returns the FolderBrowserDialog Out_Dg, not a text box.
    ''' </summary>
    Private ReadOnly Property txt_Output As System.Windows.Forms.FolderBrowserDialog
        Get
            Return Out_Dg
        End Get
    End Property

    Private ReadOnly Property g_User As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property

    Private ReadOnly Property g_BankSaveInfo As clsBankSaveInfo
        Get
            Return BankSaveInfo
        End Get
    End Property

    ' 关闭窗口时不断开其他窗口仍在用的数据库连接
    Private ReadOnly Property g_Close_Db_On_Exit As Boolean
        Get
            ' The value is constant, so any code that tests it always takes the keep-connected
            ' path.
            Return False
        End Get
    End Property

    Private Sub Db_Reconnect()
        DatabaseLink.DbDisconnect()
    End Sub

    Private Sub Db_Close()
        DatabaseLink.DbDisconnect()
    End Sub

    Private Sub Show_Selected_Record()
        ' Sync_Current_Cell does the work, and Show_Selected_Record only forwards the call to it.
        Sync_Current_Cell()
    End Sub

    Private Function GetObjFocus() As Object
        ' The rich text view is returned whichever control actually has focus.
        Return rtbDataView
    End Function

    Private Sub Ctl_Cut(ByVal ctrl As Object)
        ' The call is late-bound, so ctrl must have a Cut method, such as a TextBox or RichTextBox
        ' does. Otherwise the call fails at run time.
        ctrl.Cut()
    End Sub

    Private Sub Ctl_Paste(ByVal ctrl As Object)
        ctrl.Paste()
    End Sub

    Private Sub Ctl_Delete(ByVal ctrl As Object)
        ' Setting SelectedText to an empty string removes the selection without touching the
        ' clipboard, unlike Cut.
        ctrl.SelectedText = ""
    End Sub

    Private Sub Run_Command()
        ' This is the same GetDataFromDb that Frm_Bank_Transfer_Live calls on the default instance
        ' before DataViewTable.
        GetDataFromDb()
    End Sub

    Private Sub Load_Form_Layout()
        Set_Form_Style(Me)
    End Sub

    Private Sub Save_Form_Layout()
        ' This is the same release routine that Frm_Bank_Transfer_Live calls through DestroyObject
        ' when it closes.
        FormManagement.FormRoutines.ReleaseMemoryOnFormClose(Me)
    End Sub

    Private Sub Set_Form_Font(ByVal frm As Form)
        ' Only the grid takes the given form's font, so passing a different form gives the grid
        ' that form's font while this form keeps its own.
        DataView.Font = frm.Font
    End Sub
#End Region

#Region "Frm_Main_Home_Page"
    ''' <summary>
    ''' These are Friend, unlike the Private names above, so other code in the assembly can reach
    ''' these controls. RadioButton_PI returns a CheckBox.
    ''' </summary>
    Friend ReadOnly Property RadioButton_PI As System.Windows.Forms.CheckBox
        Get
            Return cbDateInclude
        End Get
    End Property
    Friend ReadOnly Property TextBox_PI_Selected As System.Windows.Forms.ComboBox
        Get
            Return txtSavePerson
        End Get
    End Property
    Friend ReadOnly Property lbModuleName As System.Windows.Forms.Label
        Get
            Return LabelReturnInfo
        End Get
    End Property
    ''' <summary>
    ''' Lbl_Save_Type returns label7 and Lbl_Account returns label4.
    ''' </summary>
    Friend ReadOnly Property Lbl_Save_Type As System.Windows.Forms.Label
        Get
            Return label7
        End Get
    End Property
    Friend ReadOnly Property Lbl_Account As System.Windows.Forms.Label
        Get
            Return label4
        End Get
    End Property
#End Region

End Class
