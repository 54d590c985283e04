Partial Class Frm_Bank_Save_Mgr
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Bank_Save_Mgr))
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.包含冲销单复制单ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.仅包含单笔信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.cbozjzh = New System.Windows.Forms.ComboBox()
        Me.label12 = New System.Windows.Forms.Label()
        Me.cbosjlbmc = New System.Windows.Forms.ComboBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtzfzh = New System.Windows.Forms.ComboBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.label13 = New System.Windows.Forms.Label()
        Me.txtxzklb = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.txtJzpzh = New System.Windows.Forms.TextBox()
        Me.cboJzlbmc = New System.Windows.Forms.DateTimePicker()
        Me.label8 = New System.Windows.Forms.Label()
        Me.label36 = New System.Windows.Forms.Label()
        Me.cboJflbmc = New System.Windows.Forms.DateTimePicker()
        Me.btnTuichu = New System.Windows.Forms.Button()
        Me.btnXiugai = New System.Windows.Forms.Button()
        Me.btnQueding = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.label14 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.label11 = New System.Windows.Forms.Label()
        Me.cboJfdxmc = New System.Windows.Forms.TextBox()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.dataGridView1 = New System.Windows.Forms.DataGridView()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonQX = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.已选择所有收入ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.已选择所有支出ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonZF = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonTC = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonBC = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStriBCMBxsp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonCJ = New System.Windows.Forms.ToolStripButton()
        Me.ToolStriBCMBshenh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonXD = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonSC = New System.Windows.Forms.ToolStripButton()
        Me.folderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuItem1.Text = ""
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuItem2.Text = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.包含冲销单复制单ToolStripMenuItem, Me.仅包含单笔信息ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenu"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(125, 48)
        '
        '包含冲销单复制单ToolStripMenuItem
        '
        Me.包含冲销单复制单ToolStripMenuItem.Name = "包含冲销单复制单ToolStripMenuItem"
        Me.包含冲销单复制单ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.包含冲销单复制单ToolStripMenuItem.Text = "表格显示"
        '
        '仅包含单笔信息ToolStripMenuItem
        '
        Me.仅包含单笔信息ToolStripMenuItem.Name = "仅包含单笔信息ToolStripMenuItem"
        Me.仅包含单笔信息ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.仅包含单笔信息ToolStripMenuItem.Text = "文本显示"
        '
        'Column1
        '
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        Me.Column7.Name = "Column7"
        '
        'Column8
        '
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        Me.Column9.Name = "Column9"
        '
        'Column10
        '
        Me.Column10.Name = "Column10"
        '
        'Column11
        '
        Me.Column11.Name = "Column11"
        '
        'Column12
        '
        Me.Column12.Name = "Column12"
        '
        'Column13
        '
        Me.Column13.Name = "Column13"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(146, 114)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem3.Text = "全选"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem4.Text = "复制"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem5.Text = "放大"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem6.Text = "缩小"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem7.Text = "还原"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 226)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Splitter1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1020, 357)
        Me.SplitContainer1.SplitterDistance = 127
        Me.SplitContainer1.TabIndex = 2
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
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.cbozjzh)
        Me.SplitContainer2.Panel2.Controls.Add(Me.label12)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cbosjlbmc)
        Me.SplitContainer2.Panel2.Controls.Add(Me.label5)
        Me.SplitContainer2.Panel2.Controls.Add(Me.label3)
        Me.SplitContainer2.Panel2.Controls.Add(Me.TextBox1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.txtzfzh)
        Me.SplitContainer2.Panel2.Controls.Add(Me.label7)
        Me.SplitContainer2.Panel2.Controls.Add(Me.CheckBox1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.label4)
        Me.SplitContainer2.Panel2.Controls.Add(Me.TextBox2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.label13)
        Me.SplitContainer2.Panel2.Controls.Add(Me.txtxzklb)
        Me.SplitContainer2.Panel2.Controls.Add(Me.label2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.txtJzpzh)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cboJzlbmc)
        Me.SplitContainer2.Panel2.Controls.Add(Me.label8)
        Me.SplitContainer2.Panel2.Controls.Add(Me.label36)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cboJflbmc)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnTuichu)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnXiugai)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnQueding)
        Me.SplitContainer2.Panel2.Controls.Add(Me.ComboBox1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.label14)
        Me.SplitContainer2.Panel2.Controls.Add(Me.label6)
        Me.SplitContainer2.Panel2.Controls.Add(Me.TextBox3)
        Me.SplitContainer2.Panel2.Controls.Add(Me.label11)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cboJfdxmc)
        Me.SplitContainer2.Size = New System.Drawing.Size(1020, 127)
        Me.SplitContainer2.SplitterDistance = 25
        Me.SplitContainer2.TabIndex = 0
        '
        'cbozjzh
        '
        Me.cbozjzh.DisplayMember = ""
        Me.cbozjzh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbozjzh.FormattingEnabled = True
        Me.cbozjzh.Location = New System.Drawing.Point(899, 19)
        Me.cbozjzh.Name = "cbozjzh"
        Me.cbozjzh.Size = New System.Drawing.Size(89, 20)
        Me.cbozjzh.TabIndex = 7
        Me.cbozjzh.ValueMember = ""
        '
        'label12
        '
        Me.label12.Location = New System.Drawing.Point(833, 19)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(66, 20)
        Me.label12.TabIndex = 43
        Me.label12.Text = "是否可用"
        Me.label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbosjlbmc
        '
        Me.cbosjlbmc.DisplayMember = ""
        Me.cbosjlbmc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbosjlbmc.FormattingEnabled = True
        Me.cbosjlbmc.Location = New System.Drawing.Point(516, 58)
        Me.cbosjlbmc.Name = "cbosjlbmc"
        Me.cbosjlbmc.Size = New System.Drawing.Size(61, 20)
        Me.cbosjlbmc.TabIndex = 12
        Me.cbosjlbmc.ValueMember = ""
        '
        'label5
        '
        Me.label5.Location = New System.Drawing.Point(463, 58)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(53, 20)
        Me.label5.TabIndex = 41
        Me.label5.Text = "存款人"
        Me.label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(177, 59)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(56, 20)
        Me.label3.TabIndex = 40
        Me.label3.Text = "银行地址"
        Me.label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(234, 58)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(93, 21)
        Me.TextBox1.TabIndex = 10
        '
        'txtzfzh
        '
        Me.txtzfzh.DisplayMember = ""
        Me.txtzfzh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtzfzh.FormattingEnabled = True
        Me.txtzfzh.Location = New System.Drawing.Point(730, 20)
        Me.txtzfzh.Name = "txtzfzh"
        Me.txtzfzh.Size = New System.Drawing.Size(87, 20)
        Me.txtzfzh.TabIndex = 8
        Me.txtzfzh.ValueMember = ""
        '
        'label7
        '
        Me.label7.Location = New System.Drawing.Point(670, 20)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(60, 20)
        Me.label7.TabIndex = 38
        Me.label7.Text = "存款类型"
        Me.label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(279, 23)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "按日期"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'label4
        '
        Me.label4.Location = New System.Drawing.Point(523, 21)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(33, 20)
        Me.label4.TabIndex = 36
        Me.label4.Text = "卡号"
        Me.label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(557, 20)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(103, 21)
        Me.TextBox2.TabIndex = 6
        '
        'label13
        '
        Me.label13.Location = New System.Drawing.Point(429, 21)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(20, 20)
        Me.label13.TabIndex = 34
        Me.label13.Text = "至"
        Me.label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtxzklb
        '
        Me.txtxzklb.Location = New System.Drawing.Point(450, 20)
        Me.txtxzklb.Name = "txtxzklb"
        Me.txtxzklb.Size = New System.Drawing.Size(64, 21)
        Me.txtxzklb.TabIndex = 5
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(329, 21)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(32, 20)
        Me.label2.TabIndex = 32
        Me.label2.Text = "存期"
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJzpzh
        '
        Me.txtJzpzh.Location = New System.Drawing.Point(362, 20)
        Me.txtJzpzh.Name = "txtJzpzh"
        Me.txtJzpzh.Size = New System.Drawing.Size(64, 21)
        Me.txtJzpzh.TabIndex = 4
        '
        'cboJzlbmc
        '
        Me.cboJzlbmc.CustomFormat = "yyyy-MM-dd"
        Me.cboJzlbmc.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.cboJzlbmc.Location = New System.Drawing.Point(186, 20)
        Me.cboJzlbmc.Name = "cboJzlbmc"
        Me.cboJzlbmc.Size = New System.Drawing.Size(85, 21)
        Me.cboJzlbmc.TabIndex = 2
        '
        'label8
        '
        Me.label8.Location = New System.Drawing.Point(167, 21)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(20, 20)
        Me.label8.TabIndex = 29
        Me.label8.Text = "至"
        Me.label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label36
        '
        Me.label36.Location = New System.Drawing.Point(21, 21)
        Me.label36.Name = "label36"
        Me.label36.Size = New System.Drawing.Size(56, 20)
        Me.label36.TabIndex = 28
        Me.label36.Text = "存入日期"
        Me.label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboJflbmc
        '
        Me.cboJflbmc.CustomFormat = "yyyy-MM-dd"
        Me.cboJflbmc.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.cboJflbmc.Location = New System.Drawing.Point(80, 20)
        Me.cboJflbmc.Name = "cboJflbmc"
        Me.cboJflbmc.Size = New System.Drawing.Size(85, 21)
        Me.cboJflbmc.TabIndex = 1
        '
        'btnTuichu
        '
        Me.btnTuichu.Location = New System.Drawing.Point(878, 58)
        Me.btnTuichu.Name = "btnTuichu"
        Me.btnTuichu.Size = New System.Drawing.Size(64, 24)
        Me.btnTuichu.TabIndex = 16
        Me.btnTuichu.Text = "清空"
        Me.btnTuichu.UseVisualStyleBackColor = True
        '
        'btnXiugai
        '
        Me.btnXiugai.Location = New System.Drawing.Point(804, 58)
        Me.btnXiugai.Name = "btnXiugai"
        Me.btnXiugai.Size = New System.Drawing.Size(64, 24)
        Me.btnXiugai.TabIndex = 15
        Me.btnXiugai.Text = "重置"
        Me.btnXiugai.UseVisualStyleBackColor = True
        '
        'btnQueding
        '
        Me.btnQueding.Location = New System.Drawing.Point(730, 58)
        Me.btnQueding.Name = "btnQueding"
        Me.btnQueding.Size = New System.Drawing.Size(64, 24)
        Me.btnQueding.TabIndex = 14
        Me.btnQueding.Text = "查询"
        Me.btnQueding.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DisplayMember = ""
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(380, 59)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(74, 20)
        Me.ComboBox1.TabIndex = 11
        Me.ComboBox1.ValueMember = ""
        '
        'label14
        '
        Me.label14.Location = New System.Drawing.Point(337, 59)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(43, 20)
        Me.label14.TabIndex = 18
        Me.label14.Text = "卡类型"
        Me.label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label6
        '
        Me.label6.Location = New System.Drawing.Point(583, 59)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(32, 20)
        Me.label6.TabIndex = 17
        Me.label6.Text = "备注"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(616, 59)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(98, 21)
        Me.TextBox3.TabIndex = 13
        '
        'label11
        '
        Me.label11.Location = New System.Drawing.Point(23, 59)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(56, 20)
        Me.label11.TabIndex = 13
        Me.label11.Text = "开户银行"
        Me.label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboJfdxmc
        '
        Me.cboJfdxmc.Location = New System.Drawing.Point(80, 58)
        Me.cboJfdxmc.Name = "cboJfdxmc"
        Me.cboJfdxmc.Size = New System.Drawing.Size(93, 21)
        Me.cboJfdxmc.TabIndex = 9
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(3, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.dataGridView1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.RichTextBox1)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.label1)
        Me.SplitContainer3.Size = New System.Drawing.Size(1017, 226)
        Me.SplitContainer3.SplitterDistance = 162
        Me.SplitContainer3.SplitterWidth = 2
        Me.SplitContainer3.TabIndex = 3
        '
        'dataGridView1
        '
        Me.dataGridView1.AllowUserToAddRows = False
        Me.dataGridView1.AllowUserToDeleteRows = False
        Me.dataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.dataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.dataGridView1.MultiSelect = False
        Me.dataGridView1.Name = "dataGridView1"
        Me.dataGridView1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dataGridView1.RowTemplate.Height = 23
        Me.dataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView1.Size = New System.Drawing.Size(1017, 162)
        Me.dataGridView1.StandardTab = True
        Me.dataGridView1.TabIndex = 59
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.RichTextBox1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 0)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(1017, 162)
        Me.RichTextBox1.TabIndex = 51
        Me.RichTextBox1.Text = ""
        '
        'label1
        '
        Me.label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label1.Location = New System.Drawing.Point(0, 0)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(1017, 62)
        Me.label1.TabIndex = 58
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator1, Me.ToolStripButtonQX, Me.ToolStripDropDownButton3, Me.ToolStripSeparator2, Me.ToolStripButtonZF, Me.ToolStripButtonTC, Me.ToolStripButton4, Me.ToolStripButtonBC, Me.ToolStripSeparator3, Me.ToolStriBCMBxsp, Me.ToolStripButtonCJ, Me.ToolStriBCMBshenh, Me.ToolStripSeparator4, Me.ToolStripButtonXD, Me.ToolStripSeparator5, Me.ToolStripButtonSC})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(1020, 25)
        Me.ToolStrip1.TabIndex = 19
        Me.ToolStrip1.Text = ""
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.AppIcon_78
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripButton1.Text = "新增"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.AppIcon_20
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripButton2.Text = "修改"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = My.Resources.Resources.AppIcon_38
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripButton3.Text = "删除"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonQX
        '
        Me.ToolStripButtonQX.Image = My.Resources.Resources.AppIcon_31
        Me.ToolStripButtonQX.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonQX.Name = "ToolStripButtonQX"
        Me.ToolStripButtonQX.Size = New System.Drawing.Size(52, 22)
        Me.ToolStripButtonQX.Text = "刷新"
        '
        'ToolStripDropDownButton3
        '
        Me.ToolStripDropDownButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.已选择所有收入ToolStripMenuItem2, Me.已选择所有支出ToolStripMenuItem2})
        Me.ToolStripDropDownButton3.Image = CType(resources.GetObject("ToolStripDropDownButton3.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton3.Name = "ToolStripDropDownButton3"
        Me.ToolStripDropDownButton3.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripDropDownButton3.Text = "显示方式"
        '
        '已选择所有收入ToolStripMenuItem2
        '
        Me.已选择所有收入ToolStripMenuItem2.Image = My.Resources.Resources.AppIcon_19
        Me.已选择所有收入ToolStripMenuItem2.Name = "已选择所有收入ToolStripMenuItem2"
        Me.已选择所有收入ToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.已选择所有收入ToolStripMenuItem2.Size = New System.Drawing.Size(173, 22)
        Me.已选择所有收入ToolStripMenuItem2.Text = "表格"
        '
        '已选择所有支出ToolStripMenuItem2
        '
        Me.已选择所有支出ToolStripMenuItem2.Name = "已选择所有支出ToolStripMenuItem2"
        Me.已选择所有支出ToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.已选择所有支出ToolStripMenuItem2.Size = New System.Drawing.Size(173, 22)
        Me.已选择所有支出ToolStripMenuItem2.Text = "文本"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonZF
        '
        Me.ToolStripButtonZF.Image = My.Resources.Resources.AppIcon_74
        Me.ToolStripButtonZF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonZF.Name = "ToolStripButtonZF"
        Me.ToolStripButtonZF.Size = New System.Drawing.Size(66, 22)
        Me.ToolStripButtonZF.Text = "首条"
        '
        'ToolStripButtonTC
        '
        Me.ToolStripButtonTC.Image = My.Resources.Resources.AppIcon_75
        Me.ToolStripButtonTC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTC.Name = "ToolStripButtonTC"
        Me.ToolStripButtonTC.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripButtonTC.Text = "上一条"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = My.Resources.Resources.AppIcon_76
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButton4.Text = "下一条"
        '
        'ToolStripButtonBC
        '
        Me.ToolStripButtonBC.Image = My.Resources.Resources.AppIcon_77
        Me.ToolStripButtonBC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonBC.Name = "ToolStripButtonBC"
        Me.ToolStripButtonBC.Size = New System.Drawing.Size(66, 22)
        Me.ToolStripButtonBC.Text = "末条"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStriBCMBxsp
        '
        Me.ToolStriBCMBxsp.Image = My.Resources.Resources.AppIcon_99
        Me.ToolStriBCMBxsp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStriBCMBxsp.Name = "ToolStriBCMBxsp"
        Me.ToolStriBCMBxsp.Size = New System.Drawing.Size(68, 22)
        Me.ToolStriBCMBxsp.Text = "放大"
        '
        'ToolStripButtonCJ
        '
        Me.ToolStripButtonCJ.Image = My.Resources.Resources.AppIcon_100
        Me.ToolStripButtonCJ.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonCJ.Name = "ToolStripButtonCJ"
        Me.ToolStripButtonCJ.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripButtonCJ.Text = "缩小"
        '
        'ToolStriBCMBshenh
        '
        Me.ToolStriBCMBshenh.Image = My.Resources.Resources.AppIcon_101
        Me.ToolStriBCMBshenh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStriBCMBshenh.Name = "ToolStriBCMBshenh"
        Me.ToolStriBCMBshenh.Size = New System.Drawing.Size(67, 22)
        Me.ToolStriBCMBshenh.Text = "还原"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonXD
        '
        Me.ToolStripButtonXD.Image = My.Resources.Resources.AppIcon_66
        Me.ToolStripButtonXD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonXD.Name = "ToolStripButtonXD"
        Me.ToolStripButtonXD.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButtonXD.Text = "导出"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonSC
        '
        Me.ToolStripButtonSC.Image = My.Resources.Resources.AppIcon_61
        Me.ToolStripButtonSC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSC.Name = "ToolStripButtonSC"
        Me.ToolStripButtonSC.Size = New System.Drawing.Size(52, 22)
        Me.ToolStripButtonSC.Text = "关闭"
        '
        'Frm_Bank_Save_Mgr
        '
        Me.AcceptButton = Me.btnQueding
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1020, 357)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Bank_Save_Mgr"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "银行存款管理"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents label13 As System.Windows.Forms.Label
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents label36 As System.Windows.Forms.Label
    Friend WithEvents label14 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    ' The layout's names of the controls declared in Frm_Bank_Save_Mgr.vb.
    Private Property ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
        Get
            Return DataContextMenu
        End Get
        Set(ByVal value As System.Windows.Forms.ContextMenuStrip)
            DataContextMenu = value
        End Set
    End Property
    Private Property 包含冲销单复制单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Get
            Return ContextTableView
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripMenuItem)
            ContextTableView = value
        End Set
    End Property
    Private Property 仅包含单笔信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Get
            Return ContextTextView
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripMenuItem)
            ContextTextView = value
        End Set
    End Property
    Private Property Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
        Get
            Return ItemIdDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
            ItemIdDataGridViewTextBoxColumn = value
        End Set
    End Property
    Private Property Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
        Get
            Return ItemNameDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
            ItemNameDataGridViewTextBoxColumn = value
        End Set
    End Property
    Private Property Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
        Get
            Return ParentItemIdDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
            ParentItemIdDataGridViewTextBoxColumn = value
        End Set
    End Property
    Private Property Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
        Get
            Return ItemRemarkDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
            ItemRemarkDataGridViewTextBoxColumn = value
        End Set
    End Property
    Private Property Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
        Get
            Return ItemTypeIdDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
            ItemTypeIdDataGridViewTextBoxColumn = value
        End Set
    End Property
    Private Property Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
        Get
            Return MaxValueDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
            MaxValueDataGridViewTextBoxColumn = value
        End Set
    End Property
    Private Property Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
        Get
            Return SortHeightDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
            SortHeightDataGridViewTextBoxColumn = value
        End Set
    End Property
    Private Property Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
        Get
            Return WarnedFlagDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
            WarnedFlagDataGridViewTextBoxColumn = value
        End Set
    End Property
    Private Property Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
        Get
            Return EnableFlagDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
            EnableFlagDataGridViewTextBoxColumn = value
        End Set
    End Property
    Private Property Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
        Get
            Return CreatorDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
            CreatorDataGridViewTextBoxColumn = value
        End Set
    End Property
    Private Property Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
        Get
            Return CreateDateDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
            CreateDateDataGridViewTextBoxColumn = value
        End Set
    End Property
    Private Property Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
        Get
            Return ModifierDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
            ModifierDataGridViewTextBoxColumn = value
        End Set
    End Property
    Private Property Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
        Get
            Return ModifyDateDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewTextBoxColumn)
            ModifyDateDataGridViewTextBoxColumn = value
        End Set
    End Property
    Private Property ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
        Get
            Return CopyContextMenu
        End Get
        Set(ByVal value As System.Windows.Forms.ContextMenuStrip)
            CopyContextMenu = value
        End Set
    End Property
    Private Property ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
        Get
            Return ToolStripMenuSelectAll
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripMenuItem)
            ToolStripMenuSelectAll = value
        End Set
    End Property
    Private Property ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
        Get
            Return ToolStripMenuCopy
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripMenuItem)
            ToolStripMenuCopy = value
        End Set
    End Property
    Private Property ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
        Get
            Return ToolStripMenuMagnify
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripMenuItem)
            ToolStripMenuMagnify = value
        End Set
    End Property
    Private Property ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
        Get
            Return ToolStripMenuShrink
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripMenuItem)
            ToolStripMenuShrink = value
        End Set
    End Property
    Private Property ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
        Get
            Return ToolStripMenuRecovery
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripMenuItem)
            ToolStripMenuRecovery = value
        End Set
    End Property
    Private Property SplitContainer1 As System.Windows.Forms.SplitContainer
        Get
            Return SplitMainArea
        End Get
        Set(ByVal value As System.Windows.Forms.SplitContainer)
            SplitMainArea = value
        End Set
    End Property
    Private Property SplitContainer2 As System.Windows.Forms.SplitContainer
        Get
            Return SplitTitle
        End Get
        Set(ByVal value As System.Windows.Forms.SplitContainer)
            SplitTitle = value
        End Set
    End Property
    Private Property cbozjzh As System.Windows.Forms.ComboBox
        Get
            Return txtIsEnabled
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtIsEnabled = value
        End Set
    End Property
    Private Property label12 As System.Windows.Forms.Label
        Get
            Return LabelIsEnabled
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelIsEnabled = value
        End Set
    End Property
    Private Property cbosjlbmc As System.Windows.Forms.ComboBox
        Get
            Return txtSavePerson
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtSavePerson = value
        End Set
    End Property
    Private Property TextBox1 As System.Windows.Forms.TextBox
        Get
            Return txtBankAddress
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtBankAddress = value
        End Set
    End Property
    Private Property txtzfzh As System.Windows.Forms.ComboBox
        Get
            Return txtSaveType
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtSaveType = value
        End Set
    End Property
    Private Property CheckBox1 As System.Windows.Forms.CheckBox
        Get
            Return cbDateInclude
        End Get
        Set(ByVal value As System.Windows.Forms.CheckBox)
            cbDateInclude = value
        End Set
    End Property
    Private Property TextBox2 As System.Windows.Forms.TextBox
        Get
            Return txtCardNo
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCardNo = value
        End Set
    End Property
    Private Property txtxzklb As System.Windows.Forms.TextBox
        Get
            Return txtEndPeriod
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtEndPeriod = value
        End Set
    End Property
    Private Property txtJzpzh As System.Windows.Forms.TextBox
        Get
            Return txtStartPeriod
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtStartPeriod = value
        End Set
    End Property
    Private Property cboJzlbmc As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndDate
        End Get
        Set(ByVal value As System.Windows.Forms.DateTimePicker)
            dtpEndDate = value
        End Set
    End Property
    Private Property cboJflbmc As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartDate
        End Get
        Set(ByVal value As System.Windows.Forms.DateTimePicker)
            dtpStartDate = value
        End Set
    End Property
    Private Property btnTuichu As System.Windows.Forms.Button
        Get
            Return CmdClear
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdClear = value
        End Set
    End Property
    Private Property btnXiugai As System.Windows.Forms.Button
        Get
            Return CmdReset
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdReset = value
        End Set
    End Property
    Private Property btnQueding As System.Windows.Forms.Button
        Get
            Return CmdQuery
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdQuery = value
        End Set
    End Property
    Private Property ComboBox1 As System.Windows.Forms.ComboBox
        Get
            Return txtCardType
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtCardType = value
        End Set
    End Property
    Private Property label6 As System.Windows.Forms.Label
        Get
            Return LabelRemark
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelRemark = value
        End Set
    End Property
    Private Property TextBox3 As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtRemark = value
        End Set
    End Property
    Private Property label11 As System.Windows.Forms.Label
        Get
            Return LabelSubject
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelSubject = value
        End Set
    End Property
    Private Property cboJfdxmc As System.Windows.Forms.TextBox
        Get
            Return txtBankName
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtBankName = value
        End Set
    End Property
    Private Property dataGridView1 As System.Windows.Forms.DataGridView
        Get
            Return DataView
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridView)
            DataView = value
        End Set
    End Property
    Private Property RichTextBox1 As System.Windows.Forms.RichTextBox
        Get
            Return rtbDataView
        End Get
        Set(ByVal value As System.Windows.Forms.RichTextBox)
            rtbDataView = value
        End Set
    End Property
    Private Property label1 As System.Windows.Forms.Label
        Get
            Return LabelReturnInfo
        End Get
        Set(ByVal value As System.Windows.Forms.Label)
            LabelReturnInfo = value
        End Set
    End Property
    Private Property ToolStrip1 As System.Windows.Forms.ToolStrip
        Get
            Return DataTool
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStrip)
            DataTool = value
        End Set
    End Property
    Private Property ToolStripButton1 As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolAdd_Add
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripButton)
            DataToolAdd_Add = value
        End Set
    End Property
    Private Property ToolStripButton2 As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolMidify
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripButton)
            DataToolMidify = value
        End Set
    End Property
    Private Property ToolStripButton3 As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolDelete
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripButton)
            DataToolDelete = value
        End Set
    End Property
    Private Property ToolStripButtonQX As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolRefresh
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripButton)
            DataToolRefresh = value
        End Set
    End Property
    Private Property ToolStripDropDownButton3 As System.Windows.Forms.ToolStripDropDownButton
        Get
            Return DataToolViewWay
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripDropDownButton)
            DataToolViewWay = value
        End Set
    End Property
    Private Property 已选择所有收入ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
        Get
            Return DataToolViewWay_Table
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripMenuItem)
            DataToolViewWay_Table = value
        End Set
    End Property
    Private Property 已选择所有支出ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
        Get
            Return DataToolViewWay_Text
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripMenuItem)
            DataToolViewWay_Text = value
        End Set
    End Property
    Private Property ToolStripButtonZF As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolFirst
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripButton)
            DataToolFirst = value
        End Set
    End Property
    Private Property ToolStripButtonTC As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolPreview
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripButton)
            DataToolPreview = value
        End Set
    End Property
    Private Property ToolStripButton4 As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolNext
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripButton)
            DataToolNext = value
        End Set
    End Property
    Private Property ToolStripButtonBC As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolLast
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripButton)
            DataToolLast = value
        End Set
    End Property
    Private Property ToolStriBCMBxsp As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolMagnify
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripButton)
            DataToolMagnify = value
        End Set
    End Property
    Private Property ToolStripButtonCJ As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolShrink
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripButton)
            DataToolShrink = value
        End Set
    End Property
    Private Property ToolStriBCMBshenh As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolRecover
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripButton)
            DataToolRecover = value
        End Set
    End Property
    Private Property ToolStripButtonXD As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolOutData
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripButton)
            DataToolOutData = value
        End Set
    End Property
    Private Property ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
        Get
            Return ToolSep5
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripSeparator)
            ToolSep5 = value
        End Set
    End Property
    Private Property ToolStripButtonSC As System.Windows.Forms.ToolStripButton
        Get
            Return DataToolCloseForm
        End Get
        Set(ByVal value As System.Windows.Forms.ToolStripButton)
            DataToolCloseForm = value
        End Set
    End Property
    Private Property folderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
        Get
            Return Out_Dg
        End Get
        Set(ByVal value As System.Windows.Forms.FolderBrowserDialog)
            Out_Dg = value
        End Set
    End Property
End Class
