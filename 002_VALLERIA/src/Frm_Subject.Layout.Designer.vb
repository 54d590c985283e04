Partial Class Frm_Subject
    Inherits System.Windows.Forms.Form

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Subject))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GridMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.TextContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListSplitter = New System.Windows.Forms.Splitter()
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.TopSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.DropDownMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DropDownMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolButton12 = New System.Windows.Forms.ToolStripButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.HiddenTextBox = New System.Windows.Forms.TextBox()
        Me.OptionGroupBox = New System.Windows.Forms.GroupBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ResultGrid = New System.Windows.Forms.DataGridView()
        Me.DetailRichTextBox = New System.Windows.Forms.RichTextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GridContextMenuStrip.SuspendLayout()
        Me.TextContextMenuStrip.SuspendLayout()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        CType(Me.TopSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopSplitContainer.Panel1.SuspendLayout()
        Me.TopSplitContainer.Panel2.SuspendLayout()
        Me.TopSplitContainer.SuspendLayout()
        Me.MainToolStrip.SuspendLayout()
        Me.OptionGroupBox.SuspendLayout()
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = StringDecoder.Decode(730118)
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuItem1.Text = StringDecoder.Decode(730158)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = StringDecoder.Decode(730166)
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuItem2.Text = StringDecoder.Decode(730206)
        '
        'GridContextMenuStrip
        '
        Me.GridContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GridMenuItem1, Me.GridMenuItem2})
        Me.GridContextMenuStrip.Name = StringDecoder.Decode(730214)
        Me.GridContextMenuStrip.Size = New System.Drawing.Size(125, 48)
        '
        'GridMenuItem1
        '
        Me.GridMenuItem1.Name = StringDecoder.Decode(730248)
        Me.GridMenuItem1.Size = New System.Drawing.Size(124, 22)
        Me.GridMenuItem1.Text = StringDecoder.Decode(730284)
        '
        'GridMenuItem2
        '
        Me.GridMenuItem2.Name = StringDecoder.Decode(730296)
        Me.GridMenuItem2.Size = New System.Drawing.Size(124, 22)
        Me.GridMenuItem2.Text = StringDecoder.Decode(730330)
        '
        'Column1
        '
        Me.Column1.Name = StringDecoder.Decode(730342)
        '
        'Column2
        '
        Me.Column2.Name = StringDecoder.Decode(730408)
        '
        'Column3
        '
        Me.Column3.Name = StringDecoder.Decode(730478)
        '
        'Column4
        '
        Me.Column4.Name = StringDecoder.Decode(730556)
        '
        'Column5
        '
        Me.Column5.Name = StringDecoder.Decode(730630)
        '
        'Column6
        '
        Me.Column6.Name = StringDecoder.Decode(730704)
        '
        'Column7
        '
        Me.Column7.Name = StringDecoder.Decode(730774)
        '
        'Column8
        '
        Me.Column8.Name = StringDecoder.Decode(730848)
        '
        'Column9
        '
        Me.Column9.Name = StringDecoder.Decode(730922)
        '
        'Column10
        '
        Me.Column10.Name = StringDecoder.Decode(730996)
        '
        'Column11
        '
        Me.Column11.Name = StringDecoder.Decode(731064)
        '
        'Column12
        '
        Me.Column12.Name = StringDecoder.Decode(731138)
        '
        'Column13
        '
        Me.Column13.Name = StringDecoder.Decode(731208)
        '
        'TextContextMenuStrip
        '
        Me.TextContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllMenuItem, Me.CopyMenuItem, Me.TextMenuItem3, Me.TextMenuItem4, Me.TextMenuItem5})
        Me.TextContextMenuStrip.Name = StringDecoder.Decode(731282)
        Me.TextContextMenuStrip.Size = New System.Drawing.Size(146, 114)
        '
        'SelectAllMenuItem
        '
        Me.SelectAllMenuItem.Name = StringDecoder.Decode(731316)
        Me.SelectAllMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.SelectAllMenuItem.Text = StringDecoder.Decode(731364)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = StringDecoder.Decode(731372)
        Me.CopyMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.CopyMenuItem.Text = StringDecoder.Decode(731410)
        '
        'TextMenuItem3
        '
        Me.TextMenuItem3.Name = StringDecoder.Decode(731418)
        Me.TextMenuItem3.Size = New System.Drawing.Size(145, 22)
        Me.TextMenuItem3.Text = StringDecoder.Decode(731462)
        '
        'TextMenuItem4
        '
        Me.TextMenuItem4.Name = StringDecoder.Decode(731470)
        Me.TextMenuItem4.Size = New System.Drawing.Size(145, 22)
        Me.TextMenuItem4.Text = StringDecoder.Decode(731512)
        '
        'TextMenuItem5
        '
        Me.TextMenuItem5.Name = StringDecoder.Decode(731520)
        Me.TextMenuItem5.Size = New System.Drawing.Size(145, 22)
        Me.TextMenuItem5.Text = StringDecoder.Decode(731566)
        '
        'ListSplitter
        '
        Me.ListSplitter.Location = New System.Drawing.Point(0, 0)
        Me.ListSplitter.Name = StringDecoder.Decode(731574)
        Me.ListSplitter.Size = New System.Drawing.Size(3, 226)
        Me.ListSplitter.TabIndex = 2
        Me.ListSplitter.TabStop = False
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.MainSplitContainer.IsSplitterFixed = True
        Me.MainSplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.MainSplitContainer.Name = StringDecoder.Decode(731596)
        Me.MainSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'MainSplitContainer.Panel1
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.TopSplitContainer)
        '
        'MainSplitContainer.Panel2
        '
        Me.MainSplitContainer.Panel2.Controls.Add(Me.ResultGrid)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.DetailRichTextBox)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.ListSplitter)
        Me.MainSplitContainer.Size = New System.Drawing.Size(956, 357)
        Me.MainSplitContainer.SplitterDistance = 127
        Me.MainSplitContainer.TabIndex = 2
        '
        'TopSplitContainer
        '
        Me.TopSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TopSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.TopSplitContainer.IsSplitterFixed = True
        Me.TopSplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.TopSplitContainer.Name = StringDecoder.Decode(731626)
        Me.TopSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'TopSplitContainer.Panel1
        '
        Me.TopSplitContainer.Panel1.Controls.Add(Me.MainToolStrip)
        '
        'TopSplitContainer.Panel2
        '
        Me.TopSplitContainer.Panel2.Controls.Add(Me.Button1)
        Me.TopSplitContainer.Panel2.Controls.Add(Me.Button2)
        Me.TopSplitContainer.Panel2.Controls.Add(Me.Button3)
        Me.TopSplitContainer.Panel2.Controls.Add(Me.HiddenTextBox)
        Me.TopSplitContainer.Panel2.Controls.Add(Me.OptionGroupBox)
        Me.TopSplitContainer.Panel2.Controls.Add(Me.ComboBox1)
        Me.TopSplitContainer.Panel2.Controls.Add(Me.Label1)
        Me.TopSplitContainer.Panel2.Controls.Add(Me.ComboBox2)
        Me.TopSplitContainer.Panel2.Controls.Add(Me.Label2)
        Me.TopSplitContainer.Panel2.Controls.Add(Me.Label3)
        Me.TopSplitContainer.Panel2.Controls.Add(Me.TextBox1)
        Me.TopSplitContainer.Panel2.Controls.Add(Me.Label4)
        Me.TopSplitContainer.Panel2.Controls.Add(Me.TextBox2)
        Me.TopSplitContainer.Size = New System.Drawing.Size(956, 127)
        Me.TopSplitContainer.SplitterDistance = 25
        Me.TopSplitContainer.TabIndex = 0
        '
        'MainToolStrip
        '
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolButton1, Me.ToolButton2, Me.ToolButton3, Me.ToolSeparator1, Me.ToolButton4, Me.ToolDropDownButton1, Me.ToolSeparator2, Me.ToolButton5, Me.ToolButton6, Me.ToolButton7, Me.ToolButton8, Me.ToolSeparator3, Me.ToolButton9, Me.ToolButton10, Me.ToolButton11, Me.ToolSeparator4, Me.ToolButton12})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainToolStrip.Name = StringDecoder.Decode(731650)
        Me.MainToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MainToolStrip.Size = New System.Drawing.Size(956, 25)
        Me.MainToolStrip.TabIndex = 19
        Me.MainToolStrip.Text = StringDecoder.Decode(731670)
        '
        'ToolButton1
        '
        Me.ToolButton1.Image = My.Resources.Resources.AppIcon_78
        Me.ToolButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton1.Name = StringDecoder.Decode(731684)
        Me.ToolButton1.Size = New System.Drawing.Size(68, 22)
        Me.ToolButton1.Text = StringDecoder.Decode(731718)
        '
        'ToolButton2
        '
        Me.ToolButton2.Image = My.Resources.Resources.AppIcon_20
        Me.ToolButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton2.Name = StringDecoder.Decode(731734)
        Me.ToolButton2.Size = New System.Drawing.Size(67, 22)
        Me.ToolButton2.Text = StringDecoder.Decode(731766)
        '
        'ToolButton3
        '
        Me.ToolButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton3.Name = StringDecoder.Decode(731782)
        Me.ToolButton3.Size = New System.Drawing.Size(53, 22)
        Me.ToolButton3.Text = StringDecoder.Decode(731814)
        '
        'ToolSeparator1
        '
        Me.ToolSeparator1.Name = StringDecoder.Decode(731830)
        Me.ToolSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolButton4
        '
        Me.ToolButton4.Image = My.Resources.Resources.AppIcon_31
        Me.ToolButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton4.Name = StringDecoder.Decode(731872)
        Me.ToolButton4.Size = New System.Drawing.Size(52, 22)
        Me.ToolButton4.Text = StringDecoder.Decode(731906)
        '
        'ToolDropDownButton1
        '
        Me.ToolDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DropDownMenuItem1, Me.DropDownMenuItem2})
        Me.ToolDropDownButton1.Image = CType(resources.GetObject(StringDecoder.Decode(731914)), System.Drawing.Image)
        Me.ToolDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolDropDownButton1.Name = StringDecoder.Decode(731960)
        Me.ToolDropDownButton1.Size = New System.Drawing.Size(69, 22)
        Me.ToolDropDownButton1.Text = StringDecoder.Decode(731994)
        '
        'DropDownMenuItem1
        '
        Me.DropDownMenuItem1.Image = My.Resources.Resources.AppIcon_19
        Me.DropDownMenuItem1.Name = StringDecoder.Decode(732006)
        Me.DropDownMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.DropDownMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.DropDownMenuItem1.Text = StringDecoder.Decode(732052)
        '
        'DropDownMenuItem2
        '
        Me.DropDownMenuItem2.Name = StringDecoder.Decode(732064)
        Me.DropDownMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.DropDownMenuItem2.Size = New System.Drawing.Size(173, 22)
        Me.DropDownMenuItem2.Text = StringDecoder.Decode(732108)
        '
        'ToolSeparator2
        '
        Me.ToolSeparator2.Name = StringDecoder.Decode(732120)
        Me.ToolSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolButton5
        '
        Me.ToolButton5.Image = My.Resources.Resources.AppIcon_74
        Me.ToolButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton5.Name = StringDecoder.Decode(732162)
        Me.ToolButton5.Size = New System.Drawing.Size(66, 22)
        Me.ToolButton5.Text = StringDecoder.Decode(732192)
        '
        'ToolButton6
        '
        Me.ToolButton6.Image = My.Resources.Resources.AppIcon_75
        Me.ToolButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton6.Name = StringDecoder.Decode(732208)
        Me.ToolButton6.Size = New System.Drawing.Size(67, 22)
        Me.ToolButton6.Text = StringDecoder.Decode(732242)
        '
        'ToolButton7
        '
        Me.ToolButton7.Image = My.Resources.Resources.AppIcon_76
        Me.ToolButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton7.Name = StringDecoder.Decode(732258)
        Me.ToolButton7.Size = New System.Drawing.Size(70, 22)
        Me.ToolButton7.Text = StringDecoder.Decode(732286)
        '
        'ToolButton8
        '
        Me.ToolButton8.Image = My.Resources.Resources.AppIcon_77
        Me.ToolButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton8.Name = StringDecoder.Decode(732302)
        Me.ToolButton8.Size = New System.Drawing.Size(66, 22)
        Me.ToolButton8.Text = StringDecoder.Decode(732330)
        '
        'ToolSeparator3
        '
        Me.ToolSeparator3.Name = StringDecoder.Decode(732346)
        Me.ToolSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolButton9
        '
        Me.ToolButton9.Image = My.Resources.Resources.AppIcon_99
        Me.ToolButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton9.Name = StringDecoder.Decode(732388)
        Me.ToolButton9.Size = New System.Drawing.Size(68, 22)
        Me.ToolButton9.Text = StringDecoder.Decode(732422)
        '
        'ToolButton10
        '
        Me.ToolButton10.Image = My.Resources.Resources.AppIcon_100
        Me.ToolButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton10.Name = StringDecoder.Decode(732438)
        Me.ToolButton10.Size = New System.Drawing.Size(68, 22)
        Me.ToolButton10.Text = StringDecoder.Decode(732470)
        '
        'ToolButton11
        '
        Me.ToolButton11.Image = My.Resources.Resources.AppIcon_101
        Me.ToolButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton11.Name = StringDecoder.Decode(732486)
        Me.ToolButton11.Size = New System.Drawing.Size(67, 22)
        Me.ToolButton11.Text = StringDecoder.Decode(732520)
        '
        'ToolSeparator4
        '
        Me.ToolSeparator4.Name = StringDecoder.Decode(732536)
        Me.ToolSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolButton12
        '
        Me.ToolButton12.Image = My.Resources.Resources.AppIcon_61
        Me.ToolButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButton12.Name = StringDecoder.Decode(732578)
        Me.ToolButton12.Size = New System.Drawing.Size(52, 22)
        Me.ToolButton12.Text = StringDecoder.Decode(732616)
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.AppIcon_16
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(616, 53)
        Me.Button1.Name = StringDecoder.Decode(732624)
        Me.Button1.Size = New System.Drawing.Size(76, 24)
        Me.Button1.TabIndex = 46
        Me.Button1.Text = StringDecoder.Decode(732644)
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.AppIcon_08
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(534, 53)
        Me.Button2.Name = StringDecoder.Decode(732660)
        Me.Button2.Size = New System.Drawing.Size(76, 24)
        Me.Button2.TabIndex = 45
        Me.Button2.Text = StringDecoder.Decode(732680)
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Image = My.Resources.Resources.AppIcon_68
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(452, 53)
        Me.Button3.Name = StringDecoder.Decode(732696)
        Me.Button3.Size = New System.Drawing.Size(76, 24)
        Me.Button3.TabIndex = 44
        Me.Button3.Text = StringDecoder.Decode(732716)
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'HiddenTextBox
        '
        Me.HiddenTextBox.Dock = System.Windows.Forms.DockStyle.Right
        Me.HiddenTextBox.Location = New System.Drawing.Point(904, 0)
        Me.HiddenTextBox.Name = StringDecoder.Decode(732732)
        Me.HiddenTextBox.Size = New System.Drawing.Size(52, 21)
        Me.HiddenTextBox.TabIndex = 26
        Me.HiddenTextBox.Visible = False
        '
        'OptionGroupBox
        '
        Me.OptionGroupBox.Controls.Add(Me.RadioButton2)
        Me.OptionGroupBox.Controls.Add(Me.RadioButton1)
        Me.OptionGroupBox.Location = New System.Drawing.Point(257, 10)
        Me.OptionGroupBox.Name = StringDecoder.Decode(732760)
        Me.OptionGroupBox.Size = New System.Drawing.Size(158, 39)
        Me.OptionGroupBox.TabIndex = 15
        Me.OptionGroupBox.TabStop = False
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(81, 14)
        Me.RadioButton2.Name = StringDecoder.Decode(732786)
        Me.RadioButton2.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton2.TabIndex = 3
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = StringDecoder.Decode(732824)
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(8, 14)
        Me.RadioButton1.Name = StringDecoder.Decode(732836)
        Me.RadioButton1.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton1.TabIndex = 2
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = StringDecoder.Decode(732868)
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(479, 22)
        Me.ComboBox1.Name = StringDecoder.Decode(732880)
        Me.ComboBox1.Size = New System.Drawing.Size(94, 20)
        Me.ComboBox1.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(419, 22)
        Me.Label1.Name = StringDecoder.Decode(732912)
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = StringDecoder.Decode(732948)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox2
        '
        Me.ComboBox2.DisplayMember = StringDecoder.Decode(732960)
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(78, 56)
        Me.ComboBox2.Name = StringDecoder.Decode(732966)
        Me.ComboBox2.Size = New System.Drawing.Size(94, 20)
        Me.ComboBox2.TabIndex = 5
        Me.ComboBox2.ValueMember = StringDecoder.Decode(732994)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(18, 56)
        Me.Label2.Name = StringDecoder.Decode(733000)
        Me.Label2.Size = New System.Drawing.Size(60, 20)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = StringDecoder.Decode(733032)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(175, 55)
        Me.Label3.Name = StringDecoder.Decode(733044)
        Me.Label3.Size = New System.Drawing.Size(47, 20)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = StringDecoder.Decode(733070)
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(223, 55)
        Me.TextBox1.Name = StringDecoder.Decode(733078)
        Me.TextBox1.Size = New System.Drawing.Size(166, 21)
        Me.TextBox1.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(38, 22)
        Me.Label4.Name = StringDecoder.Decode(733100)
        Me.Label4.Size = New System.Drawing.Size(39, 20)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = StringDecoder.Decode(733128)
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(78, 22)
        Me.TextBox2.Name = StringDecoder.Decode(733136)
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(166, 21)
        Me.TextBox2.TabIndex = 1
        '
        'ResultGrid
        '
        Me.ResultGrid.AllowUserToAddRows = False
        Me.ResultGrid.AllowUserToDeleteRows = False
        Me.ResultGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font(StringDecoder.Decode(733160), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.ResultGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ResultGrid.ContextMenuStrip = Me.GridContextMenuStrip
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font(StringDecoder.Decode(733168), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ResultGrid.DefaultCellStyle = DataGridViewCellStyle2
        Me.ResultGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ResultGrid.Location = New System.Drawing.Point(3, 0)
        Me.ResultGrid.MultiSelect = False
        Me.ResultGrid.Name = StringDecoder.Decode(733176)
        Me.ResultGrid.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font(StringDecoder.Decode(733196), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.ResultGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.ResultGrid.RowTemplate.Height = 23
        Me.ResultGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ResultGrid.Size = New System.Drawing.Size(953, 226)
        Me.ResultGrid.StandardTab = True
        Me.ResultGrid.TabIndex = 17
        '
        'DetailRichTextBox
        '
        Me.DetailRichTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.DetailRichTextBox.ContextMenuStrip = Me.TextContextMenuStrip
        Me.DetailRichTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailRichTextBox.Location = New System.Drawing.Point(3, 0)
        Me.DetailRichTextBox.Name = StringDecoder.Decode(733204)
        Me.DetailRichTextBox.ReadOnly = True
        Me.DetailRichTextBox.Size = New System.Drawing.Size(953, 226)
        Me.DetailRichTextBox.TabIndex = 3
        Me.DetailRichTextBox.Text = ""
        '
        'Frm_Subject
        '
        Me.AcceptButton = Me.Button3
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(956, 357)
        Me.ContextMenuStrip = Me.GridContextMenuStrip
        Me.Controls.Add(Me.MainSplitContainer)
        Me.Icon = CType(resources.GetObject(StringDecoder.Decode(733230)), System.Drawing.Icon)
        Me.Name = StringDecoder.Decode(733254)
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = StringDecoder.Decode(733280)
        Me.GridContextMenuStrip.ResumeLayout(False)
        Me.TextContextMenuStrip.ResumeLayout(False)
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.ResumeLayout(False)
        Me.TopSplitContainer.Panel1.ResumeLayout(False)
        Me.TopSplitContainer.Panel1.PerformLayout()
        Me.TopSplitContainer.Panel2.ResumeLayout(False)
        Me.TopSplitContainer.Panel2.PerformLayout()
        CType(Me.TopSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopSplitContainer.ResumeLayout(False)
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.OptionGroupBox.ResumeLayout(False)
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GridMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GridMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListSplitter As System.Windows.Forms.Splitter
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents TopSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents DropDownMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DropDownMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents HiddenTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OptionGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ResultGrid As System.Windows.Forms.DataGridView
    Friend WithEvents DetailRichTextBox As System.Windows.Forms.RichTextBox
End Class
