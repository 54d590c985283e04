Partial Class Frm_Finance_Budget_Mgr
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Finance_Budget_Mgr))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStripMenuItem_cde_change = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_AlterHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip_DgvMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem_edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_add = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Affix = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip_Remark = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem_Remark1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Remark2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Remark3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Remark4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Remark5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Splitter_Main = New System.Windows.Forms.Splitter()
        Me.SplitContainer_Main = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer_Bottom = New System.Windows.Forms.SplitContainer()
        Me.ToolStrip_Top = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_adg_month = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_printPreview = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Title = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Adg_key = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Department_type = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_CtrlShift_Y_Add_Department_Type = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_CtrlW_Copy_Department_Type = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator_cl_apl_typ_end = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Adg_num_psn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Adg_number = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Adg_date = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Adg_Exec_status = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator_Adg_number = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Adg_Exec_schdule = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Adg_Exec_status_show = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Adg_Exec_schdule_show = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator_Adg_date = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Month_End = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator_Month_End = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Cde = New System.Windows.Forms.ToolStripButton()
        Me.Button_Other = New System.Windows.Forms.Button()
        Me.Button_Add = New System.Windows.Forms.Button()
        Me.Button_Save_attachment = New System.Windows.Forms.Button()
        Me.GroupBox_Code = New System.Windows.Forms.GroupBox()
        Me.RadioButton_Department = New System.Windows.Forms.RadioButton()
        Me.RadioButton_Share_Department = New System.Windows.Forms.RadioButton()
        Me.CheckBox_used_code = New System.Windows.Forms.CheckBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBox_Title = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_Adg_number = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_Adg_key = New System.Windows.Forms.TextBox()
        Me.DateTimePicker_Adg_end_date = New System.Windows.Forms.DateTimePicker()
        Me.Label_Adg_end_date = New System.Windows.Forms.Label()
        Me.Label_Adg_start_date = New System.Windows.Forms.Label()
        Me.DateTimePicker_Adg_start_date = New System.Windows.Forms.DateTimePicker()
        Me.TextBox_Adg_id = New System.Windows.Forms.TextBox()
        Me.ComboBox_Adg_type = New System.Windows.Forms.ComboBox()
        Me.Label_Adg_type = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox_Adg_num_psn = New System.Windows.Forms.TextBox()
        Me.Label_Cde = New System.Windows.Forms.Label()
        Me.TextBox_Cde = New System.Windows.Forms.TextBox()
        Me.SplitContainer_Up = New System.Windows.Forms.SplitContainer()
        Me.DataGridView_Main = New System.Windows.Forms.DataGridView()
        Me.RichTextBox_Remark = New System.Windows.Forms.RichTextBox()
        Me.Label_Caption = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ContextMenuStrip_DgvMain.SuspendLayout()
        Me.ContextMenuStrip_Remark.SuspendLayout()
        Me.SplitContainer_Main.Panel1.SuspendLayout()
        Me.SplitContainer_Main.Panel2.SuspendLayout()
        Me.SplitContainer_Main.SuspendLayout()
        Me.SplitContainer_Bottom.Panel1.SuspendLayout()
        Me.SplitContainer_Bottom.Panel2.SuspendLayout()
        Me.SplitContainer_Bottom.SuspendLayout()
        Me.ToolStrip_Top.SuspendLayout()
        Me.GroupBox_Code.SuspendLayout()
        Me.SplitContainer_Up.Panel1.SuspendLayout()
        Me.SplitContainer_Up.Panel2.SuspendLayout()
        Me.SplitContainer_Up.SuspendLayout()
        CType(Me.DataGridView_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripMenuItem_cde_change
        '
        Me.ToolStripMenuItem_cde_change.Name = "ToolStripMenuItem_cde_change"
        Me.ToolStripMenuItem_cde_change.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuItem_cde_change.Text = ""
        '
        'ToolStripMenuItem_AlterHistory
        '
        Me.ToolStripMenuItem_AlterHistory.Name = "ToolStripMenuItem_AlterHistory"
        Me.ToolStripMenuItem_AlterHistory.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuItem_AlterHistory.Text = "修改历史(&H)"
        '
        'ContextMenuStrip_DgvMain
        '
        Me.ContextMenuStrip_DgvMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_edit, Me.ToolStripMenuItem_delete, Me.ToolStripMenuItem_add, Me.ToolStripMenuItem_Affix})
        Me.ContextMenuStrip_DgvMain.Name = "ContextMenuStrip_DgvRequisition"
        Me.ContextMenuStrip_DgvMain.Size = New System.Drawing.Size(149, 92)
        '
        'ToolStripMenuItem_edit
        '
        Me.ToolStripMenuItem_edit.Name = "ToolStripMenuItem_edit"
        Me.ToolStripMenuItem_edit.Size = New System.Drawing.Size(148, 22)
        Me.ToolStripMenuItem_edit.Text = "修改(&E)"
        '
        'ToolStripMenuItem_delete
        '
        Me.ToolStripMenuItem_delete.Name = "ToolStripMenuItem_delete"
        Me.ToolStripMenuItem_delete.Size = New System.Drawing.Size(148, 22)
        Me.ToolStripMenuItem_delete.Text = "删除(&D)"
        '
        'ToolStripMenuItem_add
        '
        Me.ToolStripMenuItem_add.Name = "ToolStripMenuItem_add"
        Me.ToolStripMenuItem_add.Size = New System.Drawing.Size(148, 22)
        Me.ToolStripMenuItem_add.Text = "添加(&A)"
        '
        'ToolStripMenuItem_Affix
        '
        Me.ToolStripMenuItem_Affix.Name = "ToolStripMenuItem_Affix"
        Me.ToolStripMenuItem_Affix.Size = New System.Drawing.Size(148, 22)
        Me.ToolStripMenuItem_Affix.Text = "附加文件 (&J)"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'ContextMenuStrip_Remark
        '
        Me.ContextMenuStrip_Remark.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Remark1, Me.ToolStripMenuItem_Remark2, Me.ToolStripMenuItem_Remark3, Me.ToolStripMenuItem_Remark4, Me.ToolStripMenuItem_Remark5})
        Me.ContextMenuStrip_Remark.Name = "ContextMenuStrip_Remark"
        Me.ContextMenuStrip_Remark.Size = New System.Drawing.Size(146, 114)
        '
        'ToolStripMenuItem_Remark1
        '
        Me.ToolStripMenuItem_Remark1.Name = "ToolStripMenuItem_Remark1"
        Me.ToolStripMenuItem_Remark1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem_Remark1.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem_Remark1.Text = ""
        '
        'ToolStripMenuItem_Remark2
        '
        Me.ToolStripMenuItem_Remark2.Name = "ToolStripMenuItem_Remark2"
        Me.ToolStripMenuItem_Remark2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem_Remark2.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem_Remark2.Text = ""
        '
        'ToolStripMenuItem_Remark3
        '
        Me.ToolStripMenuItem_Remark3.Name = "ToolStripMenuItem_Remark3"
        Me.ToolStripMenuItem_Remark3.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem_Remark3.Text = ""
        '
        'ToolStripMenuItem_Remark4
        '
        Me.ToolStripMenuItem_Remark4.Name = "ToolStripMenuItem_Remark4"
        Me.ToolStripMenuItem_Remark4.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem_Remark4.Text = ""
        '
        'ToolStripMenuItem_Remark5
        '
        Me.ToolStripMenuItem_Remark5.Name = "ToolStripMenuItem_Remark5"
        Me.ToolStripMenuItem_Remark5.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem_Remark5.Text = ""
        '
        'Splitter_Main
        '
        Me.Splitter_Main.Location = New System.Drawing.Point(0, 0)
        Me.Splitter_Main.Name = "Splitter_Main"
        Me.Splitter_Main.Size = New System.Drawing.Size(3, 226)
        Me.Splitter_Main.TabIndex = 2
        Me.Splitter_Main.TabStop = False
        '
        'SplitContainer_Main
        '
        Me.SplitContainer_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Main.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer_Main.IsSplitterFixed = True
        Me.SplitContainer_Main.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer_Main.Name = "SplitContainer_Main"
        Me.SplitContainer_Main.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_Main.Panel1
        '
        Me.SplitContainer_Main.Panel1.Controls.Add(Me.SplitContainer_Bottom)
        '
        'SplitContainer_Main.Panel2
        '
        Me.SplitContainer_Main.Panel2.Controls.Add(Me.SplitContainer_Up)
        Me.SplitContainer_Main.Panel2.Controls.Add(Me.Splitter_Main)
        Me.SplitContainer_Main.Size = New System.Drawing.Size(956, 357)
        Me.SplitContainer_Main.SplitterDistance = 127
        Me.SplitContainer_Main.TabIndex = 2
        '
        'SplitContainer_Bottom
        '
        Me.SplitContainer_Bottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Bottom.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer_Bottom.IsSplitterFixed = True
        Me.SplitContainer_Bottom.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer_Bottom.Name = "SplitContainer_Bottom"
        Me.SplitContainer_Bottom.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_Bottom.Panel1
        '
        Me.SplitContainer_Bottom.Panel1.Controls.Add(Me.ToolStrip_Top)
        '
        'SplitContainer_Bottom.Panel2
        '
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.Button_Other)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.Button_Add)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.Button_Save_attachment)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.GroupBox_Code)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.CheckBox_used_code)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.Label42)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.TextBox_Title)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.TextBox_Adg_number)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.TextBox_Adg_key)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.DateTimePicker_Adg_end_date)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.Label_Adg_end_date)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.Label_Adg_start_date)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.DateTimePicker_Adg_start_date)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.TextBox_Adg_id)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.ComboBox_Adg_type)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.Label_Adg_type)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.Label40)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.TextBox_Adg_num_psn)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.Label_Cde)
        Me.SplitContainer_Bottom.Panel2.Controls.Add(Me.TextBox_Cde)
        Me.SplitContainer_Bottom.Size = New System.Drawing.Size(956, 127)
        Me.SplitContainer_Bottom.SplitterDistance = 25
        Me.SplitContainer_Bottom.TabIndex = 0
        '
        'ToolStrip_Top
        '
        Me.ToolStrip_Top.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_adg_month, Me.ToolStripButton_printPreview, Me.ToolStripButton_Title, Me.ToolStripSeparator5, Me.ToolStripButton_Adg_key, Me.ToolStripButton_Department_type, Me.ToolStripSeparator_cl_apl_typ_end, Me.ToolStripButton_Adg_num_psn, Me.ToolStripButton_Adg_number, Me.ToolStripButton_Adg_date, Me.ToolStripButton_Adg_Exec_status, Me.ToolStripSeparator_Adg_number, Me.ToolStripButton_Adg_Exec_schdule, Me.ToolStripButton_Adg_Exec_status_show, Me.ToolStripButton_Adg_Exec_schdule_show, Me.ToolStripSeparator_Adg_date, Me.ToolStripButton_Month_End, Me.ToolStripSeparator_Month_End, Me.ToolStripButton_Cde})
        Me.ToolStrip_Top.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip_Top.Name = "ToolStrip_Top"
        Me.ToolStrip_Top.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip_Top.Size = New System.Drawing.Size(956, 25)
        Me.ToolStrip_Top.TabIndex = 19
        Me.ToolStrip_Top.Text = ""
        '
        'ToolStripButton_adg_month
        '
        Me.ToolStripButton_adg_month.Image = My.Resources.AppIcon_78
        Me.ToolStripButton_adg_month.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_adg_month.Name = "ToolStripButton_adg_month"
        Me.ToolStripButton_adg_month.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripButton_adg_month.Text = "添加月份"
        '
        'ToolStripButton_printPreview
        '
        Me.ToolStripButton_printPreview.Image = My.Resources.AppIcon_20
        Me.ToolStripButton_printPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_printPreview.Name = "ToolStripButton_printPreview"
        Me.ToolStripButton_printPreview.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripButton_printPreview.Text = "预　算"
        '
        'ToolStripButton_Title
        '
        Me.ToolStripButton_Title.Image = My.Resources.AppIcon_38
        Me.ToolStripButton_Title.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Title.Name = "ToolStripButton_Title"
        Me.ToolStripButton_Title.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripButton_Title.Text = "预算"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Adg_key
        '
        Me.ToolStripButton_Adg_key.Image = My.Resources.AppIcon_31
        Me.ToolStripButton_Adg_key.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Adg_key.Name = "ToolStripButton_Adg_key"
        Me.ToolStripButton_Adg_key.Size = New System.Drawing.Size(52, 22)
        Me.ToolStripButton_Adg_key.Text = "key"
        '
        'ToolStripButton_Department_type
        '
        Me.ToolStripButton_Department_type.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Department_type.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_CtrlShift_Y_Add_Department_Type, Me.ToolStripMenuItem_CtrlW_Copy_Department_Type})
        Me.ToolStripButton_Department_type.Image = CType(resources.GetObject("ToolStripButton_Department_type.Image"), System.Drawing.Image)
        Me.ToolStripButton_Department_type.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Department_type.Name = "ToolStripButton_Department_type"
        Me.ToolStripButton_Department_type.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripButton_Department_type.Text = "修改科目"
        '
        'ToolStripMenuItem_CtrlShift_Y_Add_Department_Type
        '
        Me.ToolStripMenuItem_CtrlShift_Y_Add_Department_Type.Image = My.Resources.AppIcon_19
        Me.ToolStripMenuItem_CtrlShift_Y_Add_Department_Type.Name = "ToolStripMenuItem_CtrlShift_Y_Add_Department_Type"
        Me.ToolStripMenuItem_CtrlShift_Y_Add_Department_Type.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem_CtrlShift_Y_Add_Department_Type.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem_CtrlShift_Y_Add_Department_Type.Text = "添加科目 (&Y)"
        '
        'ToolStripMenuItem_CtrlW_Copy_Department_Type
        '
        Me.ToolStripMenuItem_CtrlW_Copy_Department_Type.Name = "ToolStripMenuItem_CtrlW_Copy_Department_Type"
        Me.ToolStripMenuItem_CtrlW_Copy_Department_Type.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem_CtrlW_Copy_Department_Type.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem_CtrlW_Copy_Department_Type.Text = "复制科目 (&W)"
        '
        'ToolStripSeparator_cl_apl_typ_end
        '
        Me.ToolStripSeparator_cl_apl_typ_end.Name = "ToolStripSeparator_cl_apl_typ_end"
        Me.ToolStripSeparator_cl_apl_typ_end.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Adg_num_psn
        '
        Me.ToolStripButton_Adg_num_psn.Image = My.Resources.AppIcon_74
        Me.ToolStripButton_Adg_num_psn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Adg_num_psn.Name = "ToolStripButton_Adg_num_psn"
        Me.ToolStripButton_Adg_num_psn.Size = New System.Drawing.Size(66, 22)
        Me.ToolStripButton_Adg_num_psn.Text = "预算项"
        '
        'ToolStripButton_Adg_number
        '
        Me.ToolStripButton_Adg_number.Image = My.Resources.AppIcon_75
        Me.ToolStripButton_Adg_number.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Adg_number.Name = "ToolStripButton_Adg_number"
        Me.ToolStripButton_Adg_number.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripButton_Adg_number.Text = "预算 类别 编号"
        '
        'ToolStripButton_Adg_date
        '
        Me.ToolStripButton_Adg_date.Image = My.Resources.AppIcon_76
        Me.ToolStripButton_Adg_date.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Adg_date.Name = "ToolStripButton_Adg_date"
        Me.ToolStripButton_Adg_date.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButton_Adg_date.Text = "预算 起始 截止期"
        '
        'ToolStripButton_Adg_Exec_status
        '
        Me.ToolStripButton_Adg_Exec_status.Image = My.Resources.AppIcon_77
        Me.ToolStripButton_Adg_Exec_status.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Adg_Exec_status.Name = "ToolStripButton_Adg_Exec_status"
        Me.ToolStripButton_Adg_Exec_status.Size = New System.Drawing.Size(66, 22)
        Me.ToolStripButton_Adg_Exec_status.Text = "执行状况"
        '
        'ToolStripSeparator_Adg_number
        '
        Me.ToolStripSeparator_Adg_number.Name = "ToolStripSeparator_Adg_number"
        Me.ToolStripSeparator_Adg_number.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Adg_Exec_schdule
        '
        Me.ToolStripButton_Adg_Exec_schdule.Image = My.Resources.AppIcon_99
        Me.ToolStripButton_Adg_Exec_schdule.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Adg_Exec_schdule.Name = "ToolStripButton_Adg_Exec_schdule"
        Me.ToolStripButton_Adg_Exec_schdule.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripButton_Adg_Exec_schdule.Text = "执行日程"
        '
        'ToolStripButton_Adg_Exec_status_show
        '
        Me.ToolStripButton_Adg_Exec_status_show.Image = My.Resources.AppIcon_100
        Me.ToolStripButton_Adg_Exec_status_show.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Adg_Exec_status_show.Name = "ToolStripButton_Adg_Exec_status_show"
        Me.ToolStripButton_Adg_Exec_status_show.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripButton_Adg_Exec_status_show.Text = "执行状况显示"
        '
        'ToolStripButton_Adg_Exec_schdule_show
        '
        Me.ToolStripButton_Adg_Exec_schdule_show.Image = My.Resources.AppIcon_101
        Me.ToolStripButton_Adg_Exec_schdule_show.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Adg_Exec_schdule_show.Name = "ToolStripButton_Adg_Exec_schdule_show"
        Me.ToolStripButton_Adg_Exec_schdule_show.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripButton_Adg_Exec_schdule_show.Text = "执行日程显示"
        '
        'ToolStripSeparator_Adg_date
        '
        Me.ToolStripSeparator_Adg_date.Name = "ToolStripSeparator_Adg_date"
        Me.ToolStripSeparator_Adg_date.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Month_End
        '
        Me.ToolStripButton_Month_End.Image = My.Resources.AppIcon_66
        Me.ToolStripButton_Month_End.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Month_End.Name = "ToolStripButton_Month_End"
        Me.ToolStripButton_Month_End.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButton_Month_End.Text = ""
        '
        'ToolStripSeparator_Month_End
        '
        Me.ToolStripSeparator_Month_End.Name = "ToolStripSeparator_Month_End"
        Me.ToolStripSeparator_Month_End.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton_Cde
        '
        Me.ToolStripButton_Cde.Image = My.Resources.AppIcon_61
        Me.ToolStripButton_Cde.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Cde.Name = "ToolStripButton_Cde"
        Me.ToolStripButton_Cde.Size = New System.Drawing.Size(52, 21)
        Me.ToolStripButton_Cde.Text = "设置科目"
        '
        'Button_Other
        '
        Me.Button_Other.Image = My.Resources.AppIcon_16
        Me.Button_Other.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Other.Location = New System.Drawing.Point(747, 53)
        Me.Button_Other.Name = "Button_Other"
        Me.Button_Other.Size = New System.Drawing.Size(76, 24)
        Me.Button_Other.TabIndex = 47
        Me.Button_Other.Text = ""
        Me.Button_Other.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Other.UseVisualStyleBackColor = True
        '
        'Button_Add
        '
        Me.Button_Add.Image = My.Resources.AppIcon_08
        Me.Button_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Add.Location = New System.Drawing.Point(665, 53)
        Me.Button_Add.Name = "Button_Add"
        Me.Button_Add.Size = New System.Drawing.Size(76, 24)
        Me.Button_Add.TabIndex = 46
        Me.Button_Add.Text = "       添加预算"
        Me.Button_Add.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Add.UseVisualStyleBackColor = True
        '
        'Button_Save_attachment
        '
        Me.Button_Save_attachment.Image = My.Resources.AppIcon_68
        Me.Button_Save_attachment.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Save_attachment.Location = New System.Drawing.Point(583, 53)
        Me.Button_Save_attachment.Name = "Button_Save_attachment"
        Me.Button_Save_attachment.Size = New System.Drawing.Size(76, 24)
        Me.Button_Save_attachment.TabIndex = 45
        Me.Button_Save_attachment.Text = "       调整预算"
        Me.Button_Save_attachment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Save_attachment.UseVisualStyleBackColor = True
        '
        'GroupBox_Code
        '
        Me.GroupBox_Code.Controls.Add(Me.RadioButton_Department)
        Me.GroupBox_Code.Controls.Add(Me.RadioButton_Share_Department)
        Me.GroupBox_Code.Location = New System.Drawing.Point(521, 7)
        Me.GroupBox_Code.Name = "GroupBox_Code"
        Me.GroupBox_Code.Size = New System.Drawing.Size(158, 39)
        Me.GroupBox_Code.TabIndex = 44
        Me.GroupBox_Code.TabStop = False
        '
        'RadioButton_Department
        '
        Me.RadioButton_Department.Location = New System.Drawing.Point(81, 14)
        Me.RadioButton_Department.Name = "RadioButton_Department"
        Me.RadioButton_Department.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton_Department.TabIndex = 3
        Me.RadioButton_Department.TabStop = True
        Me.RadioButton_Department.Text = "本科数据"
        Me.RadioButton_Department.UseVisualStyleBackColor = True
        '
        'RadioButton_Share_Department
        '
        Me.RadioButton_Share_Department.Location = New System.Drawing.Point(8, 14)
        Me.RadioButton_Share_Department.Name = "RadioButton_Share_Department"
        Me.RadioButton_Share_Department.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton_Share_Department.TabIndex = 2
        Me.RadioButton_Share_Department.TabStop = True
        Me.RadioButton_Share_Department.Text = "共享数据"
        Me.RadioButton_Share_Department.UseVisualStyleBackColor = True
        '
        'CheckBox_used_code
        '
        Me.CheckBox_used_code.AutoSize = True
        Me.CheckBox_used_code.Location = New System.Drawing.Point(269, 24)
        Me.CheckBox_used_code.Name = "CheckBox_used_code"
        Me.CheckBox_used_code.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox_used_code.TabIndex = 38
        Me.CheckBox_used_code.Text = "停用"
        Me.CheckBox_used_code.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(14, 55)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(57, 20)
        Me.Label42.TabIndex = 36
        Me.Label42.Text = "预算编号"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox_Title
        '
        Me.TextBox_Title.Location = New System.Drawing.Point(72, 54)
        Me.TextBox_Title.Name = "TextBox_Title"
        Me.TextBox_Title.Size = New System.Drawing.Size(107, 21)
        Me.TextBox_Title.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(790, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 20)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox_Adg_number
        '
        Me.TextBox_Adg_number.Location = New System.Drawing.Point(811, 18)
        Me.TextBox_Adg_number.Name = "TextBox_Adg_number"
        Me.TextBox_Adg_number.Size = New System.Drawing.Size(64, 21)
        Me.TextBox_Adg_number.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(692, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 20)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "预算"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox_Adg_key
        '
        Me.TextBox_Adg_key.Location = New System.Drawing.Point(723, 18)
        Me.TextBox_Adg_key.Name = "TextBox_Adg_key"
        Me.TextBox_Adg_key.Size = New System.Drawing.Size(64, 21)
        Me.TextBox_Adg_key.TabIndex = 5
        '
        'DateTimePicker_Adg_end_date
        '
        Me.DateTimePicker_Adg_end_date.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker_Adg_end_date.Location = New System.Drawing.Point(178, 21)
        Me.DateTimePicker_Adg_end_date.Name = "DateTimePicker_Adg_end_date"
        Me.DateTimePicker_Adg_end_date.Size = New System.Drawing.Size(85, 21)
        Me.DateTimePicker_Adg_end_date.TabIndex = 2
        '
        'Label_Adg_end_date
        '
        Me.Label_Adg_end_date.Location = New System.Drawing.Point(159, 22)
        Me.Label_Adg_end_date.Name = "Label_Adg_end_date"
        Me.Label_Adg_end_date.Size = New System.Drawing.Size(20, 20)
        Me.Label_Adg_end_date.TabIndex = 29
        Me.Label_Adg_end_date.Text = "截至期"
        Me.Label_Adg_end_date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Adg_start_date
        '
        Me.Label_Adg_start_date.Location = New System.Drawing.Point(15, 22)
        Me.Label_Adg_start_date.Name = "Label_Adg_start_date"
        Me.Label_Adg_start_date.Size = New System.Drawing.Size(54, 20)
        Me.Label_Adg_start_date.TabIndex = 28
        Me.Label_Adg_start_date.Text = "起始期 从"
        Me.Label_Adg_start_date.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker_Adg_start_date
        '
        Me.DateTimePicker_Adg_start_date.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker_Adg_start_date.Location = New System.Drawing.Point(72, 21)
        Me.DateTimePicker_Adg_start_date.Name = "DateTimePicker_Adg_start_date"
        Me.DateTimePicker_Adg_start_date.Size = New System.Drawing.Size(85, 21)
        Me.DateTimePicker_Adg_start_date.TabIndex = 1
        '
        'TextBox_Adg_id
        '
        Me.TextBox_Adg_id.Dock = System.Windows.Forms.DockStyle.Right
        Me.TextBox_Adg_id.Location = New System.Drawing.Point(904, 0)
        Me.TextBox_Adg_id.Name = "TextBox_Adg_id"
        Me.TextBox_Adg_id.Size = New System.Drawing.Size(52, 21)
        Me.TextBox_Adg_id.TabIndex = 26
        Me.TextBox_Adg_id.Visible = False
        '
        'ComboBox_Adg_type
        '
        Me.ComboBox_Adg_type.DisplayMember = ""
        Me.ComboBox_Adg_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Adg_type.FormattingEnabled = True
        Me.ComboBox_Adg_type.Location = New System.Drawing.Point(245, 55)
        Me.ComboBox_Adg_type.Name = "ComboBox_Adg_type"
        Me.ComboBox_Adg_type.Size = New System.Drawing.Size(78, 20)
        Me.ComboBox_Adg_type.TabIndex = 8
        Me.ComboBox_Adg_type.ValueMember = ""
        '
        'Label_Adg_type
        '
        Me.Label_Adg_type.Location = New System.Drawing.Point(185, 55)
        Me.Label_Adg_type.Name = "Label_Adg_type"
        Me.Label_Adg_type.Size = New System.Drawing.Size(60, 20)
        Me.Label_Adg_type.TabIndex = 18
        Me.Label_Adg_type.Text = ""
        Me.Label_Adg_type.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(337, 54)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(30, 20)
        Me.Label40.TabIndex = 17
        Me.Label40.Text = "预算项"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox_Adg_num_psn
        '
        Me.TextBox_Adg_num_psn.Location = New System.Drawing.Point(368, 54)
        Me.TextBox_Adg_num_psn.Name = "TextBox_Adg_num_psn"
        Me.TextBox_Adg_num_psn.Size = New System.Drawing.Size(166, 21)
        Me.TextBox_Adg_num_psn.TabIndex = 9
        '
        'Label_Cde
        '
        Me.Label_Cde.Location = New System.Drawing.Point(311, 22)
        Me.Label_Cde.Name = "Label_Cde"
        Me.Label_Cde.Size = New System.Drawing.Size(35, 20)
        Me.Label_Cde.TabIndex = 13
        Me.Label_Cde.Text = "科目"
        Me.Label_Cde.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox_Cde
        '
        Me.TextBox_Cde.Location = New System.Drawing.Point(347, 21)
        Me.TextBox_Cde.Name = "TextBox_Cde"
        Me.TextBox_Cde.ReadOnly = True
        Me.TextBox_Cde.Size = New System.Drawing.Size(166, 21)
        Me.TextBox_Cde.TabIndex = 3
        '
        'SplitContainer_Up
        '
        Me.SplitContainer_Up.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Up.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer_Up.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SplitContainer_Up.IsSplitterFixed = True
        Me.SplitContainer_Up.Location = New System.Drawing.Point(3, 0)
        Me.SplitContainer_Up.Name = "SplitContainer_Up"
        Me.SplitContainer_Up.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_Up.Panel1
        '
        Me.SplitContainer_Up.Panel1.Controls.Add(Me.DataGridView_Main)
        Me.SplitContainer_Up.Panel1.Controls.Add(Me.RichTextBox_Remark)
        Me.SplitContainer_Up.Panel1MinSize = 20
        '
        'SplitContainer_Up.Panel2
        '
        Me.SplitContainer_Up.Panel2.Controls.Add(Me.Label_Caption)
        Me.SplitContainer_Up.Panel2MinSize = 18
        Me.SplitContainer_Up.Size = New System.Drawing.Size(953, 226)
        Me.SplitContainer_Up.SplitterDistance = 187
        Me.SplitContainer_Up.SplitterWidth = 2
        Me.SplitContainer_Up.TabIndex = 8
        '
        'DataGridView_Main
        '
        Me.DataGridView_Main.AllowUserToAddRows = False
        Me.DataGridView_Main.AllowUserToDeleteRows = False
        Me.DataGridView_Main.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_Main.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView_Main.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_Main.ContextMenuStrip = Me.ContextMenuStrip_DgvMain
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_Main.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_Main.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView_Main.MultiSelect = False
        Me.DataGridView_Main.Name = "DataGridView_Main"
        Me.DataGridView_Main.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_Main.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView_Main.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView_Main.RowTemplate.Height = 23
        Me.DataGridView_Main.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_Main.Size = New System.Drawing.Size(953, 187)
        Me.DataGridView_Main.StandardTab = True
        Me.DataGridView_Main.TabIndex = 58
        '
        'RichTextBox_Remark
        '
        Me.RichTextBox_Remark.BackColor = System.Drawing.SystemColors.Window
        Me.RichTextBox_Remark.ContextMenuStrip = Me.ContextMenuStrip_Remark
        Me.RichTextBox_Remark.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox_Remark.Location = New System.Drawing.Point(0, 0)
        Me.RichTextBox_Remark.Name = "RichTextBox_Remark"
        Me.RichTextBox_Remark.ReadOnly = True
        Me.RichTextBox_Remark.Size = New System.Drawing.Size(953, 187)
        Me.RichTextBox_Remark.TabIndex = 56
        Me.RichTextBox_Remark.Text = ""
        '
        'Label_Caption
        '
        Me.Label_Caption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_Caption.Location = New System.Drawing.Point(0, 0)
        Me.Label_Caption.Name = "Label_Caption"
        Me.Label_Caption.Size = New System.Drawing.Size(953, 37)
        Me.Label_Caption.TabIndex = 58
        Me.Label_Caption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frm_Finance_Budget_Mgr
        '
        Me.AcceptButton = Me.Button_Save_attachment
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(956, 357)
        Me.ContextMenuStrip = Me.ContextMenuStrip_DgvMain
        Me.Controls.Add(Me.SplitContainer_Main)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Finance_Budget_Mgr"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "添加、修改预算"
        Me.txtRemark = Me.TextBox_Adg_num_psn
        Me.SplitContainer1 = Me.SplitContainer_Up
        Me.splitContainer2 = Me.SplitContainer_Bottom
        Me.ContextMenuStrip_DgvMain.ResumeLayout(False)
        Me.ContextMenuStrip_Remark.ResumeLayout(False)
        Me.SplitContainer_Main.Panel1.ResumeLayout(False)
        Me.SplitContainer_Main.Panel2.ResumeLayout(False)
        Me.SplitContainer_Main.ResumeLayout(False)
        Me.SplitContainer_Bottom.Panel1.ResumeLayout(False)
        Me.SplitContainer_Bottom.Panel1.PerformLayout()
        Me.SplitContainer_Bottom.Panel2.ResumeLayout(False)
        Me.SplitContainer_Bottom.Panel2.PerformLayout()
        Me.SplitContainer_Bottom.ResumeLayout(False)
        Me.ToolStrip_Top.ResumeLayout(False)
        Me.ToolStrip_Top.PerformLayout()
        Me.GroupBox_Code.ResumeLayout(False)
        Me.SplitContainer_Up.Panel1.ResumeLayout(False)
        Me.SplitContainer_Up.Panel2.ResumeLayout(False)
        Me.SplitContainer_Up.ResumeLayout(False)
        CType(Me.DataGridView_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStripMenuItem_cde_change As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_AlterHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip_DgvMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem_edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Affix As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip_Remark As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem_Remark1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Remark2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Remark3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Remark4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Remark5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Splitter_Main As System.Windows.Forms.Splitter
    Friend WithEvents SplitContainer_Main As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer_Bottom As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip_Top As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_adg_month As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_printPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Title As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Adg_key As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Department_type As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem_CtrlShift_Y_Add_Department_Type As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_CtrlW_Copy_Department_Type As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator_cl_apl_typ_end As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Adg_num_psn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Adg_number As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Adg_date As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Adg_Exec_status As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator_Adg_number As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Adg_Exec_schdule As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Adg_Exec_status_show As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Adg_Exec_schdule_show As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator_Adg_date As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Month_End As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator_Month_End As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Cde As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button_Other As System.Windows.Forms.Button
    Friend WithEvents Button_Add As System.Windows.Forms.Button
    Friend WithEvents Button_Save_attachment As System.Windows.Forms.Button
    Friend WithEvents GroupBox_Code As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_Department As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Share_Department As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox_used_code As System.Windows.Forms.CheckBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Title As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Adg_number As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Adg_key As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker_Adg_end_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label_Adg_end_date As System.Windows.Forms.Label
    Friend WithEvents Label_Adg_start_date As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker_Adg_start_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox_Adg_id As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_Adg_type As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Adg_type As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Adg_num_psn As System.Windows.Forms.TextBox
    Friend WithEvents Label_Cde As System.Windows.Forms.Label
    Friend WithEvents TextBox_Cde As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer_Up As System.Windows.Forms.SplitContainer
    Friend WithEvents DataGridView_Main As System.Windows.Forms.DataGridView
    Friend WithEvents RichTextBox_Remark As System.Windows.Forms.RichTextBox
    Friend WithEvents Label_Caption As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
