Partial Class Frm_FixedAssets_Analysis
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint1 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint()
        Dim DataPoint2 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint()
        Dim DataPoint3 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint()
        Dim DataPoint4 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint()
        Dim DataPoint5 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint()
        Dim DataPoint6 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint()
        Dim DataPoint7 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint()
        Dim DataPoint8 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint()
        Dim DataPoint9 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_FixedAssets_Analysis))
        Me.SplitContainerMain = New System.Windows.Forms.SplitContainer()
        Me.SplitContainerTop = New System.Windows.Forms.SplitContainer()
        Me.ButtonAddClass = New System.Windows.Forms.Button()
        Me.GroupBoxProduction = New System.Windows.Forms.GroupBox()
        Me.RadioExempt = New System.Windows.Forms.RadioButton()
        Me.RadioProduction = New System.Windows.Forms.RadioButton()
        Me.ButtonAdd = New System.Windows.Forms.Button()
        Me.LabelFilter = New System.Windows.Forms.Label()
        Me.TextFilter = New System.Windows.Forms.TextBox()
        Me.LabelFlag = New System.Windows.Forms.Label()
        Me.TextFlag = New System.Windows.Forms.TextBox()
        Me.LabelUser = New System.Windows.Forms.Label()
        Me.TextUser = New System.Windows.Forms.TextBox()
        Me.ComboTypeCode = New System.Windows.Forms.ComboBox()
        Me.LabelTypeCode = New System.Windows.Forms.Label()
        Me.ButtonSearch2 = New System.Windows.Forms.Button()
        Me.ButtonAddCategory = New System.Windows.Forms.Button()
        Me.ButtonOther = New System.Windows.Forms.Button()
        Me.ButtonSearch = New System.Windows.Forms.Button()
        Me.ButtonStatus = New System.Windows.Forms.Button()
        Me.ComboDepartment = New System.Windows.Forms.ComboBox()
        Me.LabelDepartment = New System.Windows.Forms.Label()
        Me.LabelKeyword = New System.Windows.Forms.Label()
        Me.TextKeyword = New System.Windows.Forms.TextBox()
        Me.ComboCategory = New System.Windows.Forms.ComboBox()
        Me.LabelCategory = New System.Windows.Forms.Label()
        Me.CheckSelect = New System.Windows.Forms.CheckBox()
        Me.LabelEndMonth = New System.Windows.Forms.Label()
        Me.LabelEndYear = New System.Windows.Forms.Label()
        Me.DateEndMonth = New System.Windows.Forms.DateTimePicker()
        Me.LabelTo = New System.Windows.Forms.Label()
        Me.DateEndYear = New System.Windows.Forms.DateTimePicker()
        Me.LabelStartMonth = New System.Windows.Forms.Label()
        Me.LabelStartYear = New System.Windows.Forms.Label()
        Me.DateStartMonth = New System.Windows.Forms.DateTimePicker()
        Me.LabelAssetNo = New System.Windows.Forms.Label()
        Me.DateStartYear = New System.Windows.Forms.DateTimePicker()
        Me.GroupBoxAction = New System.Windows.Forms.GroupBox()
        Me.RadioDispose = New System.Windows.Forms.RadioButton()
        Me.RadioNextYear = New System.Windows.Forms.RadioButton()
        Me.RadioDepreciation = New System.Windows.Forms.RadioButton()
        Me.GroupBoxStatus = New System.Windows.Forms.GroupBox()
        Me.RadioThreeYears = New System.Windows.Forms.RadioButton()
        Me.RadioAdjustment = New System.Windows.Forms.RadioButton()
        Me.RadioNonProduction = New System.Windows.Forms.RadioButton()
        Me.RadioPendingScrap = New System.Windows.Forms.RadioButton()
        Me.RadioInUse = New System.Windows.Forms.RadioButton()
        Me.ChartAssets = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ContextMenuGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.返回库ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.删除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainerBottom = New System.Windows.Forms.SplitContainer()
        Me.GridAssets = New System.Windows.Forms.DataGridView()
        Me.RichTextReport = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuText = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.复制ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelSummary = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SplitContainerMain.Panel1.SuspendLayout()
        Me.SplitContainerMain.Panel2.SuspendLayout()
        Me.SplitContainerMain.SuspendLayout()
        Me.SplitContainerTop.Panel1.SuspendLayout()
        Me.SplitContainerTop.Panel2.SuspendLayout()
        Me.SplitContainerTop.SuspendLayout()
        Me.GroupBoxProduction.SuspendLayout()
        Me.GroupBoxAction.SuspendLayout()
        Me.GroupBoxStatus.SuspendLayout()
        CType(Me.ChartAssets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGrid.SuspendLayout()
        Me.SplitContainerBottom.Panel1.SuspendLayout()
        Me.SplitContainerBottom.Panel2.SuspendLayout()
        Me.SplitContainerBottom.SuspendLayout()
        CType(Me.GridAssets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuText.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainerMain
        '
        Me.SplitContainerMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainerMain.IsSplitterFixed = True
        Me.SplitContainerMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerMain.Name = "SplitContainerMain"
        Me.SplitContainerMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerMain.Panel1
        '
        Me.SplitContainerMain.Panel1.Controls.Add(Me.SplitContainerTop)
        '
        'SplitContainerMain.Panel2
        '
        Me.SplitContainerMain.Panel2.ContextMenuStrip = Me.ContextMenuGrid
        Me.SplitContainerMain.Panel2.Controls.Add(Me.SplitContainerBottom)
        Me.SplitContainerMain.Size = New System.Drawing.Size(958, 479)
        Me.SplitContainerMain.SplitterDistance = 305
        Me.SplitContainerMain.TabIndex = 0
        '
        'SplitContainerTop
        '
        Me.SplitContainerTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerTop.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerTop.IsSplitterFixed = True
        Me.SplitContainerTop.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerTop.Name = "SplitContainerTop"
        Me.SplitContainerTop.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerTop.Panel1
        '
        Me.SplitContainerTop.Panel1.Controls.Add(Me.ButtonAddClass)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.GroupBoxProduction)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.ButtonAdd)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.LabelFilter)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.TextFilter)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.LabelFlag)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.TextFlag)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.LabelUser)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.TextUser)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.ComboTypeCode)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.LabelTypeCode)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.ButtonSearch2)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.ButtonAddCategory)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.ButtonOther)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.ButtonSearch)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.ButtonStatus)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.ComboDepartment)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.LabelDepartment)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.LabelKeyword)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.TextKeyword)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.ComboCategory)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.LabelCategory)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.CheckSelect)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.LabelEndMonth)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.LabelEndYear)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.DateEndMonth)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.LabelTo)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.DateEndYear)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.LabelStartMonth)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.LabelStartYear)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.DateStartMonth)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.LabelAssetNo)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.DateStartYear)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.GroupBoxAction)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.GroupBoxStatus)
        '
        'SplitContainerTop.Panel2
        '
        Me.SplitContainerTop.Panel2.Controls.Add(Me.ChartAssets)
        Me.SplitContainerTop.Size = New System.Drawing.Size(958, 305)
        Me.SplitContainerTop.SplitterDistance = 155
        Me.SplitContainerTop.TabIndex = 0
        '
        'ButtonAddClass
        '
        Me.ButtonAddClass.Location = New System.Drawing.Point(728, 117)
        Me.ButtonAddClass.Name = "ButtonAddClass"
        Me.ButtonAddClass.Size = New System.Drawing.Size(87, 24)
        Me.ButtonAddClass.TabIndex = 31
        Me.ButtonAddClass.Text = "增加分类"
        Me.ButtonAddClass.UseVisualStyleBackColor = True
        '
        'GroupBoxProduction
        '
        Me.GroupBoxProduction.Controls.Add(Me.RadioExempt)
        Me.GroupBoxProduction.Controls.Add(Me.RadioProduction)
        Me.GroupBoxProduction.Location = New System.Drawing.Point(752, 9)
        Me.GroupBoxProduction.Name = "GroupBoxProduction"
        Me.GroupBoxProduction.Size = New System.Drawing.Size(119, 39)
        Me.GroupBoxProduction.TabIndex = 84
        Me.GroupBoxProduction.TabStop = False
        '
        'RadioExempt
        '
        Me.RadioExempt.AutoSize = True
        Me.RadioExempt.Location = New System.Drawing.Point(62, 14)
        Me.RadioExempt.Name = "RadioExempt"
        Me.RadioExempt.Size = New System.Drawing.Size(47, 16)
        Me.RadioExempt.TabIndex = 6
        Me.RadioExempt.Text = "免折"
        Me.RadioExempt.UseVisualStyleBackColor = True
        '
        'RadioProduction
        '
        Me.RadioProduction.AutoSize = True
        Me.RadioProduction.Checked = True
        Me.RadioProduction.Location = New System.Drawing.Point(11, 14)
        Me.RadioProduction.Name = "RadioProduction"
        Me.RadioProduction.Size = New System.Drawing.Size(47, 16)
        Me.RadioProduction.TabIndex = 5
        Me.RadioProduction.TabStop = True
        Me.RadioProduction.Text = "生产"
        Me.RadioProduction.UseVisualStyleBackColor = True
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Location = New System.Drawing.Point(495, 117)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(64, 24)
        Me.ButtonAdd.TabIndex = 28
        Me.ButtonAdd.Text = "增    加"
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'LabelFilter
        '
        Me.LabelFilter.Location = New System.Drawing.Point(65, 119)
        Me.LabelFilter.Name = "LabelFilter"
        Me.LabelFilter.Size = New System.Drawing.Size(32, 20)
        Me.LabelFilter.TabIndex = 83
        Me.LabelFilter.Text = ""
        Me.LabelFilter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextFilter
        '
        Me.TextFilter.Location = New System.Drawing.Point(98, 119)
        Me.TextFilter.Name = "TextFilter"
        Me.TextFilter.Size = New System.Drawing.Size(189, 21)
        Me.TextFilter.TabIndex = 25
        '
        'LabelFlag
        '
        Me.LabelFlag.Location = New System.Drawing.Point(286, 88)
        Me.LabelFlag.Name = "LabelFlag"
        Me.LabelFlag.Size = New System.Drawing.Size(20, 20)
        Me.LabelFlag.TabIndex = 79
        Me.LabelFlag.Text = "否"
        Me.LabelFlag.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextFlag
        '
        Me.TextFlag.Location = New System.Drawing.Point(307, 87)
        Me.TextFlag.Name = "TextFlag"
        Me.TextFlag.Size = New System.Drawing.Size(64, 21)
        Me.TextFlag.TabIndex = 22
        '
        'LabelUser
        '
        Me.LabelUser.Location = New System.Drawing.Point(186, 88)
        Me.LabelUser.Name = "LabelUser"
        Me.LabelUser.Size = New System.Drawing.Size(32, 20)
        Me.LabelUser.TabIndex = 78
        Me.LabelUser.Text = ""
        Me.LabelUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextUser
        '
        Me.TextUser.Location = New System.Drawing.Point(219, 87)
        Me.TextUser.Name = "TextUser"
        Me.TextUser.Size = New System.Drawing.Size(64, 21)
        Me.TextUser.TabIndex = 21
        '
        'ComboTypeCode
        '
        Me.ComboTypeCode.DisplayMember = ""
        Me.ComboTypeCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTypeCode.FormattingEnabled = True
        Me.ComboTypeCode.Location = New System.Drawing.Point(449, 86)
        Me.ComboTypeCode.Name = "ComboTypeCode"
        Me.ComboTypeCode.Size = New System.Drawing.Size(117, 20)
        Me.ComboTypeCode.TabIndex = 9
        Me.ComboTypeCode.ValueMember = ""
        '
        'LabelTypeCode
        '
        Me.LabelTypeCode.ForeColor = System.Drawing.Color.Red
        Me.LabelTypeCode.Location = New System.Drawing.Point(389, 86)
        Me.LabelTypeCode.Name = "LabelTypeCode"
        Me.LabelTypeCode.Size = New System.Drawing.Size(60, 20)
        Me.LabelTypeCode.TabIndex = 64
        Me.LabelTypeCode.Text = "类型码"
        Me.LabelTypeCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonSearch2
        '
        Me.ButtonSearch2.Location = New System.Drawing.Point(820, 117)
        Me.ButtonSearch2.Name = "ButtonSearch2"
        Me.ButtonSearch2.Size = New System.Drawing.Size(64, 24)
        Me.ButtonSearch2.TabIndex = 32
        Me.ButtonSearch2.Text = "搜  索"
        Me.ButtonSearch2.UseVisualStyleBackColor = True
        '
        'ButtonAddCategory
        '
        Me.ButtonAddCategory.Location = New System.Drawing.Point(635, 117)
        Me.ButtonAddCategory.Name = "ButtonAddCategory"
        Me.ButtonAddCategory.Size = New System.Drawing.Size(87, 24)
        Me.ButtonAddCategory.TabIndex = 30
        Me.ButtonAddCategory.Text = "增加类别"
        Me.ButtonAddCategory.UseVisualStyleBackColor = True
        '
        'ButtonOther
        '
        Me.ButtonOther.Location = New System.Drawing.Point(565, 117)
        Me.ButtonOther.Name = "ButtonOther"
        Me.ButtonOther.Size = New System.Drawing.Size(64, 24)
        Me.ButtonOther.TabIndex = 29
        Me.ButtonOther.Text = ""
        Me.ButtonOther.UseVisualStyleBackColor = True
        '
        'ButtonSearch
        '
        Me.ButtonSearch.Location = New System.Drawing.Point(425, 117)
        Me.ButtonSearch.Name = "ButtonSearch"
        Me.ButtonSearch.Size = New System.Drawing.Size(64, 24)
        Me.ButtonSearch.TabIndex = 27
        Me.ButtonSearch.Text = "搜       索"
        Me.ButtonSearch.UseVisualStyleBackColor = True
        '
        'ButtonStatus
        '
        Me.ButtonStatus.Location = New System.Drawing.Point(355, 117)
        Me.ButtonStatus.Name = "ButtonStatus"
        Me.ButtonStatus.Size = New System.Drawing.Size(64, 24)
        Me.ButtonStatus.TabIndex = 26
        Me.ButtonStatus.Text = "状       态"
        Me.ButtonStatus.UseVisualStyleBackColor = True
        '
        'ComboDepartment
        '
        Me.ComboDepartment.DisplayMember = "DepartmentName"
        Me.ComboDepartment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDepartment.FormattingEnabled = True
        Me.ComboDepartment.Location = New System.Drawing.Point(98, 88)
        Me.ComboDepartment.Name = "ComboDepartment"
        Me.ComboDepartment.Size = New System.Drawing.Size(70, 20)
        Me.ComboDepartment.TabIndex = 23
        Me.ComboDepartment.ValueMember = "DepartmentCode"
        '
        'LabelDepartment
        '
        Me.LabelDepartment.Location = New System.Drawing.Point(52, 88)
        Me.LabelDepartment.Name = "LabelDepartment"
        Me.LabelDepartment.Size = New System.Drawing.Size(46, 20)
        Me.LabelDepartment.TabIndex = 62
        Me.LabelDepartment.Text = "部门"
        Me.LabelDepartment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelKeyword
        '
        Me.LabelKeyword.Location = New System.Drawing.Point(652, 57)
        Me.LabelKeyword.Name = "LabelKeyword"
        Me.LabelKeyword.Size = New System.Drawing.Size(56, 20)
        Me.LabelKeyword.TabIndex = 57
        Me.LabelKeyword.Text = ""
        Me.LabelKeyword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextKeyword
        '
        Me.TextKeyword.Location = New System.Drawing.Point(709, 56)
        Me.TextKeyword.Name = "TextKeyword"
        Me.TextKeyword.Size = New System.Drawing.Size(95, 21)
        Me.TextKeyword.TabIndex = 16
        '
        'ComboCategory
        '
        Me.ComboCategory.DisplayMember = "DepartmentCode"
        Me.ComboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCategory.FormattingEnabled = True
        Me.ComboCategory.Location = New System.Drawing.Point(544, 57)
        Me.ComboCategory.Name = "ComboCategory"
        Me.ComboCategory.Size = New System.Drawing.Size(94, 20)
        Me.ComboCategory.TabIndex = 15
        Me.ComboCategory.ValueMember = "DepartmentName"
        '
        'LabelCategory
        '
        Me.LabelCategory.Location = New System.Drawing.Point(484, 57)
        Me.LabelCategory.Name = "LabelCategory"
        Me.LabelCategory.Size = New System.Drawing.Size(60, 20)
        Me.LabelCategory.TabIndex = 55
        Me.LabelCategory.Text = ""
        Me.LabelCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckSelect
        '
        Me.CheckSelect.AutoSize = True
        Me.CheckSelect.Location = New System.Drawing.Point(430, 60)
        Me.CheckSelect.Name = "CheckSelect"
        Me.CheckSelect.Size = New System.Drawing.Size(48, 16)
        Me.CheckSelect.TabIndex = 14
        Me.CheckSelect.Text = "选择"
        Me.CheckSelect.UseVisualStyleBackColor = True
        '
        'LabelEndMonth
        '
        Me.LabelEndMonth.Location = New System.Drawing.Point(407, 57)
        Me.LabelEndMonth.Name = "LabelEndMonth"
        Me.LabelEndMonth.Size = New System.Drawing.Size(19, 20)
        Me.LabelEndMonth.TabIndex = 52
        Me.LabelEndMonth.Text = ""
        Me.LabelEndMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelEndYear
        '
        Me.LabelEndYear.Location = New System.Drawing.Point(345, 58)
        Me.LabelEndYear.Name = "LabelEndYear"
        Me.LabelEndYear.Size = New System.Drawing.Size(19, 20)
        Me.LabelEndYear.TabIndex = 51
        Me.LabelEndYear.Text = ""
        Me.LabelEndYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateEndMonth
        '
        Me.DateEndMonth.CustomFormat = ""
        Me.DateEndMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateEndMonth.Location = New System.Drawing.Point(367, 56)
        Me.DateEndMonth.Name = "DateEndMonth"
        Me.DateEndMonth.ShowUpDown = True
        Me.DateEndMonth.Size = New System.Drawing.Size(38, 21)
        Me.DateEndMonth.TabIndex = 13
        '
        'LabelTo
        '
        Me.LabelTo.Location = New System.Drawing.Point(231, 57)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Size = New System.Drawing.Size(60, 20)
        Me.LabelTo.TabIndex = 49
        Me.LabelTo.Text = "班组编码"
        Me.LabelTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateEndYear
        '
        Me.DateEndYear.CustomFormat = ""
        Me.DateEndYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateEndYear.Location = New System.Drawing.Point(294, 56)
        Me.DateEndYear.Name = "DateEndYear"
        Me.DateEndYear.ShowUpDown = True
        Me.DateEndYear.Size = New System.Drawing.Size(50, 21)
        Me.DateEndYear.TabIndex = 12
        '
        'LabelStartMonth
        '
        Me.LabelStartMonth.Location = New System.Drawing.Point(211, 57)
        Me.LabelStartMonth.Name = "LabelStartMonth"
        Me.LabelStartMonth.Size = New System.Drawing.Size(19, 20)
        Me.LabelStartMonth.TabIndex = 47
        Me.LabelStartMonth.Text = "户主"
        Me.LabelStartMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelStartYear
        '
        Me.LabelStartYear.Location = New System.Drawing.Point(149, 58)
        Me.LabelStartYear.Name = "LabelStartYear"
        Me.LabelStartYear.Size = New System.Drawing.Size(19, 20)
        Me.LabelStartYear.TabIndex = 46
        Me.LabelStartYear.Text = ""
        Me.LabelStartYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateStartMonth
        '
        Me.DateStartMonth.CustomFormat = ""
        Me.DateStartMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateStartMonth.Location = New System.Drawing.Point(171, 56)
        Me.DateStartMonth.Name = "DateStartMonth"
        Me.DateStartMonth.ShowUpDown = True
        Me.DateStartMonth.Size = New System.Drawing.Size(38, 21)
        Me.DateStartMonth.TabIndex = 11
        '
        'LabelAssetNo
        '
        Me.LabelAssetNo.Location = New System.Drawing.Point(12, 57)
        Me.LabelAssetNo.Name = "LabelAssetNo"
        Me.LabelAssetNo.Size = New System.Drawing.Size(83, 20)
        Me.LabelAssetNo.TabIndex = 44
        Me.LabelAssetNo.Text = "资产编号"
        Me.LabelAssetNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateStartYear
        '
        Me.DateStartYear.CustomFormat = ""
        Me.DateStartYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateStartYear.Location = New System.Drawing.Point(98, 56)
        Me.DateStartYear.Name = "DateStartYear"
        Me.DateStartYear.ShowUpDown = True
        Me.DateStartYear.Size = New System.Drawing.Size(50, 21)
        Me.DateStartYear.TabIndex = 10
        '
        'GroupBoxAction
        '
        Me.GroupBoxAction.Controls.Add(Me.RadioDispose)
        Me.GroupBoxAction.Controls.Add(Me.RadioNextYear)
        Me.GroupBoxAction.Controls.Add(Me.RadioDepreciation)
        Me.GroupBoxAction.Location = New System.Drawing.Point(544, 9)
        Me.GroupBoxAction.Name = "GroupBoxAction"
        Me.GroupBoxAction.Size = New System.Drawing.Size(189, 39)
        Me.GroupBoxAction.TabIndex = 11
        Me.GroupBoxAction.TabStop = False
        '
        'RadioDispose
        '
        Me.RadioDispose.AutoSize = True
        Me.RadioDispose.Location = New System.Drawing.Point(120, 14)
        Me.RadioDispose.Name = "RadioDispose"
        Me.RadioDispose.Size = New System.Drawing.Size(59, 16)
        Me.RadioDispose.TabIndex = 8
        Me.RadioDispose.Text = "处  理"
        Me.RadioDispose.UseVisualStyleBackColor = True
        '
        'RadioNextYear
        '
        Me.RadioNextYear.AutoSize = True
        Me.RadioNextYear.Location = New System.Drawing.Point(71, 14)
        Me.RadioNextYear.Name = "RadioNextYear"
        Me.RadioNextYear.Size = New System.Drawing.Size(47, 16)
        Me.RadioNextYear.TabIndex = 7
        Me.RadioNextYear.Text = "下年"
        Me.RadioNextYear.UseVisualStyleBackColor = True
        '
        'RadioDepreciation
        '
        Me.RadioDepreciation.AutoSize = True
        Me.RadioDepreciation.Checked = True
        Me.RadioDepreciation.Location = New System.Drawing.Point(11, 14)
        Me.RadioDepreciation.Name = "RadioDepreciation"
        Me.RadioDepreciation.Size = New System.Drawing.Size(59, 16)
        Me.RadioDepreciation.TabIndex = 6
        Me.RadioDepreciation.TabStop = True
        Me.RadioDepreciation.Text = "折  旧"
        Me.RadioDepreciation.UseVisualStyleBackColor = True
        '
        'GroupBoxStatus
        '
        Me.GroupBoxStatus.Controls.Add(Me.RadioThreeYears)
        Me.GroupBoxStatus.Controls.Add(Me.RadioAdjustment)
        Me.GroupBoxStatus.Controls.Add(Me.RadioNonProduction)
        Me.GroupBoxStatus.Controls.Add(Me.RadioPendingScrap)
        Me.GroupBoxStatus.Controls.Add(Me.RadioInUse)
        Me.GroupBoxStatus.Location = New System.Drawing.Point(12, 9)
        Me.GroupBoxStatus.Name = "GroupBoxStatus"
        Me.GroupBoxStatus.Size = New System.Drawing.Size(515, 39)
        Me.GroupBoxStatus.TabIndex = 10
        Me.GroupBoxStatus.TabStop = False
        '
        'RadioThreeYears
        '
        Me.RadioThreeYears.AutoSize = True
        Me.RadioThreeYears.Location = New System.Drawing.Point(401, 14)
        Me.RadioThreeYears.Name = "RadioThreeYears"
        Me.RadioThreeYears.Size = New System.Drawing.Size(107, 16)
        Me.RadioThreeYears.TabIndex = 5
        Me.RadioThreeYears.Text = "三年及以上"
        Me.RadioThreeYears.UseVisualStyleBackColor = True
        '
        'RadioAdjustment
        '
        Me.RadioAdjustment.AutoSize = True
        Me.RadioAdjustment.Location = New System.Drawing.Point(295, 14)
        Me.RadioAdjustment.Name = "RadioAdjustment"
        Me.RadioAdjustment.Size = New System.Drawing.Size(107, 16)
        Me.RadioAdjustment.TabIndex = 4
        Me.RadioAdjustment.Text = "账务调整"
        Me.RadioAdjustment.UseVisualStyleBackColor = True
        '
        'RadioNonProduction
        '
        Me.RadioNonProduction.AutoSize = True
        Me.RadioNonProduction.Location = New System.Drawing.Point(200, 14)
        Me.RadioNonProduction.Name = "RadioNonProduction"
        Me.RadioNonProduction.Size = New System.Drawing.Size(95, 16)
        Me.RadioNonProduction.TabIndex = 3
        Me.RadioNonProduction.Text = "非生    产"
        Me.RadioNonProduction.UseVisualStyleBackColor = True
        '
        'RadioPendingScrap
        '
        Me.RadioPendingScrap.AutoSize = True
        Me.RadioPendingScrap.Location = New System.Drawing.Point(94, 14)
        Me.RadioPendingScrap.Name = "RadioPendingScrap"
        Me.RadioPendingScrap.Size = New System.Drawing.Size(107, 16)
        Me.RadioPendingScrap.TabIndex = 2
        Me.RadioPendingScrap.Text = "待报废处理"
        Me.RadioPendingScrap.UseVisualStyleBackColor = True
        '
        'RadioInUse
        '
        Me.RadioInUse.AutoSize = True
        Me.RadioInUse.Checked = True
        Me.RadioInUse.Location = New System.Drawing.Point(11, 14)
        Me.RadioInUse.Name = "RadioInUse"
        Me.RadioInUse.Size = New System.Drawing.Size(83, 16)
        Me.RadioInUse.TabIndex = 1
        Me.RadioInUse.TabStop = True
        Me.RadioInUse.Text = "正常在用"
        Me.RadioInUse.UseVisualStyleBackColor = True
        '
        'ChartAssets
        '
        Me.ChartAssets.BackColor = System.Drawing.SystemColors.Control
        Me.ChartAssets.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.HorizontalCenter
        Me.ChartAssets.BackImageTransparentColor = System.Drawing.Color.White
        Me.ChartAssets.BackSecondaryColor = System.Drawing.Color.White
        Me.ChartAssets.BorderlineColor = System.Drawing.Color.ForestGreen
        Me.ChartAssets.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChartAssets.BorderlineWidth = 2
        Me.ChartAssets.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        Me.ChartAssets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartAssets.IsSoftShadows = False
        Me.ChartAssets.Location = New System.Drawing.Point(0, 0)
        Me.ChartAssets.Name = "ChartAssets"
        Series1.BorderColor = System.Drawing.Color.FromArgb(64, 64, 64, 64)
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series1.Color = System.Drawing.Color.FromArgb(180, 65, 140, 240)
        Series1.CustomProperties = ""
        Series1.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold)
        Series1.Label = ""
        Series1.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series1.Name = "Series1"
        DataPoint1.CustomProperties = ""
        DataPoint1.IsValueShownAsLabel = False
        DataPoint1.LegendText = ""
        DataPoint2.CustomProperties = ""
        DataPoint2.IsValueShownAsLabel = False
        DataPoint2.LegendText = ""
        DataPoint3.CustomProperties = ""
        DataPoint3.IsValueShownAsLabel = False
        DataPoint3.LegendText = ""
        DataPoint4.CustomProperties = ""
        DataPoint4.LegendText = ""
        DataPoint5.CustomProperties = ""
        DataPoint5.LegendText = ""
        DataPoint6.LegendText = ""
        DataPoint7.CustomProperties = ""
        DataPoint7.LegendText = ""
        DataPoint8.LegendText = ""
        DataPoint9.LegendText = ""
        Series1.Points.Add(DataPoint1)
        Series1.Points.Add(DataPoint2)
        Series1.Points.Add(DataPoint3)
        Series1.Points.Add(DataPoint4)
        Series1.Points.Add(DataPoint5)
        Series1.Points.Add(DataPoint6)
        Series1.Points.Add(DataPoint7)
        Series1.Points.Add(DataPoint8)
        Series1.Points.Add(DataPoint9)
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Double
        Series1.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Double
        Me.ChartAssets.Series.Add(Series1)
        Me.ChartAssets.Size = New System.Drawing.Size(958, 146)
        Me.ChartAssets.TabIndex = 3
        '
        'ContextMenuGrid
        '
        Me.ContextMenuGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.返回库ToolStripMenuItem, Me.删除ToolStripMenuItem})
        Me.ContextMenuGrid.Name = "ContextMenuGrid"
        Me.ContextMenuGrid.Size = New System.Drawing.Size(125, 48)
        '
        '返回库ToolStripMenuItem
        '
        Me.返回库ToolStripMenuItem.Name = "返回库ToolStripMenuItem"
        Me.返回库ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.返回库ToolStripMenuItem.Text = "返回库"
        '
        '删除ToolStripMenuItem
        '
        Me.删除ToolStripMenuItem.Name = "删除ToolStripMenuItem"
        Me.删除ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.删除ToolStripMenuItem.Text = "删 除"
        '
        'SplitContainerBottom
        '
        Me.SplitContainerBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerBottom.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerBottom.IsSplitterFixed = True
        Me.SplitContainerBottom.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerBottom.Name = "SplitContainerBottom"
        '
        'SplitContainerBottom.Panel1
        '
        Me.SplitContainerBottom.Panel1.Controls.Add(Me.GridAssets)
        Me.SplitContainerBottom.Panel1.Controls.Add(Me.RichTextReport)
        '
        'SplitContainerBottom.Panel2
        '
        Me.SplitContainerBottom.Panel2.Controls.Add(Me.LabelSummary)
        Me.SplitContainerBottom.Size = New System.Drawing.Size(958, 170)
        Me.SplitContainerBottom.SplitterDistance = 531
        Me.SplitContainerBottom.TabIndex = 0
        '
        'GridAssets
        '
        Me.GridAssets.AllowUserToAddRows = False
        Me.GridAssets.AllowUserToDeleteRows = False
        Me.GridAssets.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAssets.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridAssets.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridAssets.ContextMenuStrip = Me.ContextMenuGrid
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridAssets.DefaultCellStyle = DataGridViewCellStyle2
        Me.GridAssets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAssets.Location = New System.Drawing.Point(0, 0)
        Me.GridAssets.Name = "GridAssets"
        Me.GridAssets.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAssets.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GridAssets.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridAssets.RowTemplate.Height = 23
        Me.GridAssets.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridAssets.Size = New System.Drawing.Size(531, 170)
        Me.GridAssets.StandardTab = True
        Me.GridAssets.TabIndex = 58
        '
        'RichTextReport
        '
        Me.RichTextReport.BackColor = System.Drawing.SystemColors.Window
        Me.RichTextReport.ContextMenuStrip = Me.ContextMenuText
        Me.RichTextReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextReport.Location = New System.Drawing.Point(0, 0)
        Me.RichTextReport.Name = "RichTextReport"
        Me.RichTextReport.ReadOnly = True
        Me.RichTextReport.Size = New System.Drawing.Size(531, 170)
        Me.RichTextReport.TabIndex = 21
        Me.RichTextReport.Text = ""
        '
        'ContextMenuText
        '
        Me.ContextMenuText.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.复制ToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5})
        Me.ContextMenuText.Name = "ContextMenuText"
        Me.ContextMenuText.Size = New System.Drawing.Size(146, 114)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem2.Text = "全选"
        '
        '复制ToolStripMenuItem
        '
        Me.复制ToolStripMenuItem.Name = "复制ToolStripMenuItem"
        Me.复制ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.复制ToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.复制ToolStripMenuItem.Text = "复制"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem3.Text = ""
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem4.Text = ""
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem5.Text = ""
        '
        'LabelSummary
        '
        Me.LabelSummary.AutoSize = True
        Me.LabelSummary.Location = New System.Drawing.Point(16, 13)
        Me.LabelSummary.Name = "LabelSummary"
        Me.LabelSummary.Size = New System.Drawing.Size(41, 12)
        Me.LabelSummary.TabIndex = 7
        Me.LabelSummary.Text = ""
        Me.LabelSummary.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_FixedAssets_Analysis
        '
        Me.AcceptButton = Me.ButtonStatus
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(958, 479)
        Me.Controls.Add(Me.SplitContainerMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_FixedAssets_Analysis"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "固定资产台账分析"
        Me.SplitContainerMain.Panel1.ResumeLayout(False)
        Me.SplitContainerMain.Panel2.ResumeLayout(False)
        Me.SplitContainerMain.ResumeLayout(False)
        Me.SplitContainerTop.Panel1.ResumeLayout(False)
        Me.SplitContainerTop.Panel1.PerformLayout()
        Me.SplitContainerTop.Panel2.ResumeLayout(False)
        Me.SplitContainerTop.ResumeLayout(False)
        Me.GroupBoxProduction.ResumeLayout(False)
        Me.GroupBoxProduction.PerformLayout()
        Me.GroupBoxAction.ResumeLayout(False)
        Me.GroupBoxAction.PerformLayout()
        Me.GroupBoxStatus.ResumeLayout(False)
        Me.GroupBoxStatus.PerformLayout()
        CType(Me.ChartAssets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGrid.ResumeLayout(False)
        Me.SplitContainerBottom.Panel1.ResumeLayout(False)
        Me.SplitContainerBottom.Panel2.ResumeLayout(False)
        Me.SplitContainerBottom.Panel2.PerformLayout()
        Me.SplitContainerBottom.ResumeLayout(False)
        CType(Me.GridAssets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuText.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
