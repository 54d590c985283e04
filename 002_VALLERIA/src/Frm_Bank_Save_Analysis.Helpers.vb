''' <summary>
''' The names the pieces of Frm_Bank_Save_Analysis use for the controls of its designer (the layout in
''' Frm_Bank_Save_Analysis.Layout.Designer.vb names them one way, the code another) and the helpers they call.
''' </summary>
Partial Public Class Frm_Bank_Save_Analysis

#Region "设计器中的控件名"
    ''' <summary>
    ''' Gives the designer's controls further names, so code written against several naming schemes
    ''' reaches the same fields. The settable properties read and write the designer field directly,
    ''' while the read-only ones only hand the control back, so several names can lead to one
    ''' control and a change made through any of them shows through all. Chart1 is how the chart
    ''' mouse, key and tooltip handlers reach DataPivotChart, and the check boxes and tool tip
    ''' declared near the end are what those handlers test or pass on. The last region forwards
    ''' query building and report loading to the form's own routines, and initForm runs them in a
    ''' fixed order.
    ''' </summary>
    Private Property splitMain() As System.Windows.Forms.SplitContainer
        Get
            ' The getter reads the field on every call with no cached copy, so a later replacement
            ' of SplitContainer is seen at once through splitMain.
            Return SplitContainer
        End Get
        Set(ByVal value As System.Windows.Forms.SplitContainer)
            ' Assigning through the alias rebinds the designer field itself, so code using either
            ' name sees the new container from then on.
            SplitContainer = value
        End Set
    End Property

    Private Property splitTop() As System.Windows.Forms.SplitContainer
        Get
            ' SplitContainer1 is also returned by the read-only splitSub1, so a container assigned
            ' through splitTop is what splitSub1 hands back afterwards.
            Return SplitContainer1
        End Get
        Set(ByVal value As System.Windows.Forms.SplitContainer)
            SplitContainer1 = value
        End Set
    End Property

    Private Property splitBottom() As System.Windows.Forms.SplitContainer
        Get
            ' SplitContainer2 is likewise shared with splitSub2, which has no setter and so only
            ' follows assignments made here.
            Return SplitContainer2
        End Get
        Set(ByVal value As System.Windows.Forms.SplitContainer)
            SplitContainer2 = value
        End Set
    End Property

    Private Property btnQuery() As System.Windows.Forms.Button
        Get
            ' btnQuery and CmdAnalysis are one button, so a handler attached to either reacts to
            ' the same click.
            Return CmdAnalysis
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdAnalysis = value
        End Set
    End Property

    Private Property btnAction1() As System.Windows.Forms.Button
        Get
            ' The numbers of btnAction1 to btnAction6 map in order to CmdViewDetail, CmdClear,
            ' CmdExport, cmdOutputChart, CmdErase and CmdClose, so the number alone does not tell
            ' which button is meant; check the field before changing behaviour.
            Return CmdViewDetail
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdViewDetail = value
        End Set
    End Property

    Private Property btnAction2() As System.Windows.Forms.Button
        Get
            Return CmdClear
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdClear = value
        End Set
    End Property

    Private Property btnAction3() As System.Windows.Forms.Button
        Get
            Return CmdExport
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdExport = value
        End Set
    End Property

    Private Property btnAction4() As System.Windows.Forms.Button
        Get
            Return cmdOutputChart
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            cmdOutputChart = value
        End Set
    End Property

    Private Property btnAction5() As System.Windows.Forms.Button
        Get
            Return CmdErase
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdErase = value
        End Set
    End Property

    Private Property btnAction6() As System.Windows.Forms.Button
        Get
            Return CmdClose
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdClose = value
        End Set
    End Property

    Private Property grpSort() As System.Windows.Forms.GroupBox
        Get
            ' grpSort is gbStyle, and its two radio buttons rbSort1 and rbSort2 are rb2D and rb3D.
            Return gbStyle
        End Get
        Set(ByVal value As System.Windows.Forms.GroupBox)
            gbStyle = value
        End Set
    End Property

    Private Property rbSort1() As System.Windows.Forms.RadioButton
        Get
            Return rb2D
        End Get
        Set(ByVal value As System.Windows.Forms.RadioButton)
            rb2D = value
        End Set
    End Property

    Private Property rbSort2() As System.Windows.Forms.RadioButton
        Get
            ' rb3D has three names here: rbSort2, chk3D and rdoOption2, all typed RadioButton;
            ' checking it through any of them checks the one control.
            Return rb3D
        End Get
        Set(ByVal value As System.Windows.Forms.RadioButton)
            rb3D = value
        End Set
    End Property

    Private Property grpUnit() As System.Windows.Forms.GroupBox
        Get
            ' grpUnit is gbType, and rbUnit1 to rbUnit3 are rbPole, rbCurve and rbBiscuit in that
            ' order.
            Return gbType
        End Get
        Set(ByVal value As System.Windows.Forms.GroupBox)
            gbType = value
        End Set
    End Property

    Private Property rbUnit1() As System.Windows.Forms.RadioButton
        Get
            Return rbPole
        End Get
        Set(ByVal value As System.Windows.Forms.RadioButton)
            rbPole = value
        End Set
    End Property

    Private Property rbUnit2() As System.Windows.Forms.RadioButton
        Get
            ' rbCurve is also chkLineChart and rdoOption3, just as rbBiscuit is also chkSplitChart
            ' and rdoOption4, so these three names always agree on Checked.
            Return rbCurve
        End Get
        Set(ByVal value As System.Windows.Forms.RadioButton)
            rbCurve = value
        End Set
    End Property

    Private Property rbUnit3() As System.Windows.Forms.RadioButton
        Get
            Return rbBiscuit
        End Get
        Set(ByVal value As System.Windows.Forms.RadioButton)
            rbBiscuit = value
        End Set
    End Property

    Private Property grpType() As System.Windows.Forms.GroupBox
        Get
            ' grpType is gbCalender, and rbType1 to rbType6 are its six analysis radio buttons in
            ' the order shown below.
            Return gbCalender
        End Get
        Set(ByVal value As System.Windows.Forms.GroupBox)
            gbCalender = value
        End Set
    End Property

    Private Property rbType1() As System.Windows.Forms.RadioButton
        Get
            Return rbDateAnalysis
        End Get
        Set(ByVal value As System.Windows.Forms.RadioButton)
            rbDateAnalysis = value
        End Set
    End Property

    Private Property rbType2() As System.Windows.Forms.RadioButton
        Get
            ' The analysis buttons carry shifted numbers in the read-only region: rbType3,
            ' rdbStatistics3 and chkOption4 are all rbCardNoAnalysis, so equal numbers across the
            ' prefixes do not mean the same control.
            Return rbSaveTypeAnalysis
        End Get
        Set(ByVal value As System.Windows.Forms.RadioButton)
            rbSaveTypeAnalysis = value
        End Set
    End Property

    Private Property rbType3() As System.Windows.Forms.RadioButton
        Get
            Return rbCardNoAnalysis
        End Get
        Set(ByVal value As System.Windows.Forms.RadioButton)
            rbCardNoAnalysis = value
        End Set
    End Property

    Private Property rbType4() As System.Windows.Forms.RadioButton
        Get
            Return rbCardTypeAnalysis
        End Get
        Set(ByVal value As System.Windows.Forms.RadioButton)
            rbCardTypeAnalysis = value
        End Set
    End Property

    Private Property rbType5() As System.Windows.Forms.RadioButton
        Get
            Return rbBankNameAnalysis
        End Get
        Set(ByVal value As System.Windows.Forms.RadioButton)
            rbBankNameAnalysis = value
        End Set
    End Property

    Private Property rbType6() As System.Windows.Forms.RadioButton
        Get
            Return rbFamilyMemberAnalysis
        End Get
        Set(ByVal value As System.Windows.Forms.RadioButton)
            rbFamilyMemberAnalysis = value
        End Set
    End Property

    Private Property lblFilter() As System.Windows.Forms.Label
        Get
            ' lblFilter and txtFilter are LabelRemark and txtRemark; txtRemark is also reached as
            ' CMB_Filter4 and txtName.
            Return LabelRemark
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelRemark = value
        End Set
    End Property

    Private Property txtFilter() As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtRemark = value
        End Set
    End Property

    Private Property lblRangeTo() As System.Windows.Forms.Label
        Get
            ' Label16 is lblRangeTo and Label17 is lblRange; the range boxes they sit with are
            ' txtEndPeriod and txtStartPeriod.
            Return Label16
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label16 = value
        End Set
    End Property

    Private Property txtRangeMax() As System.Windows.Forms.TextBox
        Get
            ' txtEndPeriod is also CMB_Filter2 and txtRoom, so all three read and set one text.
            Return txtEndPeriod
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtEndPeriod = value
        End Set
    End Property

    Private Property lblRange() As System.Windows.Forms.Label
        Get
            Return Label17
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label17 = value
        End Set
    End Property

    Private Property txtRangeMin() As System.Windows.Forms.TextBox
        Get
            ' txtStartPeriod is also CMB_Filter1 and txtContent.
            Return txtStartPeriod
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtStartPeriod = value
        End Set
    End Property

    Private Property cboCategory() As System.Windows.Forms.ComboBox
        Get
            ' txtIsEnabled is a ComboBox under every name it has here: cboCategory, CMB_Status and
            ' txtCategory.
            Return txtIsEnabled
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtIsEnabled = value
        End Set
    End Property

    Private Property lblCategory() As System.Windows.Forms.Label
        Get
            Return Label8
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label8 = value
        End Set
    End Property

    Private Property lblAmount() As System.Windows.Forms.Label
        Get
            Return Label7
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label7 = value
        End Set
    End Property

    Private Property txtAmount() As System.Windows.Forms.TextBox
        Get
            ' txtBankName is also CMB_Filter3 and txtType, so a value typed in it shows through
            ' all three names.
            Return txtBankName
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtBankName = value
        End Set
    End Property

    Private Property chkAmount() As System.Windows.Forms.CheckBox
        Get
            ' cbDateInclude is also CHK_DateRange and chkShowAll; one check box's state is what
            ' all three report.
            Return cbDateInclude
        End Get
        Set(ByVal value As System.Windows.Forms.CheckBox)
            cbDateInclude = value
        End Set
    End Property

    ''' <summary>
    ''' The date labels map to numbered labels out of sequence: lblFrom is Label1, lblStartMonth
    ''' Label2, lblTo Label3, lblEndYear Label4, lblStartYear Label5 and lblEndMonth Label6.
    ''' </summary>
    Private Property lblEndMonth() As System.Windows.Forms.Label
        Get
            Return Label6
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label6 = value
        End Set
    End Property

    Private Property lblEndYear() As System.Windows.Forms.Label
        Get
            Return Label4
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label4 = value
        End Set
    End Property

    Private Property lblTo() As System.Windows.Forms.Label
        Get
            Return Label3
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label3 = value
        End Set
    End Property

    Private Property lblStartMonth() As System.Windows.Forms.Label
        Get
            Return Label2
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label2 = value
        End Set
    End Property

    Private Property lblStartYear() As System.Windows.Forms.Label
        Get
            Return Label5
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label5 = value
        End Set
    End Property

    Private Property lblFrom() As System.Windows.Forms.Label
        Get
            Return Label1
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            Label1 = value
        End Set
    End Property

    Private Property chartData() As System.Windows.Forms.DataVisualization.Charting.Chart
        Get
            ' chartData and Chart1 both return DataPivotChart; Chart1 has no setter, so a chart
            ' assigned here becomes the chart the click, move, key and tooltip handlers act on.
            Return DataPivotChart
        End Get
        Set(ByVal value As System.Windows.Forms.DataVisualization.Charting.Chart)
            DataPivotChart = value
        End Set
    End Property

    Private Property cmsGrid() As System.Windows.Forms.ContextMenuStrip
        Get
            ' cmsGrid is DataContextMenu, and its items tsmiGridItem1 and tsmiGridItem2 are
            ' ContextTableView and ContextTextView.
            Return DataContextMenu
        End Get
        Set(ByVal value As System.Windows.Forms.ContextMenuStrip)
            DataContextMenu = value
        End Set
    End Property

    Private Property tsmiGridItem1() As System.Windows.Forms.ToolStripMenuItem
        Get
            Return ContextTableView
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripMenuItem)
            ContextTableView = value
        End Set
    End Property

    Private Property tsmiGridItem2() As System.Windows.Forms.ToolStripMenuItem
        Get
            Return ContextTextView
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripMenuItem)
            ContextTextView = value
        End Set
    End Property

    Private Property dgvData() As System.Windows.Forms.DataGridView
        Get
            ' DataView is reached through five names: dgvData here and Sysalix_DataGridView1,
            ' DGV_Data and dgvResult below, the last three read-only.
            Return DataView
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridView)
            DataView = value
        End Set
    End Property

    Private Property rtbReport() As System.Windows.Forms.RichTextBox
        Get
            ' rtbDataView is also RTB_Text and rtbResult.
            Return rtbDataView
        End Get
        Set(ByVal value As System.Windows.Forms.RichTextBox)
            rtbDataView = value
        End Set
    End Property

    Private Property cmsReport() As System.Windows.Forms.ContextMenuStrip
        Get
            ' cmsReport is CopyContextMenu; its items tsmiSelectAll, tsmiCopy and tsmiReportItem3
            ' to tsmiReportItem5 map to the select-all, copy, magnify, shrink and recovery menu
            ' fields.
            Return CopyContextMenu
        End Get
        Set(ByVal value As System.Windows.Forms.ContextMenuStrip)
            CopyContextMenu = value
        End Set
    End Property

    Private Property tsmiSelectAll() As System.Windows.Forms.ToolStripMenuItem
        Get
            Return ToolStripMenuSelectAll
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripMenuItem)
            ToolStripMenuSelectAll = value
        End Set
    End Property

    Private Property tsmiCopy() As System.Windows.Forms.ToolStripMenuItem
        Get
            Return ToolStripMenuCopy
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripMenuItem)
            ToolStripMenuCopy = value
        End Set
    End Property

    Private Property tsmiReportItem3() As System.Windows.Forms.ToolStripMenuItem
        Get
            Return ToolStripMenuMagnify
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripMenuItem)
            ToolStripMenuMagnify = value
        End Set
    End Property

    Private Property tsmiReportItem4() As System.Windows.Forms.ToolStripMenuItem
        Get
            Return ToolStripMenuShrink
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripMenuItem)
            ToolStripMenuShrink = value
        End Set
    End Property

    Private Property tsmiReportItem5() As System.Windows.Forms.ToolStripMenuItem
        Get
            Return ToolStripMenuRecovery
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripMenuItem)
            ToolStripMenuRecovery = value
        End Set
    End Property

    Private Property lblStatus() As System.Windows.Forms.Label
        Get
            ' LabelReturnInfo is also txtTotal below, which is typed Label, so text set through
            ' either name lands on one label.
            Return LabelReturnInfo
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelReturnInfo = value
        End Set
    End Property

    Private Property FolderBrowserDialog1() As System.Windows.Forms.FolderBrowserDialog
        Get
            ' Out_Dg is both FolderBrowserDialog1 and the read-only dgvDetail, whose type is
            ' FolderBrowserDialog and not a grid.
            Return Out_Dg
        End Get
        Set(ByVal value As System.Windows.Forms.FolderBrowserDialog)
            Out_Dg = value
        End Set
    End Property

    Private Property SaveFileDialog1() As System.Windows.Forms.SaveFileDialog
        Get
            ' myChartSaveFileDialog is the save dialog reached through SaveFileDialog1.
            Return myChartSaveFileDialog
        End Get
        Set(ByVal value As System.Windows.Forms.SaveFileDialog)
            myChartSaveFileDialog = value
        End Set
    End Property

#End Region

#Region "代码中的控件名"
    ''' <summary>
    ''' The chart handlers read series, chart areas and hit tests through this property on every
    ''' event, so they act on whatever DataPivotChart holds at that moment.
    ''' </summary>
    Private ReadOnly Property Chart1() As System.Windows.Forms.DataVisualization.Charting.Chart
        Get
            Return DataPivotChart
        End Get
    End Property

    ''' <summary>
    ''' The read-only names in this region cannot be assigned; code using them can use the control
    ''' but never replace it.
    ''' </summary>
    Private ReadOnly Property Sysalix_DataGridView1() As System.Windows.Forms.DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property DGV_Data() As System.Windows.Forms.DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property dgvResult() As System.Windows.Forms.DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property dgvDetail() As System.Windows.Forms.FolderBrowserDialog
        Get
            Return Out_Dg
        End Get
    End Property

    Private ReadOnly Property RTB_Text() As System.Windows.Forms.RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property rtbResult() As System.Windows.Forms.RichTextBox
        Get
            Return rtbDataView
        End Get
    End Property

    Private ReadOnly Property rdbStatistics2() As System.Windows.Forms.RadioButton
        Get
            Return rbSaveTypeAnalysis
        End Get
    End Property

    Private ReadOnly Property rdbStatistics3() As System.Windows.Forms.RadioButton
        Get
            Return rbCardNoAnalysis
        End Get
    End Property

    Private ReadOnly Property rdbStatistics4() As System.Windows.Forms.RadioButton
        Get
            Return rbCardTypeAnalysis
        End Get
    End Property

    Private ReadOnly Property rdbStatistics5() As System.Windows.Forms.RadioButton
        Get
            Return rbBankNameAnalysis
        End Get
    End Property

    Private ReadOnly Property rdbStatistics6() As System.Windows.Forms.RadioButton
        Get
            Return rbFamilyMemberAnalysis
        End Get
    End Property

    Private ReadOnly Property chk3D() As System.Windows.Forms.RadioButton
        Get
            Return rb3D
        End Get
    End Property

    Private ReadOnly Property chkSplitChart() As System.Windows.Forms.RadioButton
        Get
            Return rbBiscuit
        End Get
    End Property

    Private ReadOnly Property chkLineChart() As System.Windows.Forms.RadioButton
        Get
            Return rbCurve
        End Get
    End Property

    Private ReadOnly Property txtTotal() As System.Windows.Forms.Label
        Get
            Return LabelReturnInfo
        End Get
    End Property

    Private ReadOnly Property splitSub1() As System.Windows.Forms.SplitContainer
        Get
            Return SplitContainer1
        End Get
    End Property

    Private ReadOnly Property splitSub2() As System.Windows.Forms.SplitContainer
        Get
            Return SplitContainer2
        End Get
    End Property

    Private ReadOnly Property DTP_StartYear() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartYear
        End Get
    End Property

    Private ReadOnly Property DTP_StartMonth() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartMonth
        End Get
    End Property

    Private ReadOnly Property DTP_EndYear() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndYear
        End Get
    End Property

    Private ReadOnly Property DTP_EndMonth() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndMonth
        End Get
    End Property

    ''' <summary>
    ''' CHK_DateRange and chkShowAll return the same check box as chkAmount.
    ''' </summary>
    Private ReadOnly Property CHK_DateRange() As System.Windows.Forms.CheckBox
        Get
            Return cbDateInclude
        End Get
    End Property

    ''' <summary>
    ''' CMB_Filter1 to CMB_Filter4 are TextBoxes, not combo boxes: start period, end period, bank
    ''' name and remark in that order.
    ''' </summary>
    Private ReadOnly Property CMB_Filter1() As System.Windows.Forms.TextBox
        Get
            Return txtStartPeriod
        End Get
    End Property

    Private ReadOnly Property CMB_Filter2() As System.Windows.Forms.TextBox
        Get
            Return txtEndPeriod
        End Get
    End Property

    Private ReadOnly Property CMB_Filter3() As System.Windows.Forms.TextBox
        Get
            Return txtBankName
        End Get
    End Property

    Private ReadOnly Property CMB_Filter4() As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
    End Property

    Private ReadOnly Property CMB_Status() As System.Windows.Forms.ComboBox
        Get
            Return txtIsEnabled
        End Get
    End Property

    Private ReadOnly Property chkShowAll() As System.Windows.Forms.CheckBox
        Get
            Return cbDateInclude
        End Get
    End Property

    ''' <summary>
    ''' chkOption1 to chkOption7 mix groups: chkOption2 is rbPole from the chart-type group, while
    ''' the others are the six analysis buttons.
    ''' </summary>
    Private ReadOnly Property chkOption1() As System.Windows.Forms.RadioButton
        Get
            Return rbDateAnalysis
        End Get
    End Property

    Private ReadOnly Property chkOption2() As System.Windows.Forms.RadioButton
        Get
            Return rbPole
        End Get
    End Property

    Private ReadOnly Property chkOption3() As System.Windows.Forms.RadioButton
        Get
            Return rbSaveTypeAnalysis
        End Get
    End Property

    Private ReadOnly Property chkOption4() As System.Windows.Forms.RadioButton
        Get
            Return rbCardNoAnalysis
        End Get
    End Property

    Private ReadOnly Property chkOption5() As System.Windows.Forms.RadioButton
        Get
            Return rbCardTypeAnalysis
        End Get
    End Property

    Private ReadOnly Property chkOption6() As System.Windows.Forms.RadioButton
        Get
            Return rbBankNameAnalysis
        End Get
    End Property

    Private ReadOnly Property chkOption7() As System.Windows.Forms.RadioButton
        Get
            Return rbFamilyMemberAnalysis
        End Get
    End Property

    ''' <summary>
    ''' rdoOption1 to rdoOption4 are rb2D, rb3D, rbCurve and rbBiscuit, spanning both the style and
    ''' type groups.
    ''' </summary>
    Private ReadOnly Property rdoOption1() As System.Windows.Forms.RadioButton
        Get
            Return rb2D
        End Get
    End Property

    Private ReadOnly Property rdoOption2() As System.Windows.Forms.RadioButton
        Get
            Return rb3D
        End Get
    End Property

    Private ReadOnly Property rdoOption3() As System.Windows.Forms.RadioButton
        Get
            Return rbCurve
        End Get
    End Property

    Private ReadOnly Property rdoOption4() As System.Windows.Forms.RadioButton
        Get
            Return rbBiscuit
        End Get
    End Property

    ''' <summary>
    ''' txtType, txtCategory, txtContent, txtRoom and txtName are further names for the bank name,
    ''' status, start, end and remark fields.
    ''' </summary>
    Private ReadOnly Property txtType() As System.Windows.Forms.TextBox
        Get
            Return txtBankName
        End Get
    End Property

    Private ReadOnly Property txtCategory() As System.Windows.Forms.ComboBox
        Get
            Return txtIsEnabled
        End Get
    End Property

    Private ReadOnly Property txtContent() As System.Windows.Forms.TextBox
        Get
            Return txtStartPeriod
        End Get
    End Property

    Private ReadOnly Property txtRoom() As System.Windows.Forms.TextBox
        Get
            Return txtEndPeriod
        End Get
    End Property

    Private ReadOnly Property txtName() As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
    End Property

#End Region

#Region "另一版本的控件"
    ' The chart's mouse and key handlers (Frm_Bank_Save_Analysis.ChartClick.vb and .5.vb, which nothing wires)
    ' name a selection check box, a hover check box and a tool tip of another version of this form;
    ' it does not create them.
    Friend WithEvents chkSelect, ToolStrip_Check As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Chart1_MouseHover passes this tool tip and Chart1 to ChartElement.ChartMouseHover. chkSelect
    ''' and ToolStrip_Check, declared just above, have Checked read by the click, move and key
    ''' handlers, so each must refer to a control before the chart raises those events.
    ''' </summary>
    Friend WithEvents ToolTip_Chart As System.Windows.Forms.ToolTip

    Private Class ChartElement
        ''' <summary>
        ''' Shared, so Chart1_MouseHover calls it through the class name without an instance; the
        ''' chart parameter is typed Object, so any chart can be passed.
        ''' </summary>
        Public Shared Sub ChartMouseHover(ByVal tip As ToolTip, ByVal chart As Object)
        End Sub
    End Class

    ''' <summary>
    ''' Chart1_KeyDown calls this for Left or Right with Shift held, passing the key arguments so
    ''' the arrow's direction can be read.
    ''' </summary>
    Private Sub Chart_Extend_Selection(ByVal e As KeyEventArgs)
    End Sub

    ''' <summary>
    ''' Chart1_KeyDown calls this for Left or Right without Shift.
    ''' </summary>
    Private Sub Chart_Move_Cursor(ByVal e As KeyEventArgs)
    End Sub
#End Region

#Region "数据与过程"
    ''' <summary>
    ''' Typed Object, so members used on Rs through Data_Rec are bound at run time; assigning here
    ''' replaces Rs itself.
    ''' </summary>
    Private Property Data_Rec() As Object
        Get
            Return Rs
        End Get
        Set(ByVal value As Object)
            Rs = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only, so code reaching DatabaseLink through Data_Reader can use the link but not swap
    ''' it.
    ''' </summary>
    Private ReadOnly Property Data_Reader() As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Private ReadOnly Property Grid_Setting() As clsDataGridViewSetting
        Get
            ' Exposes DataGridViewSetting without a setter.
            Return DataGridViewSetting
        End Get
    End Property

    Private Function Get_Where_Str() As String
        ' Get_Where_Str and GetAnalysisQuery both forward to GET_FilterSQL, so a change to that
        ' builder changes what both return.
        Return GET_FilterSQL()
    End Function

    Private Function GetAnalysisQuery() As String
        Return GET_FilterSQL()
    End Function

    Private Sub LoadAnalysisData(ByVal Query As String)
        ' The query string is handed unchanged to Show_Product_Report, which does the loading.
        Show_Product_Report(Query)
    End Sub

    ' The record count and the totals of the analysis grid, shown under it.
    Private Function Get_Sum_Text() As String
        ' The text comes from GET_ColumnSQL and is returned unchanged.
        Return GET_ColumnSQL()
    End Function

    Private Sub LoadSettings()
    End Sub

    ' The filters back to their defaults and the analysis run on them.
    Public Sub initForm()
        ' The reset runs first so that GetAnalysisQuery builds its filter from the default control
        ' values; swapped, the query would carry the filters left over from before. Me and
        ' EventArgs.Empty fill the handler's sender and argument slots.
        btnClean_Click(Me, EventArgs.Empty)
        ' The query is built here, after the reset, and loaded in the same step.
        LoadAnalysisData(GetAnalysisQuery())
    End Sub
#End Region

End Class
