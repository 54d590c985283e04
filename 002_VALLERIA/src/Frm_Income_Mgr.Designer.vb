Partial Public Class Frm_Income_Mgr
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Income_Mgr))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.按收费日期排序 = New System.Windows.Forms.ToolStripMenuItem()
        Me.在此之前增加一行 = New System.Windows.Forms.ToolStripMenuItem()
        Me.在此之后增加一行 = New System.Windows.Forms.ToolStripMenuItem()
        Me.删除该行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.ToolStrip_KS_View = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ts_Add_Income_rec = New System.Windows.Forms.ToolStripMenuItem()
        Me.ts_Add_Outcome_rec = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn_showQuery = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.btn_Save_rec = New System.Windows.Forms.ToolStripButton()
        Me.ts_gather_rec = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mm_fun_day = New System.Windows.Forms.ToolStripMenuItem()
        Me.mm_fun_month = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_add_record = New System.Windows.Forms.ToolStripButton()
        Me.btn_show_Audit_rec = New System.Windows.Forms.ToolStripButton()
        Me.btn_daily_budget_rec = New System.Windows.Forms.ToolStripButton()
        Me.show_daily_rec = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_print_view = New System.Windows.Forms.ToolStripButton()
        Me.btn_printIncome_rec = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_auditting_rec = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator42 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_exportExcel = New System.Windows.Forms.ToolStripButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.cb_Statistic_Type = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.t_SearchName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.dtRecDateTo = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtRecDateFrom = New System.Windows.Forms.DateTimePicker()
        Me.tb_RecordCount = New System.Windows.Forms.TextBox()
        Me.cb_stock_class = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.t_Oper_ID = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.t_Oper_DeptID = New System.Windows.Forms.TextBox()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.dgData = New System.Windows.Forms.DataGridView()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.ToolStrip_KS_View.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.按收费日期排序, Me.在此之前增加一行, Me.在此之后增加一行, Me.删除该行ToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(149, 92)
        '
        '按收费日期排序
        '
        Me.按收费日期排序.Name = "按收费日期排序"
        Me.按收费日期排序.Size = New System.Drawing.Size(148, 22)
        Me.按收费日期排序.Text = "刷新(&R)"
        '
        '在此之前增加一行
        '
        Me.在此之前增加一行.Name = "在此之前增加一行"
        Me.在此之前增加一行.Size = New System.Drawing.Size(148, 22)
        Me.在此之前增加一行.Text = "新增(&N)"
        '
        '在此之后增加一行
        '
        Me.在此之后增加一行.Name = "在此之后增加一行"
        Me.在此之后增加一行.Size = New System.Drawing.Size(148, 22)
        Me.在此之后增加一行.Text = "修改(&E)"
        '
        '删除该行ToolStripMenuItem
        '
        Me.删除该行ToolStripMenuItem.Name = "删除该行ToolStripMenuItem"
        Me.删除该行ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.删除该行ToolStripMenuItem.Text = "删除(&D)"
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
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(146, 114)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem3.Text = "全选(&A)"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem4.Text = "复制(&C)"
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
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Splitter1)
        Me.SplitContainer1.Size = New System.Drawing.Size(986, 357)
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
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.ToolStrip_KS_View)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Button1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Button2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Button3)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cb_Statistic_Type)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.CheckBox1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.t_SearchName)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer2.Panel2.Controls.Add(Me.TextBox2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer2.Panel2.Controls.Add(Me.TextBox1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.CheckBox2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.dtRecDateTo)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainer2.Panel2.Controls.Add(Me.dtRecDateFrom)
        Me.SplitContainer2.Panel2.Controls.Add(Me.tb_RecordCount)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cb_stock_class)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label7)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label8)
        Me.SplitContainer2.Panel2.Controls.Add(Me.t_Oper_ID)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label9)
        Me.SplitContainer2.Panel2.Controls.Add(Me.t_Oper_DeptID)
        Me.SplitContainer2.Size = New System.Drawing.Size(986, 127)
        Me.SplitContainer2.SplitterDistance = 25
        Me.SplitContainer2.TabIndex = 0
        '
        'ToolStrip_KS_View
        '
        Me.ToolStrip_KS_View.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton1, Me.btn_showQuery, Me.ToolStripButton1, Me.ToolStripSeparator35, Me.ToolStripButton2, Me.btn_Save_rec, Me.ts_gather_rec, Me.ToolStripSeparator36, Me.btn_add_record, Me.btn_show_Audit_rec, Me.btn_daily_budget_rec, Me.show_daily_rec, Me.ToolStripSeparator40, Me.btn_print_view, Me.btn_printIncome_rec, Me.ToolStripButton3, Me.ToolStripSeparator41, Me.btn_auditting_rec, Me.ToolStripSeparator42, Me.btn_exportExcel})
        Me.ToolStrip_KS_View.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip_KS_View.Name = "ToolStrip_KS_View"
        Me.ToolStrip_KS_View.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip_KS_View.Size = New System.Drawing.Size(986, 25)
        Me.ToolStrip_KS_View.TabIndex = 19
        Me.ToolStrip_KS_View.Text = ""
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_Add_Income_rec, Me.ts_Add_Outcome_rec})
        Me.ToolStripDropDownButton1.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_98
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(73, 22)
        Me.ToolStripDropDownButton1.Text = "新增(&A)"
        '
        'ts_Add_Income_rec
        '
        Me.ts_Add_Income_rec.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_78
        Me.ts_Add_Income_rec.Name = "ts_Add_Income_rec"
        Me.ts_Add_Income_rec.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ts_Add_Income_rec.Size = New System.Drawing.Size(169, 22)
        Me.ts_Add_Income_rec.Text = "新增记录(&A)"
        '
        'ts_Add_Outcome_rec
        '
        Me.ts_Add_Outcome_rec.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_17
        Me.ts_Add_Outcome_rec.Name = "ts_Add_Outcome_rec"
        Me.ts_Add_Outcome_rec.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.ts_Add_Outcome_rec.Size = New System.Drawing.Size(169, 22)
        Me.ts_Add_Outcome_rec.Text = "复制记录(&C)"
        '
        'btn_showQuery
        '
        Me.btn_showQuery.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_20
        Me.btn_showQuery.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_showQuery.Name = "btn_showQuery"
        Me.btn_showQuery.Size = New System.Drawing.Size(67, 22)
        Me.btn_showQuery.Text = "修改(&M)"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_38
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripButton1.Text = "删除(&D)"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_63
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(52, 22)
        Me.ToolStripButton2.Text = "数据提示"
        '
        'btn_Save_rec
        '
        Me.btn_Save_rec.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_31
        Me.btn_Save_rec.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_Save_rec.Name = "btn_Save_rec"
        Me.btn_Save_rec.Size = New System.Drawing.Size(52, 22)
        Me.btn_Save_rec.Text = "刷新"
        '
        'ts_gather_rec
        '
        Me.ts_gather_rec.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ts_gather_rec.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mm_fun_day, Me.mm_fun_month})
        Me.ts_gather_rec.Image = CType(resources.GetObject("ts_gather_rec.Image"), System.Drawing.Image)
        Me.ts_gather_rec.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_gather_rec.Name = "ts_gather_rec"
        Me.ts_gather_rec.Size = New System.Drawing.Size(69, 22)
        Me.ts_gather_rec.Text = "显示方式"
        '
        'mm_fun_day
        '
        Me.mm_fun_day.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_19
        Me.mm_fun_day.Name = "mm_fun_day"
        Me.mm_fun_day.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mm_fun_day.Size = New System.Drawing.Size(173, 22)
        Me.mm_fun_day.Text = "表格方式(&T)"
        '
        'mm_fun_month
        '
        Me.mm_fun_month.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_03
        Me.mm_fun_month.Name = "mm_fun_month"
        Me.mm_fun_month.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.mm_fun_month.Size = New System.Drawing.Size(173, 22)
        Me.mm_fun_month.Text = "文本方式(&X)"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(6, 25)
        '
        'btn_add_record
        '
        Me.btn_add_record.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_74
        Me.btn_add_record.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_add_record.Name = "btn_add_record"
        Me.btn_add_record.Size = New System.Drawing.Size(66, 22)
        Me.btn_add_record.Text = "首条"
        '
        'btn_show_Audit_rec
        '
        Me.btn_show_Audit_rec.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_75
        Me.btn_show_Audit_rec.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_show_Audit_rec.Name = "btn_show_Audit_rec"
        Me.btn_show_Audit_rec.Size = New System.Drawing.Size(67, 22)
        Me.btn_show_Audit_rec.Text = "上一条"
        '
        'btn_daily_budget_rec
        '
        Me.btn_daily_budget_rec.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_76
        Me.btn_daily_budget_rec.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_daily_budget_rec.Name = "btn_daily_budget_rec"
        Me.btn_daily_budget_rec.Size = New System.Drawing.Size(70, 22)
        Me.btn_daily_budget_rec.Text = "下一条"
        '
        'show_daily_rec
        '
        Me.show_daily_rec.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_77
        Me.show_daily_rec.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.show_daily_rec.Name = "show_daily_rec"
        Me.show_daily_rec.Size = New System.Drawing.Size(66, 22)
        Me.show_daily_rec.Text = "末条"
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(6, 25)
        '
        'btn_print_view
        '
        Me.btn_print_view.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_99
        Me.btn_print_view.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_print_view.Name = "btn_print_view"
        Me.btn_print_view.Size = New System.Drawing.Size(68, 22)
        Me.btn_print_view.Text = ""
        '
        'btn_printIncome_rec
        '
        Me.btn_printIncome_rec.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_100
        Me.btn_printIncome_rec.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_printIncome_rec.Name = "btn_printIncome_rec"
        Me.btn_printIncome_rec.Size = New System.Drawing.Size(68, 22)
        Me.btn_printIncome_rec.Text = ""
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_101
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripButton3.Text = ""
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(6, 25)
        '
        'btn_auditting_rec
        '
        Me.btn_auditting_rec.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_66
        Me.btn_auditting_rec.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_auditting_rec.Name = "btn_auditting_rec"
        Me.btn_auditting_rec.Size = New System.Drawing.Size(70, 22)
        Me.btn_auditting_rec.Text = "导出"
        '
        'ToolStripSeparator42
        '
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        Me.ToolStripSeparator42.Size = New System.Drawing.Size(6, 25)
        '
        'btn_exportExcel
        '
        Me.btn_exportExcel.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_61
        Me.btn_exportExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_exportExcel.Name = "btn_exportExcel"
        Me.btn_exportExcel.Size = New System.Drawing.Size(52, 21)
        Me.btn_exportExcel.Text = "关闭"
        '
        'Button1
        '
        Me.Button1.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_16
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(830, 53)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 24)
        Me.Button1.TabIndex = 46
        Me.Button1.Text = ""
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_08
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(748, 53)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(76, 24)
        Me.Button2.TabIndex = 45
        Me.Button2.Text = ""
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_68
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(666, 53)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(76, 24)
        Me.Button3.TabIndex = 44
        Me.Button3.Text = "查询(&V)"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'cb_Statistic_Type
        '
        Me.cb_Statistic_Type.DisplayMember = ""
        Me.cb_Statistic_Type.FormattingEnabled = True
        Me.cb_Statistic_Type.Location = New System.Drawing.Point(780, 21)
        Me.cb_Statistic_Type.Name = "cb_Statistic_Type"
        Me.cb_Statistic_Type.Size = New System.Drawing.Size(194, 20)
        Me.cb_Statistic_Type.TabIndex = 7
        Me.cb_Statistic_Type.ValueMember = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(720, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "来源:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(271, 23)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "按日期"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(527, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 20)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "项目:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_SearchName
        '
        Me.t_SearchName.Location = New System.Drawing.Point(561, 20)
        Me.t_SearchName.Name = "t_SearchName"
        Me.t_SearchName.Size = New System.Drawing.Size(156, 21)
        Me.t_SearchName.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(433, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 20)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "-"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(454, 20)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(64, 21)
        Me.TextBox2.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(320, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 20)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "金额:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(366, 20)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(64, 21)
        Me.TextBox1.TabIndex = 4
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(248, 57)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox2.TabIndex = 9
        Me.CheckBox2.Text = "含下级"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'dtRecDateTo
        '
        Me.dtRecDateTo.CustomFormat = ""
        Me.dtRecDateTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtRecDateTo.Location = New System.Drawing.Point(178, 20)
        Me.dtRecDateTo.Name = "dtRecDateTo"
        Me.dtRecDateTo.Size = New System.Drawing.Size(85, 21)
        Me.dtRecDateTo.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(159, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 20)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "~"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(15, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 20)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "日期:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtRecDateFrom
        '
        Me.dtRecDateFrom.CustomFormat = ""
        Me.dtRecDateFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtRecDateFrom.Location = New System.Drawing.Point(72, 20)
        Me.dtRecDateFrom.Name = "dtRecDateFrom"
        Me.dtRecDateFrom.Size = New System.Drawing.Size(85, 21)
        Me.dtRecDateFrom.TabIndex = 1
        '
        'tb_RecordCount
        '
        Me.tb_RecordCount.Dock = System.Windows.Forms.DockStyle.Right
        Me.tb_RecordCount.Location = New System.Drawing.Point(934, 0)
        Me.tb_RecordCount.Name = "tb_RecordCount"
        Me.tb_RecordCount.Size = New System.Drawing.Size(52, 21)
        Me.tb_RecordCount.TabIndex = 26
        Me.tb_RecordCount.Visible = False
        '
        'cb_stock_class
        '
        Me.cb_stock_class.DisplayMember = ""
        Me.cb_stock_class.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_stock_class.FormattingEnabled = True
        Me.cb_stock_class.Location = New System.Drawing.Point(379, 54)
        Me.cb_stock_class.Name = "cb_stock_class"
        Me.cb_stock_class.Size = New System.Drawing.Size(94, 20)
        Me.cb_stock_class.TabIndex = 10
        Me.cb_stock_class.ValueMember = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(319, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 20)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "成员:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(481, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 20)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "备注:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_Oper_ID
        '
        Me.t_Oper_ID.Location = New System.Drawing.Point(514, 54)
        Me.t_Oper_ID.Name = "t_Oper_ID"
        Me.t_Oper_ID.Size = New System.Drawing.Size(123, 21)
        Me.t_Oper_ID.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(32, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 20)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "科目:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_Oper_DeptID
        '
        Me.t_Oper_DeptID.Location = New System.Drawing.Point(72, 55)
        Me.t_Oper_DeptID.Name = "t_Oper_DeptID"
        Me.t_Oper_DeptID.ReadOnly = True
        Me.t_Oper_DeptID.Size = New System.Drawing.Size(166, 21)
        Me.t_Oper_DeptID.TabIndex = 8
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer4.IsSplitterFixed = True
        Me.SplitContainer4.Location = New System.Drawing.Point(3, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.dgData)
        Me.SplitContainer4.Panel1.Controls.Add(Me.RichTextBox1)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.Label10)
        Me.SplitContainer4.Size = New System.Drawing.Size(983, 226)
        Me.SplitContainer4.SplitterDistance = 178
        Me.SplitContainer4.SplitterWidth = 2
        Me.SplitContainer4.TabIndex = 5
        '
        'dgData
        '
        Me.dgData.AllowUserToAddRows = False
        Me.dgData.AllowUserToDeleteRows = False
        Me.dgData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgData.ContextMenuStrip = Me.ContextMenuStrip2
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgData.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgData.Location = New System.Drawing.Point(0, 0)
        Me.dgData.MultiSelect = False
        Me.dgData.Name = "dgData"
        Me.dgData.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgData.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgData.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgData.RowTemplate.Height = 23
        Me.dgData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgData.Size = New System.Drawing.Size(983, 178)
        Me.dgData.StandardTab = True
        Me.dgData.TabIndex = 52
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.RichTextBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 0)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(983, 178)
        Me.RichTextBox1.TabIndex = 51
        Me.RichTextBox1.Text = ""
        '
        'Label10
        '
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(983, 46)
        Me.Label10.TabIndex = 58
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frm_Income_Mgr
        '
        Me.AcceptButton = Me.Button3
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(986, 357)
        Me.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Income_Mgr"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "收入管理"
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ToolStrip_KS_View.ResumeLayout(False)
        Me.ToolStrip_KS_View.PerformLayout()
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.ResumeLayout(False)
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 按收费日期排序 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 在此之前增加一行 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 在此之后增加一行 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 删除该行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip_KS_View As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ts_Add_Income_rec As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ts_Add_Outcome_rec As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_showQuery As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator35 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_Save_rec As System.Windows.Forms.ToolStripButton
    Friend WithEvents ts_gather_rec As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mm_fun_day As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mm_fun_month As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator36 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_add_record As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_show_Audit_rec As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_daily_budget_rec As System.Windows.Forms.ToolStripButton
    Friend WithEvents show_daily_rec As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator40 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_print_view As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_printIncome_rec As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator41 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_auditting_rec As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator42 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_exportExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents cb_Statistic_Type As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents t_SearchName As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents dtRecDateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtRecDateFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents tb_RecordCount As System.Windows.Forms.TextBox
    Friend WithEvents cb_stock_class As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents t_Oper_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents t_Oper_DeptID As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgData As System.Windows.Forms.DataGridView
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
