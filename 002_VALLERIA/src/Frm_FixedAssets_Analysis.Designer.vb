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
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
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
        Me.cbDateInclude = New System.Windows.Forms.CheckBox()
        Me.LabelEndMonth = New System.Windows.Forms.Label()
        Me.LabelEndYear = New System.Windows.Forms.Label()
        Me.dtpEndMonth = New System.Windows.Forms.DateTimePicker()
        Me.LabelTo = New System.Windows.Forms.Label()
        Me.dtpEndYear = New System.Windows.Forms.DateTimePicker()
        Me.LabelStartMonth = New System.Windows.Forms.Label()
        Me.LabelStartYear = New System.Windows.Forms.Label()
        Me.dtpStartMonth = New System.Windows.Forms.DateTimePicker()
        Me.LabelAssetNo = New System.Windows.Forms.Label()
        Me.dtpStartYear = New System.Windows.Forms.DateTimePicker()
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
        Me.DataPivotChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ContextMenuGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.返回库ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.删除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.dgvResult = New System.Windows.Forms.DataGridView()
        Me.rtbDataView = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuText = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.复制ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelReturnInfo = New System.Windows.Forms.Label()
        Me.Out_Dg = New System.Windows.Forms.FolderBrowserDialog()
        Me.myChartSaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBoxProduction.SuspendLayout()
        Me.GroupBoxAction.SuspendLayout()
        Me.GroupBoxStatus.SuspendLayout()
        CType(Me.DataPivotChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGrid.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.dgvResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuText.SuspendLayout()
        Me.panelOther = New System.Windows.Forms.Panel()
        Me.gbCalender = New System.Windows.Forms.GroupBox()
        Me.rbFixedCategoryAnalysis = New System.Windows.Forms.RadioButton()
        Me.rbFixedPeopleAnalysis = New System.Windows.Forms.RadioButton()
        Me.rbAcquireWayAnalysis = New System.Windows.Forms.RadioButton()
        Me.rbScrapWayAnalysis = New System.Windows.Forms.RadioButton()
        Me.rbSituationAnalysis = New System.Windows.Forms.RadioButton()
        Me.gbType = New System.Windows.Forms.GroupBox()
        Me.rbPole = New System.Windows.Forms.RadioButton()
        Me.rbCurve = New System.Windows.Forms.RadioButton()
        Me.rbBiscuit = New System.Windows.Forms.RadioButton()
        Me.gbStyle = New System.Windows.Forms.GroupBox()
        Me.rb2D = New System.Windows.Forms.RadioButton()
        Me.rb3D = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDepreciationWay = New System.Windows.Forms.ComboBox()
        Me.CmdAnalysis = New System.Windows.Forms.Button()
        Me.CmdViewDetail = New System.Windows.Forms.Button()
        Me.CmdExport = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.chk_Crosshair = New System.Windows.Forms.CheckBox()
        Me.D_Asset_fal_check = New System.Windows.Forms.CheckBox()
        Me.chkGroupByAmount = New System.Windows.Forms.CheckBox()
        Me.lbl_txtSearchMonth_limit1 = New System.Windows.Forms.Label()
        Me.txtSearchMonth_limit1 = New System.Windows.Forms.TextBox()
        Me.lbl_txtSearchMonth_limit2 = New System.Windows.Forms.Label()
        Me.txtSearchMonth_limit2 = New System.Windows.Forms.TextBox()
        Me.lbl_txtSearchRegNo = New System.Windows.Forms.Label()
        Me.txtSearchRegNo = New System.Windows.Forms.TextBox()
        Me.lbl_cboSearchDeviceType = New System.Windows.Forms.Label()
        Me.cboSearchDeviceType = New System.Windows.Forms.ComboBox()
        Me.lbl_cboSearchBrand = New System.Windows.Forms.Label()
        Me.cboSearchBrand = New System.Windows.Forms.ComboBox()
        Me.lbl_cboSearchAssetType = New System.Windows.Forms.Label()
        Me.cboSearchAssetType = New System.Windows.Forms.ComboBox()
        Me.lbl_cboSearchOther = New System.Windows.Forms.Label()
        Me.cboSearchOther = New System.Windows.Forms.ComboBox()
        Me.chkDefaultMonth = New System.Windows.Forms.CheckBox()
        Me.chkIncludeScrapped = New System.Windows.Forms.CheckBox()
        Me.chkShowDetail = New System.Windows.Forms.CheckBox()
        Me.chkShowTypeTotal = New System.Windows.Forms.CheckBox()
        Me.rdoVerifyAll = New System.Windows.Forms.RadioButton()
        Me.rdoVerifyYes = New System.Windows.Forms.RadioButton()
        Me.rdoVerifyNo = New System.Windows.Forms.RadioButton()
        Me.chkDateTime = New System.Windows.Forms.CheckBox()
        Me.lbl_dtpBeginYear = New System.Windows.Forms.Label()
        Me.dtpBeginYear = New System.Windows.Forms.DateTimePicker()
        Me.lbl_dtpBeginMonth = New System.Windows.Forms.Label()
        Me.dtpBeginMonth = New System.Windows.Forms.DateTimePicker()
        Me.lbl_cboCondition1 = New System.Windows.Forms.Label()
        Me.cboCondition1 = New System.Windows.Forms.ComboBox()
        Me.lbl_cboCondition2 = New System.Windows.Forms.Label()
        Me.cboCondition2 = New System.Windows.Forms.ComboBox()
        Me.lbl_cboCondition3 = New System.Windows.Forms.Label()
        Me.cboCondition3 = New System.Windows.Forms.ComboBox()
        Me.lbl_cboCondition4 = New System.Windows.Forms.Label()
        Me.cboCondition4 = New System.Windows.Forms.ComboBox()
        Me.lbl_txtCondition1 = New System.Windows.Forms.Label()
        Me.txtCondition1 = New System.Windows.Forms.TextBox()
        Me.lbl_txtCondition2 = New System.Windows.Forms.Label()
        Me.txtCondition2 = New System.Windows.Forms.TextBox()
        Me.lbl_ComboBoxTime = New System.Windows.Forms.Label()
        Me.ComboBoxTime = New System.Windows.Forms.ComboBox()
        Me.lbl_ComboBoxTimeFrom = New System.Windows.Forms.Label()
        Me.ComboBoxTimeFrom = New System.Windows.Forms.ComboBox()
        Me.lbl_ComboBoxTimeTo = New System.Windows.Forms.Label()
        Me.ComboBoxTimeTo = New System.Windows.Forms.ComboBox()
        Me.chk_Type_NO_0 = New System.Windows.Forms.CheckBox()
        Me.lbl_txt_Type_NO_0 = New System.Windows.Forms.Label()
        Me.txt_Type_NO_0 = New System.Windows.Forms.TextBox()
        Me.lbl_txt_TypeEnd_NO_0 = New System.Windows.Forms.Label()
        Me.txt_TypeEnd_NO_0 = New System.Windows.Forms.TextBox()
        Me.ck_isIncludeNextDir_0 = New System.Windows.Forms.CheckBox()
        Me.chk_OpenDateTime_1 = New System.Windows.Forms.CheckBox()
        Me.lbl_dtp_OpenDateTime_F_1 = New System.Windows.Forms.Label()
        Me.dtp_OpenDateTime_F_1 = New System.Windows.Forms.DateTimePicker()
        Me.lbl_dtp_OpenDateTime_L_1 = New System.Windows.Forms.Label()
        Me.dtp_OpenDateTime_L_1 = New System.Windows.Forms.DateTimePicker()
        Me.chk_StartUseDateTime_2 = New System.Windows.Forms.CheckBox()
        Me.lbl_dtp_BuildDateTime_F_2 = New System.Windows.Forms.Label()
        Me.dtp_BuildDateTime_F_2 = New System.Windows.Forms.DateTimePicker()
        Me.lbl_dtp_BuildDateTime_L_2 = New System.Windows.Forms.Label()
        Me.dtp_BuildDateTime_L_2 = New System.Windows.Forms.DateTimePicker()
        Me.chk_WarrantyExpirationDate_1 = New System.Windows.Forms.CheckBox()
        Me.chk_Number_1 = New System.Windows.Forms.CheckBox()
        Me.chk_IncludeYears_1 = New System.Windows.Forms.CheckBox()
        Me.rb_Query_2 = New System.Windows.Forms.RadioButton()
        Me.rb_Query_3 = New System.Windows.Forms.RadioButton()
        Me.rb_Query_4 = New System.Windows.Forms.RadioButton()
        Me.rb_Query_5 = New System.Windows.Forms.RadioButton()
        Me.lbl_ComboBox1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.lbl_ComboBox4 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.lbl_ComboBox5 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.lbl_ComboBox6 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.lbl_ComboBox7 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.gbState = New System.Windows.Forms.GroupBox()
        Me.rdoStateAll = New System.Windows.Forms.RadioButton()
        Me.rdoStateYes = New System.Windows.Forms.RadioButton()
        Me.rdoStateNo = New System.Windows.Forms.RadioButton()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.tvView = New System.Windows.Forms.TreeView()
        Me.lvList = New System.Windows.Forms.ListView()
        Me.DataContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextTableView = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextTextView = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuspendLayout()
        '
        'SplitContainer
        '
        Me.SplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer.IsSplitterFixed = True
        Me.SplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer.Name = "SplitContainer"
        Me.SplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.SplitContainer1)
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.ContextMenuStrip = Me.ContextMenuGrid
        Me.SplitContainer.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer.Size = New System.Drawing.Size(958, 479)
        Me.SplitContainer.SplitterDistance = 305
        Me.SplitContainer.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ButtonAddClass)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBoxProduction)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ButtonAdd)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelFilter)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextFilter)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelFlag)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextFlag)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelUser)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextUser)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ComboTypeCode)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelTypeCode)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ButtonSearch2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ButtonAddCategory)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ButtonOther)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ButtonSearch)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ButtonStatus)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ComboDepartment)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelDepartment)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelKeyword)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextKeyword)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ComboCategory)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelCategory)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbDateInclude)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelEndMonth)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelEndYear)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtpEndMonth)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelTo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtpEndYear)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelStartMonth)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelStartYear)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtpStartMonth)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelAssetNo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtpStartYear)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBoxAction)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBoxStatus)
        Me.SplitContainer1.Panel1.Controls.Add(Me.panelOther)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataPivotChart)
        Me.SplitContainer1.Size = New System.Drawing.Size(958, 305)
        Me.SplitContainer1.SplitterDistance = 155
        Me.SplitContainer1.TabIndex = 0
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
        'cbDateInclude
        '
        Me.cbDateInclude.AutoSize = True
        Me.cbDateInclude.Location = New System.Drawing.Point(430, 60)
        Me.cbDateInclude.Name = "cbDateInclude"
        Me.cbDateInclude.Size = New System.Drawing.Size(48, 16)
        Me.cbDateInclude.TabIndex = 14
        Me.cbDateInclude.Text = "选择"
        Me.cbDateInclude.UseVisualStyleBackColor = True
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
        'dtpEndMonth
        '
        Me.dtpEndMonth.CustomFormat = ""
        Me.dtpEndMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndMonth.Location = New System.Drawing.Point(367, 56)
        Me.dtpEndMonth.Name = "dtpEndMonth"
        Me.dtpEndMonth.ShowUpDown = True
        Me.dtpEndMonth.Size = New System.Drawing.Size(38, 21)
        Me.dtpEndMonth.TabIndex = 13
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
        'dtpEndYear
        '
        Me.dtpEndYear.CustomFormat = ""
        Me.dtpEndYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndYear.Location = New System.Drawing.Point(294, 56)
        Me.dtpEndYear.Name = "dtpEndYear"
        Me.dtpEndYear.ShowUpDown = True
        Me.dtpEndYear.Size = New System.Drawing.Size(50, 21)
        Me.dtpEndYear.TabIndex = 12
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
        'dtpStartMonth
        '
        Me.dtpStartMonth.CustomFormat = ""
        Me.dtpStartMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartMonth.Location = New System.Drawing.Point(171, 56)
        Me.dtpStartMonth.Name = "dtpStartMonth"
        Me.dtpStartMonth.ShowUpDown = True
        Me.dtpStartMonth.Size = New System.Drawing.Size(38, 21)
        Me.dtpStartMonth.TabIndex = 11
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
        'dtpStartYear
        '
        Me.dtpStartYear.CustomFormat = ""
        Me.dtpStartYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartYear.Location = New System.Drawing.Point(98, 56)
        Me.dtpStartYear.Name = "dtpStartYear"
        Me.dtpStartYear.ShowUpDown = True
        Me.dtpStartYear.Size = New System.Drawing.Size(50, 21)
        Me.dtpStartYear.TabIndex = 10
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
        'DataPivotChart
        '
        Me.DataPivotChart.BackColor = System.Drawing.SystemColors.Control
        Me.DataPivotChart.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.HorizontalCenter
        Me.DataPivotChart.BackImageTransparentColor = System.Drawing.Color.White
        Me.DataPivotChart.BackSecondaryColor = System.Drawing.Color.White
        Me.DataPivotChart.BorderlineColor = System.Drawing.Color.ForestGreen
        Me.DataPivotChart.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.DataPivotChart.BorderlineWidth = 2
        Me.DataPivotChart.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        Me.DataPivotChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataPivotChart.IsSoftShadows = False
        Me.DataPivotChart.Location = New System.Drawing.Point(0, 0)
        Me.DataPivotChart.Name = "DataPivotChart"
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
        Me.DataPivotChart.Series.Add(Series1)
        Me.DataPivotChart.Size = New System.Drawing.Size(958, 146)
        Me.DataPivotChart.TabIndex = 3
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
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.dgvResult)
        Me.SplitContainer2.Panel1.Controls.Add(Me.rtbDataView)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.LabelReturnInfo)
        Me.SplitContainer2.Size = New System.Drawing.Size(958, 170)
        Me.SplitContainer2.SplitterDistance = 531
        Me.SplitContainer2.TabIndex = 0
        '
        'dgvResult
        '
        Me.dgvResult.AllowUserToAddRows = False
        Me.dgvResult.AllowUserToDeleteRows = False
        Me.dgvResult.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvResult.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvResult.ContextMenuStrip = Me.ContextMenuGrid
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvResult.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvResult.Location = New System.Drawing.Point(0, 0)
        Me.dgvResult.Name = "dgvResult"
        Me.dgvResult.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvResult.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvResult.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvResult.RowTemplate.Height = 23
        Me.dgvResult.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvResult.Size = New System.Drawing.Size(531, 170)
        Me.dgvResult.StandardTab = True
        Me.dgvResult.TabIndex = 58
        '
        'rtbDataView
        '
        Me.rtbDataView.BackColor = System.Drawing.SystemColors.Window
        Me.rtbDataView.ContextMenuStrip = Me.ContextMenuText
        Me.rtbDataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDataView.Location = New System.Drawing.Point(0, 0)
        Me.rtbDataView.Name = "rtbDataView"
        Me.rtbDataView.ReadOnly = True
        Me.rtbDataView.Size = New System.Drawing.Size(531, 170)
        Me.rtbDataView.TabIndex = 21
        Me.rtbDataView.Text = ""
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
        'LabelReturnInfo
        '
        Me.LabelReturnInfo.AutoSize = True
        Me.LabelReturnInfo.Location = New System.Drawing.Point(16, 13)
        Me.LabelReturnInfo.Name = "LabelReturnInfo"
        Me.LabelReturnInfo.Size = New System.Drawing.Size(41, 12)
        Me.LabelReturnInfo.TabIndex = 7
        Me.LabelReturnInfo.Text = ""
        Me.LabelReturnInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panelOther
        '
        Me.panelOther.Controls.Add(Me.gbCalender)
        Me.panelOther.Controls.Add(Me.gbType)
        Me.panelOther.Controls.Add(Me.gbStyle)
        Me.panelOther.Controls.Add(Me.Label9)
        Me.panelOther.Controls.Add(Me.txtDepreciationWay)
        Me.panelOther.Controls.Add(Me.CmdAnalysis)
        Me.panelOther.Controls.Add(Me.CmdViewDetail)
        Me.panelOther.Controls.Add(Me.CmdExport)
        Me.panelOther.Controls.Add(Me.CmdClose)
        Me.panelOther.Controls.Add(Me.chk_Crosshair)
        Me.panelOther.Controls.Add(Me.D_Asset_fal_check)
        Me.panelOther.Controls.Add(Me.chkGroupByAmount)
        Me.panelOther.Controls.Add(Me.lbl_txtSearchMonth_limit1)
        Me.panelOther.Controls.Add(Me.txtSearchMonth_limit1)
        Me.panelOther.Controls.Add(Me.lbl_txtSearchMonth_limit2)
        Me.panelOther.Controls.Add(Me.txtSearchMonth_limit2)
        Me.panelOther.Controls.Add(Me.lbl_txtSearchRegNo)
        Me.panelOther.Controls.Add(Me.txtSearchRegNo)
        Me.panelOther.Controls.Add(Me.lbl_cboSearchDeviceType)
        Me.panelOther.Controls.Add(Me.cboSearchDeviceType)
        Me.panelOther.Controls.Add(Me.lbl_cboSearchBrand)
        Me.panelOther.Controls.Add(Me.cboSearchBrand)
        Me.panelOther.Controls.Add(Me.lbl_cboSearchAssetType)
        Me.panelOther.Controls.Add(Me.cboSearchAssetType)
        Me.panelOther.Controls.Add(Me.lbl_cboSearchOther)
        Me.panelOther.Controls.Add(Me.cboSearchOther)
        Me.panelOther.Controls.Add(Me.chkDefaultMonth)
        Me.panelOther.Controls.Add(Me.chkIncludeScrapped)
        Me.panelOther.Controls.Add(Me.chkShowDetail)
        Me.panelOther.Controls.Add(Me.chkShowTypeTotal)
        Me.panelOther.Controls.Add(Me.rdoVerifyAll)
        Me.panelOther.Controls.Add(Me.rdoVerifyYes)
        Me.panelOther.Controls.Add(Me.rdoVerifyNo)
        Me.panelOther.Controls.Add(Me.chkDateTime)
        Me.panelOther.Controls.Add(Me.lbl_dtpBeginYear)
        Me.panelOther.Controls.Add(Me.dtpBeginYear)
        Me.panelOther.Controls.Add(Me.lbl_dtpBeginMonth)
        Me.panelOther.Controls.Add(Me.dtpBeginMonth)
        Me.panelOther.Controls.Add(Me.lbl_cboCondition1)
        Me.panelOther.Controls.Add(Me.cboCondition1)
        Me.panelOther.Controls.Add(Me.lbl_cboCondition2)
        Me.panelOther.Controls.Add(Me.cboCondition2)
        Me.panelOther.Controls.Add(Me.lbl_cboCondition3)
        Me.panelOther.Controls.Add(Me.cboCondition3)
        Me.panelOther.Controls.Add(Me.lbl_cboCondition4)
        Me.panelOther.Controls.Add(Me.cboCondition4)
        Me.panelOther.Controls.Add(Me.lbl_txtCondition1)
        Me.panelOther.Controls.Add(Me.txtCondition1)
        Me.panelOther.Controls.Add(Me.lbl_txtCondition2)
        Me.panelOther.Controls.Add(Me.txtCondition2)
        Me.panelOther.Controls.Add(Me.lbl_ComboBoxTime)
        Me.panelOther.Controls.Add(Me.ComboBoxTime)
        Me.panelOther.Controls.Add(Me.lbl_ComboBoxTimeFrom)
        Me.panelOther.Controls.Add(Me.ComboBoxTimeFrom)
        Me.panelOther.Controls.Add(Me.lbl_ComboBoxTimeTo)
        Me.panelOther.Controls.Add(Me.ComboBoxTimeTo)
        Me.panelOther.Controls.Add(Me.chk_Type_NO_0)
        Me.panelOther.Controls.Add(Me.lbl_txt_Type_NO_0)
        Me.panelOther.Controls.Add(Me.txt_Type_NO_0)
        Me.panelOther.Controls.Add(Me.lbl_txt_TypeEnd_NO_0)
        Me.panelOther.Controls.Add(Me.txt_TypeEnd_NO_0)
        Me.panelOther.Controls.Add(Me.ck_isIncludeNextDir_0)
        Me.panelOther.Controls.Add(Me.chk_OpenDateTime_1)
        Me.panelOther.Controls.Add(Me.lbl_dtp_OpenDateTime_F_1)
        Me.panelOther.Controls.Add(Me.dtp_OpenDateTime_F_1)
        Me.panelOther.Controls.Add(Me.lbl_dtp_OpenDateTime_L_1)
        Me.panelOther.Controls.Add(Me.dtp_OpenDateTime_L_1)
        Me.panelOther.Controls.Add(Me.chk_StartUseDateTime_2)
        Me.panelOther.Controls.Add(Me.lbl_dtp_BuildDateTime_F_2)
        Me.panelOther.Controls.Add(Me.dtp_BuildDateTime_F_2)
        Me.panelOther.Controls.Add(Me.lbl_dtp_BuildDateTime_L_2)
        Me.panelOther.Controls.Add(Me.dtp_BuildDateTime_L_2)
        Me.panelOther.Controls.Add(Me.chk_WarrantyExpirationDate_1)
        Me.panelOther.Controls.Add(Me.chk_Number_1)
        Me.panelOther.Controls.Add(Me.chk_IncludeYears_1)
        Me.panelOther.Controls.Add(Me.rb_Query_2)
        Me.panelOther.Controls.Add(Me.rb_Query_3)
        Me.panelOther.Controls.Add(Me.rb_Query_4)
        Me.panelOther.Controls.Add(Me.rb_Query_5)
        Me.panelOther.Controls.Add(Me.lbl_ComboBox1)
        Me.panelOther.Controls.Add(Me.ComboBox1)
        Me.panelOther.Controls.Add(Me.lbl_ComboBox4)
        Me.panelOther.Controls.Add(Me.ComboBox4)
        Me.panelOther.Controls.Add(Me.lbl_ComboBox5)
        Me.panelOther.Controls.Add(Me.ComboBox5)
        Me.panelOther.Controls.Add(Me.lbl_ComboBox6)
        Me.panelOther.Controls.Add(Me.ComboBox6)
        Me.panelOther.Controls.Add(Me.lbl_ComboBox7)
        Me.panelOther.Controls.Add(Me.ComboBox7)
        Me.panelOther.Controls.Add(Me.gbState)
        Me.panelOther.Controls.Add(Me.SplitContainer3)
        Me.panelOther.Location = New System.Drawing.Point(960, 0)
        Me.panelOther.Name = "panelOther"
        Me.panelOther.Size = New System.Drawing.Size(560, 150)
        Me.panelOther.TabIndex = 200
        Me.panelOther.AutoScroll = True
        '
        'gbCalender
        '
        Me.gbCalender.Controls.Add(Me.rbFixedCategoryAnalysis)
        Me.gbCalender.Controls.Add(Me.rbFixedPeopleAnalysis)
        Me.gbCalender.Controls.Add(Me.rbAcquireWayAnalysis)
        Me.gbCalender.Controls.Add(Me.rbScrapWayAnalysis)
        Me.gbCalender.Controls.Add(Me.rbSituationAnalysis)
        Me.gbCalender.Location = New System.Drawing.Point(4, 0)
        Me.gbCalender.Name = "gbCalender"
        Me.gbCalender.Size = New System.Drawing.Size(120, 146)
        Me.gbCalender.TabIndex = 201
        Me.gbCalender.Text = "分析方式"
        '
        'rbFixedCategoryAnalysis
        '
        Me.rbFixedCategoryAnalysis.Location = New System.Drawing.Point(8, 16)
        Me.rbFixedCategoryAnalysis.Name = "rbFixedCategoryAnalysis"
        Me.rbFixedCategoryAnalysis.Size = New System.Drawing.Size(100, 16)
        Me.rbFixedCategoryAnalysis.TabIndex = 202
        Me.rbFixedCategoryAnalysis.Text = "按资产类别"
        Me.rbFixedCategoryAnalysis.UseVisualStyleBackColor = True
        Me.rbFixedCategoryAnalysis.Checked = True
        '
        'rbFixedPeopleAnalysis
        '
        Me.rbFixedPeopleAnalysis.Location = New System.Drawing.Point(8, 40)
        Me.rbFixedPeopleAnalysis.Name = "rbFixedPeopleAnalysis"
        Me.rbFixedPeopleAnalysis.Size = New System.Drawing.Size(100, 16)
        Me.rbFixedPeopleAnalysis.TabIndex = 203
        Me.rbFixedPeopleAnalysis.Text = "按使用人"
        Me.rbFixedPeopleAnalysis.UseVisualStyleBackColor = True
        '
        'rbAcquireWayAnalysis
        '
        Me.rbAcquireWayAnalysis.Location = New System.Drawing.Point(8, 64)
        Me.rbAcquireWayAnalysis.Name = "rbAcquireWayAnalysis"
        Me.rbAcquireWayAnalysis.Size = New System.Drawing.Size(100, 16)
        Me.rbAcquireWayAnalysis.TabIndex = 204
        Me.rbAcquireWayAnalysis.Text = "按增加方式"
        Me.rbAcquireWayAnalysis.UseVisualStyleBackColor = True
        '
        'rbScrapWayAnalysis
        '
        Me.rbScrapWayAnalysis.Location = New System.Drawing.Point(8, 88)
        Me.rbScrapWayAnalysis.Name = "rbScrapWayAnalysis"
        Me.rbScrapWayAnalysis.Size = New System.Drawing.Size(100, 16)
        Me.rbScrapWayAnalysis.TabIndex = 205
        Me.rbScrapWayAnalysis.Text = "按减少方式"
        Me.rbScrapWayAnalysis.UseVisualStyleBackColor = True
        '
        'rbSituationAnalysis
        '
        Me.rbSituationAnalysis.Location = New System.Drawing.Point(8, 112)
        Me.rbSituationAnalysis.Name = "rbSituationAnalysis"
        Me.rbSituationAnalysis.Size = New System.Drawing.Size(100, 16)
        Me.rbSituationAnalysis.TabIndex = 206
        Me.rbSituationAnalysis.Text = "按资产状态"
        Me.rbSituationAnalysis.UseVisualStyleBackColor = True
        '
        'gbType
        '
        Me.gbType.Controls.Add(Me.rbPole)
        Me.gbType.Controls.Add(Me.rbCurve)
        Me.gbType.Controls.Add(Me.rbBiscuit)
        Me.gbType.Location = New System.Drawing.Point(128, 0)
        Me.gbType.Name = "gbType"
        Me.gbType.Size = New System.Drawing.Size(90, 96)
        Me.gbType.TabIndex = 207
        Me.gbType.Text = "图形"
        '
        'rbPole
        '
        Me.rbPole.Location = New System.Drawing.Point(8, 16)
        Me.rbPole.Name = "rbPole"
        Me.rbPole.Size = New System.Drawing.Size(70, 16)
        Me.rbPole.TabIndex = 208
        Me.rbPole.Text = "柱状图"
        Me.rbPole.UseVisualStyleBackColor = True
        Me.rbPole.Checked = True
        '
        'rbCurve
        '
        Me.rbCurve.Location = New System.Drawing.Point(8, 40)
        Me.rbCurve.Name = "rbCurve"
        Me.rbCurve.Size = New System.Drawing.Size(70, 16)
        Me.rbCurve.TabIndex = 209
        Me.rbCurve.Text = "曲线图"
        Me.rbCurve.UseVisualStyleBackColor = True
        '
        'rbBiscuit
        '
        Me.rbBiscuit.Location = New System.Drawing.Point(8, 64)
        Me.rbBiscuit.Name = "rbBiscuit"
        Me.rbBiscuit.Size = New System.Drawing.Size(70, 16)
        Me.rbBiscuit.TabIndex = 210
        Me.rbBiscuit.Text = "饼图"
        Me.rbBiscuit.UseVisualStyleBackColor = True
        '
        'gbStyle
        '
        Me.gbStyle.Controls.Add(Me.rb2D)
        Me.gbStyle.Controls.Add(Me.rb3D)
        Me.gbStyle.Location = New System.Drawing.Point(128, 98)
        Me.gbStyle.Name = "gbStyle"
        Me.gbStyle.Size = New System.Drawing.Size(90, 48)
        Me.gbStyle.TabIndex = 211
        Me.gbStyle.Text = "样式"
        '
        'rb2D
        '
        Me.rb2D.Location = New System.Drawing.Point(6, 20)
        Me.rb2D.Name = "rb2D"
        Me.rb2D.Size = New System.Drawing.Size(40, 16)
        Me.rb2D.TabIndex = 212
        Me.rb2D.Text = "平面"
        Me.rb2D.UseVisualStyleBackColor = True
        Me.rb2D.Checked = True
        '
        'rb3D
        '
        Me.rb3D.Location = New System.Drawing.Point(46, 20)
        Me.rb3D.Name = "rb3D"
        Me.rb3D.Size = New System.Drawing.Size(40, 16)
        Me.rb3D.TabIndex = 213
        Me.rb3D.Text = "立体"
        Me.rb3D.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(222, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 17)
        Me.Label9.TabIndex = 214
        Me.Label9.Text = "折旧方法:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDepreciationWay
        '
        Me.txtDepreciationWay.Location = New System.Drawing.Point(288, 3)
        Me.txtDepreciationWay.Name = "txtDepreciationWay"
        Me.txtDepreciationWay.Size = New System.Drawing.Size(110, 20)
        Me.txtDepreciationWay.TabIndex = 215
        '
        'CmdAnalysis
        '
        Me.CmdAnalysis.Location = New System.Drawing.Point(404, 2)
        Me.CmdAnalysis.Name = "CmdAnalysis"
        Me.CmdAnalysis.Size = New System.Drawing.Size(70, 24)
        Me.CmdAnalysis.TabIndex = 216
        Me.CmdAnalysis.Text = "分析"
        Me.CmdAnalysis.UseVisualStyleBackColor = True
        '
        'CmdViewDetail
        '
        Me.CmdViewDetail.Location = New System.Drawing.Point(478, 2)
        Me.CmdViewDetail.Name = "CmdViewDetail"
        Me.CmdViewDetail.Size = New System.Drawing.Size(70, 24)
        Me.CmdViewDetail.TabIndex = 217
        Me.CmdViewDetail.Text = "明细"
        Me.CmdViewDetail.UseVisualStyleBackColor = True
        '
        'CmdExport
        '
        Me.CmdExport.Location = New System.Drawing.Point(404, 30)
        Me.CmdExport.Name = "CmdExport"
        Me.CmdExport.Size = New System.Drawing.Size(70, 24)
        Me.CmdExport.TabIndex = 218
        Me.CmdExport.Text = "导出"
        Me.CmdExport.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(478, 30)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(70, 24)
        Me.CmdClose.TabIndex = 219
        Me.CmdClose.Text = "关闭"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'chk_Crosshair
        '
        Me.chk_Crosshair.Location = New System.Drawing.Point(226, 34)
        Me.chk_Crosshair.Name = "chk_Crosshair"
        Me.chk_Crosshair.Size = New System.Drawing.Size(70, 17)
        Me.chk_Crosshair.TabIndex = 220
        Me.chk_Crosshair.Text = "十字线"
        Me.chk_Crosshair.UseVisualStyleBackColor = True
        '
        'D_Asset_fal_check
        '
        Me.D_Asset_fal_check.Location = New System.Drawing.Point(300, 34)
        Me.D_Asset_fal_check.Name = "D_Asset_fal_check"
        Me.D_Asset_fal_check.Size = New System.Drawing.Size(80, 17)
        Me.D_Asset_fal_check.TabIndex = 221
        Me.D_Asset_fal_check.Text = "点选标记"
        Me.D_Asset_fal_check.UseVisualStyleBackColor = True
        '
        'chkGroupByAmount
        '
        Me.chkGroupByAmount.Location = New System.Drawing.Point(4, 160)
        Me.chkGroupByAmount.Name = "chkGroupByAmount"
        Me.chkGroupByAmount.Size = New System.Drawing.Size(90, 17)
        Me.chkGroupByAmount.TabIndex = 222
        Me.chkGroupByAmount.Text = "按金额分组"
        Me.chkGroupByAmount.UseVisualStyleBackColor = True
        '
        'lbl_txtSearchMonth_limit1
        '
        Me.lbl_txtSearchMonth_limit1.Location = New System.Drawing.Point(184, 163)
        Me.lbl_txtSearchMonth_limit1.Name = "lbl_txtSearchMonth_limit1"
        Me.lbl_txtSearchMonth_limit1.Size = New System.Drawing.Size(60, 17)
        Me.lbl_txtSearchMonth_limit1.TabIndex = 223
        Me.lbl_txtSearchMonth_limit1.Text = "金额从:"
        Me.lbl_txtSearchMonth_limit1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSearchMonth_limit1
        '
        Me.txtSearchMonth_limit1.Location = New System.Drawing.Point(246, 160)
        Me.txtSearchMonth_limit1.Name = "txtSearchMonth_limit1"
        Me.txtSearchMonth_limit1.Size = New System.Drawing.Size(110, 21)
        Me.txtSearchMonth_limit1.TabIndex = 224
        '
        'lbl_txtSearchMonth_limit2
        '
        Me.lbl_txtSearchMonth_limit2.Location = New System.Drawing.Point(364, 163)
        Me.lbl_txtSearchMonth_limit2.Name = "lbl_txtSearchMonth_limit2"
        Me.lbl_txtSearchMonth_limit2.Size = New System.Drawing.Size(60, 17)
        Me.lbl_txtSearchMonth_limit2.TabIndex = 225
        Me.lbl_txtSearchMonth_limit2.Text = "到:"
        Me.lbl_txtSearchMonth_limit2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSearchMonth_limit2
        '
        Me.txtSearchMonth_limit2.Location = New System.Drawing.Point(426, 160)
        Me.txtSearchMonth_limit2.Name = "txtSearchMonth_limit2"
        Me.txtSearchMonth_limit2.Size = New System.Drawing.Size(110, 21)
        Me.txtSearchMonth_limit2.TabIndex = 226
        '
        'lbl_txtSearchRegNo
        '
        Me.lbl_txtSearchRegNo.Location = New System.Drawing.Point(4, 190)
        Me.lbl_txtSearchRegNo.Name = "lbl_txtSearchRegNo"
        Me.lbl_txtSearchRegNo.Size = New System.Drawing.Size(60, 17)
        Me.lbl_txtSearchRegNo.TabIndex = 227
        Me.lbl_txtSearchRegNo.Text = "登记编号:"
        Me.lbl_txtSearchRegNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSearchRegNo
        '
        Me.txtSearchRegNo.Location = New System.Drawing.Point(66, 187)
        Me.txtSearchRegNo.Name = "txtSearchRegNo"
        Me.txtSearchRegNo.Size = New System.Drawing.Size(110, 21)
        Me.txtSearchRegNo.TabIndex = 228
        '
        'lbl_cboSearchDeviceType
        '
        Me.lbl_cboSearchDeviceType.Location = New System.Drawing.Point(184, 190)
        Me.lbl_cboSearchDeviceType.Name = "lbl_cboSearchDeviceType"
        Me.lbl_cboSearchDeviceType.Size = New System.Drawing.Size(60, 17)
        Me.lbl_cboSearchDeviceType.TabIndex = 229
        Me.lbl_cboSearchDeviceType.Text = "设备类型:"
        Me.lbl_cboSearchDeviceType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSearchDeviceType
        '
        Me.cboSearchDeviceType.Location = New System.Drawing.Point(246, 187)
        Me.cboSearchDeviceType.Name = "cboSearchDeviceType"
        Me.cboSearchDeviceType.Size = New System.Drawing.Size(110, 20)
        Me.cboSearchDeviceType.TabIndex = 230
        '
        'lbl_cboSearchBrand
        '
        Me.lbl_cboSearchBrand.Location = New System.Drawing.Point(364, 190)
        Me.lbl_cboSearchBrand.Name = "lbl_cboSearchBrand"
        Me.lbl_cboSearchBrand.Size = New System.Drawing.Size(60, 17)
        Me.lbl_cboSearchBrand.TabIndex = 231
        Me.lbl_cboSearchBrand.Text = "品牌:"
        Me.lbl_cboSearchBrand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSearchBrand
        '
        Me.cboSearchBrand.Location = New System.Drawing.Point(426, 187)
        Me.cboSearchBrand.Name = "cboSearchBrand"
        Me.cboSearchBrand.Size = New System.Drawing.Size(110, 20)
        Me.cboSearchBrand.TabIndex = 232
        '
        'lbl_cboSearchAssetType
        '
        Me.lbl_cboSearchAssetType.Location = New System.Drawing.Point(4, 217)
        Me.lbl_cboSearchAssetType.Name = "lbl_cboSearchAssetType"
        Me.lbl_cboSearchAssetType.Size = New System.Drawing.Size(60, 17)
        Me.lbl_cboSearchAssetType.TabIndex = 233
        Me.lbl_cboSearchAssetType.Text = "资产类型:"
        Me.lbl_cboSearchAssetType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSearchAssetType
        '
        Me.cboSearchAssetType.Location = New System.Drawing.Point(66, 214)
        Me.cboSearchAssetType.Name = "cboSearchAssetType"
        Me.cboSearchAssetType.Size = New System.Drawing.Size(110, 20)
        Me.cboSearchAssetType.TabIndex = 234
        '
        'lbl_cboSearchOther
        '
        Me.lbl_cboSearchOther.Location = New System.Drawing.Point(184, 217)
        Me.lbl_cboSearchOther.Name = "lbl_cboSearchOther"
        Me.lbl_cboSearchOther.Size = New System.Drawing.Size(60, 17)
        Me.lbl_cboSearchOther.TabIndex = 235
        Me.lbl_cboSearchOther.Text = "其他:"
        Me.lbl_cboSearchOther.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSearchOther
        '
        Me.cboSearchOther.Location = New System.Drawing.Point(246, 214)
        Me.cboSearchOther.Name = "cboSearchOther"
        Me.cboSearchOther.Size = New System.Drawing.Size(110, 20)
        Me.cboSearchOther.TabIndex = 236
        '
        'chkDefaultMonth
        '
        Me.chkDefaultMonth.Location = New System.Drawing.Point(364, 214)
        Me.chkDefaultMonth.Name = "chkDefaultMonth"
        Me.chkDefaultMonth.Size = New System.Drawing.Size(90, 17)
        Me.chkDefaultMonth.TabIndex = 237
        Me.chkDefaultMonth.Text = "默认月份"
        Me.chkDefaultMonth.UseVisualStyleBackColor = True
        '
        'chkIncludeScrapped
        '
        Me.chkIncludeScrapped.Location = New System.Drawing.Point(4, 241)
        Me.chkIncludeScrapped.Name = "chkIncludeScrapped"
        Me.chkIncludeScrapped.Size = New System.Drawing.Size(90, 17)
        Me.chkIncludeScrapped.TabIndex = 238
        Me.chkIncludeScrapped.Text = "含已报废"
        Me.chkIncludeScrapped.UseVisualStyleBackColor = True
        '
        'chkShowDetail
        '
        Me.chkShowDetail.Location = New System.Drawing.Point(184, 241)
        Me.chkShowDetail.Name = "chkShowDetail"
        Me.chkShowDetail.Size = New System.Drawing.Size(90, 17)
        Me.chkShowDetail.TabIndex = 239
        Me.chkShowDetail.Text = "显示明细"
        Me.chkShowDetail.UseVisualStyleBackColor = True
        '
        'chkShowTypeTotal
        '
        Me.chkShowTypeTotal.Location = New System.Drawing.Point(364, 241)
        Me.chkShowTypeTotal.Name = "chkShowTypeTotal"
        Me.chkShowTypeTotal.Size = New System.Drawing.Size(90, 17)
        Me.chkShowTypeTotal.TabIndex = 240
        Me.chkShowTypeTotal.Text = "显示类别合计"
        Me.chkShowTypeTotal.UseVisualStyleBackColor = True
        '
        'rdoVerifyAll
        '
        Me.rdoVerifyAll.Location = New System.Drawing.Point(4, 268)
        Me.rdoVerifyAll.Name = "rdoVerifyAll"
        Me.rdoVerifyAll.Size = New System.Drawing.Size(90, 17)
        Me.rdoVerifyAll.TabIndex = 241
        Me.rdoVerifyAll.Text = "全部(审核)"
        Me.rdoVerifyAll.UseVisualStyleBackColor = True
        '
        'rdoVerifyYes
        '
        Me.rdoVerifyYes.Location = New System.Drawing.Point(184, 268)
        Me.rdoVerifyYes.Name = "rdoVerifyYes"
        Me.rdoVerifyYes.Size = New System.Drawing.Size(90, 17)
        Me.rdoVerifyYes.TabIndex = 242
        Me.rdoVerifyYes.Text = "已审核"
        Me.rdoVerifyYes.UseVisualStyleBackColor = True
        '
        'rdoVerifyNo
        '
        Me.rdoVerifyNo.Location = New System.Drawing.Point(364, 268)
        Me.rdoVerifyNo.Name = "rdoVerifyNo"
        Me.rdoVerifyNo.Size = New System.Drawing.Size(90, 17)
        Me.rdoVerifyNo.TabIndex = 243
        Me.rdoVerifyNo.Text = "未审核"
        Me.rdoVerifyNo.UseVisualStyleBackColor = True
        '
        'chkDateTime
        '
        Me.chkDateTime.Location = New System.Drawing.Point(4, 295)
        Me.chkDateTime.Name = "chkDateTime"
        Me.chkDateTime.Size = New System.Drawing.Size(90, 17)
        Me.chkDateTime.TabIndex = 244
        Me.chkDateTime.Text = "按日期"
        Me.chkDateTime.UseVisualStyleBackColor = True
        '
        'lbl_dtpBeginYear
        '
        Me.lbl_dtpBeginYear.Location = New System.Drawing.Point(184, 298)
        Me.lbl_dtpBeginYear.Name = "lbl_dtpBeginYear"
        Me.lbl_dtpBeginYear.Size = New System.Drawing.Size(60, 17)
        Me.lbl_dtpBeginYear.TabIndex = 245
        Me.lbl_dtpBeginYear.Text = "开始年:"
        Me.lbl_dtpBeginYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpBeginYear
        '
        Me.dtpBeginYear.Location = New System.Drawing.Point(246, 295)
        Me.dtpBeginYear.Name = "dtpBeginYear"
        Me.dtpBeginYear.Size = New System.Drawing.Size(110, 21)
        Me.dtpBeginYear.TabIndex = 246
        Me.dtpBeginYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBeginYear.CustomFormat = "yyyy"
        '
        'lbl_dtpBeginMonth
        '
        Me.lbl_dtpBeginMonth.Location = New System.Drawing.Point(364, 298)
        Me.lbl_dtpBeginMonth.Name = "lbl_dtpBeginMonth"
        Me.lbl_dtpBeginMonth.Size = New System.Drawing.Size(60, 17)
        Me.lbl_dtpBeginMonth.TabIndex = 247
        Me.lbl_dtpBeginMonth.Text = "开始月:"
        Me.lbl_dtpBeginMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpBeginMonth
        '
        Me.dtpBeginMonth.Location = New System.Drawing.Point(426, 295)
        Me.dtpBeginMonth.Name = "dtpBeginMonth"
        Me.dtpBeginMonth.Size = New System.Drawing.Size(110, 21)
        Me.dtpBeginMonth.TabIndex = 248
        Me.dtpBeginMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBeginMonth.CustomFormat = "MM"
        '
        'lbl_cboCondition1
        '
        Me.lbl_cboCondition1.Location = New System.Drawing.Point(4, 325)
        Me.lbl_cboCondition1.Name = "lbl_cboCondition1"
        Me.lbl_cboCondition1.Size = New System.Drawing.Size(60, 17)
        Me.lbl_cboCondition1.TabIndex = 249
        Me.lbl_cboCondition1.Text = "条件1:"
        Me.lbl_cboCondition1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCondition1
        '
        Me.cboCondition1.Location = New System.Drawing.Point(66, 322)
        Me.cboCondition1.Name = "cboCondition1"
        Me.cboCondition1.Size = New System.Drawing.Size(110, 20)
        Me.cboCondition1.TabIndex = 250
        '
        'lbl_cboCondition2
        '
        Me.lbl_cboCondition2.Location = New System.Drawing.Point(184, 325)
        Me.lbl_cboCondition2.Name = "lbl_cboCondition2"
        Me.lbl_cboCondition2.Size = New System.Drawing.Size(60, 17)
        Me.lbl_cboCondition2.TabIndex = 251
        Me.lbl_cboCondition2.Text = "条件2:"
        Me.lbl_cboCondition2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCondition2
        '
        Me.cboCondition2.Location = New System.Drawing.Point(246, 322)
        Me.cboCondition2.Name = "cboCondition2"
        Me.cboCondition2.Size = New System.Drawing.Size(110, 20)
        Me.cboCondition2.TabIndex = 252
        '
        'lbl_cboCondition3
        '
        Me.lbl_cboCondition3.Location = New System.Drawing.Point(364, 325)
        Me.lbl_cboCondition3.Name = "lbl_cboCondition3"
        Me.lbl_cboCondition3.Size = New System.Drawing.Size(60, 17)
        Me.lbl_cboCondition3.TabIndex = 253
        Me.lbl_cboCondition3.Text = "条件3:"
        Me.lbl_cboCondition3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCondition3
        '
        Me.cboCondition3.Location = New System.Drawing.Point(426, 322)
        Me.cboCondition3.Name = "cboCondition3"
        Me.cboCondition3.Size = New System.Drawing.Size(110, 20)
        Me.cboCondition3.TabIndex = 254
        '
        'lbl_cboCondition4
        '
        Me.lbl_cboCondition4.Location = New System.Drawing.Point(4, 352)
        Me.lbl_cboCondition4.Name = "lbl_cboCondition4"
        Me.lbl_cboCondition4.Size = New System.Drawing.Size(60, 17)
        Me.lbl_cboCondition4.TabIndex = 255
        Me.lbl_cboCondition4.Text = "条件4:"
        Me.lbl_cboCondition4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCondition4
        '
        Me.cboCondition4.Location = New System.Drawing.Point(66, 349)
        Me.cboCondition4.Name = "cboCondition4"
        Me.cboCondition4.Size = New System.Drawing.Size(110, 20)
        Me.cboCondition4.TabIndex = 256
        '
        'lbl_txtCondition1
        '
        Me.lbl_txtCondition1.Location = New System.Drawing.Point(184, 352)
        Me.lbl_txtCondition1.Name = "lbl_txtCondition1"
        Me.lbl_txtCondition1.Size = New System.Drawing.Size(60, 17)
        Me.lbl_txtCondition1.TabIndex = 257
        Me.lbl_txtCondition1.Text = "文本1:"
        Me.lbl_txtCondition1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCondition1
        '
        Me.txtCondition1.Location = New System.Drawing.Point(246, 349)
        Me.txtCondition1.Name = "txtCondition1"
        Me.txtCondition1.Size = New System.Drawing.Size(110, 21)
        Me.txtCondition1.TabIndex = 258
        '
        'lbl_txtCondition2
        '
        Me.lbl_txtCondition2.Location = New System.Drawing.Point(364, 352)
        Me.lbl_txtCondition2.Name = "lbl_txtCondition2"
        Me.lbl_txtCondition2.Size = New System.Drawing.Size(60, 17)
        Me.lbl_txtCondition2.TabIndex = 259
        Me.lbl_txtCondition2.Text = "文本2:"
        Me.lbl_txtCondition2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCondition2
        '
        Me.txtCondition2.Location = New System.Drawing.Point(426, 349)
        Me.txtCondition2.Name = "txtCondition2"
        Me.txtCondition2.Size = New System.Drawing.Size(110, 21)
        Me.txtCondition2.TabIndex = 260
        '
        'lbl_ComboBoxTime
        '
        Me.lbl_ComboBoxTime.Location = New System.Drawing.Point(4, 379)
        Me.lbl_ComboBoxTime.Name = "lbl_ComboBoxTime"
        Me.lbl_ComboBoxTime.Size = New System.Drawing.Size(60, 17)
        Me.lbl_ComboBoxTime.TabIndex = 261
        Me.lbl_ComboBoxTime.Text = "时间:"
        Me.lbl_ComboBoxTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxTime
        '
        Me.ComboBoxTime.Location = New System.Drawing.Point(66, 376)
        Me.ComboBoxTime.Name = "ComboBoxTime"
        Me.ComboBoxTime.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxTime.TabIndex = 262
        '
        'lbl_ComboBoxTimeFrom
        '
        Me.lbl_ComboBoxTimeFrom.Location = New System.Drawing.Point(184, 379)
        Me.lbl_ComboBoxTimeFrom.Name = "lbl_ComboBoxTimeFrom"
        Me.lbl_ComboBoxTimeFrom.Size = New System.Drawing.Size(60, 17)
        Me.lbl_ComboBoxTimeFrom.TabIndex = 263
        Me.lbl_ComboBoxTimeFrom.Text = "从:"
        Me.lbl_ComboBoxTimeFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxTimeFrom
        '
        Me.ComboBoxTimeFrom.Location = New System.Drawing.Point(246, 376)
        Me.ComboBoxTimeFrom.Name = "ComboBoxTimeFrom"
        Me.ComboBoxTimeFrom.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxTimeFrom.TabIndex = 264
        '
        'lbl_ComboBoxTimeTo
        '
        Me.lbl_ComboBoxTimeTo.Location = New System.Drawing.Point(364, 379)
        Me.lbl_ComboBoxTimeTo.Name = "lbl_ComboBoxTimeTo"
        Me.lbl_ComboBoxTimeTo.Size = New System.Drawing.Size(60, 17)
        Me.lbl_ComboBoxTimeTo.TabIndex = 265
        Me.lbl_ComboBoxTimeTo.Text = "到:"
        Me.lbl_ComboBoxTimeTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxTimeTo
        '
        Me.ComboBoxTimeTo.Location = New System.Drawing.Point(426, 376)
        Me.ComboBoxTimeTo.Name = "ComboBoxTimeTo"
        Me.ComboBoxTimeTo.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxTimeTo.TabIndex = 266
        '
        'chk_Type_NO_0
        '
        Me.chk_Type_NO_0.Location = New System.Drawing.Point(4, 403)
        Me.chk_Type_NO_0.Name = "chk_Type_NO_0"
        Me.chk_Type_NO_0.Size = New System.Drawing.Size(90, 17)
        Me.chk_Type_NO_0.TabIndex = 267
        Me.chk_Type_NO_0.Text = "按类型码"
        Me.chk_Type_NO_0.UseVisualStyleBackColor = True
        '
        'lbl_txt_Type_NO_0
        '
        Me.lbl_txt_Type_NO_0.Location = New System.Drawing.Point(184, 406)
        Me.lbl_txt_Type_NO_0.Name = "lbl_txt_Type_NO_0"
        Me.lbl_txt_Type_NO_0.Size = New System.Drawing.Size(60, 17)
        Me.lbl_txt_Type_NO_0.TabIndex = 268
        Me.lbl_txt_Type_NO_0.Text = "类型码从:"
        Me.lbl_txt_Type_NO_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Type_NO_0
        '
        Me.txt_Type_NO_0.Location = New System.Drawing.Point(246, 403)
        Me.txt_Type_NO_0.Name = "txt_Type_NO_0"
        Me.txt_Type_NO_0.Size = New System.Drawing.Size(110, 21)
        Me.txt_Type_NO_0.TabIndex = 269
        '
        'lbl_txt_TypeEnd_NO_0
        '
        Me.lbl_txt_TypeEnd_NO_0.Location = New System.Drawing.Point(364, 406)
        Me.lbl_txt_TypeEnd_NO_0.Name = "lbl_txt_TypeEnd_NO_0"
        Me.lbl_txt_TypeEnd_NO_0.Size = New System.Drawing.Size(60, 17)
        Me.lbl_txt_TypeEnd_NO_0.TabIndex = 270
        Me.lbl_txt_TypeEnd_NO_0.Text = "类型码到:"
        Me.lbl_txt_TypeEnd_NO_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_TypeEnd_NO_0
        '
        Me.txt_TypeEnd_NO_0.Location = New System.Drawing.Point(426, 403)
        Me.txt_TypeEnd_NO_0.Name = "txt_TypeEnd_NO_0"
        Me.txt_TypeEnd_NO_0.Size = New System.Drawing.Size(110, 21)
        Me.txt_TypeEnd_NO_0.TabIndex = 271
        '
        'ck_isIncludeNextDir_0
        '
        Me.ck_isIncludeNextDir_0.Location = New System.Drawing.Point(4, 430)
        Me.ck_isIncludeNextDir_0.Name = "ck_isIncludeNextDir_0"
        Me.ck_isIncludeNextDir_0.Size = New System.Drawing.Size(90, 17)
        Me.ck_isIncludeNextDir_0.TabIndex = 272
        Me.ck_isIncludeNextDir_0.Text = "含下级"
        Me.ck_isIncludeNextDir_0.UseVisualStyleBackColor = True
        '
        'chk_OpenDateTime_1
        '
        Me.chk_OpenDateTime_1.Location = New System.Drawing.Point(184, 430)
        Me.chk_OpenDateTime_1.Name = "chk_OpenDateTime_1"
        Me.chk_OpenDateTime_1.Size = New System.Drawing.Size(90, 17)
        Me.chk_OpenDateTime_1.TabIndex = 273
        Me.chk_OpenDateTime_1.Text = "开始日期"
        Me.chk_OpenDateTime_1.UseVisualStyleBackColor = True
        '
        'lbl_dtp_OpenDateTime_F_1
        '
        Me.lbl_dtp_OpenDateTime_F_1.Location = New System.Drawing.Point(364, 433)
        Me.lbl_dtp_OpenDateTime_F_1.Name = "lbl_dtp_OpenDateTime_F_1"
        Me.lbl_dtp_OpenDateTime_F_1.Size = New System.Drawing.Size(60, 17)
        Me.lbl_dtp_OpenDateTime_F_1.TabIndex = 274
        Me.lbl_dtp_OpenDateTime_F_1.Text = "从:"
        Me.lbl_dtp_OpenDateTime_F_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp_OpenDateTime_F_1
        '
        Me.dtp_OpenDateTime_F_1.Location = New System.Drawing.Point(426, 430)
        Me.dtp_OpenDateTime_F_1.Name = "dtp_OpenDateTime_F_1"
        Me.dtp_OpenDateTime_F_1.Size = New System.Drawing.Size(110, 21)
        Me.dtp_OpenDateTime_F_1.TabIndex = 275
        Me.dtp_OpenDateTime_F_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'lbl_dtp_OpenDateTime_L_1
        '
        Me.lbl_dtp_OpenDateTime_L_1.Location = New System.Drawing.Point(4, 460)
        Me.lbl_dtp_OpenDateTime_L_1.Name = "lbl_dtp_OpenDateTime_L_1"
        Me.lbl_dtp_OpenDateTime_L_1.Size = New System.Drawing.Size(60, 17)
        Me.lbl_dtp_OpenDateTime_L_1.TabIndex = 276
        Me.lbl_dtp_OpenDateTime_L_1.Text = "到:"
        Me.lbl_dtp_OpenDateTime_L_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp_OpenDateTime_L_1
        '
        Me.dtp_OpenDateTime_L_1.Location = New System.Drawing.Point(66, 457)
        Me.dtp_OpenDateTime_L_1.Name = "dtp_OpenDateTime_L_1"
        Me.dtp_OpenDateTime_L_1.Size = New System.Drawing.Size(110, 21)
        Me.dtp_OpenDateTime_L_1.TabIndex = 277
        Me.dtp_OpenDateTime_L_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'chk_StartUseDateTime_2
        '
        Me.chk_StartUseDateTime_2.Location = New System.Drawing.Point(184, 457)
        Me.chk_StartUseDateTime_2.Name = "chk_StartUseDateTime_2"
        Me.chk_StartUseDateTime_2.Size = New System.Drawing.Size(90, 17)
        Me.chk_StartUseDateTime_2.TabIndex = 278
        Me.chk_StartUseDateTime_2.Text = "启用日期"
        Me.chk_StartUseDateTime_2.UseVisualStyleBackColor = True
        '
        'lbl_dtp_BuildDateTime_F_2
        '
        Me.lbl_dtp_BuildDateTime_F_2.Location = New System.Drawing.Point(364, 460)
        Me.lbl_dtp_BuildDateTime_F_2.Name = "lbl_dtp_BuildDateTime_F_2"
        Me.lbl_dtp_BuildDateTime_F_2.Size = New System.Drawing.Size(60, 17)
        Me.lbl_dtp_BuildDateTime_F_2.TabIndex = 279
        Me.lbl_dtp_BuildDateTime_F_2.Text = "从:"
        Me.lbl_dtp_BuildDateTime_F_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp_BuildDateTime_F_2
        '
        Me.dtp_BuildDateTime_F_2.Location = New System.Drawing.Point(426, 457)
        Me.dtp_BuildDateTime_F_2.Name = "dtp_BuildDateTime_F_2"
        Me.dtp_BuildDateTime_F_2.Size = New System.Drawing.Size(110, 21)
        Me.dtp_BuildDateTime_F_2.TabIndex = 280
        Me.dtp_BuildDateTime_F_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'lbl_dtp_BuildDateTime_L_2
        '
        Me.lbl_dtp_BuildDateTime_L_2.Location = New System.Drawing.Point(4, 487)
        Me.lbl_dtp_BuildDateTime_L_2.Name = "lbl_dtp_BuildDateTime_L_2"
        Me.lbl_dtp_BuildDateTime_L_2.Size = New System.Drawing.Size(60, 17)
        Me.lbl_dtp_BuildDateTime_L_2.TabIndex = 281
        Me.lbl_dtp_BuildDateTime_L_2.Text = "到:"
        Me.lbl_dtp_BuildDateTime_L_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp_BuildDateTime_L_2
        '
        Me.dtp_BuildDateTime_L_2.Location = New System.Drawing.Point(66, 484)
        Me.dtp_BuildDateTime_L_2.Name = "dtp_BuildDateTime_L_2"
        Me.dtp_BuildDateTime_L_2.Size = New System.Drawing.Size(110, 21)
        Me.dtp_BuildDateTime_L_2.TabIndex = 282
        Me.dtp_BuildDateTime_L_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'chk_WarrantyExpirationDate_1
        '
        Me.chk_WarrantyExpirationDate_1.Location = New System.Drawing.Point(184, 484)
        Me.chk_WarrantyExpirationDate_1.Name = "chk_WarrantyExpirationDate_1"
        Me.chk_WarrantyExpirationDate_1.Size = New System.Drawing.Size(90, 17)
        Me.chk_WarrantyExpirationDate_1.TabIndex = 283
        Me.chk_WarrantyExpirationDate_1.Text = "保修到期"
        Me.chk_WarrantyExpirationDate_1.UseVisualStyleBackColor = True
        '
        'chk_Number_1
        '
        Me.chk_Number_1.Location = New System.Drawing.Point(364, 484)
        Me.chk_Number_1.Name = "chk_Number_1"
        Me.chk_Number_1.Size = New System.Drawing.Size(90, 17)
        Me.chk_Number_1.TabIndex = 284
        Me.chk_Number_1.Text = "按数量"
        Me.chk_Number_1.UseVisualStyleBackColor = True
        '
        'chk_IncludeYears_1
        '
        Me.chk_IncludeYears_1.Location = New System.Drawing.Point(4, 511)
        Me.chk_IncludeYears_1.Name = "chk_IncludeYears_1"
        Me.chk_IncludeYears_1.Size = New System.Drawing.Size(90, 17)
        Me.chk_IncludeYears_1.TabIndex = 285
        Me.chk_IncludeYears_1.Text = "含年份"
        Me.chk_IncludeYears_1.UseVisualStyleBackColor = True
        '
        'rb_Query_2
        '
        Me.rb_Query_2.Location = New System.Drawing.Point(184, 511)
        Me.rb_Query_2.Name = "rb_Query_2"
        Me.rb_Query_2.Size = New System.Drawing.Size(90, 17)
        Me.rb_Query_2.TabIndex = 286
        Me.rb_Query_2.Text = "查询2"
        Me.rb_Query_2.UseVisualStyleBackColor = True
        '
        'rb_Query_3
        '
        Me.rb_Query_3.Location = New System.Drawing.Point(364, 511)
        Me.rb_Query_3.Name = "rb_Query_3"
        Me.rb_Query_3.Size = New System.Drawing.Size(90, 17)
        Me.rb_Query_3.TabIndex = 287
        Me.rb_Query_3.Text = "查询3"
        Me.rb_Query_3.UseVisualStyleBackColor = True
        '
        'rb_Query_4
        '
        Me.rb_Query_4.Location = New System.Drawing.Point(4, 538)
        Me.rb_Query_4.Name = "rb_Query_4"
        Me.rb_Query_4.Size = New System.Drawing.Size(90, 17)
        Me.rb_Query_4.TabIndex = 288
        Me.rb_Query_4.Text = "查询4"
        Me.rb_Query_4.UseVisualStyleBackColor = True
        '
        'rb_Query_5
        '
        Me.rb_Query_5.Location = New System.Drawing.Point(184, 538)
        Me.rb_Query_5.Name = "rb_Query_5"
        Me.rb_Query_5.Size = New System.Drawing.Size(90, 17)
        Me.rb_Query_5.TabIndex = 289
        Me.rb_Query_5.Text = "查询5"
        Me.rb_Query_5.UseVisualStyleBackColor = True
        '
        'lbl_ComboBox1
        '
        Me.lbl_ComboBox1.Location = New System.Drawing.Point(364, 541)
        Me.lbl_ComboBox1.Name = "lbl_ComboBox1"
        Me.lbl_ComboBox1.Size = New System.Drawing.Size(60, 17)
        Me.lbl_ComboBox1.TabIndex = 290
        Me.lbl_ComboBox1.Text = "选项1:"
        Me.lbl_ComboBox1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(426, 538)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox1.TabIndex = 291
        '
        'lbl_ComboBox4
        '
        Me.lbl_ComboBox4.Location = New System.Drawing.Point(4, 568)
        Me.lbl_ComboBox4.Name = "lbl_ComboBox4"
        Me.lbl_ComboBox4.Size = New System.Drawing.Size(60, 17)
        Me.lbl_ComboBox4.TabIndex = 292
        Me.lbl_ComboBox4.Text = "选项4:"
        Me.lbl_ComboBox4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(66, 565)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox4.TabIndex = 293
        '
        'lbl_ComboBox5
        '
        Me.lbl_ComboBox5.Location = New System.Drawing.Point(184, 568)
        Me.lbl_ComboBox5.Name = "lbl_ComboBox5"
        Me.lbl_ComboBox5.Size = New System.Drawing.Size(60, 17)
        Me.lbl_ComboBox5.TabIndex = 294
        Me.lbl_ComboBox5.Text = "选项5:"
        Me.lbl_ComboBox5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(246, 565)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox5.TabIndex = 295
        '
        'lbl_ComboBox6
        '
        Me.lbl_ComboBox6.Location = New System.Drawing.Point(364, 568)
        Me.lbl_ComboBox6.Name = "lbl_ComboBox6"
        Me.lbl_ComboBox6.Size = New System.Drawing.Size(60, 17)
        Me.lbl_ComboBox6.TabIndex = 296
        Me.lbl_ComboBox6.Text = "选项6:"
        Me.lbl_ComboBox6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(426, 565)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox6.TabIndex = 297
        '
        'lbl_ComboBox7
        '
        Me.lbl_ComboBox7.Location = New System.Drawing.Point(4, 595)
        Me.lbl_ComboBox7.Name = "lbl_ComboBox7"
        Me.lbl_ComboBox7.Size = New System.Drawing.Size(60, 17)
        Me.lbl_ComboBox7.TabIndex = 298
        Me.lbl_ComboBox7.Text = "选项7:"
        Me.lbl_ComboBox7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(66, 592)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox7.TabIndex = 299
        '
        'gbState
        '
        Me.gbState.Controls.Add(Me.rdoStateAll)
        Me.gbState.Controls.Add(Me.rdoStateYes)
        Me.gbState.Controls.Add(Me.rdoStateNo)
        Me.gbState.Location = New System.Drawing.Point(4, 646)
        Me.gbState.Name = "gbState"
        Me.gbState.Size = New System.Drawing.Size(180, 90)
        Me.gbState.TabIndex = 300
        Me.gbState.Text = "状态"
        '
        'rdoStateAll
        '
        Me.rdoStateAll.Location = New System.Drawing.Point(8, 16)
        Me.rdoStateAll.Name = "rdoStateAll"
        Me.rdoStateAll.Size = New System.Drawing.Size(80, 16)
        Me.rdoStateAll.TabIndex = 301
        Me.rdoStateAll.Text = "全部"
        Me.rdoStateAll.UseVisualStyleBackColor = True
        '
        'rdoStateYes
        '
        Me.rdoStateYes.Location = New System.Drawing.Point(8, 40)
        Me.rdoStateYes.Name = "rdoStateYes"
        Me.rdoStateYes.Size = New System.Drawing.Size(80, 16)
        Me.rdoStateYes.TabIndex = 302
        Me.rdoStateYes.Text = "是"
        Me.rdoStateYes.UseVisualStyleBackColor = True
        '
        'rdoStateNo
        '
        Me.rdoStateNo.Location = New System.Drawing.Point(8, 64)
        Me.rdoStateNo.Name = "rdoStateNo"
        Me.rdoStateNo.Size = New System.Drawing.Size(80, 16)
        Me.rdoStateNo.TabIndex = 303
        Me.rdoStateNo.Text = "否"
        Me.rdoStateNo.UseVisualStyleBackColor = True
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Location = New System.Drawing.Point(190, 646)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Size = New System.Drawing.Size(360, 90)
        Me.SplitContainer3.TabIndex = 304
        Me.SplitContainer3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer3.Panel1.Controls.Add(Me.tvView)
        Me.SplitContainer3.Panel2.Controls.Add(Me.lvList)
        '
        'tvView
        '
        Me.tvView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvView.Name = "tvView"
        Me.tvView.TabIndex = 305
        '
        'lvList
        '
        Me.lvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvList.Name = "lvList"
        Me.lvList.TabIndex = 306
        '
        'DataContextMenu
        '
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
        Me.ContextMenuGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextTableView, Me.ContextTextView})
        '
        'Frm_FixedAssets_Analysis
        '
        Me.AcceptButton = Me.ButtonStatus
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(958, 479)
        Me.Controls.Add(Me.SplitContainer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_FixedAssets_Analysis"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "固定资产台账分析"
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel2.ResumeLayout(False)
        Me.SplitContainer.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBoxProduction.ResumeLayout(False)
        Me.GroupBoxProduction.PerformLayout()
        Me.GroupBoxAction.ResumeLayout(False)
        Me.GroupBoxAction.PerformLayout()
        Me.GroupBoxStatus.ResumeLayout(False)
        Me.GroupBoxStatus.PerformLayout()
        CType(Me.DataPivotChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGrid.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.dgvResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuText.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonAddClass As System.Windows.Forms.Button
    Friend WithEvents GroupBoxProduction As System.Windows.Forms.GroupBox
    Friend WithEvents RadioExempt As System.Windows.Forms.RadioButton
    Friend WithEvents RadioProduction As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents LabelFilter As System.Windows.Forms.Label
    Friend WithEvents TextFilter As System.Windows.Forms.TextBox
    Friend WithEvents LabelFlag As System.Windows.Forms.Label
    Friend WithEvents TextFlag As System.Windows.Forms.TextBox
    Friend WithEvents LabelUser As System.Windows.Forms.Label
    Friend WithEvents TextUser As System.Windows.Forms.TextBox
    Friend WithEvents ComboTypeCode As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTypeCode As System.Windows.Forms.Label
    Friend WithEvents ButtonSearch2 As System.Windows.Forms.Button
    Friend WithEvents ButtonAddCategory As System.Windows.Forms.Button
    Friend WithEvents ButtonOther As System.Windows.Forms.Button
    Friend WithEvents ButtonSearch As System.Windows.Forms.Button
    Friend WithEvents ButtonStatus As System.Windows.Forms.Button
    Friend WithEvents ComboDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDepartment As System.Windows.Forms.Label
    Friend WithEvents LabelKeyword As System.Windows.Forms.Label
    Friend WithEvents TextKeyword As System.Windows.Forms.TextBox
    Friend WithEvents ComboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCategory As System.Windows.Forms.Label
    Friend WithEvents LabelEndMonth As System.Windows.Forms.Label
    Friend WithEvents LabelEndYear As System.Windows.Forms.Label
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents LabelStartMonth As System.Windows.Forms.Label
    Friend WithEvents LabelStartYear As System.Windows.Forms.Label
    Friend WithEvents LabelAssetNo As System.Windows.Forms.Label
    Friend WithEvents GroupBoxAction As System.Windows.Forms.GroupBox
    Friend WithEvents RadioDispose As System.Windows.Forms.RadioButton
    Friend WithEvents RadioNextYear As System.Windows.Forms.RadioButton
    Friend WithEvents RadioDepreciation As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxStatus As System.Windows.Forms.GroupBox
    Friend WithEvents RadioThreeYears As System.Windows.Forms.RadioButton
    Friend WithEvents RadioAdjustment As System.Windows.Forms.RadioButton
    Friend WithEvents RadioNonProduction As System.Windows.Forms.RadioButton
    Friend WithEvents RadioPendingScrap As System.Windows.Forms.RadioButton
    Friend WithEvents RadioInUse As System.Windows.Forms.RadioButton
    Friend WithEvents ContextMenuGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 返回库ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 删除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuText As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 复制ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panelOther As System.Windows.Forms.Panel
    Friend WithEvents chk_Crosshair As System.Windows.Forms.CheckBox
    Friend WithEvents D_Asset_fal_check As System.Windows.Forms.CheckBox
    Friend WithEvents chkGroupByAmount As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_txtSearchMonth_limit1 As System.Windows.Forms.Label
    Friend WithEvents txtSearchMonth_limit1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtSearchMonth_limit2 As System.Windows.Forms.Label
    Friend WithEvents txtSearchMonth_limit2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtSearchRegNo As System.Windows.Forms.Label
    Friend WithEvents txtSearchRegNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cboSearchDeviceType As System.Windows.Forms.Label
    Friend WithEvents cboSearchDeviceType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboSearchBrand As System.Windows.Forms.Label
    Friend WithEvents cboSearchBrand As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboSearchAssetType As System.Windows.Forms.Label
    Friend WithEvents cboSearchAssetType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboSearchOther As System.Windows.Forms.Label
    Friend WithEvents cboSearchOther As System.Windows.Forms.ComboBox
    Friend WithEvents chkDefaultMonth As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeScrapped As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowDetail As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowTypeTotal As System.Windows.Forms.CheckBox
    Friend WithEvents rdoVerifyAll As System.Windows.Forms.RadioButton
    Friend WithEvents rdoVerifyYes As System.Windows.Forms.RadioButton
    Friend WithEvents rdoVerifyNo As System.Windows.Forms.RadioButton
    Friend WithEvents chkDateTime As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_dtpBeginYear As System.Windows.Forms.Label
    Friend WithEvents dtpBeginYear As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_dtpBeginMonth As System.Windows.Forms.Label
    Friend WithEvents dtpBeginMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_cboCondition1 As System.Windows.Forms.Label
    Friend WithEvents cboCondition1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboCondition2 As System.Windows.Forms.Label
    Friend WithEvents cboCondition2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboCondition3 As System.Windows.Forms.Label
    Friend WithEvents cboCondition3 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboCondition4 As System.Windows.Forms.Label
    Friend WithEvents cboCondition4 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_txtCondition1 As System.Windows.Forms.Label
    Friend WithEvents txtCondition1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtCondition2 As System.Windows.Forms.Label
    Friend WithEvents txtCondition2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ComboBoxTime As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTime As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ComboBoxTimeFrom As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTimeFrom As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ComboBoxTimeTo As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTimeTo As System.Windows.Forms.ComboBox
    Friend WithEvents chk_Type_NO_0 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_txt_Type_NO_0 As System.Windows.Forms.Label
    Friend WithEvents txt_Type_NO_0 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt_TypeEnd_NO_0 As System.Windows.Forms.Label
    Friend WithEvents txt_TypeEnd_NO_0 As System.Windows.Forms.TextBox
    Friend WithEvents ck_isIncludeNextDir_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_OpenDateTime_1 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_dtp_OpenDateTime_F_1 As System.Windows.Forms.Label
    Friend WithEvents dtp_OpenDateTime_F_1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_dtp_OpenDateTime_L_1 As System.Windows.Forms.Label
    Friend WithEvents dtp_OpenDateTime_L_1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chk_StartUseDateTime_2 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_dtp_BuildDateTime_F_2 As System.Windows.Forms.Label
    Friend WithEvents dtp_BuildDateTime_F_2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_dtp_BuildDateTime_L_2 As System.Windows.Forms.Label
    Friend WithEvents dtp_BuildDateTime_L_2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chk_WarrantyExpirationDate_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Number_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_IncludeYears_1 As System.Windows.Forms.CheckBox
    Friend WithEvents rb_Query_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Query_3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Query_4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Query_5 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_ComboBox1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ComboBox4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ComboBox5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ComboBox6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ComboBox7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents gbState As System.Windows.Forms.GroupBox
    Friend WithEvents rdoStateAll As System.Windows.Forms.RadioButton
    Friend WithEvents rdoStateYes As System.Windows.Forms.RadioButton
    Friend WithEvents rdoStateNo As System.Windows.Forms.RadioButton
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents tvView As System.Windows.Forms.TreeView
    Friend WithEvents lvList As System.Windows.Forms.ListView
End Class
