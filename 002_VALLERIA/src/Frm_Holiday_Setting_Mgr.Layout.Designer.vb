Partial Class Frm_Holiday_Setting_Mgr
    Inherits System.Windows.Forms.Form

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Holiday_Setting_Mgr))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tsmi_DelYear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_collRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmi_delRecord_now = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_delRecord = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmi_SelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.splitHead = New System.Windows.Forms.Splitter()
        Me.splitMain = New System.Windows.Forms.SplitContainer()
        Me.splitHead2 = New System.Windows.Forms.SplitContainer()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmi_from_YiHui = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_select_all_cloums = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtnStatistic = New System.Windows.Forms.ToolStripButton()
        Me.btn_delAll = New System.Windows.Forms.ToolStripButton()
        Me.btn_refresh = New System.Windows.Forms.ToolStripButton()
        Me.btnDemarcation = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtnHelp = New System.Windows.Forms.ToolStripButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.cbo_ZYLX = New System.Windows.Forms.ComboBox()
        Me.Lab_Psn = New System.Windows.Forms.Label()
        Me.cbo_Dep = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txt_FromTip = New System.Windows.Forms.TextBox()
        Me.lab_month = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.lab_year = New System.Windows.Forms.Label()
        Me.txt_year = New System.Windows.Forms.NumericUpDown()
        Me.cboWorkRole = New System.Windows.Forms.ComboBox()
        Me.lab_GHHM = New System.Windows.Forms.Label()
        Me.lab_Dep = New System.Windows.Forms.Label()
        Me.TxtPsnNum = New System.Windows.Forms.TextBox()
        Me.dgv_main = New System.Windows.Forms.DataGridView()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Btn_Holiday_Setting_Apply_Add = New System.Windows.Forms.ToolStripButton()
        Me.Btn_Modify = New System.Windows.Forms.ToolStripButton()
        Me.Btn_First = New System.Windows.Forms.ToolStripButton()
        Me.Btn_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Btn_Next = New System.Windows.Forms.ToolStripButton()
        Me.Btn_Last = New System.Windows.Forms.ToolStripButton()
        Me.Btn_Print = New System.Windows.Forms.ToolStripButton()
        Me.Btn_Print_Preview = New System.Windows.Forms.ToolStripButton()
        Me.Btn_Page_Setup = New System.Windows.Forms.ToolStripButton()
        Me.Tsmi_Table_View = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tsmi_Text_View = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.splitMain.Panel1.SuspendLayout()
        Me.splitMain.Panel2.SuspendLayout()
        Me.splitMain.SuspendLayout()
        Me.splitHead2.Panel1.SuspendLayout()
        Me.splitHead2.Panel2.SuspendLayout()
        Me.splitHead2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_year, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsmi_DelYear
        '
        Me.tsmi_DelYear.Name = "tsmi_DelYear"
        Me.tsmi_DelYear.Size = New System.Drawing.Size(100, 22)
        Me.tsmi_DelYear.Text = "删除当年"
        '
        'tsmi_collRefresh
        '
        Me.tsmi_collRefresh.Name = "tsmi_collRefresh"
        Me.tsmi_collRefresh.Size = New System.Drawing.Size(100, 22)
        Me.tsmi_collRefresh.Text = "刷新"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_delRecord_now, Me.tsmi_delRecord})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(125, 48)
        '
        'tsmi_delRecord_now
        '
        Me.tsmi_delRecord_now.Name = "tsmi_delRecord_now"
        Me.tsmi_delRecord_now.Size = New System.Drawing.Size(124, 22)
        Me.tsmi_delRecord_now.Text = "删除记录"
        '
        'tsmi_delRecord
        '
        Me.tsmi_delRecord.Name = "tsmi_delRecord"
        Me.tsmi_delRecord.Size = New System.Drawing.Size(124, 22)
        Me.tsmi_delRecord.Text = "删除所有"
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
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_SelectAll, Me.tsmi_Copy, Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(146, 114)
        '
        'tsmi_SelectAll
        '
        Me.tsmi_SelectAll.Name = "tsmi_SelectAll"
        Me.tsmi_SelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tsmi_SelectAll.Size = New System.Drawing.Size(145, 22)
        Me.tsmi_SelectAll.Text = ""
        '
        'tsmi_Copy
        '
        Me.tsmi_Copy.Name = "tsmi_Copy"
        Me.tsmi_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.tsmi_Copy.Size = New System.Drawing.Size(145, 22)
        Me.tsmi_Copy.Text = ""
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem1.Text = ""
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem2.Text = ""
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem3.Text = ""
        '
        'splitHead
        '
        Me.splitHead.Location = New System.Drawing.Point(0, 0)
        Me.splitHead.Name = "splitHead"
        Me.splitHead.Size = New System.Drawing.Size(3, 226)
        Me.splitHead.TabIndex = 2
        Me.splitHead.TabStop = False
        '
        'splitMain
        '
        Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitMain.IsSplitterFixed = True
        Me.splitMain.Location = New System.Drawing.Point(0, 0)
        Me.splitMain.Name = "splitMain"
        Me.splitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitMain.Panel1
        '
        Me.splitMain.Panel1.Controls.Add(Me.splitHead2)
        '
        'splitMain.Panel2
        '
        Me.splitMain.Panel2.Controls.Add(Me.dgv_main)
        Me.splitMain.Panel2.Controls.Add(Me.RichTextBox1)
        Me.splitMain.Panel2.Controls.Add(Me.splitHead)
        Me.splitMain.Size = New System.Drawing.Size(988, 357)
        Me.splitMain.SplitterDistance = 127
        Me.splitMain.TabIndex = 2
        '
        'splitHead2
        '
        Me.splitHead2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitHead2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitHead2.IsSplitterFixed = True
        Me.splitHead2.Location = New System.Drawing.Point(0, 0)
        Me.splitHead2.Name = "splitHead2"
        Me.splitHead2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitHead2.Panel1
        '
        Me.splitHead2.Panel1.Controls.Add(Me.ToolStrip1)
        '
        'splitHead2.Panel2
        '
        Me.splitHead2.Panel2.Controls.Add(Me.Button1)
        Me.splitHead2.Panel2.Controls.Add(Me.Button2)
        Me.splitHead2.Panel2.Controls.Add(Me.btnSave)
        Me.splitHead2.Panel2.Controls.Add(Me.ComboBox1)
        Me.splitHead2.Panel2.Controls.Add(Me.Label49)
        Me.splitHead2.Panel2.Controls.Add(Me.cbo_ZYLX)
        Me.splitHead2.Panel2.Controls.Add(Me.Lab_Psn)
        Me.splitHead2.Panel2.Controls.Add(Me.cbo_Dep)
        Me.splitHead2.Panel2.Controls.Add(Me.Label30)
        Me.splitHead2.Panel2.Controls.Add(Me.Label29)
        Me.splitHead2.Panel2.Controls.Add(Me.txt_FromTip)
        Me.splitHead2.Panel2.Controls.Add(Me.lab_month)
        Me.splitHead2.Panel2.Controls.Add(Me.NumericUpDown1)
        Me.splitHead2.Panel2.Controls.Add(Me.lab_year)
        Me.splitHead2.Panel2.Controls.Add(Me.txt_year)
        Me.splitHead2.Panel2.Controls.Add(Me.cboWorkRole)
        Me.splitHead2.Panel2.Controls.Add(Me.lab_GHHM)
        Me.splitHead2.Panel2.Controls.Add(Me.lab_Dep)
        Me.splitHead2.Panel2.Controls.Add(Me.TxtPsnNum)
        Me.splitHead2.Size = New System.Drawing.Size(988, 127)
        Me.splitHead2.SplitterDistance = 25
        Me.splitHead2.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton3, Me.ToolStripButton1, Me.ToolStripButton4, Me.ToolStripSeparator6, Me.ToolStripButton5, Me.ToolStripDropDownButton1, Me.ToolStripSeparator2, Me.BtnStatistic, Me.btn_delAll, Me.btn_refresh, Me.btnDemarcation, Me.ToolStripSeparator7, Me.ToolStripButton6, Me.ToolStripButton2, Me.ToolStripButton7, Me.ToolStripSeparator12, Me.ToolStripButton8, Me.ToolStripSeparator1, Me.BtnHelp})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(988, 25)
        Me.ToolStrip1.TabIndex = 19
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = My.Resources.Resources.AppIcon_78
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripButton3.Text = ""
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.AppIcon_20
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripButton1.Text = "统计(&C)"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = My.Resources.Resources.AppIcon_38
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripButton4.Text = ""
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = My.Resources.Resources.AppIcon_31
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(52, 22)
        Me.ToolStripButton5.Text = ""
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_from_YiHui, Me.tsmi_select_all_cloums})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripDropDownButton1.Text = "其他"
        '
        'tsmi_from_YiHui
        '
        Me.tsmi_from_YiHui.Image = My.Resources.Resources.AppIcon_19
        Me.tsmi_from_YiHui.Name = "tsmi_from_YiHui"
        Me.tsmi_from_YiHui.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.tsmi_from_YiHui.Size = New System.Drawing.Size(173, 22)
        Me.tsmi_from_YiHui.Text = "从一惠导入"
        '
        'tsmi_select_all_cloums
        '
        Me.tsmi_select_all_cloums.Name = "tsmi_select_all_cloums"
        Me.tsmi_select_all_cloums.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.tsmi_select_all_cloums.Size = New System.Drawing.Size(173, 22)
        Me.tsmi_select_all_cloums.Text = "选择所有列"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BtnStatistic
        '
        Me.BtnStatistic.Image = My.Resources.Resources.AppIcon_74
        Me.BtnStatistic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnStatistic.Name = "BtnStatistic"
        Me.BtnStatistic.Size = New System.Drawing.Size(66, 22)
        Me.BtnStatistic.Text = "一体化"
        '
        'btn_delAll
        '
        Me.btn_delAll.Image = My.Resources.Resources.AppIcon_75
        Me.btn_delAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_delAll.Name = "btn_delAll"
        Me.btn_delAll.Size = New System.Drawing.Size(67, 22)
        Me.btn_delAll.Text = "删除(&D)"
        '
        'btn_refresh
        '
        Me.btn_refresh.Image = My.Resources.Resources.AppIcon_76
        Me.btn_refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_refresh.Name = "btn_refresh"
        Me.btn_refresh.Size = New System.Drawing.Size(70, 22)
        Me.btn_refresh.Text = "刷新(&F5)"
        '
        'btnDemarcation
        '
        Me.btnDemarcation.Image = My.Resources.Resources.AppIcon_77
        Me.btnDemarcation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDemarcation.Name = "btnDemarcation"
        Me.btnDemarcation.Size = New System.Drawing.Size(66, 22)
        Me.btnDemarcation.Text = "转移退休"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = My.Resources.Resources.AppIcon_99
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripButton6.Text = ""
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.AppIcon_100
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripButton2.Text = "查询(&F)"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Image = My.Resources.Resources.AppIcon_101
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripButton7.Text = ""
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Image = My.Resources.Resources.AppIcon_66
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButton8.Text = ""
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = My.Resources.Resources.AppIcon_61
        Me.BtnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(52, 22)
        Me.BtnHelp.Text = "帮助"
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.AppIcon_16
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(715, 57)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 24)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = ""
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.AppIcon_08
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(633, 57)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(76, 24)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = ""
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.AppIcon_68
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(551, 57)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(76, 24)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "保存(&S)"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DisplayMember = ""
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(650, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(100, 20)
        Me.ComboBox1.TabIndex = 5
        Me.ComboBox1.ValueMember = ""
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(597, 21)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(53, 20)
        Me.Label49.TabIndex = 74
        Me.Label49.Text = "社保号:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_ZYLX
        '
        Me.cbo_ZYLX.DisplayMember = ""
        Me.cbo_ZYLX.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_ZYLX.FormattingEnabled = True
        Me.cbo_ZYLX.Location = New System.Drawing.Point(73, 59)
        Me.cbo_ZYLX.Name = "cbo_ZYLX"
        Me.cbo_ZYLX.Size = New System.Drawing.Size(61, 20)
        Me.cbo_ZYLX.TabIndex = 6
        Me.cbo_ZYLX.ValueMember = ""
        '
        'Lab_Psn
        '
        Me.Lab_Psn.Location = New System.Drawing.Point(24, 59)
        Me.Lab_Psn.Name = "Lab_Psn"
        Me.Lab_Psn.Size = New System.Drawing.Size(49, 20)
        Me.Lab_Psn.TabIndex = 51
        Me.Lab_Psn.Text = "姓名："
        Me.Lab_Psn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_Dep
        '
        Me.cbo_Dep.DisplayMember = ""
        Me.cbo_Dep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Dep.FormattingEnabled = True
        Me.cbo_Dep.Location = New System.Drawing.Point(406, 22)
        Me.cbo_Dep.Name = "cbo_Dep"
        Me.cbo_Dep.Size = New System.Drawing.Size(175, 20)
        Me.cbo_Dep.TabIndex = 4
        Me.cbo_Dep.ValueMember = ""
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(353, 22)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(53, 20)
        Me.Label30.TabIndex = 49
        Me.Label30.Text = "科室："
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(182, 22)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(58, 20)
        Me.Label29.TabIndex = 47
        Me.Label29.Text = "单位："
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_FromTip
        '
        Me.txt_FromTip.Location = New System.Drawing.Point(241, 22)
        Me.txt_FromTip.Name = "txt_FromTip"
        Me.txt_FromTip.Size = New System.Drawing.Size(98, 21)
        Me.txt_FromTip.TabIndex = 3
        '
        'lab_month
        '
        Me.lab_month.Location = New System.Drawing.Point(113, 23)
        Me.lab_month.Name = "lab_month"
        Me.lab_month.Size = New System.Drawing.Size(19, 20)
        Me.lab_month.TabIndex = 45
        Me.lab_month.Text = "月"
        Me.lab_month.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(135, 22)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(37, 21)
        Me.NumericUpDown1.TabIndex = 2
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lab_year
        '
        Me.lab_year.Location = New System.Drawing.Point(39, 23)
        Me.lab_year.Name = "lab_year"
        Me.lab_year.Size = New System.Drawing.Size(31, 20)
        Me.lab_year.TabIndex = 43
        Me.lab_year.Text = "年份："
        Me.lab_year.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_year
        '
        Me.txt_year.Location = New System.Drawing.Point(73, 22)
        Me.txt_year.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.txt_year.Name = "txt_year"
        Me.txt_year.Size = New System.Drawing.Size(37, 21)
        Me.txt_year.TabIndex = 1
        Me.txt_year.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboWorkRole
        '
        Me.cboWorkRole.DisplayMember = ""
        Me.cboWorkRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWorkRole.FormattingEnabled = True
        Me.cboWorkRole.Location = New System.Drawing.Point(203, 59)
        Me.cboWorkRole.Name = "cboWorkRole"
        Me.cboWorkRole.Size = New System.Drawing.Size(61, 20)
        Me.cboWorkRole.TabIndex = 7
        Me.cboWorkRole.ValueMember = ""
        '
        'lab_GHHM
        '
        Me.lab_GHHM.Location = New System.Drawing.Point(150, 59)
        Me.lab_GHHM.Name = "lab_GHHM"
        Me.lab_GHHM.Size = New System.Drawing.Size(53, 20)
        Me.lab_GHHM.TabIndex = 41
        Me.lab_GHHM.Text = "工种："
        Me.lab_GHHM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_Dep
        '
        Me.lab_Dep.Location = New System.Drawing.Point(281, 59)
        Me.lab_Dep.Name = "lab_Dep"
        Me.lab_Dep.Size = New System.Drawing.Size(32, 20)
        Me.lab_Dep.TabIndex = 17
        Me.lab_Dep.Text = "M:S"
        Me.lab_Dep.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtPsnNum
        '
        Me.TxtPsnNum.Location = New System.Drawing.Point(314, 59)
        Me.TxtPsnNum.Name = "TxtPsnNum"
        Me.TxtPsnNum.Size = New System.Drawing.Size(136, 21)
        Me.TxtPsnNum.TabIndex = 8
        '
        'dgv_main
        '
        Me.dgv_main.AllowUserToAddRows = False
        Me.dgv_main.AllowUserToDeleteRows = False
        Me.dgv_main.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_main.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_main.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_main.ContextMenuStrip = Me.ContextMenuStrip2
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_main.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_main.Location = New System.Drawing.Point(3, 0)
        Me.dgv_main.MultiSelect = False
        Me.dgv_main.Name = "dgv_main"
        Me.dgv_main.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_main.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_main.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgv_main.RowTemplate.Height = 23
        Me.dgv_main.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_main.Size = New System.Drawing.Size(985, 226)
        Me.dgv_main.StandardTab = True
        Me.dgv_main.TabIndex = 18
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.RichTextBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Location = New System.Drawing.Point(3, 0)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(985, 226)
        Me.RichTextBox1.TabIndex = 14
        Me.RichTextBox1.Text = ""
        '
        'Btn_Holiday_Setting_Apply_Add
        '
        Me.Btn_Holiday_Setting_Apply_Add.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Btn_Holiday_Setting_Apply_Add.Name = "Btn_Holiday_Setting_Apply_Add"
        Me.Btn_Holiday_Setting_Apply_Add.Size = New System.Drawing.Size(80, 22)
        Me.Btn_Holiday_Setting_Apply_Add.Text = "增加(&A)"
        '
        'Btn_Modify
        '
        Me.Btn_Modify.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Btn_Modify.Name = "Btn_Modify"
        Me.Btn_Modify.Size = New System.Drawing.Size(80, 22)
        Me.Btn_Modify.Text = "修改(&M)"
        '
        'Btn_First
        '
        Me.Btn_First.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Btn_First.Name = "Btn_First"
        Me.Btn_First.Size = New System.Drawing.Size(32, 22)
        Me.Btn_First.Text = "首条"
        '
        'Btn_Previous
        '
        Me.Btn_Previous.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Btn_Previous.Name = "Btn_Previous"
        Me.Btn_Previous.Size = New System.Drawing.Size(44, 22)
        Me.Btn_Previous.Text = "上一条"
        '
        'Btn_Next
        '
        Me.Btn_Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Btn_Next.Name = "Btn_Next"
        Me.Btn_Next.Size = New System.Drawing.Size(44, 22)
        Me.Btn_Next.Text = "下一条"
        '
        'Btn_Last
        '
        Me.Btn_Last.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Btn_Last.Name = "Btn_Last"
        Me.Btn_Last.Size = New System.Drawing.Size(32, 22)
        Me.Btn_Last.Text = "末条"
        '
        'Btn_Print
        '
        Me.Btn_Print.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Btn_Print.Name = "Btn_Print"
        Me.Btn_Print.Size = New System.Drawing.Size(80, 22)
        Me.Btn_Print.Text = "打印(&P)"
        '
        'Btn_Print_Preview
        '
        Me.Btn_Print_Preview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Btn_Print_Preview.Name = "Btn_Print_Preview"
        Me.Btn_Print_Preview.Size = New System.Drawing.Size(56, 22)
        Me.Btn_Print_Preview.Text = "打印预览"
        '
        'Btn_Page_Setup
        '
        Me.Btn_Page_Setup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Btn_Page_Setup.Name = "Btn_Page_Setup"
        Me.Btn_Page_Setup.Size = New System.Drawing.Size(56, 22)
        Me.Btn_Page_Setup.Text = "页面设置"
        '
        'Tsmi_Table_View
        '
        Me.Tsmi_Table_View.Name = "Tsmi_Table_View"
        Me.Tsmi_Table_View.Size = New System.Drawing.Size(152, 22)
        Me.Tsmi_Table_View.Text = "表格视图"
        '
        'Tsmi_Text_View
        '
        Me.Tsmi_Text_View.Name = "Tsmi_Text_View"
        Me.Tsmi_Text_View.Size = New System.Drawing.Size(152, 22)
        Me.Tsmi_Text_View.Text = "文本视图"
        '
        'GroupBox2
        '
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(985, 226)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "编辑"
        Me.GroupBox2.Visible = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Btn_Holiday_Setting_Apply_Add, Me.Btn_Modify, Me.Btn_First, Me.Btn_Previous, Me.Btn_Next, Me.Btn_Last, Me.Btn_Print, Me.Btn_Print_Preview, Me.Btn_Page_Setup})
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tsmi_Table_View, Me.Tsmi_Text_View})
        Me.splitMain.Panel2.Controls.Add(Me.GroupBox2)
        '
        'Frm_Holiday_Setting_Mgr
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(988, 357)
        Me.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Controls.Add(Me.splitMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Holiday_Setting_Mgr"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "假期管理请统计信息"
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.splitMain.Panel1.ResumeLayout(False)
        Me.splitMain.Panel2.ResumeLayout(False)
        Me.splitMain.ResumeLayout(False)
        Me.splitHead2.Panel1.ResumeLayout(False)
        Me.splitHead2.Panel1.PerformLayout()
        Me.splitHead2.Panel2.ResumeLayout(False)
        Me.splitHead2.Panel2.PerformLayout()
        Me.splitHead2.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_year, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtnStatistic As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Lab_Psn As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TxtPsnNum As System.Windows.Forms.TextBox
    Friend WithEvents btnDemarcation As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btn_delAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents cboWorkRole As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Dep As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ZYLX As System.Windows.Forms.ComboBox
    Friend WithEvents dgv_main As System.Windows.Forms.DataGridView
    Friend WithEvents lab_Dep As System.Windows.Forms.Label
    Friend WithEvents lab_GHHM As System.Windows.Forms.Label
    Friend WithEvents lab_month As System.Windows.Forms.Label
    Friend WithEvents lab_year As System.Windows.Forms.Label
    Friend WithEvents splitHead As System.Windows.Forms.Splitter
    Friend WithEvents splitHead2 As System.Windows.Forms.SplitContainer
    Friend WithEvents splitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents tsmi_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_DelYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_SelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_collRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_delRecord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_delRecord_now As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_from_YiHui As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_select_all_cloums As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txt_FromTip As System.Windows.Forms.TextBox
    Friend WithEvents txt_year As System.Windows.Forms.NumericUpDown
    Friend WithEvents Btn_Holiday_Setting_Apply_Add As System.Windows.Forms.ToolStripButton
    Friend WithEvents Btn_Modify As System.Windows.Forms.ToolStripButton
    Friend WithEvents Btn_First As System.Windows.Forms.ToolStripButton
    Friend WithEvents Btn_Previous As System.Windows.Forms.ToolStripButton
    Friend WithEvents Btn_Next As System.Windows.Forms.ToolStripButton
    Friend WithEvents Btn_Last As System.Windows.Forms.ToolStripButton
    Friend WithEvents Btn_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents Btn_Print_Preview As System.Windows.Forms.ToolStripButton
    Friend WithEvents Btn_Page_Setup As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsmi_Table_View As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tsmi_Text_View As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
