Partial Class Frm_Income_Analysis
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Income_Analysis))
        Me.SplitContainerMain = New System.Windows.Forms.SplitContainer()
        Me.SplitContainerTop = New System.Windows.Forms.SplitContainer()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ButtonQuery = New System.Windows.Forms.Button()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ContextMenuStripGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainerBottom = New System.Windows.Forms.SplitContainer()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStripText = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainerNote = New System.Windows.Forms.SplitContainer()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.chkCursor = New System.Windows.Forms.CheckBox()
        Me.SplitContainerMain.Panel1.SuspendLayout()
        Me.SplitContainerMain.Panel2.SuspendLayout()
        Me.SplitContainerMain.SuspendLayout()
        Me.SplitContainerTop.Panel1.SuspendLayout()
        Me.SplitContainerTop.Panel2.SuspendLayout()
        Me.SplitContainerTop.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripGrid.SuspendLayout()
        Me.SplitContainerBottom.Panel1.SuspendLayout()
        Me.SplitContainerBottom.Panel2.SuspendLayout()
        Me.SplitContainerBottom.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripText.SuspendLayout()
        Me.SplitContainerNote.Panel1.SuspendLayout()
        Me.SplitContainerNote.Panel2.SuspendLayout()
        Me.SplitContainerNote.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainerMain
        '
        Me.SplitContainerMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainerMain.IsSplitterFixed = True
        Me.SplitContainerMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerMain.Name = "GetHiddenText(511232)"
        Me.SplitContainerMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerMain.Panel1
        '
        Me.SplitContainerMain.Panel1.Controls.Add(Me.SplitContainerTop)
        '
        'SplitContainerMain.Panel2
        '
        Me.SplitContainerMain.Panel2.ContextMenuStrip = Me.ContextMenuStripGrid
        Me.SplitContainerMain.Panel2.Controls.Add(Me.SplitContainerBottom)
        Me.SplitContainerMain.Size = New System.Drawing.Size(1087, 479)
        Me.SplitContainerMain.SplitterDistance = 305
        Me.SplitContainerMain.TabIndex = 0
        '
        'SplitContainerTop
        '
        Me.SplitContainerTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerTop.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerTop.IsSplitterFixed = True
        Me.SplitContainerTop.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerTop.Name = "GetHiddenText(511264)"
        Me.SplitContainerTop.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerTop.Panel1
        '
        Me.SplitContainerTop.Panel1.Controls.Add(Me.Button4)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.GroupBox3)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.TextBox3)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.Button5)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.Button3)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.Button2)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.Button1)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.ButtonQuery)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.ComboBox2)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.Label10)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.CheckBox2)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.Label9)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.TextBox2)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.Label8)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.TextBox1)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.ComboBox1)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.Label7)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.CheckBox1)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.DateTimePicker4)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.DateTimePicker3)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.DateTimePicker2)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.DateTimePicker1)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.GroupBox2)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.chkCursor)
        '
        'SplitContainerTop.Panel2
        '
        Me.SplitContainerTop.Panel2.Controls.Add(Me.Chart1)
        Me.SplitContainerTop.Size = New System.Drawing.Size(1087, 305)
        Me.SplitContainerTop.SplitterDistance = 124
        Me.SplitContainerTop.TabIndex = 0
        '
        'chkCursor
        '
        Me.chkCursor.AutoSize = True
        Me.chkCursor.Location = New System.Drawing.Point(760, 60)
        Me.chkCursor.Name = "chkCursor"
        Me.chkCursor.Size = New System.Drawing.Size(48, 16)
        Me.chkCursor.TabIndex = 40
        Me.chkCursor.Text = "交互"
        Me.chkCursor.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(888, 86)
        Me.Button4.Name = "GetHiddenText(511298)"
        Me.Button4.Size = New System.Drawing.Size(87, 24)
        Me.Button4.TabIndex = 22
        Me.Button4.Text = "GetHiddenText(511330)"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton9)
        Me.GroupBox3.Controls.Add(Me.RadioButton8)
        Me.GroupBox3.Location = New System.Drawing.Point(635, 9)
        Me.GroupBox3.Name = "GetHiddenText(511350)"
        Me.GroupBox3.Size = New System.Drawing.Size(119, 39)
        Me.GroupBox3.TabIndex = 64
        Me.GroupBox3.TabStop = False
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(62, 14)
        Me.RadioButton9.Name = "GetHiddenText(511368)"
        Me.RadioButton9.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton9.TabIndex = 6
        Me.RadioButton9.Text = "GetHiddenText(511380)"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Checked = True
        Me.RadioButton8.Location = New System.Drawing.Point(11, 14)
        Me.RadioButton8.Name = "GetHiddenText(511388)"
        Me.RadioButton8.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton8.TabIndex = 5
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "GetHiddenText(511400)"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Dock = System.Windows.Forms.DockStyle.Right
        Me.TextBox3.Location = New System.Drawing.Point(1035, 0)
        Me.TextBox3.Name = "GetHiddenText(511408)"
        Me.TextBox3.Size = New System.Drawing.Size(52, 21)
        Me.TextBox3.TabIndex = 63
        Me.TextBox3.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(980, 86)
        Me.Button5.Name = "GetHiddenText(511436)"
        Me.Button5.Size = New System.Drawing.Size(64, 24)
        Me.Button5.TabIndex = 23
        Me.Button5.Text = "GetHiddenText(511456)"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(796, 86)
        Me.Button3.Name = "GetHiddenText(511472)"
        Me.Button3.Size = New System.Drawing.Size(87, 24)
        Me.Button3.TabIndex = 21
        Me.Button3.Text = "GetHiddenText(511494)"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(726, 86)
        Me.Button2.Name = "GetHiddenText(511520)"
        Me.Button2.Size = New System.Drawing.Size(64, 24)
        Me.Button2.TabIndex = 20
        Me.Button2.Text = "GetHiddenText(511550)"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(656, 86)
        Me.Button1.Name = "GetHiddenText(511562)"
        Me.Button1.Size = New System.Drawing.Size(64, 24)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "GetHiddenText(511582)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonQuery
        '
        Me.ButtonQuery.Location = New System.Drawing.Point(586, 86)
        Me.ButtonQuery.Name = "GetHiddenText(511598)"
        Me.ButtonQuery.Size = New System.Drawing.Size(64, 24)
        Me.ButtonQuery.TabIndex = 18
        Me.ButtonQuery.Text = "GetHiddenText(511624)"
        Me.ButtonQuery.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.DisplayMember = "GetHiddenText(511640)"
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(390, 88)
        Me.ComboBox2.Name = "GetHiddenText(511646)"
        Me.ComboBox2.Size = New System.Drawing.Size(175, 20)
        Me.ComboBox2.TabIndex = 17
        Me.ComboBox2.ValueMember = "GetHiddenText(511678)"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(330, 88)
        Me.Label10.Name = "GetHiddenText(511684)"
        Me.Label10.Size = New System.Drawing.Size(60, 20)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "GetHiddenText(511700)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(254, 90)
        Me.CheckBox2.Name = "GetHiddenText(511712)"
        Me.CheckBox2.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox2.TabIndex = 16
        Me.CheckBox2.Text = "GetHiddenText(511744)"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(38, 89)
        Me.Label9.Name = "GetHiddenText(511756)"
        Me.Label9.Size = New System.Drawing.Size(39, 20)
        Me.Label9.TabIndex = 60
        Me.Label9.Text = "GetHiddenText(511784)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(78, 88)
        Me.TextBox2.Name = "GetHiddenText(511792)"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(166, 21)
        Me.TextBox2.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(605, 56)
        Me.Label8.Name = "GetHiddenText(511816)"
        Me.Label8.Size = New System.Drawing.Size(33, 20)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "GetHiddenText(511832)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(639, 55)
        Me.TextBox1.Name = "GetHiddenText(511840)"
        Me.TextBox1.Size = New System.Drawing.Size(95, 21)
        Me.TextBox1.TabIndex = 14
        '
        'ComboBox1
        '
        Me.ComboBox1.DisplayMember = "GetHiddenText(511864)"
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(522, 56)
        Me.ComboBox1.Name = "GetHiddenText(511870)"
        Me.ComboBox1.Size = New System.Drawing.Size(74, 20)
        Me.ComboBox1.TabIndex = 13
        Me.ComboBox1.ValueMember = "GetHiddenText(511900)"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(462, 56)
        Me.Label7.Name = "GetHiddenText(511906)"
        Me.Label7.Size = New System.Drawing.Size(60, 20)
        Me.Label7.TabIndex = 55
        Me.Label7.Text = "GetHiddenText(511938)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(410, 60)
        Me.CheckBox1.Name = "GetHiddenText(511950)"
        Me.CheckBox1.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox1.TabIndex = 12
        Me.CheckBox1.Text = "GetHiddenText(511980)"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(387, 57)
        Me.Label6.Name = "GetHiddenText(511988)"
        Me.Label6.Size = New System.Drawing.Size(19, 20)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "GetHiddenText(512004)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(325, 58)
        Me.Label5.Name = "GetHiddenText(512010)"
        Me.Label5.Size = New System.Drawing.Size(19, 20)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "GetHiddenText(512026)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.CustomFormat = "GetHiddenText(512032)"
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker4.Location = New System.Drawing.Point(347, 56)
        Me.DateTimePicker4.Name = "GetHiddenText(512040)"
        Me.DateTimePicker4.ShowUpDown = True
        Me.DateTimePicker4.Size = New System.Drawing.Size(38, 21)
        Me.DateTimePicker4.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(211, 57)
        Me.Label4.Name = "GetHiddenText(512066)"
        Me.Label4.Size = New System.Drawing.Size(60, 20)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "GetHiddenText(512082)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.CustomFormat = "GetHiddenText(512094)"
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(274, 56)
        Me.DateTimePicker3.Name = "GetHiddenText(512106)"
        Me.DateTimePicker3.ShowUpDown = True
        Me.DateTimePicker3.Size = New System.Drawing.Size(50, 21)
        Me.DateTimePicker3.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(191, 57)
        Me.Label3.Name = "GetHiddenText(512130)"
        Me.Label3.Size = New System.Drawing.Size(19, 20)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "GetHiddenText(512146)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(129, 58)
        Me.Label2.Name = "GetHiddenText(512152)"
        Me.Label2.Size = New System.Drawing.Size(19, 20)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "GetHiddenText(512168)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "GetHiddenText(512174)"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(151, 56)
        Me.DateTimePicker2.Name = "GetHiddenText(512182)"
        Me.DateTimePicker2.ShowUpDown = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(38, 21)
        Me.DateTimePicker2.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 57)
        Me.Label1.Name = "GetHiddenText(512212)"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "GetHiddenText(512228)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "GetHiddenText(512240)"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(78, 56)
        Me.DateTimePicker1.Name = "GetHiddenText(512252)"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(50, 21)
        Me.DateTimePicker1.TabIndex = 8
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton7)
        Me.GroupBox2.Controls.Add(Me.RadioButton6)
        Me.GroupBox2.Controls.Add(Me.RadioButton5)
        Me.GroupBox2.Location = New System.Drawing.Point(430, 9)
        Me.GroupBox2.Name = "GetHiddenText(512280)"
        Me.GroupBox2.Size = New System.Drawing.Size(189, 39)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(120, 14)
        Me.RadioButton7.Name = "GetHiddenText(512296)"
        Me.RadioButton7.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton7.TabIndex = 7
        Me.RadioButton7.Text = "GetHiddenText(512314)"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(71, 14)
        Me.RadioButton6.Name = "GetHiddenText(512324)"
        Me.RadioButton6.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton6.TabIndex = 6
        Me.RadioButton6.Text = "GetHiddenText(512346)"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Checked = True
        Me.RadioButton5.Location = New System.Drawing.Point(11, 14)
        Me.RadioButton5.Name = "GetHiddenText(512354)"
        Me.RadioButton5.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton5.TabIndex = 5
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "GetHiddenText(512370)"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 9)
        Me.GroupBox1.Name = "GetHiddenText(512380)"
        Me.GroupBox1.Size = New System.Drawing.Size(404, 39)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(287, 14)
        Me.RadioButton4.Name = "GetHiddenText(512404)"
        Me.RadioButton4.Size = New System.Drawing.Size(107, 16)
        Me.RadioButton4.TabIndex = 4
        Me.RadioButton4.Text = "GetHiddenText(512440)"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(178, 14)
        Me.RadioButton3.Name = "GetHiddenText(512458)"
        Me.RadioButton3.Size = New System.Drawing.Size(107, 16)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.Text = "GetHiddenText(512488)"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(94, 14)
        Me.RadioButton2.Name = "GetHiddenText(512506)"
        Me.RadioButton2.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.Text = "GetHiddenText(512538)"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(11, 14)
        Me.RadioButton1.Name = "GetHiddenText(512552)"
        Me.RadioButton1.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "GetHiddenText(512590)"
        Me.RadioButton1.UseVisualStyleBackColor = True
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
        Me.Chart1.Name = "GetHiddenText(512604)"
        Series1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series1.Color = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(240, Byte), Integer))
        Series1.CustomProperties = "GetHiddenText(512636)"
        Series1.Font = New System.Drawing.Font("GetHiddenText(512822)", 8.25!, System.Drawing.FontStyle.Bold)
        Series1.Label = "GetHiddenText(512850)"
        Series1.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series1.Name = "GetHiddenText(512878)"
        DataPoint1.CustomProperties = "GetHiddenText(512896)"
        DataPoint1.IsValueShownAsLabel = False
        DataPoint1.LegendText = "GetHiddenText(512940)"
        DataPoint2.CustomProperties = "GetHiddenText(512950)"
        DataPoint2.IsValueShownAsLabel = False
        DataPoint2.LegendText = "GetHiddenText(512994)"
        DataPoint3.CustomProperties = "GetHiddenText(513004)"
        DataPoint3.IsValueShownAsLabel = False
        DataPoint3.LegendText = "GetHiddenText(513048)"
        DataPoint4.CustomProperties = "GetHiddenText(513058)"
        DataPoint4.LegendText = "GetHiddenText(513102)"
        DataPoint5.CustomProperties = "GetHiddenText(513112)"
        DataPoint5.LegendText = "GetHiddenText(513156)"
        DataPoint6.LegendText = "GetHiddenText(513166)"
        DataPoint7.CustomProperties = "GetHiddenText(513176)"
        DataPoint7.LegendText = "GetHiddenText(513220)"
        DataPoint8.LegendText = "GetHiddenText(513230)"
        DataPoint9.LegendText = "GetHiddenText(513240)"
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
        Me.Chart1.Size = New System.Drawing.Size(1087, 177)
        Me.Chart1.TabIndex = 3
        '
        'ContextMenuStripGrid
        '
        Me.ContextMenuStripGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.ContextMenuStripGrid.Name = "GetHiddenText(513250)"
        Me.ContextMenuStripGrid.Size = New System.Drawing.Size(125, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "GetHiddenText(513284)"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(124, 22)
        Me.ToolStripMenuItem1.Text = "GetHiddenText(513320)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "GetHiddenText(513332)"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(124, 22)
        Me.ToolStripMenuItem2.Text = "GetHiddenText(513366)"
        '
        'SplitContainerBottom
        '
        Me.SplitContainerBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerBottom.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerBottom.IsSplitterFixed = True
        Me.SplitContainerBottom.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerBottom.Name = "GetHiddenText(513378)"
        '
        'SplitContainerBottom.Panel1
        '
        Me.SplitContainerBottom.Panel1.Controls.Add(Me.DataGridView1)
        Me.SplitContainerBottom.Panel1.Controls.Add(Me.RichTextBox1)
        '
        'SplitContainerBottom.Panel2
        '
        Me.SplitContainerBottom.Panel2.Controls.Add(Me.SplitContainerNote)
        Me.SplitContainerBottom.Size = New System.Drawing.Size(1087, 170)
        Me.SplitContainerBottom.SplitterDistance = 441
        Me.SplitContainerBottom.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("GetHiddenText(513412)", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStripGrid
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("GetHiddenText(513420)", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "GetHiddenText(513428)"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("GetHiddenText(513448)", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView1.Size = New System.Drawing.Size(441, 170)
        Me.DataGridView1.StandardTab = True
        Me.DataGridView1.TabIndex = 21
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.RichTextBox1.ContextMenuStrip = Me.ContextMenuStripText
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 0)
        Me.RichTextBox1.Name = "GetHiddenText(513456)"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(441, 170)
        Me.RichTextBox1.TabIndex = 20
        Me.RichTextBox1.Text = ""
        '
        'ContextMenuStripText
        '
        Me.ContextMenuStripText.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem, Me.CopyToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5})
        Me.ContextMenuStripText.Name = "GetHiddenText(513482)"
        Me.ContextMenuStripText.Size = New System.Drawing.Size(146, 114)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "GetHiddenText(513516)"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.SelectAllToolStripMenuItem.Text = "GetHiddenText(513564)"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "GetHiddenText(513572)"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.CopyToolStripMenuItem.Text = "GetHiddenText(513610)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "GetHiddenText(513618)"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem3.Text = "GetHiddenText(513662)"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "GetHiddenText(513670)"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem4.Text = "GetHiddenText(513712)"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "GetHiddenText(513720)"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem5.Text = "GetHiddenText(513766)"
        '
        'SplitContainerNote
        '
        Me.SplitContainerNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerNote.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerNote.IsSplitterFixed = True
        Me.SplitContainerNote.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerNote.Name = "GetHiddenText(513774)"
        Me.SplitContainerNote.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerNote.Panel1
        '
        Me.SplitContainerNote.Panel1.Controls.Add(Me.Label11)
        Me.SplitContainerNote.Panel1MinSize = 20
        '
        'SplitContainerNote.Panel2
        '
        Me.SplitContainerNote.Panel2.Controls.Add(Me.Label12)
        Me.SplitContainerNote.Panel2MinSize = 20
        Me.SplitContainerNote.Size = New System.Drawing.Size(642, 170)
        Me.SplitContainerNote.SplitterDistance = 41
        Me.SplitContainerNote.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(17, 7)
        Me.Label11.Name = "GetHiddenText(513808)"
        Me.Label11.Size = New System.Drawing.Size(41, 12)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "GetHiddenText(513842)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(17, 18)
        Me.Label12.Name = "GetHiddenText(513858)"
        Me.Label12.Size = New System.Drawing.Size(41, 12)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "GetHiddenText(513906)"
        '
        'Frm_Income_Analysis
        '
        Me.AcceptButton = Me.ButtonQuery
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1087, 479)
        Me.Controls.Add(Me.SplitContainerMain)
        Me.Icon = CType(resources.GetObject("GetHiddenText(513922)"), System.Drawing.Icon)
        Me.Name = "GetHiddenText(513946)"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "GetHiddenText(513988)"
        Me.SplitContainerMain.Panel1.ResumeLayout(False)
        Me.SplitContainerMain.Panel2.ResumeLayout(False)
        Me.SplitContainerMain.ResumeLayout(False)
        Me.SplitContainerTop.Panel1.ResumeLayout(False)
        Me.SplitContainerTop.Panel1.PerformLayout()
        Me.SplitContainerTop.Panel2.ResumeLayout(False)
        Me.SplitContainerTop.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripGrid.ResumeLayout(False)
        Me.SplitContainerBottom.Panel1.ResumeLayout(False)
        Me.SplitContainerBottom.Panel2.ResumeLayout(False)
        Me.SplitContainerBottom.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripText.ResumeLayout(False)
        Me.SplitContainerNote.Panel1.ResumeLayout(False)
        Me.SplitContainerNote.Panel1.PerformLayout()
        Me.SplitContainerNote.Panel2.ResumeLayout(False)
        Me.SplitContainerNote.Panel2.PerformLayout()
        Me.SplitContainerNote.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chkCursor As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
End Class
