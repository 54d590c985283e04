Partial Public Class Frm_FixedAsset_Category_Mgr
    Inherits System.Windows.Forms.Form

    '窗体设计器所必需的

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_FixedAsset_Category_Mgr))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.toolStrip2_MenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.blbl_CateCode = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.新增工序分类ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.修改汇总分类ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EpfFileCrt = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.splt_1 = New System.Windows.Forms.Splitter
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.toolStrip2 = New System.Windows.Forms.ToolStrip
        Me.btn_File_Delete = New System.Windows.Forms.ToolStripButton
        Me.btn_File_New = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator96 = New System.Windows.Forms.ToolStripSeparator
        Me.btn_File_Open = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator97 = New System.Windows.Forms.ToolStripSeparator
        Me.RBtn_List = New System.Windows.Forms.ToolStripButton
        Me.btn_File_Save = New System.Windows.Forms.ToolStripButton
        Me.btn_File_SaveAs = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator98 = New System.Windows.Forms.ToolStripSeparator
        Me.btn_File_Open_Folder = New System.Windows.Forms.ToolStripButton
        Me.btn_File_View = New System.Windows.Forms.ToolStripButton
        Me.btn_File_Print = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator99 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator100 = New System.Windows.Forms.ToolStripSeparator
        Me.btn_File_Edit = New System.Windows.Forms.ToolStripButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.txb_Category = New System.Windows.Forms.TextBox
        Me.btn_Del = New System.Windows.Forms.Button
        Me.btn_Modify = New System.Windows.Forms.Button
        Me.btm_Add = New System.Windows.Forms.Button
        Me.cmb_Parent = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txb_Remark = New System.Windows.Forms.TextBox
        Me.dgvList = New System.Windows.Forms.DataGridView
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.toolStripSeparator101 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsb_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.TSB_EXL = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator102 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdFirstRow = New System.Windows.Forms.ToolStripButton()
        Me.cmdUpper = New System.Windows.Forms.ToolStripButton()
        Me.cmdLower = New System.Windows.Forms.ToolStripButton()
        Me.cmdLastRow = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator103 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdPrintPreview = New System.Windows.Forms.ToolStripButton()
        Me.cmdPageSetup = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Close = New System.Windows.Forms.ToolStripButton()
        Me.LabelCategoryId = New System.Windows.Forms.Label()
        Me.txt_CategoryId = New System.Windows.Forms.TextBox()
        Me.LabelIsValid = New System.Windows.Forms.Label()
        Me.cbo_IsValid = New System.Windows.Forms.ComboBox()
        Me.LabelFindField = New System.Windows.Forms.Label()
        Me.FindField_Cmb = New System.Windows.Forms.ComboBox()
        Me.CmdQuery = New System.Windows.Forms.Button()
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.toolStripMenu.SuspendLayout()
        Me.EpfFileCrt.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.toolStrip2.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'toolStrip2_MenuItem1
        '
        Me.toolStrip2_MenuItem1.Name = "toolStrip2_MenuItem1"
        Me.toolStrip2_MenuItem1.Size = New System.Drawing.Size(100, 22)
        Me.toolStrip2_MenuItem1.Text = "toolStrip2_MenuItem1"
        '
        'blbl_CateCode
        '
        Me.blbl_CateCode.Name = "blbl_CateCode"
        Me.blbl_CateCode.Size = New System.Drawing.Size(100, 22)
        Me.blbl_CateCode.Text = "blbl_CateCode"
        '
        'toolStripMenu
        '
        Me.toolStripMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新增工序分类ToolStripMenuItem, Me.修改汇总分类ToolStripMenuItem})
        Me.toolStripMenu.Name = "toolStripMenu"
        Me.toolStripMenu.Size = New System.Drawing.Size(125, 48)
        '
        '新增工序分类ToolStripMenuItem
        '
        Me.新增工序分类ToolStripMenuItem.Name = "新增工序分类ToolStripMenuItem"
        Me.新增工序分类ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.新增工序分类ToolStripMenuItem.Text = "新建分类"
        '
        '修改汇总分类ToolStripMenuItem
        '
        Me.修改汇总分类ToolStripMenuItem.Name = "修改汇总分类ToolStripMenuItem"
        Me.修改汇总分类ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.修改汇总分类ToolStripMenuItem.Text = "修改分类"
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
        'EpfFileCrt
        '
        Me.EpfFileCrt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7})
        Me.EpfFileCrt.Name = "EpfFileCrt"
        Me.EpfFileCrt.Size = New System.Drawing.Size(146, 114)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem3.Text = "ToolStripMenuItem3"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem4.Text = "ToolStripMenuItem4"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem5.Text = "ToolStripMenuItem5"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem6.Text = "ToolStripMenuItem6"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem7.Text = "ToolStripMenuItem7"
        '
        'splt_1
        '
        Me.splt_1.Location = New System.Drawing.Point(0, 0)
        Me.splt_1.Name = "splt_1"
        Me.splt_1.Size = New System.Drawing.Size(3, 258)
        Me.splt_1.TabIndex = 2
        Me.splt_1.TabStop = False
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
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgvList)
        Me.SplitContainer1.Panel2.Controls.Add(Me.RichTextBox1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.splt_1)
        Me.SplitContainer1.Size = New System.Drawing.Size(956, 357)
        Me.SplitContainer1.SplitterDistance = 95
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
        Me.SplitContainer2.Panel1.Controls.Add(Me.toolStrip2)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.txb_Category)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btn_Del)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btn_Modify)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btm_Add)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cmb_Parent)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer2.Panel2.Controls.Add(Me.txb_Remark)
        Me.SplitContainer2.Panel2.Controls.Add(Me.LabelCategoryId)
        Me.SplitContainer2.Panel2.Controls.Add(Me.txt_CategoryId)
        Me.SplitContainer2.Panel2.Controls.Add(Me.LabelIsValid)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cbo_IsValid)
        Me.SplitContainer2.Panel2.Controls.Add(Me.LabelFindField)
        Me.SplitContainer2.Panel2.Controls.Add(Me.FindField_Cmb)
        Me.SplitContainer2.Panel2.Controls.Add(Me.CmdQuery)
        Me.SplitContainer2.Panel2.Controls.Add(Me.CmdClear)
        Me.SplitContainer2.Size = New System.Drawing.Size(956, 95)
        Me.SplitContainer2.SplitterDistance = 25
        Me.SplitContainer2.TabIndex = 0
        '
        'toolStrip2
        '
        Me.toolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_File_Delete, Me.btn_File_New, Me.ToolStripButton1, Me.toolStripSeparator96, Me.btn_File_Open, Me.ToolStripDropDownButton1, Me.toolStripSeparator97, Me.RBtn_List, Me.btn_File_Save, Me.btn_File_SaveAs, Me.ToolStripButton2, Me.toolStripSeparator98, Me.btn_File_Open_Folder, Me.btn_File_View, Me.btn_File_Print, Me.toolStripSeparator99, Me.ToolStripButton3, Me.toolStripSeparator100, Me.btn_File_Edit})
        Me.toolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.toolStrip2.Name = "toolStrip2"
        Me.toolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolStrip2.Size = New System.Drawing.Size(956, 25)
        Me.toolStrip2.TabIndex = 19
        Me.toolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripSeparator101, Me.tsb_Refresh, Me.TSB_EXL, Me.toolStripSeparator102, Me.cmdFirstRow, Me.cmdUpper, Me.cmdLower, Me.cmdLastRow, Me.toolStripSeparator103, Me.cmdPrintPreview, Me.cmdPageSetup, Me.TSB_Close})
        Me.toolStrip2.Text = "toolStrip2"
        '
        'btn_File_Delete
        '
        Me.btn_File_Delete.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_78
        Me.btn_File_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_File_Delete.Name = "btn_File_Delete"
        Me.btn_File_Delete.Size = New System.Drawing.Size(68, 22)
        Me.btn_File_Delete.Text = "删除"
        '
        'btn_File_New
        '
        Me.btn_File_New.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_20
        Me.btn_File_New.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_File_New.Name = "btn_File_New"
        Me.btn_File_New.Size = New System.Drawing.Size(67, 22)
        Me.btn_File_New.Text = "新建"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(53, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'toolStripSeparator96
        '
        Me.toolStripSeparator96.Name = "toolStripSeparator96"
        Me.toolStripSeparator96.Size = New System.Drawing.Size(6, 25)
        '
        'btn_File_Open
        '
        Me.btn_File_Open.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_31
        Me.btn_File_Open.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_File_Open.Name = "btn_File_Open"
        Me.btn_File_Open.Size = New System.Drawing.Size(52, 22)
        Me.btn_File_Open.Text = "打开附件"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripDropDownButton1.Text = "ToolStripDropDownButton1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_19
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem1.Text = "ToolStripMenuItem1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem2.Text = "ToolStripMenuItem2"
        '
        'toolStripSeparator97
        '
        Me.toolStripSeparator97.Name = "toolStripSeparator97"
        Me.toolStripSeparator97.Size = New System.Drawing.Size(6, 25)
        '
        'RBtn_List
        '
        Me.RBtn_List.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_74
        Me.RBtn_List.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RBtn_List.Name = "RBtn_List"
        Me.RBtn_List.Size = New System.Drawing.Size(66, 22)
        Me.RBtn_List.Text = "返回列表"
        '
        'btn_File_Save
        '
        Me.btn_File_Save.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_75
        Me.btn_File_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_File_Save.Name = "btn_File_Save"
        Me.btn_File_Save.Size = New System.Drawing.Size(67, 22)
        Me.btn_File_Save.Text = "保存"
        '
        'btn_File_SaveAs
        '
        Me.btn_File_SaveAs.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_76
        Me.btn_File_SaveAs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_File_SaveAs.Name = "btn_File_SaveAs"
        Me.btn_File_SaveAs.Size = New System.Drawing.Size(70, 22)
        Me.btn_File_SaveAs.Text = "文件另存"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_77
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(66, 22)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        '
        'toolStripSeparator98
        '
        Me.toolStripSeparator98.Name = "toolStripSeparator98"
        Me.toolStripSeparator98.Size = New System.Drawing.Size(6, 25)
        '
        'btn_File_Open_Folder
        '
        Me.btn_File_Open_Folder.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_99
        Me.btn_File_Open_Folder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_File_Open_Folder.Name = "btn_File_Open_Folder"
        Me.btn_File_Open_Folder.Size = New System.Drawing.Size(68, 22)
        Me.btn_File_Open_Folder.Text = "打开目录"
        '
        'btn_File_View
        '
        Me.btn_File_View.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_100
        Me.btn_File_View.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_File_View.Name = "btn_File_View"
        Me.btn_File_View.Size = New System.Drawing.Size(68, 22)
        Me.btn_File_View.Text = "浏览附件"
        '
        'btn_File_Print
        '
        Me.btn_File_Print.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_101
        Me.btn_File_Print.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_File_Print.Name = "btn_File_Print"
        Me.btn_File_Print.Size = New System.Drawing.Size(67, 22)
        Me.btn_File_Print.Text = "打印文件"
        '
        'toolStripSeparator99
        '
        Me.toolStripSeparator99.Name = "toolStripSeparator99"
        Me.toolStripSeparator99.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_66
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        '
        'toolStripSeparator100
        '
        Me.toolStripSeparator100.Name = "toolStripSeparator100"
        Me.toolStripSeparator100.Size = New System.Drawing.Size(6, 25)
        '
        'btn_File_Edit
        '
        Me.btn_File_Edit.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_61
        Me.btn_File_Edit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_File_Edit.Name = "btn_File_Edit"
        Me.btn_File_Edit.Size = New System.Drawing.Size(52, 22)
        Me.btn_File_Edit.Text = "编辑"
        '
        'toolStripSeparator101
        '
        Me.toolStripSeparator101.Name = "toolStripSeparator101"
        Me.toolStripSeparator101.Size = New System.Drawing.Size(6, 25)
        '
        'tsb_Refresh
        '
        Me.tsb_Refresh.Name = "tsb_Refresh"
        Me.tsb_Refresh.Text = "刷新"
        Me.tsb_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'TSB_EXL
        '
        Me.TSB_EXL.Name = "TSB_EXL"
        Me.TSB_EXL.Text = "导出"
        Me.TSB_EXL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'toolStripSeparator102
        '
        Me.toolStripSeparator102.Name = "toolStripSeparator102"
        Me.toolStripSeparator102.Size = New System.Drawing.Size(6, 25)
        '
        'cmdFirstRow
        '
        Me.cmdFirstRow.Name = "cmdFirstRow"
        Me.cmdFirstRow.Text = "首条"
        Me.cmdFirstRow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'cmdUpper
        '
        Me.cmdUpper.Name = "cmdUpper"
        Me.cmdUpper.Text = "上一条"
        Me.cmdUpper.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'cmdLower
        '
        Me.cmdLower.Name = "cmdLower"
        Me.cmdLower.Text = "下一条"
        Me.cmdLower.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'cmdLastRow
        '
        Me.cmdLastRow.Name = "cmdLastRow"
        Me.cmdLastRow.Text = "末条"
        Me.cmdLastRow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'toolStripSeparator103
        '
        Me.toolStripSeparator103.Name = "toolStripSeparator103"
        Me.toolStripSeparator103.Size = New System.Drawing.Size(6, 25)
        '
        'cmdPrintPreview
        '
        Me.cmdPrintPreview.Name = "cmdPrintPreview"
        Me.cmdPrintPreview.Text = "打印预览"
        Me.cmdPrintPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'cmdPageSetup
        '
        Me.cmdPageSetup.Name = "cmdPageSetup"
        Me.cmdPageSetup.Text = "页面设置"
        Me.cmdPageSetup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'TSB_Close
        '
        Me.TSB_Close.Name = "TSB_Close"
        Me.TSB_Close.Text = "关闭"
        Me.TSB_Close.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'LabelCategoryId
        '
        Me.LabelCategoryId.Location = New System.Drawing.Point(10, 48)
        Me.LabelCategoryId.Name = "LabelCategoryId"
        Me.LabelCategoryId.Size = New System.Drawing.Size(68, 17)
        Me.LabelCategoryId.TabIndex = 72
        Me.LabelCategoryId.Text = "分类编号:"
        Me.LabelCategoryId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_CategoryId
        '
        Me.txt_CategoryId.Location = New System.Drawing.Point(79, 45)
        Me.txt_CategoryId.Name = "txt_CategoryId"
        Me.txt_CategoryId.Size = New System.Drawing.Size(107, 21)
        Me.txt_CategoryId.TabIndex = 73
        '
        'LabelIsValid
        '
        Me.LabelIsValid.Location = New System.Drawing.Point(198, 48)
        Me.LabelIsValid.Name = "LabelIsValid"
        Me.LabelIsValid.Size = New System.Drawing.Size(68, 17)
        Me.LabelIsValid.TabIndex = 74
        Me.LabelIsValid.Text = "是否可用:"
        Me.LabelIsValid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_IsValid
        '
        Me.cbo_IsValid.Location = New System.Drawing.Point(266, 45)
        Me.cbo_IsValid.Name = "cbo_IsValid"
        Me.cbo_IsValid.Size = New System.Drawing.Size(58, 20)
        Me.cbo_IsValid.TabIndex = 75
        '
        'LabelFindField
        '
        Me.LabelFindField.Location = New System.Drawing.Point(328, 48)
        Me.LabelFindField.Name = "LabelFindField"
        Me.LabelFindField.Size = New System.Drawing.Size(68, 17)
        Me.LabelFindField.TabIndex = 76
        Me.LabelFindField.Text = "查询字段:"
        Me.LabelFindField.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FindField_Cmb
        '
        Me.FindField_Cmb.Location = New System.Drawing.Point(397, 45)
        Me.FindField_Cmb.Name = "FindField_Cmb"
        Me.FindField_Cmb.Size = New System.Drawing.Size(166, 20)
        Me.FindField_Cmb.TabIndex = 77
        '
        'CmdQuery
        '
        Me.CmdQuery.Location = New System.Drawing.Point(607, 44)
        Me.CmdQuery.Name = "CmdQuery"
        Me.CmdQuery.Size = New System.Drawing.Size(64, 24)
        Me.CmdQuery.TabIndex = 78
        Me.CmdQuery.Text = "查询"
        Me.CmdQuery.UseVisualStyleBackColor = True
        '
        'CmdClear
        '
        Me.CmdClear.Location = New System.Drawing.Point(689, 44)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(64, 24)
        Me.CmdClear.TabIndex = 79
        Me.CmdClear.Text = "清空"
        Me.CmdClear.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(36, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 20)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "分类名称:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txb_Category
        '
        Me.txb_Category.Location = New System.Drawing.Point(79, 23)
        Me.txb_Category.Name = "txb_Category"
        Me.txb_Category.Size = New System.Drawing.Size(107, 21)
        Me.txb_Category.TabIndex = 7
        '
        'btn_Del
        '
        Me.btn_Del.Location = New System.Drawing.Point(771, 20)
        Me.btn_Del.Name = "btn_Del"
        Me.btn_Del.Size = New System.Drawing.Size(64, 24)
        Me.btn_Del.TabIndex = 12
        Me.btn_Del.Text = "删除"
        Me.btn_Del.UseVisualStyleBackColor = True
        '
        'btn_Modify
        '
        Me.btn_Modify.Location = New System.Drawing.Point(689, 20)
        Me.btn_Modify.Name = "btn_Modify"
        Me.btn_Modify.Size = New System.Drawing.Size(64, 24)
        Me.btn_Modify.TabIndex = 11
        Me.btn_Modify.Text = "修改"
        Me.btn_Modify.UseVisualStyleBackColor = True
        '
        'btm_Add
        '
        Me.btm_Add.Location = New System.Drawing.Point(607, 20)
        Me.btm_Add.Name = "btm_Add"
        Me.btm_Add.Size = New System.Drawing.Size(64, 24)
        Me.btm_Add.TabIndex = 10
        Me.btm_Add.Text = "添加"
        Me.btm_Add.UseVisualStyleBackColor = True
        '
        'cmb_Parent
        '
        Me.cmb_Parent.DisplayMember = "Text"
        Me.cmb_Parent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Parent.FormattingEnabled = True
        Me.cmb_Parent.Location = New System.Drawing.Point(266, 24)
        Me.cmb_Parent.Name = "cmb_Parent"
        Me.cmb_Parent.Size = New System.Drawing.Size(70, 20)
        Me.cmb_Parent.TabIndex = 8
        Me.cmb_Parent.ValueMember = "Value"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(206, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "父级分类:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(349, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 20)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "备   注:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txb_Remark
        '
        Me.txb_Remark.Location = New System.Drawing.Point(397, 23)
        Me.txb_Remark.Name = "txb_Remark"
        Me.txb_Remark.Size = New System.Drawing.Size(166, 21)
        Me.txb_Remark.TabIndex = 9
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvList.ContextMenuStrip = Me.toolStripMenu
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.Location = New System.Drawing.Point(3, 0)
        Me.dgvList.MultiSelect = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvList.RowTemplate.Height = 23
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.Size = New System.Drawing.Size(953, 258)
        Me.dgvList.StandardTab = True
        Me.dgvList.TabIndex = 58
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.RichTextBox1.ContextMenuStrip = Me.EpfFileCrt
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Location = New System.Drawing.Point(3, 0)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(953, 258)
        Me.RichTextBox1.TabIndex = 53
        Me.RichTextBox1.Text = ""
        '
        'Frm_FixedAsset_Category_Mgr
        '
        Me.AcceptButton = Me.btm_Add
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(956, 357)
        Me.ContextMenuStrip = Me.toolStripMenu
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_FixedAsset_Category_Mgr"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "固定资产分类管理"
        Me.toolStripMenu.ResumeLayout(False)
        Me.EpfFileCrt.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        Me.toolStrip2.ResumeLayout(False)
        Me.toolStrip2.PerformLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents toolStrip2_MenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents blbl_CateCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 新增工序分类ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 修改汇总分类ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EpfFileCrt As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents splt_1 As System.Windows.Forms.Splitter
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents toolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_File_Delete As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_File_New As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator96 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_File_Open As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents toolStripSeparator97 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RBtn_List As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_File_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_File_SaveAs As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator98 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_File_Open_Folder As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_File_View As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_File_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator99 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator100 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_File_Edit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txb_Category As System.Windows.Forms.TextBox
    Friend WithEvents btn_Del As System.Windows.Forms.Button
    Friend WithEvents btn_Modify As System.Windows.Forms.Button
    Friend WithEvents btm_Add As System.Windows.Forms.Button
    Friend WithEvents cmb_Parent As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txb_Remark As System.Windows.Forms.TextBox
    Friend WithEvents dgvList As System.Windows.Forms.DataGridView
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

    Friend WithEvents toolStripSeparator101 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsb_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_EXL As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator102 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdFirstRow As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdUpper As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdLower As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdLastRow As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator103 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdPrintPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPageSetup As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelCategoryId As System.Windows.Forms.Label
    Friend WithEvents txt_CategoryId As System.Windows.Forms.TextBox
    Friend WithEvents LabelIsValid As System.Windows.Forms.Label
    Friend WithEvents cbo_IsValid As System.Windows.Forms.ComboBox
    Friend WithEvents LabelFindField As System.Windows.Forms.Label
    Friend WithEvents FindField_Cmb As System.Windows.Forms.ComboBox
End Class
