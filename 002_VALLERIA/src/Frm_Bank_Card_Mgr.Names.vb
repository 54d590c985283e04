Partial Public Class Frm_Bank_Card_Mgr
    Inherits System.Windows.Forms.Form

    ' The names the pieces of this window use for its controls (declared in
    ' Frm_Bank_Card_Mgr.Designer.vb) and for the program's objects and routines.

#Region "Frm_Bank_Card_Mgr.vb"
    ''' <summary>
    ''' Reads and writes pass straight through to Rs, so this name and Rs always refer to the same
    ''' object; setting one is setting the other.
    ''' </summary>
    Private Property _bs As Object
        Get
            Return Rs
        End Get
        Set(ByVal value As Object)
            Rs = value
        End Set
    End Property

    ''' <summary>
    ''' DtGridv, DataGridView1 and DataGrid all return the same DataView grid, so work done through
    ''' any of these names lands on one control.
    ''' </summary>
    Private ReadOnly Property DtGridv As System.Windows.Forms.DataGridView
        Get
            Return DataView
        End Get
    End Property
    ''' <summary>
    ''' txtBeginDate and txtEndDate return dtpStartDate and dtpEndDate, the two bounds that
    ''' Get_Query_Condition reads when the date filter is switched on.
    ''' </summary>
    Private ReadOnly Property txtBeginDate As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property
    Private ReadOnly Property txtEndDate As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property
    ''' <summary>
    ''' rbNotUpload and chkPeriod both return the cbDateInclude check box, the switch that decides
    ''' whether Get_Query_Condition adds the Valid_Date range at all.
    ''' </summary>
    Private ReadOnly Property rbNotUpload As System.Windows.Forms.CheckBox
        Get
            Return cbDateInclude
        End Get
    End Property
    ''' <summary>
    ''' txtUserName and txtUseBank both return txtBankName, and txtIdNo and txtCity both return
    ''' txtBankAddress; each box feeds one like filter in Get_Query_Condition.
    ''' </summary>
    Private ReadOnly Property txtUserName As System.Windows.Forms.TextBox
        Get
            Return txtBankName
        End Get
    End Property
    Private ReadOnly Property txtIdNo As System.Windows.Forms.TextBox
        Get
            Return txtBankAddress
        End Get
    End Property
    ''' <summary>
    ''' cboBankName and txtUseName both return the txtCardPerson combo box, whose text is matched
    ''' exactly against f.Member_Name.
    ''' </summary>
    Private ReadOnly Property cboBankName As System.Windows.Forms.ComboBox
        Get
            Return txtCardPerson
        End Get
    End Property
    ''' <summary>
    ''' cboCardState and cboUseCard return txtIsEnabled, and cboCardType and txtClinicNo return
    ''' txtCardType, so a change made under either name affects the same filter.
    ''' </summary>
    Private ReadOnly Property cboCardState As System.Windows.Forms.ComboBox
        Get
            Return txtIsEnabled
        End Get
    End Property
    Private ReadOnly Property cboCardType As System.Windows.Forms.ComboBox
        Get
            Return txtCardType
        End Get
    End Property
    ''' <summary>
    ''' pnlEdit, pan_Show_Daily_Text and rtb all return rtbDataView, the rich text box that the cut,
    ''' copy, paste, font and link handlers in FormEvents act on.
    ''' </summary>
    Private ReadOnly Property pnlEdit As System.Windows.Forms.RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property
    ''' <summary>
    ''' These toolbar names map to buttons with other names: DataToolQuery is DataToolRefresh,
    ''' DataToolSave is DataToolMagnify (also reached as btn_Print), and DataToolCancel is
    ''' DataToolShrink (also reached as btn_SaveText).
    ''' </summary>
    Private ReadOnly Property DataToolQuery As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolRefresh
        End Get
    End Property
    Private ReadOnly Property DataToolSave As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolMagnify
        End Get
    End Property
    Private ReadOnly Property DataToolCancel As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolShrink
        End Get
    End Property
    ''' <summary>
    ''' DataToolUpload and btn_DataViewTable are both names for the DataToolViewWay_Table menu item.
    ''' </summary>
    Private ReadOnly Property DataToolUpload As System.Windows.Forms.ToolStripMenuItem
        Get
            Return DataToolViewWay_Table
        End Get
    End Property
    Private ReadOnly Property DataToolModify_Modify As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolMidify
        End Get
    End Property

    ''' <summary>
    ''' UserInfo is read again on each access, so callers always get whatever object it holds at
    ''' that moment.
    ''' </summary>
    Private ReadOnly Property g_oUser As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property

    ''' <summary>
    ''' Gives the same DatabaseLink that Handle_System_Not_Ready and Show_Select_Data_Scope
    ''' disconnect.
    ''' </summary>
    Private ReadOnly Property g_oDb As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Private ReadOnly Property g_octlsDataGridViewSetting As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    ' 数据库未就绪时重新连接
    Private Sub Handle_System_Not_Ready()
        ' Only disconnects the shared DatabaseLink; this routine does not open a new connection
        ' itself.
        DatabaseLink.DbDisconnect()
    End Sub

    ' 查询条件 (银行卡 M_Sys_Bank b，持卡人 M_Sys_Family f)
    Private Function Get_Query_Condition() As String
        ' Starts empty, and each non-empty field appends " and <condition>", so every filter
        ' present is joined with AND, in the order checked here.
        Dim strWhere As String = ""
        If cbDateInclude.Checked Then
            ' Both bounds are inclusive and are written as yyyy-MM-dd between # marks; when
            ' cbDateInclude is unchecked, no date limit is added.
            strWhere &= " and b.Valid_Date >= #" & FormatDate(dtpStartDate.Value, "yyyy-MM-dd") & "#"
            strWhere &= " and b.Valid_Date <= #" & FormatDate(dtpEndDate.Value, "yyyy-MM-dd") & "#"
        End If
        If Not IsEmptyValue(txtCardNo.Text) Then
            ' The text is wrapped in % on both sides, so typing 12 matches any card number that
            ' contains 12 anywhere; bank name, address and remark work the same way.
            strWhere &= " and " & BuildCondition("b.Card_No like ", "%" & txtCardNo.Text & "%")
        End If
        If Not IsEmptyValue(txtCardType.Text) Then
            ' Card type and member name are exact matches, not like patterns.
            strWhere &= " and " & BuildCondition("b.Card_Type = ", txtCardType.Text)
        End If
        If Not IsEmptyValue(txtIsEnabled.Text) Then
            ' Only the exact text 可用 yields True; any other non-empty text in the box yields
            ' False.
            strWhere &= " and b.Enable_Flag = " & IIf(txtIsEnabled.Text = "可用", "True", "False")
        End If
        If Not IsEmptyValue(txtBankName.Text) Then
            strWhere &= " and " & BuildCondition("b.Bank_Name like ", "%" & txtBankName.Text & "%")
        End If
        If Not IsEmptyValue(txtBankAddress.Text) Then
            strWhere &= " and " & BuildCondition("b.Bank_Address like ", "%" & txtBankAddress.Text & "%")
        End If
        If Not IsEmptyValue(txtCardPerson.Text) Then
            strWhere &= " and " & BuildCondition("f.Member_Name = ", txtCardPerson.Text)
        End If
        If Not IsEmptyValue(txtRemark.Text) Then
            strWhere &= " and " & BuildCondition("b.Remark like ", "%" & txtRemark.Text & "%")
        End If
        ' Mid from position 6 drops the first five characters, the leading " and ", so " and
        ' b.Valid_Date >= #…#…" becomes " where b.Valid_Date >= #…#…"; with no filters the
        ' function returns an empty string and no where clause.
        If strWhere <> "" Then
            strWhere = " where " & Mid(strWhere, 6)
        End If
        Return strWhere
    End Function

    ' 表格所显示数据的查询语句
    Private Sub Set_Grid_Sql(ByVal grid As DataGridView, ByVal sql As String, ByVal isReload As Boolean)
        ' Only stores the statement in grid.Tag; nothing here runs it, so loading the grid relies
        ' on code that reads Tag later.
        grid.Tag = sql
    End Sub

    Private Sub Re_Query_Focus_Combox_DatasourceDM()
        ' Only moves keyboard focus to the DataView grid.
        DtGridv.Focus()
    End Sub
#End Region

#Region "Frm_Bank_Card_Mgr.DeleteAndNavigate.vb"
    Private ReadOnly Property DataGridView1 As System.Windows.Forms.DataGridView
        Get
            Return DataView
        End Get
    End Property
    Private ReadOnly Property pan_Show_Daily_Text As System.Windows.Forms.RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property
    Private ReadOnly Property btn_DataViewTable As System.Windows.Forms.ToolStripMenuItem
        Get
            Return DataToolViewWay_Table
        End Get
    End Property
    Private ReadOnly Property btn_Print As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolMagnify
        End Get
    End Property
    Private ReadOnly Property btn_SaveText As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolShrink
        End Get
    End Property
    ''' <summary>
    ''' btn_Top, btn_Up, btn_down and btn_Bottom return DataToolFirst, DataToolPreview, DataToolNext
    ''' and DataToolLast; btn_Delete returns DataToolDelete.
    ''' </summary>
    Private ReadOnly Property btn_Top As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolFirst
        End Get
    End Property
    Private ReadOnly Property btn_Up As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolPreview
        End Get
    End Property
    Private ReadOnly Property btn_down As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolNext
        End Get
    End Property
    Private ReadOnly Property btn_Bottom As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolLast
        End Get
    End Property
    Private ReadOnly Property btn_Delete As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolDelete
        End Get
    End Property

    ''' <summary>
    ''' Shared helpers that hold no state and forward to program-wide routines.
    ''' </summary>
    Private Class ActiveXDllCLS
        ' 值中没有分隔符 "|" 时为单个值
        Public Shared Function Is_Single_Value(ByVal Value As Object) As Boolean
            ' Value & "" turns Nothing into an empty string, which has no "|" and so counts as
            ' single; "a|b" has "|" at position 2 and returns False.
            Return InStr(CStr(Value & ""), "|") = 0
        End Function

        Public Shared Sub Write_Operation_Log(ByVal ModuleName As String, ByVal Operation As String, ByVal Content As String, ByVal Id As Object, ByVal ModuleNo As Integer)
            ' Joins the parts with single spaces: Operation "Delete", Content "card" and Id 7 give
            ' "Delete card 7", logged under ModuleName.
            SystemLogRecord.Insert(ModuleName, Operation & " " & Content & " " & Id)
        End Sub

        Public Shared Function Get_Is_Select_Data_Scope() As Boolean
            Return Is_System_Ready()
        End Function

        Public Shared Sub Show_Select_Data_Scope()
            ' Shares the DatabaseLink with Handle_System_Not_Ready, so both end the same
            ' connection.
            DatabaseLink.DbDisconnect()
        End Sub

        Public Shared Sub Reset_Same_Module_Loading()
            ' Clears the shared ModCommon flag, so other code reading Same_module_form_is_loading
            ' sees False.
            ModCommon.Same_module_form_is_loading = False
        End Sub
    End Class

    Public Sub ModifyRecord()
        Modify_Selected_Record()
    End Sub

    Private Sub ExportData()
        ' Passes DataToolOutData as the sender so export goes through BtnPrint_Click, including
        ' its registration and rights checks.
        BtnPrint_Click(DataToolOutData, EventArgs.Empty)
    End Sub
#End Region

#Region "Frm_Bank_Card_Mgr.FormEvents.vb"
    Private ReadOnly Property rtb As RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property BtnPrint As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolOutData
        End Get
    End Property
    ''' <summary>
    ''' The folder dialog Out_Dg is what BtnPrint_Click hands to the progress form as OutObj.
    ''' </summary>
    Private ReadOnly Property PrintDoc As System.Windows.Forms.FolderBrowserDialog
        Get
            Return Out_Dg
        End Get
    End Property
    Private ReadOnly Property DataGrid As System.Windows.Forms.DataGridView
        Get
            Return DataView
        End Get
    End Property

    ''' <summary>
    ''' The log object that the Load handler uses to record the opening of this window.
    ''' </summary>
    Private ReadOnly Property mysql As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private Class User_Services
        Public Shared Function IsRegistered() As Boolean
            Return Is_Registered()
        End Function

        Public Shared Sub ShowRegister()
            Show_Register()
        End Sub

        ' 用户权限按命令检查 (User_Cmd_Operation_Allowed)，窗口的控件不另加锁
        Public Shared Sub Lock_User_Control(ByVal frm As Form)
        End Sub

        ''' <summary>
        ''' Receives the link text from the rtbDataView LinkClicked event and passes it to Open_Link
        ''' unchanged.
        ''' </summary>
        Public Shared Sub hyperLinkOperator(ByVal Link As String)
            Open_Link(Link)
        End Sub
    End Class

    ''' <summary>
    ''' Menu and toolbar paste both end here, so they behave the same.
    ''' </summary>
    Private Sub SetRTFControl(ByVal ctrl As RichTextBox)
        ctrl.Paste()
    End Sub

    Private Sub CutRTFControl(ByVal ctrl As RichTextBox)
        ctrl.Cut()
    End Sub

    Private Sub SetRTFFont(ByVal ctrl As RichTextBox)
        Using dlg As New FontDialog
            ' The dialog starts on the box's current font; Cancel leaves the font unchanged, and
            ' Using disposes the dialog either way.
            dlg.Font = ctrl.Font
            If dlg.ShowDialog() = DialogResult.OK Then ctrl.Font = dlg.Font
        End Using
    End Sub

    ''' <summary>
    ''' Leads to ExportData and from there to BtnPrint_Click.
    ''' </summary>
    Private Sub OpenSaveROTDlg()
        ExportData()
    End Sub

    Private Sub FormtoCheckClose()
        ' Runs from FormClosing and does not set e.Cancel, so the form always goes on to close.
        FormManagement.FormRoutines.ReleaseMemoryOnFormClose(Me)
    End Sub

    ' 初始化：下拉框的数据源，查询条件与表格
    Private Sub Ado_Search_Click()
        ' Combo box data sources are set before the form state; the Load handler and CmdReset both
        ' reach this.
        Init_Combox_Datasource()
        Init_Form_State()
    End Sub

    Private Sub InitMainUi()
        Set_Form_Style(Me)
    End Sub

    ''' <summary>
    ''' Returns SplitMainArea, whose two panels the Load handler sets to scroll.
    ''' </summary>
    Private Function InitMyItems() As SplitContainer
        Return SplitMainArea
    End Function

    Private Function InitBaseItems() As SplitContainer
        Return SplitTitle
    End Function

    Private Sub AddGoodsFromStockSelDlg()
        ' Both the single and batch menu items call Open_Add_Form with the same arguments, so they
        ' open the add form the same way.
        Open_Add_Form(Me, True)
    End Sub

    Private Sub AddGoodsFromStockSelDlg_Multisel()
        Open_Add_Form(Me, True)
    End Sub

    Private Sub CmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        ClearCardMgrForm()
    End Sub
#End Region

#Region "Frm_Bank_Card_Mgr_bk.vb"
    ''' <summary>
    ''' Returns whatever StringLookup.HiddenStringTable.GetHiddenText gives for id; no work is done
    ''' here.
    ''' </summary>
    Private Function DecryptString(ByVal id As Integer) As String
        Return StringLookup.HiddenStringTable.GetHiddenText(id)
    End Function

    ''' <summary>
    ''' txtMgrFeeItem is txtRemark, whose text filters b.Remark with a like pattern.
    ''' </summary>
    Private ReadOnly Property txtMgrFeeItem As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
    End Property
    Private ReadOnly Property txtUseName As System.Windows.Forms.ComboBox
        Get
            Return txtCardPerson
        End Get
    End Property
    Private ReadOnly Property txtCity As System.Windows.Forms.TextBox
        Get
            Return txtBankAddress
        End Get
    End Property
    Private ReadOnly Property txtUseBank As System.Windows.Forms.TextBox
        Get
            Return txtBankName
        End Get
    End Property
    Private ReadOnly Property cboUseCard As System.Windows.Forms.ComboBox
        Get
            Return txtIsEnabled
        End Get
    End Property
    Private ReadOnly Property txtClinicNo As System.Windows.Forms.ComboBox
        Get
            Return txtCardType
        End Get
    End Property
    Private ReadOnly Property chkPeriod As System.Windows.Forms.CheckBox
        Get
            Return cbDateInclude
        End Get
    End Property
    ''' <summary>
    ''' btnAdd is the DataToolAdd_Add toolbar button.
    ''' </summary>
    Private ReadOnly Property btnAdd As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolAdd_Add
        End Get
    End Property

    Private Class UiHelpers
        Public Class FormHelper
            ''' <summary>
            ''' Forwards the form to FormManagement.FormRoutines.ShowFormModalOrModeless.
            ''' </summary>
            Public Shared Sub ShowChildForm(ByVal frm As Object)
                FormManagement.FormRoutines.ShowFormModalOrModeless(frm)
            End Sub
        End Class
    End Class
#End Region

End Class
