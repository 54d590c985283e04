''' <summary>
''' The names the pieces of Frm_Holiday_Setting_Mgr use for its controls (those its layout in
''' Frm_Holiday_Setting_Mgr.Layout.Designer.vb creates) and for the program's objects and routines; each
''' hands on to the control or routine of the program that does the job.
''' </summary>
Partial Public Class Frm_Holiday_Setting_Mgr

#Region "表格、文本与按钮"
    ''' <summary>
    ''' This property, Dgv_Holiday_Setting, listview1 and GetSummaryGrid all return dgv_main. So
    ''' DeleteRecord, the navigation buttons, DataViewTable and the process bar's vsgrid all act on
    ''' one grid, and a change to dgv_main reaches every one of them.
    ''' </summary>
    Private ReadOnly Property ActiveObjectDataGridView() As System.Windows.Forms.DataGridView
        Get
            Return dgv_main
        End Get
    End Property
    Private ReadOnly Property Dgv_Holiday_Setting() As System.Windows.Forms.DataGridView
        Get
            Return dgv_main
        End Get
    End Property
    Private ReadOnly Property listview1() As System.Windows.Forms.DataGridView
        Get
            Return dgv_main
        End Get
    End Property
    ''' <summary>
    ''' Rtb_Holiday_Setting and GetMsgg both return RichTextBox1. The text that DataViewText writes
    ''' is therefore the same text that is printed and that the copy, select-all, cut, paste and
    ''' redo handlers act on.
    ''' </summary>
    Private ReadOnly Property Rtb_Holiday_Setting() As System.Windows.Forms.RichTextBox
        Get
            Return RichTextBox1
        End Get
    End Property
    ''' <summary>
    ''' Btn_Delete_Click handles btn_delAll.Click and passes Btn_Delete.Name to
    ''' User_Cmd_Operation_Allowed. The right it checks is therefore the one stored under
    ''' btn_delAll's name.
    ''' </summary>
    Private ReadOnly Property Btn_Delete() As System.Windows.Forms.ToolStripButton
        Get
            Return btn_delAll
        End Get
    End Property
    Private ReadOnly Property DataToolSave() As System.Windows.Forms.Button
        Get
            Return btnSave
        End Get
    End Property
    Private ReadOnly Property DataToolModify_Modify() As System.Windows.Forms.Button
        Get
            Return Button1
        End Get
    End Property
    Private ReadOnly Property DataToolCancel() As System.Windows.Forms.Button
        Get
            Return Button2
        End Get
    End Property
    ''' <summary>
    ''' This shares splitHead2 with TableLayoutPanel2. Because it is typed as Control, callers see
    ''' only Control members of that panel.
    ''' </summary>
    Private ReadOnly Property GroupBox1() As System.Windows.Forms.Control
        Get
            Return splitHead2.Panel2
        End Get
    End Property
    ''' <summary>
    ''' The Load handler takes this container and TableLayoutPanel2, then sets AutoScroll on both
    ''' panels of each.
    ''' </summary>
    Private Function TableLayoutPanel1() As System.Windows.Forms.SplitContainer
        Return splitMain
    End Function
    Private Function TableLayoutPanel2() As System.Windows.Forms.SplitContainer
        Return splitHead2
    End Function
    Private Function GetMsgg() As System.Windows.Forms.RichTextBox
        Return RichTextBox1
    End Function
    ''' <summary>
    ''' btnAdd_Click assigns this dialog to the process bar's OutObj, next to the grid from
    ''' GetSummaryGrid.
    ''' </summary>
    Private Function GetDailyGrid() As System.Windows.Forms.FolderBrowserDialog
        Return FolderBrowserDialog1
    End Function
    Private Function GetSummaryGrid() As System.Windows.Forms.DataGridView
        Return dgv_main
    End Function
    ''' <summary>
    ''' The command whose right is checked: the modify button.
    ''' </summary>
    Private Function GetCurrentPosition() As Object
        Return Btn_Modify
    End Function
    ''' <summary>
    ''' btnAdd_Click reads Name from this result and checks the right stored under the add button's
    ''' name together with Me.Name.
    ''' </summary>
    Private Function GetModuleCode() As Object
        Return Btn_Holiday_Setting_Apply_Add
    End Function
#End Region

#Region "查询栏 (Frm_Holiday_Setting_Mgr.vb, Frm_Holiday_Setting_Mgr.FilterAndOpen.vb)"
    ''' <summary>
    ''' Each of the next eight properties has a twin further down that returns the same control. A
    ''' value written through one name is what the other name reads.
    ''' </summary>
    Private ReadOnly Property PubHolidayType_txt() As System.Windows.Forms.ComboBox
        Get
            Return cbo_ZYLX
        End Get
    End Property
    Private ReadOnly Property PubHolidayYear_txt() As System.Windows.Forms.ComboBox
        Get
            Return ComboBox1
        End Get
    End Property
    Private ReadOnly Property PubHolidayName_Txt() As System.Windows.Forms.ComboBox
        Get
            Return cbo_Dep
        End Get
    End Property
    Private ReadOnly Property PubHolidayStandard_Cmb() As System.Windows.Forms.ComboBox
        Get
            Return cboWorkRole
        End Get
    End Property
    Private ReadOnly Property PubHolidayId_Txt() As System.Windows.Forms.TextBox
        Get
            Return TxtPsnNum
        End Get
    End Property
    Private ReadOnly Property PubHolidayRemark_Txt() As System.Windows.Forms.TextBox
        Get
            Return txt_FromTip
        End Get
    End Property
    Private ReadOnly Property PubHolidayDays_Num() As System.Windows.Forms.NumericUpDown
        Get
            Return txt_year
        End Get
    End Property
    Private ReadOnly Property PubHolidayDays2_Num() As System.Windows.Forms.NumericUpDown
        Get
            Return NumericUpDown1
        End Get
    End Property
    ''' <summary>
    ''' This twin and PubHolidayId_Txt both return TxtPsnNum. Likewise, Text_HolMemo returns
    ''' txt_FromTip, the control behind PubHolidayRemark_Txt.
    ''' </summary>
    Private ReadOnly Property Text_HolName() As System.Windows.Forms.TextBox
        Get
            Return TxtPsnNum
        End Get
    End Property
    Private ReadOnly Property Text_HolMemo() As System.Windows.Forms.TextBox
        Get
            Return txt_FromTip
        End Get
    End Property
    Private ReadOnly Property cbHoliday_Type() As System.Windows.Forms.ComboBox
        Get
            Return cbo_ZYLX
        End Get
    End Property
    Private ReadOnly Property cbWho() As System.Windows.Forms.ComboBox
        Get
            Return ComboBox1
        End Get
    End Property
    Private ReadOnly Property cbIsRestDay() As System.Windows.Forms.ComboBox
        Get
            Return cbo_Dep
        End Get
    End Property
    Private ReadOnly Property cbIsNongli() As System.Windows.Forms.ComboBox
        Get
            Return cboWorkRole
        End Get
    End Property
    Private ReadOnly Property numStartMonth() As System.Windows.Forms.NumericUpDown
        Get
            Return txt_year
        End Get
    End Property
    Private ReadOnly Property numStartDate() As System.Windows.Forms.NumericUpDown
        Get
            Return NumericUpDown1
        End Get
    End Property

    ''' <summary>
    ''' The condition GetDataFromDb adds after "WHERE 1=1"; the query fields of this layout are not
    ''' read into it, so every holiday is listed.
    ''' </summary>
    Private Function GetQueryCondition() As String
        Return ""
    End Function

    ''' <summary>
    ''' The field name is joined with "=" before it reaches BuildCondition. A field name "Year"
    ''' therefore gives "Year=" as the first argument.
    ''' </summary>
    Private Function Build_Sql_Cnd(ByVal FieldName As Object, ByVal Value As Object) As String
        Return BuildCondition(FieldName & "=", Value)
    End Function
#End Region

#Region "程序的对象"
    ''' <summary>
    ''' g_clsHoliday and HolidayHelper both return Holiday. DeleteRecord's Get_Holiday_Name, Delete
    ''' and getThisYearHoliday therefore all run on this one object.
    ''' </summary>
    Private ReadOnly Property g_clsHoliday() As clsHoliday
        Get
            Return Holiday
        End Get
    End Property
    Private ReadOnly Property HolidayHelper() As clsHoliday
        Get
            Return Holiday
        End Get
    End Property
    ''' <summary>
    ''' DbTemporary_Disconnect calls DbDisconnect on the object this property returns.
    ''' </summary>
    Private ReadOnly Property g_classPublic() As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property
    Private ReadOnly Property g_clsReportText() As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property
    Private ReadOnly Property g_clsOperationLog() As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property
    ''' <summary>
    ''' g_clsUserRight and UserPermission both return UserInfo. The delete permission check goes
    ''' through the same object as any check made through UserPermission.
    ''' </summary>
    Private ReadOnly Property g_clsUserRight() As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property
    Private ReadOnly Property UserPermission() As clsUserInfo
        Get
            Return UserInfo
        End Get
    End Property

    ''' <summary>
    ''' The properties are Shared, so code reaches them through the class name without creating an
    ''' instance.
    ''' </summary>
    Private Class SysVar_HuangLi
        Public Shared ReadOnly Property MyRegInfo() As clsProductRegInfo
            Get
                Return ProductRegInfo
            End Get
        End Property
        Public Shared ReadOnly Property MyUserRight() As clsUserInfo
            Get
                Return UserInfo
            End Get
        End Property
        Public Shared ReadOnly Property MyclsHL() As clsHuangLi
            Get
                Return HuangLi
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Set when a temporary connection is open; nothing in the sources opens one.
    ''' </summary>
    Private g_blnTemporaryDbConnected As Boolean
#End Region

#Region "程序的例程"
    ''' <summary>
    ''' The Load_3 handler calls this routine, which only fills the combo boxes. The other Load
    ''' handler is the one that switches to the table view and loads the grid.
    ''' </summary>
    Private Sub InitializeForm()
        Call InitComboBoxItems()
    End Sub

    Private Sub ModifyRecord()
        Call OpenModify()
    End Sub

    Private Sub RefreshData()
        Call GetDataFromDb()
    End Sub

    ''' <summary>
    ''' OutData and RefreshData both come down to GetDataFromDb. Frm_Report_Condition_Resume_Load,
    ''' btnAddLeave_Click and btnRefresh_Click therefore all re-query the grid.
    ''' </summary>
    Private Sub OutData()
        Call GetDataFromDb()
    End Sub

    ''' <summary>
    ''' In the resume Load handler, this runs after OutData, so the table view is shown once the
    ''' data has been read.
    ''' </summary>
    Private Sub InitVsGrid()
        Call DataViewTable()
    End Sub

    Private Sub SetDataGridViewStyle()
        Set_Form_Style(Me)
    End Sub

    ''' <summary>
    ''' This routine and Close_Global_Data_Class both end in DbTemporary_Disconnect. FormClosing
    ''' calls the latter on every close, before FormClosed, so DbDisconnect runs on each close even
    ''' when g_blnTemporaryDbConnected is False.
    ''' </summary>
    Private Sub CloseTemporaryDbConnection()
        Call DbTemporary_Disconnect()
    End Sub

    Private Sub Close_Global_Data_Class()
        Call DbTemporary_Disconnect()
    End Sub

    ''' <summary>
    ''' DeleteRecord calls this only after getThisYearHoliday has reloaded this year's holidays, so
    ''' the warning is built from the updated list.
    ''' </summary>
    Private Sub RefreshHolidayReminder()
        SystemRoutines.AppRoutines.ShowTodayHolidayWarning()
    End Sub

    ''' <summary>
    ''' These three print routines hand the rich text box to Tools.UiHelper. DataViewText enables
    ''' their buttons, and DataViewTable disables them.
    ''' </summary>
    Private Sub RichTextBox_Print(ByVal rtb As RichTextBox)
        Tools.UiHelper.PrintText(rtb)
    End Sub

    Private Sub RichTextBox_PrintPreview(ByVal rtb As RichTextBox)
        Tools.UiHelper.PrintPreviewText(rtb)
    End Sub

    Private Sub RichTextBox_PageSetup(ByVal rtb As RichTextBox)
        Tools.UiHelper.PageSetupText(rtb)
    End Sub

    Private Function Is_Software_Valid() As Boolean
        Return Is_System_Ready()
    End Function

    ''' <summary>
    ''' This closes the default Frm_Main instance from My.Forms, not this window.
    ''' </summary>
    Private Sub Exit_Software()
        My.Forms.Frm_Main.Close()
    End Sub

    ''' <summary>
    ''' The program keeps no lock key for the rights (nothing in the sources stores one), so they
    ''' are taken as unchanged.
    ''' </summary>
    Private Function chkAttribuleLockKey() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The window's own text, data and export routines (Frm_Holiday_Setting_Mgr.FormEvents.vb).
    ''' </summary>
    Private Class CommonHelper
        ''' <summary>
        ''' No day of this window is archived (nothing in the sources archives one).
        ''' </summary>
        Public Shared Function AcrhiveDayCanBeModify() As Boolean
            ' Since this returns True, bAllowed in btnAdd_Click is False. The archive message is
            ' skipped and the permission check always runs.
            Return True
        End Function

        ''' <summary>
        ''' The tip text is not in the sources; AcrhiveDayCanBeModify never asks for it.
        ''' </summary>
        Public Shared Sub ShowArchiveTip()
        End Sub

        Public Shared Sub SetFormStyle(ByVal frm As Object)
            Set_Form_Style(frm)
        End Sub

        ''' <summary>
        ''' linkHoliday_LinkClicked passes e.LinkText here unchanged.
        ''' </summary>
        Public Shared Sub OpenWebPage(ByVal Link As String)
            Open_Link(Link)
        End Sub
    End Class

    Private Class GlobalUtils
        ''' <summary>
        ''' btnAdd_Click sets OutObj and vsgrid on My.Forms.Frm_ProcessBar before that same default
        ''' instance is passed in here.
        ''' </summary>
        Public Shared Sub ShowProcessBar(ByVal frm As Object)
            Public_Main.ShowProcessBar(frm)
        End Sub

        ''' <summary>
        ''' Cut, Paste and Redo are the RichTextBox's own methods, so cut and paste go through the
        ''' system clipboard.
        ''' </summary>
        Public Shared Sub CutTextBoxCritical(ByVal rtb As RichTextBox)
            rtb.Cut()
        End Sub

        Public Shared Sub PasteTextBoxCritical(ByVal rtb As RichTextBox)
            rtb.Paste()
        End Sub

        Public Shared Sub Redo(ByVal rtb As RichTextBox)
            rtb.Redo()
        End Sub
    End Class

    ''' <summary>
    ''' The routines behind the picture and label of another layout of this window; they are not in
    ''' the sources and nothing in this layout calls them.
    ''' </summary>
    Private Sub GetFestivalNamex()
    End Sub

    Private Sub InputQueueNum()
    End Sub
#End Region

End Class
