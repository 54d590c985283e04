Partial Class Frm_Meter_Record_Analysis
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.DataPivotChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.DataView = New System.Windows.Forms.DataGridView()
        Me.rtbDataView = New System.Windows.Forms.RichTextBox()
        Me.LabelReturnInfo = New System.Windows.Forms.Label()
        Me.gbCalender = New System.Windows.Forms.GroupBox()
        Me.rbHouseAnalysis = New System.Windows.Forms.RadioButton()
        Me.rbMeterTypeAnalysis = New System.Windows.Forms.RadioButton()
        Me.rbDateAnalysis = New System.Windows.Forms.RadioButton()
        Me.gbType = New System.Windows.Forms.GroupBox()
        Me.rbPole = New System.Windows.Forms.RadioButton()
        Me.rbCurve = New System.Windows.Forms.RadioButton()
        Me.rbBiscuit = New System.Windows.Forms.RadioButton()
        Me.gbStyle = New System.Windows.Forms.GroupBox()
        Me.rb2D = New System.Windows.Forms.RadioButton()
        Me.rb3D = New System.Windows.Forms.RadioButton()
        Me.cbDateInclude = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpStartYear = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpStartMonth = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtpEndYear = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpEndMonth = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtHouseType = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMeterType = New System.Windows.Forms.ComboBox()
        Me.LabelIsEnabled = New System.Windows.Forms.Label()
        Me.txtHouseName = New System.Windows.Forms.TextBox()
        Me.CmdAnalysis = New System.Windows.Forms.Button()
        Me.CmdViewDetail = New System.Windows.Forms.Button()
        Me.CmdExport = New System.Windows.Forms.Button()
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.CmdErase = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.cmdOutputChart = New System.Windows.Forms.Button()
        Me.panelOther = New System.Windows.Forms.Panel()
        Me.lbl_txt_describe = New System.Windows.Forms.Label()
        Me.txt_describe = New System.Windows.Forms.TextBox()
        Me.lbl_cbo_meter_no = New System.Windows.Forms.Label()
        Me.cbo_meter_no = New System.Windows.Forms.ComboBox()
        Me.lbl_cbo_meter_class = New System.Windows.Forms.Label()
        Me.cbo_meter_class = New System.Windows.Forms.ComboBox()
        Me.chk_all_meter_class = New System.Windows.Forms.CheckBox()
        Me.chk_all_meter_no = New System.Windows.Forms.CheckBox()
        Me.chk_check_men_person = New System.Windows.Forms.CheckBox()
        Me.chk_check_no_person = New System.Windows.Forms.CheckBox()
        Me.chk_check_query_date = New System.Windows.Forms.CheckBox()
        Me.chk_factory_check = New System.Windows.Forms.CheckBox()
        Me.chk_power_check = New System.Windows.Forms.CheckBox()
        Me.chk_sort_query_date = New System.Windows.Forms.CheckBox()
        Me.chk_work_number = New System.Windows.Forms.CheckBox()
        Me.lbl_dtp_check_date_start = New System.Windows.Forms.Label()
        Me.dtp_check_date_start = New System.Windows.Forms.DateTimePicker()
        Me.lbl_dtp_check_date_end = New System.Windows.Forms.Label()
        Me.dtp_check_date_end = New System.Windows.Forms.DateTimePicker()
        Me.lbl_dtp_sort_date_start = New System.Windows.Forms.Label()
        Me.dtp_sort_date_start = New System.Windows.Forms.DateTimePicker()
        Me.lbl_dtp_sort_date_end = New System.Windows.Forms.Label()
        Me.dtp_sort_date_end = New System.Windows.Forms.DateTimePicker()
        Me.lbl_txt_report_number = New System.Windows.Forms.Label()
        Me.txt_report_number = New System.Windows.Forms.TextBox()
        Me.lbl_Tb_ObjectType = New System.Windows.Forms.Label()
        Me.Tb_ObjectType = New System.Windows.Forms.TextBox()
        Me.lbl_Tb_meter_deg = New System.Windows.Forms.Label()
        Me.Tb_meter_deg = New System.Windows.Forms.TextBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonMode2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonMode3 = New System.Windows.Forms.RadioButton()
        Me.chkReadingMode = New System.Windows.Forms.CheckBox()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer()
        Me.DataContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextTableView = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextTextView = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuMagnify = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuShrink = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuRecovery = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMs_Chart_Export = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMI_ExportToPicture = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_CopyPicture = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_PrintChart = New System.Windows.Forms.ToolStripMenuItem()
        Me.Out_Dg = New System.Windows.Forms.FolderBrowserDialog()
        Me.myChartSaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.Panel2.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
        CType(Me.DataPivotChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCalender.SuspendLayout()
        Me.gbType.SuspendLayout()
        Me.gbStyle.SuspendLayout()
        Me.panelOther.SuspendLayout()
        Me.DataContextMenu.SuspendLayout()
        Me.CopyContextMenu.SuspendLayout()
        Me.CMs_Chart_Export.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer
        '
        Me.SplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer.Name = "SplitContainer"
        Me.SplitContainer.Size = New System.Drawing.Size(960, 600)
        Me.SplitContainer.TabIndex = 0
        Me.SplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer.SplitterDistance = 300
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.SplitContainer1)
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Size = New System.Drawing.Size(960, 300)
        Me.SplitContainer1.TabIndex = 1
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.SplitterDistance = 110
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.gbCalender)
        Me.SplitContainer1.Panel1.Controls.Add(Me.gbType)
        Me.SplitContainer1.Panel1.Controls.Add(Me.gbStyle)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbDateInclude)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtpStartYear)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtpStartMonth)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtpEndYear)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtpEndMonth)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label9)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtHouseType)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtMeterType)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelIsEnabled)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtHouseName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdAnalysis)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdViewDetail)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdExport)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdClear)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdErase)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdClose)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdOutputChart)
        Me.SplitContainer1.Panel1.Controls.Add(Me.panelOther)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataPivotChart)
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Size = New System.Drawing.Size(960, 296)
        Me.SplitContainer2.TabIndex = 2
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.SplitterDistance = 250
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.DataView)
        Me.SplitContainer2.Panel1.Controls.Add(Me.rtbDataView)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.LabelReturnInfo)
        '
        'DataPivotChart
        '
        Me.DataPivotChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataPivotChart.Name = "DataPivotChart"
        Me.DataPivotChart.TabIndex = 3
        Me.DataPivotChart.ContextMenuStrip = Me.CMs_Chart_Export
        '
        'DataView
        '
        Me.DataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataView.Name = "DataView"
        Me.DataView.TabIndex = 4
        Me.DataView.AllowUserToAddRows = False
        Me.DataView.ReadOnly = True
        Me.DataView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataView.ContextMenuStrip = Me.DataContextMenu
        '
        'rtbDataView
        '
        Me.rtbDataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDataView.Name = "rtbDataView"
        Me.rtbDataView.TabIndex = 5
        Me.rtbDataView.ReadOnly = True
        Me.rtbDataView.Visible = False
        Me.rtbDataView.ContextMenuStrip = Me.CopyContextMenu
        '
        'LabelReturnInfo
        '
        Me.LabelReturnInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelReturnInfo.Name = "LabelReturnInfo"
        Me.LabelReturnInfo.TabIndex = 6
        '
        'gbCalender
        '
        Me.gbCalender.Controls.Add(Me.rbHouseAnalysis)
        Me.gbCalender.Controls.Add(Me.rbMeterTypeAnalysis)
        Me.gbCalender.Controls.Add(Me.rbDateAnalysis)
        Me.gbCalender.Location = New System.Drawing.Point(4, 2)
        Me.gbCalender.Name = "gbCalender"
        Me.gbCalender.Size = New System.Drawing.Size(120, 100)
        Me.gbCalender.TabIndex = 7
        Me.gbCalender.Text = "分析方式"
        '
        'rbHouseAnalysis
        '
        Me.rbHouseAnalysis.Location = New System.Drawing.Point(8, 18)
        Me.rbHouseAnalysis.Name = "rbHouseAnalysis"
        Me.rbHouseAnalysis.Size = New System.Drawing.Size(100, 16)
        Me.rbHouseAnalysis.TabIndex = 8
        Me.rbHouseAnalysis.Text = "按房屋"
        Me.rbHouseAnalysis.UseVisualStyleBackColor = True
        Me.rbHouseAnalysis.Checked = True
        '
        'rbMeterTypeAnalysis
        '
        Me.rbMeterTypeAnalysis.Location = New System.Drawing.Point(8, 42)
        Me.rbMeterTypeAnalysis.Name = "rbMeterTypeAnalysis"
        Me.rbMeterTypeAnalysis.Size = New System.Drawing.Size(100, 16)
        Me.rbMeterTypeAnalysis.TabIndex = 9
        Me.rbMeterTypeAnalysis.Text = "按表类型"
        Me.rbMeterTypeAnalysis.UseVisualStyleBackColor = True
        '
        'rbDateAnalysis
        '
        Me.rbDateAnalysis.Location = New System.Drawing.Point(8, 66)
        Me.rbDateAnalysis.Name = "rbDateAnalysis"
        Me.rbDateAnalysis.Size = New System.Drawing.Size(100, 16)
        Me.rbDateAnalysis.TabIndex = 10
        Me.rbDateAnalysis.Text = "按日期"
        Me.rbDateAnalysis.UseVisualStyleBackColor = True
        '
        'gbType
        '
        Me.gbType.Controls.Add(Me.rbPole)
        Me.gbType.Controls.Add(Me.rbCurve)
        Me.gbType.Controls.Add(Me.rbBiscuit)
        Me.gbType.Location = New System.Drawing.Point(128, 2)
        Me.gbType.Name = "gbType"
        Me.gbType.Size = New System.Drawing.Size(90, 100)
        Me.gbType.TabIndex = 11
        Me.gbType.Text = "图形"
        '
        'rbPole
        '
        Me.rbPole.Location = New System.Drawing.Point(8, 18)
        Me.rbPole.Name = "rbPole"
        Me.rbPole.Size = New System.Drawing.Size(70, 16)
        Me.rbPole.TabIndex = 12
        Me.rbPole.Text = "柱状图"
        Me.rbPole.UseVisualStyleBackColor = True
        Me.rbPole.Checked = True
        '
        'rbCurve
        '
        Me.rbCurve.Location = New System.Drawing.Point(8, 42)
        Me.rbCurve.Name = "rbCurve"
        Me.rbCurve.Size = New System.Drawing.Size(70, 16)
        Me.rbCurve.TabIndex = 13
        Me.rbCurve.Text = "曲线图"
        Me.rbCurve.UseVisualStyleBackColor = True
        '
        'rbBiscuit
        '
        Me.rbBiscuit.Location = New System.Drawing.Point(8, 66)
        Me.rbBiscuit.Name = "rbBiscuit"
        Me.rbBiscuit.Size = New System.Drawing.Size(70, 16)
        Me.rbBiscuit.TabIndex = 14
        Me.rbBiscuit.Text = "饼图"
        Me.rbBiscuit.UseVisualStyleBackColor = True
        '
        'gbStyle
        '
        Me.gbStyle.Controls.Add(Me.rb2D)
        Me.gbStyle.Controls.Add(Me.rb3D)
        Me.gbStyle.Location = New System.Drawing.Point(222, 2)
        Me.gbStyle.Name = "gbStyle"
        Me.gbStyle.Size = New System.Drawing.Size(90, 100)
        Me.gbStyle.TabIndex = 15
        Me.gbStyle.Text = "样式"
        '
        'rb2D
        '
        Me.rb2D.Location = New System.Drawing.Point(8, 18)
        Me.rb2D.Name = "rb2D"
        Me.rb2D.Size = New System.Drawing.Size(70, 16)
        Me.rb2D.TabIndex = 16
        Me.rb2D.Text = "平面"
        Me.rb2D.UseVisualStyleBackColor = True
        Me.rb2D.Checked = True
        '
        'rb3D
        '
        Me.rb3D.Location = New System.Drawing.Point(8, 42)
        Me.rb3D.Name = "rb3D"
        Me.rb3D.Size = New System.Drawing.Size(70, 16)
        Me.rb3D.TabIndex = 17
        Me.rb3D.Text = "立体"
        Me.rb3D.UseVisualStyleBackColor = True
        '
        'cbDateInclude
        '
        Me.cbDateInclude.Location = New System.Drawing.Point(318, 4)
        Me.cbDateInclude.Name = "cbDateInclude"
        Me.cbDateInclude.Size = New System.Drawing.Size(70, 17)
        Me.cbDateInclude.TabIndex = 18
        Me.cbDateInclude.Text = "按期间:"
        Me.cbDateInclude.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(498, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 17)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "起始年:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpStartYear
        '
        Me.dtpStartYear.Location = New System.Drawing.Point(560, 4)
        Me.dtpStartYear.Name = "dtpStartYear"
        Me.dtpStartYear.Size = New System.Drawing.Size(100, 21)
        Me.dtpStartYear.TabIndex = 20
        Me.dtpStartYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartYear.CustomFormat = "yyyy"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(678, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 17)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "起始月:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpStartMonth
        '
        Me.dtpStartMonth.Location = New System.Drawing.Point(740, 4)
        Me.dtpStartMonth.Name = "dtpStartMonth"
        Me.dtpStartMonth.Size = New System.Drawing.Size(100, 21)
        Me.dtpStartMonth.TabIndex = 22
        Me.dtpStartMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartMonth.CustomFormat = "MM"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(498, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 17)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "结束年:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpEndYear
        '
        Me.dtpEndYear.Location = New System.Drawing.Point(560, 31)
        Me.dtpEndYear.Name = "dtpEndYear"
        Me.dtpEndYear.Size = New System.Drawing.Size(100, 21)
        Me.dtpEndYear.TabIndex = 24
        Me.dtpEndYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndYear.CustomFormat = "yyyy"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(678, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 17)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "结束月:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpEndMonth
        '
        Me.dtpEndMonth.Location = New System.Drawing.Point(740, 31)
        Me.dtpEndMonth.Name = "dtpEndMonth"
        Me.dtpEndMonth.Size = New System.Drawing.Size(100, 21)
        Me.dtpEndMonth.TabIndex = 26
        Me.dtpEndMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndMonth.CustomFormat = "MM"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(318, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 17)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "房屋类型:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseType
        '
        Me.txtHouseType.Location = New System.Drawing.Point(380, 58)
        Me.txtHouseType.Name = "txtHouseType"
        Me.txtHouseType.Size = New System.Drawing.Size(100, 20)
        Me.txtHouseType.TabIndex = 28
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(498, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 17)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "表类型:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMeterType
        '
        Me.txtMeterType.Location = New System.Drawing.Point(560, 58)
        Me.txtMeterType.Name = "txtMeterType"
        Me.txtMeterType.Size = New System.Drawing.Size(100, 20)
        Me.txtMeterType.TabIndex = 30
        '
        'LabelIsEnabled
        '
        Me.LabelIsEnabled.Location = New System.Drawing.Point(678, 61)
        Me.LabelIsEnabled.Name = "LabelIsEnabled"
        Me.LabelIsEnabled.Size = New System.Drawing.Size(60, 17)
        Me.LabelIsEnabled.TabIndex = 31
        Me.LabelIsEnabled.Text = "房屋名称:"
        Me.LabelIsEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseName
        '
        Me.txtHouseName.Location = New System.Drawing.Point(740, 58)
        Me.txtHouseName.Name = "txtHouseName"
        Me.txtHouseName.Size = New System.Drawing.Size(100, 21)
        Me.txtHouseName.TabIndex = 32
        '
        'CmdAnalysis
        '
        Me.CmdAnalysis.Location = New System.Drawing.Point(860, 4)
        Me.CmdAnalysis.Name = "CmdAnalysis"
        Me.CmdAnalysis.Size = New System.Drawing.Size(70, 24)
        Me.CmdAnalysis.TabIndex = 33
        Me.CmdAnalysis.Text = "分析"
        Me.CmdAnalysis.UseVisualStyleBackColor = True
        '
        'CmdViewDetail
        '
        Me.CmdViewDetail.Location = New System.Drawing.Point(860, 30)
        Me.CmdViewDetail.Name = "CmdViewDetail"
        Me.CmdViewDetail.Size = New System.Drawing.Size(70, 24)
        Me.CmdViewDetail.TabIndex = 34
        Me.CmdViewDetail.Text = "明细"
        Me.CmdViewDetail.UseVisualStyleBackColor = True
        '
        'CmdExport
        '
        Me.CmdExport.Location = New System.Drawing.Point(860, 56)
        Me.CmdExport.Name = "CmdExport"
        Me.CmdExport.Size = New System.Drawing.Size(70, 24)
        Me.CmdExport.TabIndex = 35
        Me.CmdExport.Text = "导出"
        Me.CmdExport.UseVisualStyleBackColor = True
        '
        'CmdClear
        '
        Me.CmdClear.Location = New System.Drawing.Point(934, 4)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(70, 24)
        Me.CmdClear.TabIndex = 36
        Me.CmdClear.Text = "清空"
        Me.CmdClear.UseVisualStyleBackColor = True
        '
        'CmdErase
        '
        Me.CmdErase.Location = New System.Drawing.Point(934, 30)
        Me.CmdErase.Name = "CmdErase"
        Me.CmdErase.Size = New System.Drawing.Size(70, 24)
        Me.CmdErase.TabIndex = 37
        Me.CmdErase.Text = "重置"
        Me.CmdErase.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(934, 56)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(70, 24)
        Me.CmdClose.TabIndex = 38
        Me.CmdClose.Text = "关闭"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'cmdOutputChart
        '
        Me.cmdOutputChart.Location = New System.Drawing.Point(1008, 4)
        Me.cmdOutputChart.Name = "cmdOutputChart"
        Me.cmdOutputChart.Size = New System.Drawing.Size(80, 24)
        Me.cmdOutputChart.TabIndex = 39
        Me.cmdOutputChart.Text = "输出图形"
        Me.cmdOutputChart.UseVisualStyleBackColor = True
        '
        'panelOther
        '
        Me.panelOther.Controls.Add(Me.lbl_txt_describe)
        Me.panelOther.Controls.Add(Me.txt_describe)
        Me.panelOther.Controls.Add(Me.lbl_cbo_meter_no)
        Me.panelOther.Controls.Add(Me.cbo_meter_no)
        Me.panelOther.Controls.Add(Me.lbl_cbo_meter_class)
        Me.panelOther.Controls.Add(Me.cbo_meter_class)
        Me.panelOther.Controls.Add(Me.chk_all_meter_class)
        Me.panelOther.Controls.Add(Me.chk_all_meter_no)
        Me.panelOther.Controls.Add(Me.chk_check_men_person)
        Me.panelOther.Controls.Add(Me.chk_check_no_person)
        Me.panelOther.Controls.Add(Me.chk_check_query_date)
        Me.panelOther.Controls.Add(Me.chk_factory_check)
        Me.panelOther.Controls.Add(Me.chk_power_check)
        Me.panelOther.Controls.Add(Me.chk_sort_query_date)
        Me.panelOther.Controls.Add(Me.chk_work_number)
        Me.panelOther.Controls.Add(Me.lbl_dtp_check_date_start)
        Me.panelOther.Controls.Add(Me.dtp_check_date_start)
        Me.panelOther.Controls.Add(Me.lbl_dtp_check_date_end)
        Me.panelOther.Controls.Add(Me.dtp_check_date_end)
        Me.panelOther.Controls.Add(Me.lbl_dtp_sort_date_start)
        Me.panelOther.Controls.Add(Me.dtp_sort_date_start)
        Me.panelOther.Controls.Add(Me.lbl_dtp_sort_date_end)
        Me.panelOther.Controls.Add(Me.dtp_sort_date_end)
        Me.panelOther.Controls.Add(Me.lbl_txt_report_number)
        Me.panelOther.Controls.Add(Me.txt_report_number)
        Me.panelOther.Controls.Add(Me.lbl_Tb_ObjectType)
        Me.panelOther.Controls.Add(Me.Tb_ObjectType)
        Me.panelOther.Controls.Add(Me.lbl_Tb_meter_deg)
        Me.panelOther.Controls.Add(Me.Tb_meter_deg)
        Me.panelOther.Controls.Add(Me.RadioButton1)
        Me.panelOther.Controls.Add(Me.RadioButton2)
        Me.panelOther.Controls.Add(Me.RadioButton3)
        Me.panelOther.Controls.Add(Me.RadioButton4)
        Me.panelOther.Controls.Add(Me.RadioButton5)
        Me.panelOther.Controls.Add(Me.RadioButton6)
        Me.panelOther.Controls.Add(Me.RadioButton7)
        Me.panelOther.Controls.Add(Me.RadioButton8)
        Me.panelOther.Controls.Add(Me.RadioButtonMode2)
        Me.panelOther.Controls.Add(Me.RadioButtonMode3)
        Me.panelOther.Controls.Add(Me.chkReadingMode)
        Me.panelOther.Controls.Add(Me.SplitContainer4)
        Me.panelOther.Controls.Add(Me.SplitContainer5)
        Me.panelOther.Location = New System.Drawing.Point(1092, 0)
        Me.panelOther.Name = "panelOther"
        Me.panelOther.Size = New System.Drawing.Size(560, 106)
        Me.panelOther.TabIndex = 40
        Me.panelOther.AutoScroll = True
        '
        'lbl_txt_describe
        '
        Me.lbl_txt_describe.Location = New System.Drawing.Point(4, 7)
        Me.lbl_txt_describe.Name = "lbl_txt_describe"
        Me.lbl_txt_describe.Size = New System.Drawing.Size(60, 17)
        Me.lbl_txt_describe.TabIndex = 41
        Me.lbl_txt_describe.Text = "txt_describe:"
        Me.lbl_txt_describe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_describe
        '
        Me.txt_describe.Location = New System.Drawing.Point(66, 4)
        Me.txt_describe.Name = "txt_describe"
        Me.txt_describe.Size = New System.Drawing.Size(110, 21)
        Me.txt_describe.TabIndex = 42
        '
        'lbl_cbo_meter_no
        '
        Me.lbl_cbo_meter_no.Location = New System.Drawing.Point(184, 7)
        Me.lbl_cbo_meter_no.Name = "lbl_cbo_meter_no"
        Me.lbl_cbo_meter_no.Size = New System.Drawing.Size(60, 17)
        Me.lbl_cbo_meter_no.TabIndex = 43
        Me.lbl_cbo_meter_no.Text = "cbo_meter_no:"
        Me.lbl_cbo_meter_no.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_meter_no
        '
        Me.cbo_meter_no.Location = New System.Drawing.Point(246, 4)
        Me.cbo_meter_no.Name = "cbo_meter_no"
        Me.cbo_meter_no.Size = New System.Drawing.Size(110, 20)
        Me.cbo_meter_no.TabIndex = 44
        '
        'lbl_cbo_meter_class
        '
        Me.lbl_cbo_meter_class.Location = New System.Drawing.Point(364, 7)
        Me.lbl_cbo_meter_class.Name = "lbl_cbo_meter_class"
        Me.lbl_cbo_meter_class.Size = New System.Drawing.Size(60, 17)
        Me.lbl_cbo_meter_class.TabIndex = 45
        Me.lbl_cbo_meter_class.Text = "cbo_meter_class:"
        Me.lbl_cbo_meter_class.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_meter_class
        '
        Me.cbo_meter_class.Location = New System.Drawing.Point(426, 4)
        Me.cbo_meter_class.Name = "cbo_meter_class"
        Me.cbo_meter_class.Size = New System.Drawing.Size(110, 20)
        Me.cbo_meter_class.TabIndex = 46
        '
        'chk_all_meter_class
        '
        Me.chk_all_meter_class.Location = New System.Drawing.Point(4, 31)
        Me.chk_all_meter_class.Name = "chk_all_meter_class"
        Me.chk_all_meter_class.Size = New System.Drawing.Size(150, 17)
        Me.chk_all_meter_class.TabIndex = 47
        Me.chk_all_meter_class.Text = "chk_all_meter_class"
        Me.chk_all_meter_class.UseVisualStyleBackColor = True
        '
        'chk_all_meter_no
        '
        Me.chk_all_meter_no.Location = New System.Drawing.Point(184, 31)
        Me.chk_all_meter_no.Name = "chk_all_meter_no"
        Me.chk_all_meter_no.Size = New System.Drawing.Size(150, 17)
        Me.chk_all_meter_no.TabIndex = 48
        Me.chk_all_meter_no.Text = "chk_all_meter_no"
        Me.chk_all_meter_no.UseVisualStyleBackColor = True
        '
        'chk_check_men_person
        '
        Me.chk_check_men_person.Location = New System.Drawing.Point(364, 31)
        Me.chk_check_men_person.Name = "chk_check_men_person"
        Me.chk_check_men_person.Size = New System.Drawing.Size(150, 17)
        Me.chk_check_men_person.TabIndex = 49
        Me.chk_check_men_person.Text = "chk_check_men_person"
        Me.chk_check_men_person.UseVisualStyleBackColor = True
        '
        'chk_check_no_person
        '
        Me.chk_check_no_person.Location = New System.Drawing.Point(4, 58)
        Me.chk_check_no_person.Name = "chk_check_no_person"
        Me.chk_check_no_person.Size = New System.Drawing.Size(150, 17)
        Me.chk_check_no_person.TabIndex = 50
        Me.chk_check_no_person.Text = "chk_check_no_person"
        Me.chk_check_no_person.UseVisualStyleBackColor = True
        '
        'chk_check_query_date
        '
        Me.chk_check_query_date.Location = New System.Drawing.Point(184, 58)
        Me.chk_check_query_date.Name = "chk_check_query_date"
        Me.chk_check_query_date.Size = New System.Drawing.Size(150, 17)
        Me.chk_check_query_date.TabIndex = 51
        Me.chk_check_query_date.Text = "chk_check_query_date"
        Me.chk_check_query_date.UseVisualStyleBackColor = True
        '
        'chk_factory_check
        '
        Me.chk_factory_check.Location = New System.Drawing.Point(364, 58)
        Me.chk_factory_check.Name = "chk_factory_check"
        Me.chk_factory_check.Size = New System.Drawing.Size(150, 17)
        Me.chk_factory_check.TabIndex = 52
        Me.chk_factory_check.Text = "chk_factory_check"
        Me.chk_factory_check.UseVisualStyleBackColor = True
        '
        'chk_power_check
        '
        Me.chk_power_check.Location = New System.Drawing.Point(4, 85)
        Me.chk_power_check.Name = "chk_power_check"
        Me.chk_power_check.Size = New System.Drawing.Size(150, 17)
        Me.chk_power_check.TabIndex = 53
        Me.chk_power_check.Text = "chk_power_check"
        Me.chk_power_check.UseVisualStyleBackColor = True
        '
        'chk_sort_query_date
        '
        Me.chk_sort_query_date.Location = New System.Drawing.Point(184, 85)
        Me.chk_sort_query_date.Name = "chk_sort_query_date"
        Me.chk_sort_query_date.Size = New System.Drawing.Size(150, 17)
        Me.chk_sort_query_date.TabIndex = 54
        Me.chk_sort_query_date.Text = "chk_sort_query_date"
        Me.chk_sort_query_date.UseVisualStyleBackColor = True
        '
        'chk_work_number
        '
        Me.chk_work_number.Location = New System.Drawing.Point(364, 85)
        Me.chk_work_number.Name = "chk_work_number"
        Me.chk_work_number.Size = New System.Drawing.Size(150, 17)
        Me.chk_work_number.TabIndex = 55
        Me.chk_work_number.Text = "chk_work_number"
        Me.chk_work_number.UseVisualStyleBackColor = True
        '
        'lbl_dtp_check_date_start
        '
        Me.lbl_dtp_check_date_start.Location = New System.Drawing.Point(4, 115)
        Me.lbl_dtp_check_date_start.Name = "lbl_dtp_check_date_start"
        Me.lbl_dtp_check_date_start.Size = New System.Drawing.Size(60, 17)
        Me.lbl_dtp_check_date_start.TabIndex = 56
        Me.lbl_dtp_check_date_start.Text = "dtp_check_date_start:"
        Me.lbl_dtp_check_date_start.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp_check_date_start
        '
        Me.dtp_check_date_start.Location = New System.Drawing.Point(66, 112)
        Me.dtp_check_date_start.Name = "dtp_check_date_start"
        Me.dtp_check_date_start.Size = New System.Drawing.Size(110, 21)
        Me.dtp_check_date_start.TabIndex = 57
        '
        'lbl_dtp_check_date_end
        '
        Me.lbl_dtp_check_date_end.Location = New System.Drawing.Point(184, 115)
        Me.lbl_dtp_check_date_end.Name = "lbl_dtp_check_date_end"
        Me.lbl_dtp_check_date_end.Size = New System.Drawing.Size(60, 17)
        Me.lbl_dtp_check_date_end.TabIndex = 58
        Me.lbl_dtp_check_date_end.Text = "dtp_check_date_end:"
        Me.lbl_dtp_check_date_end.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp_check_date_end
        '
        Me.dtp_check_date_end.Location = New System.Drawing.Point(246, 112)
        Me.dtp_check_date_end.Name = "dtp_check_date_end"
        Me.dtp_check_date_end.Size = New System.Drawing.Size(110, 21)
        Me.dtp_check_date_end.TabIndex = 59
        '
        'lbl_dtp_sort_date_start
        '
        Me.lbl_dtp_sort_date_start.Location = New System.Drawing.Point(364, 115)
        Me.lbl_dtp_sort_date_start.Name = "lbl_dtp_sort_date_start"
        Me.lbl_dtp_sort_date_start.Size = New System.Drawing.Size(60, 17)
        Me.lbl_dtp_sort_date_start.TabIndex = 60
        Me.lbl_dtp_sort_date_start.Text = "dtp_sort_date_start:"
        Me.lbl_dtp_sort_date_start.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp_sort_date_start
        '
        Me.dtp_sort_date_start.Location = New System.Drawing.Point(426, 112)
        Me.dtp_sort_date_start.Name = "dtp_sort_date_start"
        Me.dtp_sort_date_start.Size = New System.Drawing.Size(110, 21)
        Me.dtp_sort_date_start.TabIndex = 61
        '
        'lbl_dtp_sort_date_end
        '
        Me.lbl_dtp_sort_date_end.Location = New System.Drawing.Point(4, 142)
        Me.lbl_dtp_sort_date_end.Name = "lbl_dtp_sort_date_end"
        Me.lbl_dtp_sort_date_end.Size = New System.Drawing.Size(60, 17)
        Me.lbl_dtp_sort_date_end.TabIndex = 62
        Me.lbl_dtp_sort_date_end.Text = "dtp_sort_date_end:"
        Me.lbl_dtp_sort_date_end.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp_sort_date_end
        '
        Me.dtp_sort_date_end.Location = New System.Drawing.Point(66, 139)
        Me.dtp_sort_date_end.Name = "dtp_sort_date_end"
        Me.dtp_sort_date_end.Size = New System.Drawing.Size(110, 21)
        Me.dtp_sort_date_end.TabIndex = 63
        '
        'lbl_txt_report_number
        '
        Me.lbl_txt_report_number.Location = New System.Drawing.Point(184, 142)
        Me.lbl_txt_report_number.Name = "lbl_txt_report_number"
        Me.lbl_txt_report_number.Size = New System.Drawing.Size(60, 17)
        Me.lbl_txt_report_number.TabIndex = 64
        Me.lbl_txt_report_number.Text = "txt_report_number:"
        Me.lbl_txt_report_number.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_report_number
        '
        Me.txt_report_number.Location = New System.Drawing.Point(246, 139)
        Me.txt_report_number.Name = "txt_report_number"
        Me.txt_report_number.Size = New System.Drawing.Size(110, 21)
        Me.txt_report_number.TabIndex = 65
        '
        'lbl_Tb_ObjectType
        '
        Me.lbl_Tb_ObjectType.Location = New System.Drawing.Point(364, 142)
        Me.lbl_Tb_ObjectType.Name = "lbl_Tb_ObjectType"
        Me.lbl_Tb_ObjectType.Size = New System.Drawing.Size(60, 17)
        Me.lbl_Tb_ObjectType.TabIndex = 66
        Me.lbl_Tb_ObjectType.Text = "Tb_ObjectType:"
        Me.lbl_Tb_ObjectType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tb_ObjectType
        '
        Me.Tb_ObjectType.Location = New System.Drawing.Point(426, 139)
        Me.Tb_ObjectType.Name = "Tb_ObjectType"
        Me.Tb_ObjectType.Size = New System.Drawing.Size(110, 21)
        Me.Tb_ObjectType.TabIndex = 67
        '
        'lbl_Tb_meter_deg
        '
        Me.lbl_Tb_meter_deg.Location = New System.Drawing.Point(4, 169)
        Me.lbl_Tb_meter_deg.Name = "lbl_Tb_meter_deg"
        Me.lbl_Tb_meter_deg.Size = New System.Drawing.Size(60, 17)
        Me.lbl_Tb_meter_deg.TabIndex = 68
        Me.lbl_Tb_meter_deg.Text = "Tb_meter_deg:"
        Me.lbl_Tb_meter_deg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tb_meter_deg
        '
        Me.Tb_meter_deg.Location = New System.Drawing.Point(66, 166)
        Me.Tb_meter_deg.Name = "Tb_meter_deg"
        Me.Tb_meter_deg.Size = New System.Drawing.Size(110, 21)
        Me.Tb_meter_deg.TabIndex = 69
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(184, 166)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(150, 17)
        Me.RadioButton1.TabIndex = 70
        Me.RadioButton1.Text = "RadioButton1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(364, 166)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(150, 17)
        Me.RadioButton2.TabIndex = 71
        Me.RadioButton2.Text = "RadioButton2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(4, 193)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(150, 17)
        Me.RadioButton3.TabIndex = 72
        Me.RadioButton3.Text = "RadioButton3"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(184, 193)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(150, 17)
        Me.RadioButton4.TabIndex = 73
        Me.RadioButton4.Text = "RadioButton4"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(364, 193)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(150, 17)
        Me.RadioButton5.TabIndex = 74
        Me.RadioButton5.Text = "RadioButton5"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(4, 220)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(150, 17)
        Me.RadioButton6.TabIndex = 75
        Me.RadioButton6.Text = "RadioButton6"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(184, 220)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(150, 17)
        Me.RadioButton7.TabIndex = 76
        Me.RadioButton7.Text = "RadioButton7"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(364, 220)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(150, 17)
        Me.RadioButton8.TabIndex = 77
        Me.RadioButton8.Text = "RadioButton8"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButtonMode2
        '
        Me.RadioButtonMode2.Location = New System.Drawing.Point(4, 247)
        Me.RadioButtonMode2.Name = "RadioButtonMode2"
        Me.RadioButtonMode2.Size = New System.Drawing.Size(150, 17)
        Me.RadioButtonMode2.TabIndex = 78
        Me.RadioButtonMode2.Text = "RadioButtonMode2"
        Me.RadioButtonMode2.UseVisualStyleBackColor = True
        '
        'RadioButtonMode3
        '
        Me.RadioButtonMode3.Location = New System.Drawing.Point(184, 247)
        Me.RadioButtonMode3.Name = "RadioButtonMode3"
        Me.RadioButtonMode3.Size = New System.Drawing.Size(150, 17)
        Me.RadioButtonMode3.TabIndex = 79
        Me.RadioButtonMode3.Text = "RadioButtonMode3"
        Me.RadioButtonMode3.UseVisualStyleBackColor = True
        '
        'chkReadingMode
        '
        Me.chkReadingMode.Location = New System.Drawing.Point(364, 247)
        Me.chkReadingMode.Name = "chkReadingMode"
        Me.chkReadingMode.Size = New System.Drawing.Size(150, 17)
        Me.chkReadingMode.TabIndex = 80
        Me.chkReadingMode.Text = "sFIMZi2tDSu"
        Me.chkReadingMode.UseVisualStyleBackColor = True
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Location = New System.Drawing.Point(4, 382)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Size = New System.Drawing.Size(260, 60)
        Me.SplitContainer4.TabIndex = 81
        '
        'SplitContainer5
        '
        Me.SplitContainer5.Location = New System.Drawing.Point(270, 382)
        Me.SplitContainer5.Name = "SplitContainer5"
        Me.SplitContainer5.Size = New System.Drawing.Size(260, 60)
        Me.SplitContainer5.TabIndex = 82
        '
        'DataContextMenu
        '
        Me.DataContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextTableView, Me.ContextTextView})
        Me.DataContextMenu.Name = "DataContextMenu"
        '
        'ContextTableView
        '
        Me.ContextTableView.Name = "ContextTableView"
        Me.ContextTableView.Text = "表格显示"
        '
        'ContextTextView
        '
        Me.ContextTextView.Name = "ContextTextView"
        Me.ContextTextView.Text = "文本显示"
        '
        'CopyContextMenu
        '
        Me.CopyContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuSelectAll, Me.ToolStripMenuCopy, Me.ToolStripMenuMagnify, Me.ToolStripMenuShrink, Me.ToolStripMenuRecovery, Me.ToolStripMenuItem1})
        Me.CopyContextMenu.Name = "CopyContextMenu"
        '
        'ToolStripMenuSelectAll
        '
        Me.ToolStripMenuSelectAll.Name = "ToolStripMenuSelectAll"
        Me.ToolStripMenuSelectAll.Text = "全选"
        '
        'ToolStripMenuCopy
        '
        Me.ToolStripMenuCopy.Name = "ToolStripMenuCopy"
        Me.ToolStripMenuCopy.Text = "复制"
        '
        'ToolStripMenuMagnify
        '
        Me.ToolStripMenuMagnify.Name = "ToolStripMenuMagnify"
        Me.ToolStripMenuMagnify.Text = "放大"
        '
        'ToolStripMenuShrink
        '
        Me.ToolStripMenuShrink.Name = "ToolStripMenuShrink"
        Me.ToolStripMenuShrink.Text = "缩小"
        '
        'ToolStripMenuRecovery
        '
        Me.ToolStripMenuRecovery.Name = "ToolStripMenuRecovery"
        Me.ToolStripMenuRecovery.Text = "还原"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "打印"
        '
        'CMs_Chart_Export
        '
        Me.CMs_Chart_Export.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_ExportToPicture, Me.TSMI_CopyPicture, Me.TSMI_PrintChart})
        Me.CMs_Chart_Export.Name = "CMs_Chart_Export"
        '
        'TSMI_ExportToPicture
        '
        Me.TSMI_ExportToPicture.Name = "TSMI_ExportToPicture"
        Me.TSMI_ExportToPicture.Text = "导出为图片"
        '
        'TSMI_CopyPicture
        '
        Me.TSMI_CopyPicture.Name = "TSMI_CopyPicture"
        Me.TSMI_CopyPicture.Text = "复制图片"
        '
        'TSMI_PrintChart
        '
        Me.TSMI_PrintChart.Name = "TSMI_PrintChart"
        Me.TSMI_PrintChart.Text = "打印图形"
        '
        'Out_Dg
        '
        '
        'myChartSaveFileDialog
        '
        '
        'Frm_Meter_Record_Analysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 600)
        Me.Text = "水电气油分析"
        Me.Controls.Add(Me.SplitContainer)
        Me.Name = "Frm_Meter_Record_Analysis"
        CType(Me.DataPivotChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer5.Panel1.ResumeLayout(False)
        Me.SplitContainer5.Panel1.PerformLayout()
        Me.SplitContainer5.Panel2.ResumeLayout(False)
        Me.SplitContainer5.Panel2.PerformLayout()
        Me.SplitContainer5.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel1.PerformLayout()
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.Panel2.PerformLayout()
        Me.SplitContainer4.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel1.PerformLayout()
        Me.SplitContainer.Panel2.ResumeLayout(False)
        Me.SplitContainer.Panel2.PerformLayout()
        Me.SplitContainer.ResumeLayout(False)
        Me.CMs_Chart_Export.ResumeLayout(False)
        Me.CopyContextMenu.ResumeLayout(False)
        Me.DataContextMenu.ResumeLayout(False)
        Me.panelOther.ResumeLayout(False)
        Me.panelOther.PerformLayout()
        Me.gbStyle.ResumeLayout(False)
        Me.gbStyle.PerformLayout()
        Me.gbType.ResumeLayout(False)
        Me.gbType.PerformLayout()
        Me.gbCalender.ResumeLayout(False)
        Me.gbCalender.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CMs_Chart_Export As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMI_ExportToPicture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_CopyPicture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMs_Data_Export As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMI_PrintChart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_ExportData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_CopyData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_SelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_ClearData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents C1 As System.Windows.Forms.ComboBox
    Friend WithEvents C1L As System.Windows.Forms.Label
    Friend WithEvents C2 As System.Windows.Forms.ComboBox
    Friend WithEvents C2L As System.Windows.Forms.Label
    Friend WithEvents C3 As System.Windows.Forms.TextBox
    Friend WithEvents C3L As System.Windows.Forms.Label
    Friend WithEvents Chart_Rich_Message As System.Windows.Forms.RichTextBox
    Friend WithEvents Chart_Data_DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox_Export As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_Txt As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Access As System.Windows.Forms.RadioButton
    Private WithEvents Chart_Main As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents panelOther As System.Windows.Forms.Panel
    Friend WithEvents lbl_txt_describe As System.Windows.Forms.Label
    Friend WithEvents txt_describe As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cbo_meter_no As System.Windows.Forms.Label
    Friend WithEvents cbo_meter_no As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cbo_meter_class As System.Windows.Forms.Label
    Friend WithEvents cbo_meter_class As System.Windows.Forms.ComboBox
    Friend WithEvents chk_all_meter_class As System.Windows.Forms.CheckBox
    Friend WithEvents chk_all_meter_no As System.Windows.Forms.CheckBox
    Friend WithEvents chk_check_men_person As System.Windows.Forms.CheckBox
    Friend WithEvents chk_check_no_person As System.Windows.Forms.CheckBox
    Friend WithEvents chk_check_query_date As System.Windows.Forms.CheckBox
    Friend WithEvents chk_factory_check As System.Windows.Forms.CheckBox
    Friend WithEvents chk_power_check As System.Windows.Forms.CheckBox
    Friend WithEvents chk_sort_query_date As System.Windows.Forms.CheckBox
    Friend WithEvents chk_work_number As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_dtp_check_date_start As System.Windows.Forms.Label
    Friend WithEvents dtp_check_date_start As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_dtp_check_date_end As System.Windows.Forms.Label
    Friend WithEvents dtp_check_date_end As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_dtp_sort_date_start As System.Windows.Forms.Label
    Friend WithEvents dtp_sort_date_start As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_dtp_sort_date_end As System.Windows.Forms.Label
    Friend WithEvents dtp_sort_date_end As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_txt_report_number As System.Windows.Forms.Label
    Friend WithEvents txt_report_number As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Tb_ObjectType As System.Windows.Forms.Label
    Friend WithEvents Tb_ObjectType As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Tb_meter_deg As System.Windows.Forms.Label
    Friend WithEvents Tb_meter_deg As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonMode2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonMode3 As System.Windows.Forms.RadioButton
    Friend WithEvents chkReadingMode As System.Windows.Forms.CheckBox
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer5 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
