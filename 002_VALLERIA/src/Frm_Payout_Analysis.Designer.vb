Partial Class Frm_Payout_Analysis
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Payout_Analysis))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.btnSEARCH_DATA_VIEW = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rdo_CN = New System.Windows.Forms.RadioButton()
        Me.rdo_CR = New System.Windows.Forms.RadioButton()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.btn_SUBMIT = New System.Windows.Forms.Button()
        Me.btnPRINT = New System.Windows.Forms.Button()
        Me.btnEXCEL = New System.Windows.Forms.Button()
        Me.btnSEARCH = New System.Windows.Forms.Button()
        Me.cboINDICATOR = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkINSTK = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtHOSPNM = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSEARCH = New System.Windows.Forms.TextBox()
        Me.SORTING_CBO = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chk_rtbSQL = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtpTILNO_MM = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dtpTILNO_TO = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtpAC_SDATE_MM = New System.Windows.Forms.DateTimePicker()
        Me.RegionLabel = New System.Windows.Forms.Label()
        Me.dtpAC_SDATE = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rdo_CM = New System.Windows.Forms.RadioButton()
        Me.rdo_BY = New System.Windows.Forms.RadioButton()
        Me.rdo_ALL = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdoOTHER = New System.Windows.Forms.RadioButton()
        Me.rdoNI = New System.Windows.Forms.RadioButton()
        Me.rdoNRD = New System.Windows.Forms.RadioButton()
        Me.rdoMC = New System.Windows.Forms.RadioButton()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.MSG_BoxContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.rtb_SQL = New System.Windows.Forms.RichTextBox()
        Me.RtbContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ZoomLabel = New System.Windows.Forms.Label()
        Me.txt_HOSPTEXT = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ChkIsInZoomState = New System.Windows.Forms.CheckBox()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.MSG_BoxContextMenuStrip.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RtbContextMenuStrip.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer1.Size = New System.Drawing.Size(1098, 479)
        Me.SplitContainer1.SplitterDistance = 305
        Me.SplitContainer1.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.btnSEARCH_DATA_VIEW)
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox4)
        Me.SplitContainer2.Panel1.Controls.Add(Me.btnCLOSE)
        Me.SplitContainer2.Panel1.Controls.Add(Me.btn_SUBMIT)
        Me.SplitContainer2.Panel1.Controls.Add(Me.btnPRINT)
        Me.SplitContainer2.Panel1.Controls.Add(Me.btnEXCEL)
        Me.SplitContainer2.Panel1.Controls.Add(Me.btnSEARCH)
        Me.SplitContainer2.Panel1.Controls.Add(Me.cboINDICATOR)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.chkINSTK)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtHOSPNM)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtSEARCH)
        Me.SplitContainer2.Panel1.Controls.Add(Me.SORTING_CBO)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer2.Panel1.Controls.Add(Me.chk_rtbSQL)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer2.Panel1.Controls.Add(Me.dtpTILNO_MM)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label8)
        Me.SplitContainer2.Panel1.Controls.Add(Me.dtpTILNO_TO)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label9)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label10)
        Me.SplitContainer2.Panel1.Controls.Add(Me.dtpAC_SDATE_MM)
        Me.SplitContainer2.Panel1.Controls.Add(Me.RegionLabel)
        Me.SplitContainer2.Panel1.Controls.Add(Me.dtpAC_SDATE)
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ChkIsInZoomState)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Chart1)
        Me.SplitContainer2.Size = New System.Drawing.Size(1098, 305)
        Me.SplitContainer2.SplitterDistance = 124
        Me.SplitContainer2.TabIndex = 0
        '
        'ChkIsInZoomState
        '
        Me.ChkIsInZoomState.AutoSize = True
        Me.ChkIsInZoomState.Location = New System.Drawing.Point(760, 60)
        Me.ChkIsInZoomState.Name = "ChkIsInZoomState"
        Me.ChkIsInZoomState.Size = New System.Drawing.Size(48, 16)
        Me.ChkIsInZoomState.TabIndex = 40
        Me.ChkIsInZoomState.Text = "交互"
        Me.ChkIsInZoomState.UseVisualStyleBackColor = True
        '
        'btnSEARCH_DATA_VIEW
        '
        Me.btnSEARCH_DATA_VIEW.Location = New System.Drawing.Point(886, 86)
        Me.btnSEARCH_DATA_VIEW.Name = "btnSEARCH_DATA_VIEW"
        Me.btnSEARCH_DATA_VIEW.Size = New System.Drawing.Size(87, 24)
        Me.btnSEARCH_DATA_VIEW.TabIndex = 22
        Me.btnSEARCH_DATA_VIEW.Text = ""
        Me.btnSEARCH_DATA_VIEW.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rdo_CN)
        Me.GroupBox4.Controls.Add(Me.rdo_CR)
        Me.GroupBox4.Location = New System.Drawing.Point(632, 9)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(119, 39)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        '
        'rdo_CN
        '
        Me.rdo_CN.AutoSize = True
        Me.rdo_CN.Location = New System.Drawing.Point(62, 14)
        Me.rdo_CN.Name = "rdo_CN"
        Me.rdo_CN.Size = New System.Drawing.Size(47, 16)
        Me.rdo_CN.TabIndex = 6
        Me.rdo_CN.Text = ""
        Me.rdo_CN.UseVisualStyleBackColor = True
        '
        'rdo_CR
        '
        Me.rdo_CR.AutoSize = True
        Me.rdo_CR.Checked = True
        Me.rdo_CR.Location = New System.Drawing.Point(11, 14)
        Me.rdo_CR.Name = "rdo_CR"
        Me.rdo_CR.Size = New System.Drawing.Size(47, 16)
        Me.rdo_CR.TabIndex = 5
        Me.rdo_CR.TabStop = True
        Me.rdo_CR.Text = ""
        Me.rdo_CR.UseVisualStyleBackColor = True
        '
        'btnCLOSE
        '
        Me.btnCLOSE.Location = New System.Drawing.Point(978, 86)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(64, 24)
        Me.btnCLOSE.TabIndex = 23
        Me.btnCLOSE.Text = ""
        Me.btnCLOSE.UseVisualStyleBackColor = True
        '
        'btn_SUBMIT
        '
        Me.btn_SUBMIT.Location = New System.Drawing.Point(794, 86)
        Me.btn_SUBMIT.Name = "btn_SUBMIT"
        Me.btn_SUBMIT.Size = New System.Drawing.Size(87, 24)
        Me.btn_SUBMIT.TabIndex = 21
        Me.btn_SUBMIT.Text = ""
        Me.btn_SUBMIT.UseVisualStyleBackColor = True
        '
        'btnPRINT
        '
        Me.btnPRINT.Location = New System.Drawing.Point(724, 86)
        Me.btnPRINT.Name = "btnPRINT"
        Me.btnPRINT.Size = New System.Drawing.Size(64, 24)
        Me.btnPRINT.TabIndex = 20
        Me.btnPRINT.Text = ""
        Me.btnPRINT.UseVisualStyleBackColor = True
        '
        'btnEXCEL
        '
        Me.btnEXCEL.Location = New System.Drawing.Point(654, 86)
        Me.btnEXCEL.Name = "btnEXCEL"
        Me.btnEXCEL.Size = New System.Drawing.Size(64, 24)
        Me.btnEXCEL.TabIndex = 19
        Me.btnEXCEL.Text = ""
        Me.btnEXCEL.UseVisualStyleBackColor = True
        '
        'btnSEARCH
        '
        Me.btnSEARCH.Location = New System.Drawing.Point(584, 86)
        Me.btnSEARCH.Name = "btnSEARCH"
        Me.btnSEARCH.Size = New System.Drawing.Size(64, 24)
        Me.btnSEARCH.TabIndex = 18
        Me.btnSEARCH.Text = ""
        Me.btnSEARCH.UseVisualStyleBackColor = True
        '
        'cboINDICATOR
        '
        Me.cboINDICATOR.DisplayMember = ""
        Me.cboINDICATOR.FormattingEnabled = True
        Me.cboINDICATOR.Location = New System.Drawing.Point(390, 88)
        Me.cboINDICATOR.Name = "cboINDICATOR"
        Me.cboINDICATOR.Size = New System.Drawing.Size(174, 20)
        Me.cboINDICATOR.TabIndex = 17
        Me.cboINDICATOR.ValueMember = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(330, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "측정지표"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkINSTK
        '
        Me.chkINSTK.AutoSize = True
        Me.chkINSTK.Location = New System.Drawing.Point(254, 90)
        Me.chkINSTK.Name = "chkINSTK"
        Me.chkINSTK.Size = New System.Drawing.Size(72, 16)
        Me.chkINSTK.TabIndex = 16
        Me.chkINSTK.Text = "의원포함"
        Me.chkINSTK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(38, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 20)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHOSPNM
        '
        Me.txtHOSPNM.Location = New System.Drawing.Point(78, 88)
        Me.txtHOSPNM.Name = "txtHOSPNM"
        Me.txtHOSPNM.ReadOnly = True
        Me.txtHOSPNM.Size = New System.Drawing.Size(166, 21)
        Me.txtHOSPNM.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(605, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 20)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSEARCH
        '
        Me.txtSEARCH.Location = New System.Drawing.Point(639, 55)
        Me.txtSEARCH.Name = "txtSEARCH"
        Me.txtSEARCH.Size = New System.Drawing.Size(95, 21)
        Me.txtSEARCH.TabIndex = 14
        '
        'SORTING_CBO
        '
        Me.SORTING_CBO.DisplayMember = ""
        Me.SORTING_CBO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SORTING_CBO.FormattingEnabled = True
        Me.SORTING_CBO.Location = New System.Drawing.Point(522, 56)
        Me.SORTING_CBO.Name = "SORTING_CBO"
        Me.SORTING_CBO.Size = New System.Drawing.Size(74, 20)
        Me.SORTING_CBO.TabIndex = 13
        Me.SORTING_CBO.ValueMember = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(462, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 20)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = ""
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chk_rtbSQL
        '
        Me.chk_rtbSQL.AutoSize = True
        Me.chk_rtbSQL.Location = New System.Drawing.Point(410, 60)
        Me.chk_rtbSQL.Name = "chk_rtbSQL"
        Me.chk_rtbSQL.Size = New System.Drawing.Size(48, 16)
        Me.chk_rtbSQL.TabIndex = 12
        Me.chk_rtbSQL.Text = ""
        Me.chk_rtbSQL.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(387, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 20)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = ""
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(325, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 20)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = ""
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpTILNO_MM
        '
        Me.dtpTILNO_MM.CustomFormat = ""
        Me.dtpTILNO_MM.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTILNO_MM.Location = New System.Drawing.Point(347, 56)
        Me.dtpTILNO_MM.Name = "dtpTILNO_MM"
        Me.dtpTILNO_MM.ShowUpDown = True
        Me.dtpTILNO_MM.Size = New System.Drawing.Size(38, 21)
        Me.dtpTILNO_MM.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(211, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 20)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = ""
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpTILNO_TO
        '
        Me.dtpTILNO_TO.CustomFormat = "yyyy-MM"
        Me.dtpTILNO_TO.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTILNO_TO.Location = New System.Drawing.Point(274, 56)
        Me.dtpTILNO_TO.Name = "dtpTILNO_TO"
        Me.dtpTILNO_TO.ShowUpDown = True
        Me.dtpTILNO_TO.Size = New System.Drawing.Size(50, 21)
        Me.dtpTILNO_TO.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(191, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 20)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = ""
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(129, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 20)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = ""
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpAC_SDATE_MM
        '
        Me.dtpAC_SDATE_MM.CustomFormat = ""
        Me.dtpAC_SDATE_MM.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAC_SDATE_MM.Location = New System.Drawing.Point(151, 56)
        Me.dtpAC_SDATE_MM.Name = "dtpAC_SDATE_MM"
        Me.dtpAC_SDATE_MM.ShowUpDown = True
        Me.dtpAC_SDATE_MM.Size = New System.Drawing.Size(38, 21)
        Me.dtpAC_SDATE_MM.TabIndex = 9
        '
        'RegionLabel
        '
        Me.RegionLabel.Location = New System.Drawing.Point(15, 57)
        Me.RegionLabel.Name = "RegionLabel"
        Me.RegionLabel.Size = New System.Drawing.Size(60, 20)
        Me.RegionLabel.TabIndex = 44
        Me.RegionLabel.Text = "지역구"
        Me.RegionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpAC_SDATE
        '
        Me.dtpAC_SDATE.CustomFormat = "yyyy-MM"
        Me.dtpAC_SDATE.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAC_SDATE.Location = New System.Drawing.Point(78, 56)
        Me.dtpAC_SDATE.Name = "dtpAC_SDATE"
        Me.dtpAC_SDATE.ShowUpDown = True
        Me.dtpAC_SDATE.Size = New System.Drawing.Size(50, 21)
        Me.dtpAC_SDATE.TabIndex = 8
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdo_CM)
        Me.GroupBox3.Controls.Add(Me.rdo_BY)
        Me.GroupBox3.Controls.Add(Me.rdo_ALL)
        Me.GroupBox3.Location = New System.Drawing.Point(430, 9)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(189, 39)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        '
        'rdo_CM
        '
        Me.rdo_CM.AutoSize = True
        Me.rdo_CM.Location = New System.Drawing.Point(120, 14)
        Me.rdo_CM.Name = "rdo_CM"
        Me.rdo_CM.Size = New System.Drawing.Size(59, 16)
        Me.rdo_CM.TabIndex = 7
        Me.rdo_CM.Text = ""
        Me.rdo_CM.UseVisualStyleBackColor = True
        '
        'rdo_BY
        '
        Me.rdo_BY.AutoSize = True
        Me.rdo_BY.Location = New System.Drawing.Point(71, 14)
        Me.rdo_BY.Name = "rdo_BY"
        Me.rdo_BY.Size = New System.Drawing.Size(47, 16)
        Me.rdo_BY.TabIndex = 6
        Me.rdo_BY.Text = ""
        Me.rdo_BY.UseVisualStyleBackColor = True
        '
        'rdo_ALL
        '
        Me.rdo_ALL.AutoSize = True
        Me.rdo_ALL.Checked = True
        Me.rdo_ALL.Location = New System.Drawing.Point(11, 14)
        Me.rdo_ALL.Name = "rdo_ALL"
        Me.rdo_ALL.Size = New System.Drawing.Size(59, 16)
        Me.rdo_ALL.TabIndex = 5
        Me.rdo_ALL.TabStop = True
        Me.rdo_ALL.Text = ""
        Me.rdo_ALL.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdoOTHER)
        Me.GroupBox2.Controls.Add(Me.rdoNI)
        Me.GroupBox2.Controls.Add(Me.rdoNRD)
        Me.GroupBox2.Controls.Add(Me.rdoMC)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(404, 39)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        '
        'rdoOTHER
        '
        Me.rdoOTHER.AutoSize = True
        Me.rdoOTHER.Location = New System.Drawing.Point(287, 14)
        Me.rdoOTHER.Name = "rdoOTHER"
        Me.rdoOTHER.Size = New System.Drawing.Size(107, 16)
        Me.rdoOTHER.TabIndex = 4
        Me.rdoOTHER.Text = ""
        Me.rdoOTHER.UseVisualStyleBackColor = True
        '
        'rdoNI
        '
        Me.rdoNI.AutoSize = True
        Me.rdoNI.Location = New System.Drawing.Point(178, 14)
        Me.rdoNI.Name = "rdoNI"
        Me.rdoNI.Size = New System.Drawing.Size(107, 16)
        Me.rdoNI.TabIndex = 3
        Me.rdoNI.Text = "NI(국민건강공단)"
        Me.rdoNI.UseVisualStyleBackColor = True
        '
        'rdoNRD
        '
        Me.rdoNRD.AutoSize = True
        Me.rdoNRD.Location = New System.Drawing.Point(94, 14)
        Me.rdoNRD.Name = "rdoNRD"
        Me.rdoNRD.Size = New System.Drawing.Size(83, 16)
        Me.rdoNRD.TabIndex = 2
        Me.rdoNRD.Text = "NRD(국민연금)"
        Me.rdoNRD.UseVisualStyleBackColor = True
        '
        'rdoMC
        '
        Me.rdoMC.AutoSize = True
        Me.rdoMC.Checked = True
        Me.rdoMC.Location = New System.Drawing.Point(11, 14)
        Me.rdoMC.Name = "rdoMC"
        Me.rdoMC.Size = New System.Drawing.Size(83, 16)
        Me.rdoMC.TabIndex = 1
        Me.rdoMC.TabStop = True
        Me.rdoMC.Text = ""
        Me.rdoMC.UseVisualStyleBackColor = True
        '
        'Chart1
        '
        Me.Chart1.BackColor = System.Drawing.SystemColors.Control
        Me.Chart1.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.HorizontalCenter
        Me.Chart1.BackImageTransparentColor = System.Drawing.Color.White
        Me.Chart1.BackSecondaryColor = System.Drawing.Color.White
        Me.Chart1.BorderlineColor = System.Drawing.Color.ForestGreen
        Me.Chart1.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.Chart1.BorderlineWidth = 2
        Me.Chart1.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart1.IsSoftShadows = False
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.Name = "Chart1"
        Series1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series1.Color = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(240, Byte), Integer))
        Series1.CustomProperties = ""
        Series1.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold)
        Series1.Label = ""
        Series1.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series1.Name = "Series1"
        DataPoint1.CustomProperties = "IsValueShownAsLabel=False"
        DataPoint1.IsValueShownAsLabel = False
        DataPoint1.LegendText = ""
        DataPoint2.CustomProperties = "IsValueShownAsLabel=False"
        DataPoint2.IsValueShownAsLabel = False
        DataPoint2.LegendText = ""
        DataPoint3.CustomProperties = "IsValueShownAsLabel=False"
        DataPoint3.IsValueShownAsLabel = False
        DataPoint3.LegendText = ""
        DataPoint4.CustomProperties = "IsValueShownAsLabel=False"
        DataPoint4.LegendText = ""
        DataPoint5.CustomProperties = "IsValueShownAsLabel=False"
        DataPoint5.LegendText = ""
        DataPoint6.LegendText = ""
        DataPoint7.CustomProperties = "IsValueShownAsLabel=False"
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
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Double]
        Series1.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Double]
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(1098, 177)
        Me.Chart1.TabIndex = 2
        '
        'SplitContainer3
        '
        Me.SplitContainer3.ContextMenuStrip = Me.MSG_BoxContextMenuStrip
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.DataGridView1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.rtb_SQL)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.SplitContainer4)
        Me.SplitContainer3.Size = New System.Drawing.Size(1098, 170)
        Me.SplitContainer3.SplitterDistance = 423
        Me.SplitContainer3.TabIndex = 0
        '
        'MSG_BoxContextMenuStrip
        '
        Me.MSG_BoxContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.MSG_BoxContextMenuStrip.Name = "MSG_BoxContextMenuStrip"
        Me.MSG_BoxContextMenuStrip.Size = New System.Drawing.Size(125, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(124, 22)
        Me.ToolStripMenuItem1.Text = ""
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(124, 22)
        Me.ToolStripMenuItem2.Text = ""
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.ContextMenuStrip = Me.MSG_BoxContextMenuStrip
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView1.Size = New System.Drawing.Size(423, 170)
        Me.DataGridView1.StandardTab = True
        Me.DataGridView1.TabIndex = 20
        '
        'rtb_SQL
        '
        Me.rtb_SQL.BackColor = System.Drawing.SystemColors.Window
        Me.rtb_SQL.ContextMenuStrip = Me.RtbContextMenuStrip
        Me.rtb_SQL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb_SQL.Location = New System.Drawing.Point(0, 0)
        Me.rtb_SQL.Name = "rtb_SQL"
        Me.rtb_SQL.ReadOnly = True
        Me.rtb_SQL.Size = New System.Drawing.Size(423, 170)
        Me.rtb_SQL.TabIndex = 19
        Me.rtb_SQL.Text = ""
        '
        'RtbContextMenuStrip
        '
        Me.RtbContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7})
        Me.RtbContextMenuStrip.Name = "RtbContextMenuStrip"
        Me.RtbContextMenuStrip.Size = New System.Drawing.Size(146, 114)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem3.Text = ""
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem4.Text = ""
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem5.Text = ""
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem6.Text = ""
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem7.Text = ""
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer4.IsSplitterFixed = True
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.Label7)
        Me.SplitContainer4.Panel1MinSize = 20
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.ZoomLabel)
        Me.SplitContainer4.Panel2MinSize = 20
        Me.SplitContainer4.Size = New System.Drawing.Size(671, 170)
        Me.SplitContainer4.SplitterDistance = 44
        Me.SplitContainer4.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 12)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Label7"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ZoomLabel
        '
        Me.ZoomLabel.AutoSize = True
        Me.ZoomLabel.Location = New System.Drawing.Point(12, 20)
        Me.ZoomLabel.Name = "ZoomLabel"
        Me.ZoomLabel.Size = New System.Drawing.Size(41, 12)
        Me.ZoomLabel.TabIndex = 7
        Me.ZoomLabel.Text = "ZoomLabel"
        '
        'txt_HOSPTEXT
        '
        Me.txt_HOSPTEXT.Dock = System.Windows.Forms.DockStyle.Right
        Me.txt_HOSPTEXT.Location = New System.Drawing.Point(1046, 0)
        Me.txt_HOSPTEXT.Name = "txt_HOSPTEXT"
        Me.txt_HOSPTEXT.Size = New System.Drawing.Size(52, 21)
        Me.txt_HOSPTEXT.TabIndex = 27
        Me.txt_HOSPTEXT.Visible = False
        '
        'Frm_Payout_Analysis
        '
        Me.AcceptButton = Me.btnSEARCH
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1098, 479)
        Me.Controls.Add(Me.txt_HOSPTEXT)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Payout_Analysis"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.MSG_BoxContextMenuStrip.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RtbContextMenuStrip.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel1.PerformLayout()
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.Panel2.PerformLayout()
        Me.SplitContainer4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ChkIsInZoomState As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
End Class
