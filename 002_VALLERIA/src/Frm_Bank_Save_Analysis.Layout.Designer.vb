Partial Public Class Frm_Bank_Save_Analysis
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint1 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim DataPoint2 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim DataPoint3 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim DataPoint4 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim DataPoint5 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim DataPoint6 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim DataPoint7 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim DataPoint8 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim DataPoint9 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim CellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim CellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim CellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Bank_Save_Analysis))
        Me.splitMain = New System.Windows.Forms.SplitContainer()
        Me.splitTop = New System.Windows.Forms.SplitContainer()
        Me.btnAction5 = New System.Windows.Forms.Button()
        Me.grpSort = New System.Windows.Forms.GroupBox()
        Me.rbSort2 = New System.Windows.Forms.RadioButton()
        Me.rbSort1 = New System.Windows.Forms.RadioButton()
        Me.btnAction2 = New System.Windows.Forms.Button()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.lblRangeTo = New System.Windows.Forms.Label()
        Me.txtRangeMax = New System.Windows.Forms.TextBox()
        Me.lblRange = New System.Windows.Forms.Label()
        Me.txtRangeMin = New System.Windows.Forms.TextBox()
        Me.btnAction6 = New System.Windows.Forms.Button()
        Me.btnAction4 = New System.Windows.Forms.Button()
        Me.btnAction3 = New System.Windows.Forms.Button()
        Me.btnAction1 = New System.Windows.Forms.Button()
        Me.btnQuery = New System.Windows.Forms.Button()
        Me.cboCategory = New System.Windows.Forms.ComboBox()
        Me.lblCategory = New System.Windows.Forms.Label()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.chkAmount = New System.Windows.Forms.CheckBox()
        Me.lblEndMonth = New System.Windows.Forms.Label()
        Me.lblEndYear = New System.Windows.Forms.Label()
        Me.dtpEndMonth = New System.Windows.Forms.DateTimePicker()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.dtpEndYear = New System.Windows.Forms.DateTimePicker()
        Me.lblStartMonth = New System.Windows.Forms.Label()
        Me.lblStartYear = New System.Windows.Forms.Label()
        Me.dtpStartMonth = New System.Windows.Forms.DateTimePicker()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.dtpStartYear = New System.Windows.Forms.DateTimePicker()
        Me.grpUnit = New System.Windows.Forms.GroupBox()
        Me.rbUnit3 = New System.Windows.Forms.RadioButton()
        Me.rbUnit2 = New System.Windows.Forms.RadioButton()
        Me.rbUnit1 = New System.Windows.Forms.RadioButton()
        Me.grpType = New System.Windows.Forms.GroupBox()
        Me.rbType6 = New System.Windows.Forms.RadioButton()
        Me.rbType5 = New System.Windows.Forms.RadioButton()
        Me.rbType4 = New System.Windows.Forms.RadioButton()
        Me.rbType3 = New System.Windows.Forms.RadioButton()
        Me.rbType2 = New System.Windows.Forms.RadioButton()
        Me.rbType1 = New System.Windows.Forms.RadioButton()
        Me.chartData = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.cmsGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiGridItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiGridItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.splitBottom = New System.Windows.Forms.SplitContainer()
        Me.dgvData = New System.Windows.Forms.DataGridView()
        Me.rtbReport = New System.Windows.Forms.RichTextBox()
        Me.cmsReport = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiReportItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiReportItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiReportItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.splitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitMain.Panel1.SuspendLayout()
        Me.splitMain.Panel2.SuspendLayout()
        Me.splitMain.SuspendLayout()
        CType(Me.splitTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitTop.Panel1.SuspendLayout()
        Me.splitTop.Panel2.SuspendLayout()
        Me.splitTop.SuspendLayout()
        Me.grpSort.SuspendLayout()
        Me.grpUnit.SuspendLayout()
        Me.grpType.SuspendLayout()
        CType(Me.chartData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsGrid.SuspendLayout()
        CType(Me.splitBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitBottom.Panel1.SuspendLayout()
        Me.splitBottom.Panel2.SuspendLayout()
        Me.splitBottom.SuspendLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsReport.SuspendLayout()
        Me.SuspendLayout()
        '
        'splitMain
        '
        Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.splitMain.IsSplitterFixed = True
        Me.splitMain.Location = New System.Drawing.Point(0, 0)
        Me.splitMain.Name = "splitMain"
        Me.splitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitMain.Panel1
        '
        Me.splitMain.Panel1.Controls.Add(Me.splitTop)
        '
        'splitMain.Panel2
        '
        Me.splitMain.Panel2.ContextMenuStrip = Me.cmsGrid
        Me.splitMain.Panel2.Controls.Add(Me.splitBottom)
        Me.splitMain.Size = New System.Drawing.Size(982, 479)
        Me.splitMain.SplitterDistance = 305
        Me.splitMain.TabIndex = 0
        '
        'splitTop
        '
        Me.splitTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitTop.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitTop.IsSplitterFixed = True
        Me.splitTop.Location = New System.Drawing.Point(0, 0)
        Me.splitTop.Name = "splitTop"
        Me.splitTop.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitTop.Panel1
        '
        Me.splitTop.Panel1.Controls.Add(Me.btnAction5)
        Me.splitTop.Panel1.Controls.Add(Me.grpSort)
        Me.splitTop.Panel1.Controls.Add(Me.btnAction2)
        Me.splitTop.Panel1.Controls.Add(Me.lblFilter)
        Me.splitTop.Panel1.Controls.Add(Me.txtFilter)
        Me.splitTop.Panel1.Controls.Add(Me.lblRangeTo)
        Me.splitTop.Panel1.Controls.Add(Me.txtRangeMax)
        Me.splitTop.Panel1.Controls.Add(Me.lblRange)
        Me.splitTop.Panel1.Controls.Add(Me.txtRangeMin)
        Me.splitTop.Panel1.Controls.Add(Me.btnAction6)
        Me.splitTop.Panel1.Controls.Add(Me.btnAction4)
        Me.splitTop.Panel1.Controls.Add(Me.btnAction3)
        Me.splitTop.Panel1.Controls.Add(Me.btnAction1)
        Me.splitTop.Panel1.Controls.Add(Me.btnQuery)
        Me.splitTop.Panel1.Controls.Add(Me.cboCategory)
        Me.splitTop.Panel1.Controls.Add(Me.lblCategory)
        Me.splitTop.Panel1.Controls.Add(Me.lblAmount)
        Me.splitTop.Panel1.Controls.Add(Me.txtAmount)
        Me.splitTop.Panel1.Controls.Add(Me.chkAmount)
        Me.splitTop.Panel1.Controls.Add(Me.lblEndMonth)
        Me.splitTop.Panel1.Controls.Add(Me.lblEndYear)
        Me.splitTop.Panel1.Controls.Add(Me.dtpEndMonth)
        Me.splitTop.Panel1.Controls.Add(Me.lblTo)
        Me.splitTop.Panel1.Controls.Add(Me.dtpEndYear)
        Me.splitTop.Panel1.Controls.Add(Me.lblStartMonth)
        Me.splitTop.Panel1.Controls.Add(Me.lblStartYear)
        Me.splitTop.Panel1.Controls.Add(Me.dtpStartMonth)
        Me.splitTop.Panel1.Controls.Add(Me.lblFrom)
        Me.splitTop.Panel1.Controls.Add(Me.dtpStartYear)
        Me.splitTop.Panel1.Controls.Add(Me.grpUnit)
        Me.splitTop.Panel1.Controls.Add(Me.grpType)
        '
        'splitTop.Panel2
        '
        Me.splitTop.Panel2.Controls.Add(Me.chartData)
        Me.splitTop.Size = New System.Drawing.Size(982, 305)
        Me.splitTop.SplitterDistance = 126
        Me.splitTop.TabIndex = 0
        '
        'btnAction5
        '
        Me.btnAction5.Location = New System.Drawing.Point(679, 90)
        Me.btnAction5.Name = "btnAction5"
        Me.btnAction5.Size = New System.Drawing.Size(87, 24)
        Me.btnAction5.TabIndex = 25
        Me.btnAction5.Text = "刷新"
        Me.btnAction5.UseVisualStyleBackColor = True
        '
        'grpSort
        '
        Me.grpSort.Controls.Add(Me.rbSort2)
        Me.grpSort.Controls.Add(Me.rbSort1)
        Me.grpSort.Location = New System.Drawing.Point(850, 9)
        Me.grpSort.Name = "grpSort"
        Me.grpSort.Size = New System.Drawing.Size(119, 39)
        Me.grpSort.TabIndex = 84
        Me.grpSort.TabStop = False
        '
        'rbSort2
        '
        Me.rbSort2.AutoSize = True
        Me.rbSort2.Location = New System.Drawing.Point(62, 14)
        Me.rbSort2.Name = "rbSort2"
        Me.rbSort2.Size = New System.Drawing.Size(47, 16)
        Me.rbSort2.TabIndex = 6
        Me.rbSort2.Text = "3D"
        Me.rbSort2.UseVisualStyleBackColor = True
        '
        'rbSort1
        '
        Me.rbSort1.AutoSize = True
        Me.rbSort1.Checked = True
        Me.rbSort1.Location = New System.Drawing.Point(11, 14)
        Me.rbSort1.Name = "rbSort1"
        Me.rbSort1.Size = New System.Drawing.Size(47, 16)
        Me.rbSort1.TabIndex = 5
        Me.rbSort1.TabStop = True
        Me.rbSort1.Text = "2D"
        Me.rbSort1.UseVisualStyleBackColor = True
        '
        'btnAction2
        '
        Me.btnAction2.Location = New System.Drawing.Point(447, 90)
        Me.btnAction2.Name = "btnAction2"
        Me.btnAction2.Size = New System.Drawing.Size(64, 24)
        Me.btnAction2.TabIndex = 22
        Me.btnAction2.Text = "重置"
        Me.btnAction2.UseVisualStyleBackColor = True
        '
        'lblFilter
        '
        Me.lblFilter.Location = New System.Drawing.Point(171, 91)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(32, 20)
        Me.lblFilter.TabIndex = 83
        Me.lblFilter.Text = "备注"
        Me.lblFilter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFilter
        '
        Me.txtFilter.Location = New System.Drawing.Point(204, 91)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(78, 21)
        Me.txtFilter.TabIndex = 19
        '
        'lblRangeTo
        '
        Me.lblRangeTo.Location = New System.Drawing.Point(750, 58)
        Me.lblRangeTo.Name = "lblRangeTo"
        Me.lblRangeTo.Size = New System.Drawing.Size(20, 20)
        Me.lblRangeTo.TabIndex = 79
        Me.lblRangeTo.Text = "至"
        Me.lblRangeTo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRangeMax
        '
        Me.txtRangeMax.Location = New System.Drawing.Point(771, 57)
        Me.txtRangeMax.Name = "txtRangeMax"
        Me.txtRangeMax.Size = New System.Drawing.Size(64, 21)
        Me.txtRangeMax.TabIndex = 17
        '
        'lblRange
        '
        Me.lblRange.Location = New System.Drawing.Point(650, 58)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.Size = New System.Drawing.Size(32, 20)
        Me.lblRange.TabIndex = 78
        Me.lblRange.Text = "存期"
        Me.lblRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRangeMin
        '
        Me.txtRangeMin.Location = New System.Drawing.Point(683, 57)
        Me.txtRangeMin.Name = "txtRangeMin"
        Me.txtRangeMin.Size = New System.Drawing.Size(64, 21)
        Me.txtRangeMin.TabIndex = 16
        '
        'btnAction6
        '
        Me.btnAction6.Location = New System.Drawing.Point(772, 90)
        Me.btnAction6.Name = "btnAction6"
        Me.btnAction6.Size = New System.Drawing.Size(64, 24)
        Me.btnAction6.TabIndex = 26
        Me.btnAction6.Text = "关闭"
        Me.btnAction6.UseVisualStyleBackColor = True
        '
        'btnAction4
        '
        Me.btnAction4.Location = New System.Drawing.Point(587, 90)
        Me.btnAction4.Name = "btnAction4"
        Me.btnAction4.Size = New System.Drawing.Size(87, 24)
        Me.btnAction4.TabIndex = 24
        Me.btnAction4.Text = "保存图表"
        Me.btnAction4.UseVisualStyleBackColor = True
        '
        'btnAction3
        '
        Me.btnAction3.Location = New System.Drawing.Point(517, 90)
        Me.btnAction3.Name = "btnAction3"
        Me.btnAction3.Size = New System.Drawing.Size(64, 24)
        Me.btnAction3.TabIndex = 23
        Me.btnAction3.Text = "导出"
        Me.btnAction3.UseVisualStyleBackColor = True
        '
        'btnAction1
        '
        Me.btnAction1.Location = New System.Drawing.Point(377, 90)
        Me.btnAction1.Name = "btnAction1"
        Me.btnAction1.Size = New System.Drawing.Size(64, 24)
        Me.btnAction1.TabIndex = 21
        Me.btnAction1.Text = "查看明细"
        Me.btnAction1.UseVisualStyleBackColor = True
        '
        'btnQuery
        '
        Me.btnQuery.Location = New System.Drawing.Point(307, 90)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Size = New System.Drawing.Size(64, 24)
        Me.btnQuery.TabIndex = 20
        Me.btnQuery.Text = "分析"
        Me.btnQuery.UseVisualStyleBackColor = True
        '
        'cboCategory
        '
        Me.cboCategory.DisplayMember = ""
        Me.cboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategory.FormattingEnabled = True
        Me.cboCategory.Items.AddRange(New Object() {"", "可用", "不可用"})
        Me.cboCategory.Location = New System.Drawing.Point(98, 92)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(70, 20)
        Me.cboCategory.TabIndex = 18
        Me.cboCategory.ValueMember = ""
        '
        'lblCategory
        '
        Me.lblCategory.Location = New System.Drawing.Point(40, 92)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(58, 20)
        Me.lblCategory.TabIndex = 62
        Me.lblCategory.Text = "状态"
        Me.lblCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAmount
        '
        Me.lblAmount.Location = New System.Drawing.Point(487, 58)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(56, 20)
        Me.lblAmount.TabIndex = 57
        Me.lblAmount.Text = "银行"
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(544, 57)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(95, 21)
        Me.txtAmount.TabIndex = 15
        '
        'chkAmount
        '
        Me.chkAmount.AutoSize = True
        Me.chkAmount.Location = New System.Drawing.Point(430, 60)
        Me.chkAmount.Name = "chkAmount"
        Me.chkAmount.Size = New System.Drawing.Size(48, 16)
        Me.chkAmount.TabIndex = 14
        Me.chkAmount.Text = "日期"
        Me.chkAmount.UseVisualStyleBackColor = True
        '
        'lblEndMonth
        '
        Me.lblEndMonth.Location = New System.Drawing.Point(407, 57)
        Me.lblEndMonth.Name = "lblEndMonth"
        Me.lblEndMonth.Size = New System.Drawing.Size(19, 20)
        Me.lblEndMonth.TabIndex = 52
        Me.lblEndMonth.Text = "月"
        Me.lblEndMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEndYear
        '
        Me.lblEndYear.Location = New System.Drawing.Point(345, 58)
        Me.lblEndYear.Name = "lblEndYear"
        Me.lblEndYear.Size = New System.Drawing.Size(19, 20)
        Me.lblEndYear.TabIndex = 51
        Me.lblEndYear.Text = "年"
        Me.lblEndYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpEndMonth
        '
        Me.dtpEndMonth.CustomFormat = "MM"
        Me.dtpEndMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndMonth.Location = New System.Drawing.Point(367, 56)
        Me.dtpEndMonth.Name = "dtpEndMonth"
        Me.dtpEndMonth.ShowUpDown = True
        Me.dtpEndMonth.Size = New System.Drawing.Size(38, 21)
        Me.dtpEndMonth.TabIndex = 13
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(231, 57)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(60, 20)
        Me.lblTo.TabIndex = 49
        Me.lblTo.Text = "截止年月"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpEndYear
        '
        Me.dtpEndYear.CustomFormat = "yyyy"
        Me.dtpEndYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndYear.Location = New System.Drawing.Point(294, 56)
        Me.dtpEndYear.Name = "dtpEndYear"
        Me.dtpEndYear.ShowUpDown = True
        Me.dtpEndYear.Size = New System.Drawing.Size(50, 21)
        Me.dtpEndYear.TabIndex = 12
        '
        'lblStartMonth
        '
        Me.lblStartMonth.Location = New System.Drawing.Point(211, 57)
        Me.lblStartMonth.Name = "lblStartMonth"
        Me.lblStartMonth.Size = New System.Drawing.Size(19, 20)
        Me.lblStartMonth.TabIndex = 47
        Me.lblStartMonth.Text = "月"
        Me.lblStartMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStartYear
        '
        Me.lblStartYear.Location = New System.Drawing.Point(149, 58)
        Me.lblStartYear.Name = "lblStartYear"
        Me.lblStartYear.Size = New System.Drawing.Size(19, 20)
        Me.lblStartYear.TabIndex = 46
        Me.lblStartYear.Text = "年"
        Me.lblStartYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpStartMonth
        '
        Me.dtpStartMonth.CustomFormat = "MM"
        Me.dtpStartMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartMonth.Location = New System.Drawing.Point(171, 56)
        Me.dtpStartMonth.Name = "dtpStartMonth"
        Me.dtpStartMonth.ShowUpDown = True
        Me.dtpStartMonth.Size = New System.Drawing.Size(38, 21)
        Me.dtpStartMonth.TabIndex = 11
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(12, 57)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(83, 20)
        Me.lblFrom.TabIndex = 44
        Me.lblFrom.Text = "起始年月"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpStartYear
        '
        Me.dtpStartYear.CustomFormat = "yyyy"
        Me.dtpStartYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartYear.Location = New System.Drawing.Point(98, 56)
        Me.dtpStartYear.Name = "dtpStartYear"
        Me.dtpStartYear.ShowUpDown = True
        Me.dtpStartYear.Size = New System.Drawing.Size(50, 21)
        Me.dtpStartYear.TabIndex = 10
        '
        'grpUnit
        '
        Me.grpUnit.Controls.Add(Me.rbUnit3)
        Me.grpUnit.Controls.Add(Me.rbUnit2)
        Me.grpUnit.Controls.Add(Me.rbUnit1)
        Me.grpUnit.Location = New System.Drawing.Point(650, 9)
        Me.grpUnit.Name = "grpUnit"
        Me.grpUnit.Size = New System.Drawing.Size(189, 39)
        Me.grpUnit.TabIndex = 11
        Me.grpUnit.TabStop = False
        '
        'rbUnit3
        '
        Me.rbUnit3.AutoSize = True
        Me.rbUnit3.Location = New System.Drawing.Point(120, 14)
        Me.rbUnit3.Name = "rbUnit3"
        Me.rbUnit3.Size = New System.Drawing.Size(59, 16)
        Me.rbUnit3.TabIndex = 9
        Me.rbUnit3.Text = "饼图"
        Me.rbUnit3.UseVisualStyleBackColor = True
        '
        'rbUnit2
        '
        Me.rbUnit2.AutoSize = True
        Me.rbUnit2.Location = New System.Drawing.Point(71, 14)
        Me.rbUnit2.Name = "rbUnit2"
        Me.rbUnit2.Size = New System.Drawing.Size(47, 16)
        Me.rbUnit2.TabIndex = 8
        Me.rbUnit2.Text = "曲线"
        Me.rbUnit2.UseVisualStyleBackColor = True
        '
        'rbUnit1
        '
        Me.rbUnit1.AutoSize = True
        Me.rbUnit1.Checked = True
        Me.rbUnit1.Location = New System.Drawing.Point(11, 14)
        Me.rbUnit1.Name = "rbUnit1"
        Me.rbUnit1.Size = New System.Drawing.Size(59, 16)
        Me.rbUnit1.TabIndex = 7
        Me.rbUnit1.TabStop = True
        Me.rbUnit1.Text = "柱状"
        Me.rbUnit1.UseVisualStyleBackColor = True
        '
        'grpType
        '
        Me.grpType.Controls.Add(Me.rbType6)
        Me.grpType.Controls.Add(Me.rbType5)
        Me.grpType.Controls.Add(Me.rbType4)
        Me.grpType.Controls.Add(Me.rbType3)
        Me.grpType.Controls.Add(Me.rbType2)
        Me.grpType.Controls.Add(Me.rbType1)
        Me.grpType.Location = New System.Drawing.Point(12, 9)
        Me.grpType.Name = "grpType"
        Me.grpType.Size = New System.Drawing.Size(625, 39)
        Me.grpType.TabIndex = 10
        Me.grpType.TabStop = False
        '
        'rbType6
        '
        Me.rbType6.AutoSize = True
        Me.rbType6.Location = New System.Drawing.Point(520, 14)
        Me.rbType6.Name = "rbType6"
        Me.rbType6.Size = New System.Drawing.Size(95, 16)
        Me.rbType6.TabIndex = 6
        Me.rbType6.Text = "按家庭成员"
        Me.rbType6.UseVisualStyleBackColor = True
        '
        'rbType5
        '
        Me.rbType5.AutoSize = True
        Me.rbType5.Location = New System.Drawing.Point(410, 14)
        Me.rbType5.Name = "rbType5"
        Me.rbType5.Size = New System.Drawing.Size(107, 16)
        Me.rbType5.TabIndex = 5
        Me.rbType5.Text = "按银行名称"
        Me.rbType5.UseVisualStyleBackColor = True
        '
        'rbType4
        '
        Me.rbType4.AutoSize = True
        Me.rbType4.Location = New System.Drawing.Point(313, 14)
        Me.rbType4.Name = "rbType4"
        Me.rbType4.Size = New System.Drawing.Size(95, 16)
        Me.rbType4.TabIndex = 4
        Me.rbType4.Text = "按卡类型"
        Me.rbType4.UseVisualStyleBackColor = True
        '
        'rbType3
        '
        Me.rbType3.AutoSize = True
        Me.rbType3.Location = New System.Drawing.Point(228, 14)
        Me.rbType3.Name = "rbType3"
        Me.rbType3.Size = New System.Drawing.Size(83, 16)
        Me.rbType3.TabIndex = 3
        Me.rbType3.Text = "按卡号"
        Me.rbType3.UseVisualStyleBackColor = True
        '
        'rbType2
        '
        Me.rbType2.AutoSize = True
        Me.rbType2.Location = New System.Drawing.Point(122, 14)
        Me.rbType2.Name = "rbType2"
        Me.rbType2.Size = New System.Drawing.Size(107, 16)
        Me.rbType2.TabIndex = 2
        Me.rbType2.Text = "按存款类型"
        Me.rbType2.UseVisualStyleBackColor = True
        '
        'rbType1
        '
        Me.rbType1.AutoSize = True
        Me.rbType1.Checked = True
        Me.rbType1.Location = New System.Drawing.Point(13, 14)
        Me.rbType1.Name = "rbType1"
        Me.rbType1.Size = New System.Drawing.Size(107, 16)
        Me.rbType1.TabIndex = 1
        Me.rbType1.TabStop = True
        Me.rbType1.Text = "按月份"
        Me.rbType1.UseVisualStyleBackColor = True
        '
        'chartData
        '
        Me.chartData.BackColor = System.Drawing.SystemColors.Control
        Me.chartData.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.HorizontalCenter
        Me.chartData.BackImageTransparentColor = System.Drawing.Color.White
        Me.chartData.BackSecondaryColor = System.Drawing.Color.White
        Me.chartData.BorderlineColor = System.Drawing.Color.ForestGreen
        Me.chartData.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chartData.BorderlineWidth = 2
        Me.chartData.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        Me.chartData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chartData.IsSoftShadows = False
        Me.chartData.Location = New System.Drawing.Point(0, 0)
        Me.chartData.Name = "chartData"
        Series3.BorderColor = System.Drawing.Color.FromArgb(64, 64, 64, 64)
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series3.Color = System.Drawing.Color.FromArgb(180, 65, 140, 240)
        Series3.CustomProperties = "PieStartAngle=204, PieLineColor=128, 0, 0"
        Series3.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold)
        Series3.Label = ""
        Series3.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series3.Name = "Series1"
        DataPoint1.CustomProperties = "Exploded=false"
        DataPoint1.IsValueShownAsLabel = False
        DataPoint1.LegendText = "销售额"
        DataPoint2.CustomProperties = "Exploded=false"
        DataPoint2.IsValueShownAsLabel = False
        DataPoint2.LegendText = "销售额"
        DataPoint3.CustomProperties = "Exploded=false"
        DataPoint3.IsValueShownAsLabel = False
        DataPoint3.LegendText = "销售额"
        DataPoint4.CustomProperties = "Exploded=false"
        DataPoint4.LegendText = "销售额"
        DataPoint5.CustomProperties = "Exploded=false"
        DataPoint5.LegendText = "销售额"
        DataPoint6.LegendText = "销售额"
        DataPoint7.CustomProperties = "Exploded=false"
        DataPoint7.LegendText = "销售额"
        DataPoint8.LegendText = "销售额"
        DataPoint9.LegendText = "销售额"
        Series3.Points.Add(DataPoint1)
        Series3.Points.Add(DataPoint2)
        Series3.Points.Add(DataPoint3)
        Series3.Points.Add(DataPoint4)
        Series3.Points.Add(DataPoint5)
        Series3.Points.Add(DataPoint6)
        Series3.Points.Add(DataPoint7)
        Series3.Points.Add(DataPoint8)
        Series3.Points.Add(DataPoint9)
        Series3.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Double
        Series3.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Double
        Me.chartData.Series.Add(Series3)
        Me.chartData.Size = New System.Drawing.Size(982, 175)
        Me.chartData.TabIndex = 3
        '
        'cmsGrid
        '
        Me.cmsGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiGridItem1, Me.tsmiGridItem2})
        Me.cmsGrid.Name = "cmsGrid"
        Me.cmsGrid.Size = New System.Drawing.Size(125, 48)
        '
        'tsmiGridItem1
        '
        Me.tsmiGridItem1.Name = "tsmiGridItem1"
        Me.tsmiGridItem1.Size = New System.Drawing.Size(124, 22)
        Me.tsmiGridItem1.Text = "表格显示"
        '
        'tsmiGridItem2
        '
        Me.tsmiGridItem2.Name = "tsmiGridItem2"
        Me.tsmiGridItem2.Size = New System.Drawing.Size(124, 22)
        Me.tsmiGridItem2.Text = "文本显示"
        '
        'splitBottom
        '
        Me.splitBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitBottom.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitBottom.IsSplitterFixed = True
        Me.splitBottom.Location = New System.Drawing.Point(0, 0)
        Me.splitBottom.Name = "splitBottom"
        '
        'splitBottom.Panel1
        '
        Me.splitBottom.Panel1.Controls.Add(Me.dgvData)
        Me.splitBottom.Panel1.Controls.Add(Me.rtbReport)
        '
        'splitBottom.Panel2
        '
        Me.splitBottom.Panel2.Controls.Add(Me.lblStatus)
        Me.splitBottom.Size = New System.Drawing.Size(982, 170)
        Me.splitBottom.SplitterDistance = 589
        Me.splitBottom.TabIndex = 0
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        CellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CellStyle4.BackColor = System.Drawing.SystemColors.Control
        CellStyle4.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        CellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        CellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        CellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvData.ColumnHeadersDefaultCellStyle = CellStyle4
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvData.ContextMenuStrip = Me.cmsGrid
        CellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CellStyle5.BackColor = System.Drawing.SystemColors.Window
        CellStyle5.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        CellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        CellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        CellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        CellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvData.DefaultCellStyle = CellStyle5
        Me.dgvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvData.Location = New System.Drawing.Point(0, 0)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.ReadOnly = True
        CellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CellStyle6.BackColor = System.Drawing.SystemColors.Control
        CellStyle6.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        CellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        CellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        CellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvData.RowHeadersDefaultCellStyle = CellStyle6
        Me.dgvData.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvData.RowTemplate.Height = 23
        Me.dgvData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvData.Size = New System.Drawing.Size(589, 170)
        Me.dgvData.StandardTab = True
        Me.dgvData.TabIndex = 22
        '
        'rtbReport
        '
        Me.rtbReport.BackColor = System.Drawing.SystemColors.Window
        Me.rtbReport.ContextMenuStrip = Me.cmsReport
        Me.rtbReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbReport.Location = New System.Drawing.Point(0, 0)
        Me.rtbReport.Name = "rtbReport"
        Me.rtbReport.ReadOnly = True
        Me.rtbReport.Size = New System.Drawing.Size(589, 170)
        Me.rtbReport.TabIndex = 21
        Me.rtbReport.Text = ""
        '
        'cmsReport
        '
        Me.cmsReport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSelectAll, Me.tsmiCopy, Me.tsmiReportItem3, Me.tsmiReportItem4, Me.tsmiReportItem5})
        Me.cmsReport.Name = "cmsReport"
        Me.cmsReport.Size = New System.Drawing.Size(146, 114)
        '
        'tsmiSelectAll
        '
        Me.tsmiSelectAll.Name = "tsmiSelectAll"
        Me.tsmiSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tsmiSelectAll.Size = New System.Drawing.Size(145, 22)
        Me.tsmiSelectAll.Text = "全选"
        '
        'tsmiCopy
        '
        Me.tsmiCopy.Name = "tsmiCopy"
        Me.tsmiCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.tsmiCopy.Size = New System.Drawing.Size(145, 22)
        Me.tsmiCopy.Text = "复制"
        '
        'tsmiReportItem3
        '
        Me.tsmiReportItem3.Name = "tsmiReportItem3"
        Me.tsmiReportItem3.Size = New System.Drawing.Size(145, 22)
        Me.tsmiReportItem3.Text = "放大字体"
        '
        'tsmiReportItem4
        '
        Me.tsmiReportItem4.Name = "tsmiReportItem4"
        Me.tsmiReportItem4.Size = New System.Drawing.Size(145, 22)
        Me.tsmiReportItem4.Text = "缩小字体"
        '
        'tsmiReportItem5
        '
        Me.tsmiReportItem5.Name = "tsmiReportItem5"
        Me.tsmiReportItem5.Size = New System.Drawing.Size(145, 22)
        Me.tsmiReportItem5.Text = "恢复正常"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(15, 12)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(41, 12)
        Me.lblStatus.TabIndex = 7
        Me.lblStatus.Text = ""
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frm_Bank_Save_Analysis
        '
        Me.AcceptButton = Me.btnQuery
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(982, 479)
        Me.Controls.Add(Me.splitMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Bank_Save_Analysis"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "银行数据-储蓄统计"
        Me.splitMain.Panel1.ResumeLayout(False)
        Me.splitMain.Panel2.ResumeLayout(False)
        CType(Me.splitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitMain.ResumeLayout(False)
        Me.splitTop.Panel1.ResumeLayout(False)
        Me.splitTop.Panel1.PerformLayout()
        Me.splitTop.Panel2.ResumeLayout(False)
        CType(Me.splitTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitTop.ResumeLayout(False)
        Me.grpSort.ResumeLayout(False)
        Me.grpSort.PerformLayout()
        Me.grpUnit.ResumeLayout(False)
        Me.grpUnit.PerformLayout()
        Me.grpType.ResumeLayout(False)
        Me.grpType.PerformLayout()
        CType(Me.chartData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsGrid.ResumeLayout(False)
        Me.splitBottom.Panel1.ResumeLayout(False)
        Me.splitBottom.Panel2.ResumeLayout(False)
        Me.splitBottom.Panel2.PerformLayout()
        CType(Me.splitBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitBottom.ResumeLayout(False)
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsReport.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
