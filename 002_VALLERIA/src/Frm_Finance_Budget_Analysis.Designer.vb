Partial Class Frm_Finance_Budget_Analysis
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SeriesM As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Finance_Budget_Analysis))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ltqq = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tj_jd = New System.Windows.Forms.RadioButton()
        Me.tj_year = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.date2 = New System.Windows.Forms.CheckBox()
        Me.jsrq = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ksrq = New System.Windows.Forms.DateTimePicker()
        Me.ds6 = New System.Windows.Forms.TextBox()
        Me.ltd = New System.Windows.Forms.Button()
        Me.ltx = New System.Windows.Forms.Button()
        Me.ltj = New System.Windows.Forms.Button()
        Me.lcj = New System.Windows.Forms.Button()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ys_zx2 = New System.Windows.Forms.RadioButton()
        Me.ys_zx1 = New System.Windows.Forms.RadioButton()
        Me.ys_wh1 = New System.Windows.Forms.RadioButton()
        Me.DataGridView3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.DataGridView5 = New Global.rtbPrint.rtbPrintCtrl.rtbPrintCtrl()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ZTPFToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.XHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Chart_Left_Pic_1 = New System.Windows.Forms.PictureBox()
        Me.Chart_Left_Pic_2 = New System.Windows.Forms.PictureBox()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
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
        Me.SplitContainer1.Panel2.ContextMenuStrip = Me.ContextMenuStrip2
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer4)
        Me.SplitContainer1.Size = New System.Drawing.Size(958, 479)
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
        Me.SplitContainer2.Panel1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.SplitContainer2.Panel1.Controls.Add(Me.ltqq)
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.date2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.jsrq)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ksrq)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ds6)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ltd)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ltx)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ltj)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lcj)
        Me.SplitContainer2.Panel1.Controls.Add(Me.CheckBox11)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer2.Panel1.Controls.Add(Me.TextBox2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ComboBox2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label20)
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox4)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Chart_Left_Pic_1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Chart_Left_Pic_2)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.DataGridView3)
        Me.SplitContainer2.Size = New System.Drawing.Size(958, 305)
        Me.SplitContainer2.SplitterDistance = 124
        Me.SplitContainer2.TabIndex = 0
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(125, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(124, 22)
        Me.ToolStripMenuItem1.Text = "ToolStripMenuItem1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(124, 22)
        Me.ToolStripMenuItem2.Text = "ToolStripMenuItem2"
        '
        'ltqq
        '
        Me.ltqq.Location = New System.Drawing.Point(657, 86)
        Me.ltqq.Name = "ltqq"
        Me.ltqq.Size = New System.Drawing.Size(87, 24)
        Me.ltqq.TabIndex = 10
        Me.ltqq.Text = "图片输出"
        Me.ltqq.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tj_jd)
        Me.GroupBox1.Controls.Add(Me.tj_year)
        Me.GroupBox1.Location = New System.Drawing.Point(313, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(119, 39)
        Me.GroupBox1.TabIndex = 69
        Me.GroupBox1.TabStop = False
        '
        'tj_jd
        '
        Me.tj_jd.AutoSize = True
        Me.tj_jd.Location = New System.Drawing.Point(62, 14)
        Me.tj_jd.Name = "tj_jd"
        Me.tj_jd.Size = New System.Drawing.Size(47, 16)
        Me.tj_jd.TabIndex = 6
        Me.tj_jd.Text = "季度"
        Me.tj_jd.UseVisualStyleBackColor = True
        '
        'tj_year
        '
        Me.tj_year.AutoSize = True
        Me.tj_year.Checked = True
        Me.tj_year.Location = New System.Drawing.Point(11, 14)
        Me.tj_year.Name = "tj_year"
        Me.tj_year.Size = New System.Drawing.Size(47, 16)
        Me.tj_year.TabIndex = 5
        Me.tj_year.TabStop = True
        Me.tj_year.Text = "年度"
        Me.tj_year.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(448, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(197, 12)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "统计院区，点击库房前面方框可进行多选"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'date2
        '
        Me.date2.AutoSize = True
        Me.date2.Location = New System.Drawing.Point(303, 59)
        Me.date2.Name = "date2"
        Me.date2.Size = New System.Drawing.Size(48, 16)
        Me.date2.TabIndex = 3
        Me.date2.Text = "取出院日期"
        Me.date2.UseVisualStyleBackColor = True
        '
        'jsrq
        '
        Me.jsrq.CustomFormat = "yyyy年MM月"
        Me.jsrq.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.jsrq.Location = New System.Drawing.Point(210, 56)
        Me.jsrq.Name = "jsrq"
        Me.jsrq.Size = New System.Drawing.Size(85, 21)
        Me.jsrq.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(191, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 20)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "Label4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(23, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 20)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "开始日期"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ksrq
        '
        Me.ksrq.CustomFormat = "yyyy年MM月"
        Me.ksrq.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ksrq.Location = New System.Drawing.Point(104, 56)
        Me.ksrq.Name = "ksrq"
        Me.ksrq.Size = New System.Drawing.Size(85, 21)
        Me.ksrq.TabIndex = 1
        '
        'ds6
        '
        Me.ds6.Dock = System.Windows.Forms.DockStyle.Right
        Me.ds6.Location = New System.Drawing.Point(906, 0)
        Me.ds6.Name = "ds6"
        Me.ds6.Size = New System.Drawing.Size(52, 21)
        Me.ds6.TabIndex = 63
        Me.ds6.Visible = False
        '
        'ltd
        '
        Me.ltd.Location = New System.Drawing.Point(752, 86)
        Me.ltd.Name = "ltd"
        Me.ltd.Size = New System.Drawing.Size(64, 24)
        Me.ltd.TabIndex = 11
        Me.ltd.Text = "打印"
        Me.ltd.UseVisualStyleBackColor = True
        '
        'ltx
        '
        Me.ltx.Location = New System.Drawing.Point(564, 86)
        Me.ltx.Name = "ltx"
        Me.ltx.Size = New System.Drawing.Size(87, 24)
        Me.ltx.TabIndex = 9
        Me.ltx.Text = "重显"
        Me.ltx.UseVisualStyleBackColor = True
        '
        'ltj
        '
        Me.ltj.Location = New System.Drawing.Point(493, 86)
        Me.ltj.Name = "ltj"
        Me.ltj.Size = New System.Drawing.Size(64, 24)
        Me.ltj.TabIndex = 8
        Me.ltj.Text = "统计"
        Me.ltj.UseVisualStyleBackColor = True
        '
        'lcj
        '
        Me.lcj.Location = New System.Drawing.Point(423, 86)
        Me.lcj.Name = "lcj"
        Me.lcj.Size = New System.Drawing.Size(64, 24)
        Me.lcj.TabIndex = 7
        Me.lcj.Text = "查询"
        Me.lcj.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(280, 90)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox11.TabIndex = 6
        Me.CheckBox11.Text = "无限分院"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(64, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 20)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "范围"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(104, 88)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(166, 21)
        Me.TextBox2.TabIndex = 5
        '
        'ComboBox2
        '
        Me.ComboBox2.DisplayMember = ""
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(423, 56)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(74, 20)
        Me.ComboBox2.TabIndex = 4
        Me.ComboBox2.ValueMember = ""
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(363, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 20)
        Me.Label20.TabIndex = 55
        Me.Label20.Text = "审核科室"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ys_zx2)
        Me.GroupBox4.Controls.Add(Me.ys_zx1)
        Me.GroupBox4.Controls.Add(Me.ys_wh1)
        Me.GroupBox4.Location = New System.Drawing.Point(104, 7)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(189, 39)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        '
        'ys_zx2
        '
        Me.ys_zx2.AutoSize = True
        Me.ys_zx2.Location = New System.Drawing.Point(120, 14)
        Me.ys_zx2.Name = "ys_zx2"
        Me.ys_zx2.Size = New System.Drawing.Size(59, 16)
        Me.ys_zx2.TabIndex = 7
        Me.ys_zx2.Text = "未发药"
        Me.ys_zx2.UseVisualStyleBackColor = True
        '
        'ys_zx1
        '
        Me.ys_zx1.AutoSize = True
        Me.ys_zx1.Location = New System.Drawing.Point(71, 14)
        Me.ys_zx1.Name = "ys_zx1"
        Me.ys_zx1.Size = New System.Drawing.Size(47, 16)
        Me.ys_zx1.TabIndex = 6
        Me.ys_zx1.Text = "ys_zx1"
        Me.ys_zx1.UseVisualStyleBackColor = True
        '
        'ys_wh1
        '
        Me.ys_wh1.AutoSize = True
        Me.ys_wh1.Checked = True
        Me.ys_wh1.Location = New System.Drawing.Point(11, 14)
        Me.ys_wh1.Name = "ys_wh1"
        Me.ys_wh1.Size = New System.Drawing.Size(59, 16)
        Me.ys_wh1.TabIndex = 5
        Me.ys_wh1.TabStop = True
        Me.ys_wh1.Text = "全部"
        Me.ys_wh1.UseVisualStyleBackColor = True
        '
        'DataGridView3
        '
        Me.DataGridView3.BackColor = System.Drawing.SystemColors.Control
        Me.DataGridView3.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.HorizontalCenter
        Me.DataGridView3.BackImageTransparentColor = System.Drawing.Color.White
        Me.DataGridView3.BackSecondaryColor = System.Drawing.Color.White
        Me.DataGridView3.BorderlineColor = System.Drawing.Color.ForestGreen
        Me.DataGridView3.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.DataGridView3.BorderlineWidth = 2
        Me.DataGridView3.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        Me.DataGridView3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView3.IsSoftShadows = False
        Me.DataGridView3.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView3.Name = "DataGridView3"
        SeriesM.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        SeriesM.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        SeriesM.Color = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(240, Byte), Integer))
        SeriesM.CustomProperties = "LabelAngle=90"
        SeriesM.Font = New System.Drawing.Font("宋体", 8.25!, System.Drawing.FontStyle.Bold)
        SeriesM.Label = ""
        SeriesM.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        SeriesM.Name = "Series1"
        DataPoint1.CustomProperties = "PieLabelStyle=Outside"
        DataPoint1.IsValueShownAsLabel = False
        DataPoint1.LegendText = "住院病人"
        DataPoint2.CustomProperties = "PieLabelStyle=Outside"
        DataPoint2.IsValueShownAsLabel = False
        DataPoint2.LegendText = "门急诊病人"
        DataPoint3.CustomProperties = "PieLabelStyle=Outside"
        DataPoint3.IsValueShownAsLabel = False
        DataPoint3.LegendText = "未归档病人"
        DataPoint4.CustomProperties = "PieLabelStyle=Outside"
        DataPoint4.LegendText = ""
        DataPoint5.CustomProperties = "PieLabelStyle=Outside"
        DataPoint5.LegendText = ""
        DataPoint6.LegendText = ""
        DataPoint7.CustomProperties = "PieLabelStyle=Outside"
        DataPoint7.LegendText = ""
        DataPoint8.LegendText = ""
        DataPoint9.LegendText = ""
        SeriesM.Points.Add(DataPoint1)
        SeriesM.Points.Add(DataPoint2)
        SeriesM.Points.Add(DataPoint3)
        SeriesM.Points.Add(DataPoint4)
        SeriesM.Points.Add(DataPoint5)
        SeriesM.Points.Add(DataPoint6)
        SeriesM.Points.Add(DataPoint7)
        SeriesM.Points.Add(DataPoint8)
        SeriesM.Points.Add(DataPoint9)
        SeriesM.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Double
        SeriesM.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Double
        Me.DataGridView3.Series.Add(SeriesM)
        Me.DataGridView3.Size = New System.Drawing.Size(958, 177)
        Me.DataGridView3.TabIndex = 3
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer4.IsSplitterFixed = True
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.dgv)
        Me.SplitContainer4.Panel1.Controls.Add(Me.DataGridView5)
        Me.SplitContainer4.Panel2Collapsed = True
        Me.SplitContainer4.Panel2MinSize = 10
        Me.SplitContainer4.Size = New System.Drawing.Size(958, 170)
        Me.SplitContainer4.SplitterDistance = 554
        Me.SplitContainer4.TabIndex = 0
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv.ContextMenuStrip = Me.ContextMenuStrip2
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(0, 0)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgv.RowTemplate.Height = 23
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv.Size = New System.Drawing.Size(958, 170)
        Me.dgv.StandardTab = True
        Me.dgv.TabIndex = 58
        '
        'DataGridView5
        '
        Me.DataGridView5.BackColor = System.Drawing.SystemColors.Window
        Me.DataGridView5.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView5.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.ReadOnly = True
        Me.DataGridView5.Size = New System.Drawing.Size(958, 170)
        Me.DataGridView5.TabIndex = 20
        Me.DataGridView5.Text = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZTPFToolStripMenuItem1, Me.XHToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(146, 114)
        '
        'ZTPFToolStripMenuItem1
        '
        Me.ZTPFToolStripMenuItem1.Name = "ZTPFToolStripMenuItem1"
        Me.ZTPFToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ZTPFToolStripMenuItem1.Size = New System.Drawing.Size(145, 22)
        Me.ZTPFToolStripMenuItem1.Text = "复制全部    Ctrl+A"
        '
        'XHToolStripMenuItem
        '
        Me.XHToolStripMenuItem.Name = "XHToolStripMenuItem"
        Me.XHToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.XHToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.XHToolStripMenuItem.Text = "复制选中行    Ctrl+C"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem3.Text = "ToolStripMenuItem3"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem4.Text = "ToolStripMenuItem4"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem5.Text = "ToolStripMenuItem5"
        '
        'Chart_Left_Pic_1
        '
        Me.Chart_Left_Pic_1.Location = New System.Drawing.Point(23, 12)
        Me.Chart_Left_Pic_1.Name = "Chart_Left_Pic_1"
        Me.Chart_Left_Pic_1.Size = New System.Drawing.Size(24, 24)
        Me.Chart_Left_Pic_1.TabIndex = 30
        Me.Chart_Left_Pic_1.TabStop = False
        '
        'Chart_Left_Pic_2
        '
        Me.Chart_Left_Pic_2.Location = New System.Drawing.Point(53, 12)
        Me.Chart_Left_Pic_2.Name = "Chart_Left_Pic_2"
        Me.Chart_Left_Pic_2.Size = New System.Drawing.Size(24, 24)
        Me.Chart_Left_Pic_2.TabIndex = 31
        Me.Chart_Left_Pic_2.TabStop = False
        Me.Chart_Left_Pic_2.Visible = False
        '
        'Frm_Finance_Budget_Analysis
        '
        Me.AcceptButton = Me.lcj
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(958, 479)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Finance_Budget_Analysis"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "预算执行情况分析"
        Me.DataPivotChart = Me.DataGridView3
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.ResumeLayout(False)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ltqq As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tj_jd As System.Windows.Forms.RadioButton
    Friend WithEvents tj_year As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents date2 As System.Windows.Forms.CheckBox
    Friend WithEvents jsrq As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ksrq As System.Windows.Forms.DateTimePicker
    Friend WithEvents ds6 As System.Windows.Forms.TextBox
    Friend WithEvents ltd As System.Windows.Forms.Button
    Friend WithEvents ltx As System.Windows.Forms.Button
    Friend WithEvents ltj As System.Windows.Forms.Button
    Friend WithEvents lcj As System.Windows.Forms.Button
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ys_zx2 As System.Windows.Forms.RadioButton
    Friend WithEvents ys_zx1 As System.Windows.Forms.RadioButton
    Friend WithEvents ys_wh1 As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView5 As Global.rtbPrint.rtbPrintCtrl.rtbPrintCtrl
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ZTPFToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Chart_Left_Pic_1 As System.Windows.Forms.PictureBox
    Friend WithEvents Chart_Left_Pic_2 As System.Windows.Forms.PictureBox

End Class
