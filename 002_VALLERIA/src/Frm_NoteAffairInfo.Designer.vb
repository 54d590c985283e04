Partial Class Frm_NoteAffairInfo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_NoteAffairInfo))
        Dim DataGridViewCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle = New DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As DataGridViewCellStyle = New DataGridViewCellStyle
        Me.ContextMenuStripEditor = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditorMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditorMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CancelAllDiagnosisMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditorMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.EditorMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditorMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditorMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditorSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.NewWindowMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditorMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditorSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.FindMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditorMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditorSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsDefaultMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.SplitContainerRight = New System.Windows.Forms.SplitContainer
        Me.SummaryButton = New System.Windows.Forms.Button
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.SettingsButton = New System.Windows.Forms.Button
        Me.RefreshButton = New System.Windows.Forms.Button
        Me.ResetButton = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.PrintButton = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ContextMenuStripGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GridOpenFileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GridMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.GridMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainerEditor = New System.Windows.Forms.SplitContainer
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ToolStripEditor = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.DropDownMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DropDownMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.DropDownMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.RichTextBoxNote = New rtbPrint.rtbPrintCtrl.rtbPrintCtrl
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.ContextMenuStripTree = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowSelectedMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TreeMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainerMain = New System.Windows.Forms.SplitContainer
        Me.SplitContainerLeft = New System.Windows.Forms.SplitContainer
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ContextMenuStripForm = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HideSelectedMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RestoreAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowHiddenMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HideAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FolderBrowserDialog2 = New System.Windows.Forms.FolderBrowserDialog
        Me.ContextMenuStripEditor.SuspendLayout()
        Me.SplitContainerRight.Panel1.SuspendLayout()
        Me.SplitContainerRight.Panel2.SuspendLayout()
        Me.SplitContainerRight.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripGrid.SuspendLayout()
        Me.SplitContainerEditor.Panel1.SuspendLayout()
        Me.SplitContainerEditor.Panel2.SuspendLayout()
        Me.SplitContainerEditor.SuspendLayout()
        Me.ToolStripEditor.SuspendLayout()
        Me.ContextMenuStripTree.SuspendLayout()
        Me.SplitContainerMain.Panel1.SuspendLayout()
        Me.SplitContainerMain.Panel2.SuspendLayout()
        Me.SplitContainerMain.SuspendLayout()
        Me.SplitContainerLeft.Panel1.SuspendLayout()
        Me.SplitContainerLeft.Panel2.SuspendLayout()
        Me.SplitContainerLeft.SuspendLayout()
        Me.ContextMenuStripForm.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStripEditor
        '
        Me.ContextMenuStripEditor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditorMenuItem1, Me.EditorMenuItem2, Me.EditorSeparator1, Me.CopyMenuItem, Me.CutMenuItem, Me.PasteMenuItem, Me.CancelAllDiagnosisMenuItem, Me.EditorMenuItem3, Me.OpenFileMenuItem, Me.EditorSeparator2, Me.EditorMenuItem4, Me.EditorMenuItem5, Me.EditorMenuItem6, Me.EditorSeparator3, Me.NewWindowMenuItem, Me.EditorMenuItem7, Me.PrintMenuItem, Me.EditorSeparator4, Me.FindMenuItem, Me.EditorMenuItem8, Me.EditorSeparator5, Me.ExitMenuItem, Me.SaveAsDefaultMenuItem})
        Me.ContextMenuStripEditor.Name = "ContextMenuStripEditor"
        Me.ContextMenuStripEditor.Size = New System.Drawing.Size(200, 430)
        '
        'EditorMenuItem1
        '
        Me.EditorMenuItem1.Image = My.Resources.Resources.AppIcon_91
        Me.EditorMenuItem1.Name = "EditorMenuItem1"
        Me.EditorMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.EditorMenuItem1.Size = New System.Drawing.Size(199, 22)
        Me.EditorMenuItem1.Text = "字体(&F)"
        '
        'EditorMenuItem2
        '
        Me.EditorMenuItem2.Image = My.Resources.Resources.AppIcon_92
        Me.EditorMenuItem2.Name = "EditorMenuItem2"
        Me.EditorMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.EditorMenuItem2.Size = New System.Drawing.Size(199, 22)
        Me.EditorMenuItem2.Text = "字体颜色(&C)"
        '
        'EditorSeparator1
        '
        Me.EditorSeparator1.Name = "EditorSeparator1"
        Me.EditorSeparator1.Size = New System.Drawing.Size(196, 6)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Image = CType(resources.GetObject("CopyMenuItem.Image"), System.Drawing.Image)
        Me.CopyMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyMenuItem.Name = "CopyMenuItem"
        Me.CopyMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CopyMenuItem.Text = "复制(&C)"
        '
        'CutMenuItem
        '
        Me.CutMenuItem.Image = CType(resources.GetObject("CutMenuItem.Image"), System.Drawing.Image)
        Me.CutMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutMenuItem.Name = "CutMenuItem"
        Me.CutMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CutMenuItem.Text = "剪切(&X)"
        '
        'PasteMenuItem
        '
        Me.PasteMenuItem.Image = CType(resources.GetObject("PasteMenuItem.Image"), System.Drawing.Image)
        Me.PasteMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteMenuItem.Name = "PasteMenuItem"
        Me.PasteMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PasteMenuItem.Text = "粘贴(&V)"
        '
        'CancelAllDiagnosisMenuItem
        '
        Me.CancelAllDiagnosisMenuItem.Name = "CancelAllDiagnosisMenuItem"
        Me.CancelAllDiagnosisMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.CancelAllDiagnosisMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CancelAllDiagnosisMenuItem.Text = "全选(&A)"
        '
        'EditorMenuItem3
        '
        Me.EditorMenuItem3.Name = "EditorMenuItem3"
        Me.EditorMenuItem3.Size = New System.Drawing.Size(199, 22)
        Me.EditorMenuItem3.Text = "清除"
        '
        'OpenFileMenuItem
        '
        Me.OpenFileMenuItem.Image = My.Resources.Resources.AppIcon_08
        Me.OpenFileMenuItem.Name = "OpenFileMenuItem"
        Me.OpenFileMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.OpenFileMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.OpenFileMenuItem.Text = "插入日期(&D)"
        '
        'EditorSeparator2
        '
        Me.EditorSeparator2.Name = "EditorSeparator2"
        Me.EditorSeparator2.Size = New System.Drawing.Size(196, 6)
        '
        'EditorMenuItem4
        '
        Me.EditorMenuItem4.Name = "EditorMenuItem4"
        Me.EditorMenuItem4.Size = New System.Drawing.Size(199, 22)
        Me.EditorMenuItem4.Text = "放大"
        '
        'EditorMenuItem5
        '
        Me.EditorMenuItem5.Name = "EditorMenuItem5"
        Me.EditorMenuItem5.Size = New System.Drawing.Size(199, 22)
        Me.EditorMenuItem5.Text = "缩小"
        '
        'EditorMenuItem6
        '
        Me.EditorMenuItem6.Name = "EditorMenuItem6"
        Me.EditorMenuItem6.Size = New System.Drawing.Size(199, 22)
        Me.EditorMenuItem6.Text = "还原"
        '
        'EditorSeparator3
        '
        Me.EditorSeparator3.Name = "EditorSeparator3"
        Me.EditorSeparator3.Size = New System.Drawing.Size(196, 6)
        '
        'NewWindowMenuItem
        '
        Me.NewWindowMenuItem.Image = CType(resources.GetObject("NewWindowMenuItem.Image"), System.Drawing.Image)
        Me.NewWindowMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewWindowMenuItem.Name = "NewWindowMenuItem"
        Me.NewWindowMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.NewWindowMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.NewWindowMenuItem.Text = "打印预览(&W)"
        '
        'EditorMenuItem7
        '
        Me.EditorMenuItem7.Name = "EditorMenuItem7"
        Me.EditorMenuItem7.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.EditorMenuItem7.Size = New System.Drawing.Size(199, 22)
        Me.EditorMenuItem7.Text = "页面设置(&T)"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Image = CType(resources.GetObject("PrintMenuItem.Image"), System.Drawing.Image)
        Me.PrintMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PrintMenuItem.Text = "打印(&P)"
        '
        'EditorSeparator4
        '
        Me.EditorSeparator4.Name = "EditorSeparator4"
        Me.EditorSeparator4.Size = New System.Drawing.Size(196, 6)
        '
        'FindMenuItem
        '
        Me.FindMenuItem.Image = My.Resources.Resources.AppIcon_01
        Me.FindMenuItem.Name = "FindMenuItem"
        Me.FindMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FindMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.FindMenuItem.Text = "查找(&F)"
        '
        'EditorMenuItem8
        '
        Me.EditorMenuItem8.Name = "EditorMenuItem8"
        Me.EditorMenuItem8.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.EditorMenuItem8.Size = New System.Drawing.Size(199, 22)
        Me.EditorMenuItem8.Text = "替换(&H)"
        '
        'EditorSeparator5
        '
        Me.EditorSeparator5.Name = "EditorSeparator5"
        Me.EditorSeparator5.Size = New System.Drawing.Size(196, 6)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "ExitMenuItem"
        Me.ExitMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.ExitMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ExitMenuItem.Text = "另存为(&E)"
        '
        'SaveAsDefaultMenuItem
        '
        Me.SaveAsDefaultMenuItem.Name = "SaveAsDefaultMenuItem"
        Me.SaveAsDefaultMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveAsDefaultMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.SaveAsDefaultMenuItem.Text = "保存(&S)"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.AllowCurrentPage = True
        Me.PrintDialog1.AllowSelection = True
        Me.PrintDialog1.AllowSomePages = True
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.PrintToFile = True
        Me.PrintDialog1.ShowHelp = True
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
        Me.PrintDocument1.OriginAtMargins = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(276, 23)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(211, 21)
        Me.TextBox1.TabIndex = 36
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "yyyy/MM/dd"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(177, 23)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(90, 21)
        Me.DateTimePicker1.TabIndex = 35
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'SplitContainerRight
        '
        Me.SplitContainerRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerRight.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerRight.IsSplitterFixed = True
        Me.SplitContainerRight.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerRight.Name = "SplitContainerRight"
        Me.SplitContainerRight.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerRight.Panel1
        '
        Me.SplitContainerRight.Panel1.Controls.Add(Me.SettingsButton)
        Me.SplitContainerRight.Panel1.Controls.Add(Me.DeleteButton)
        Me.SplitContainerRight.Panel1.Controls.Add(Me.ResetButton)
        Me.SplitContainerRight.Panel1.Controls.Add(Me.Button1)
        Me.SplitContainerRight.Panel1.Controls.Add(Me.RefreshButton)
        Me.SplitContainerRight.Panel1.Controls.Add(Me.TextBox1)
        Me.SplitContainerRight.Panel1.Controls.Add(Me.DateTimePicker1)
        Me.SplitContainerRight.Panel1.Controls.Add(Me.SummaryButton)
        Me.SplitContainerRight.Panel1.Controls.Add(Me.Button2)
        Me.SplitContainerRight.Panel1.Controls.Add(Me.PrintButton)
        '
        'SplitContainerRight.Panel2
        '
        Me.SplitContainerRight.Panel2.Controls.Add(Me.DataGridView1)
        Me.SplitContainerRight.Panel2.Controls.Add(Me.SplitContainerEditor)
        Me.SplitContainerRight.Size = New System.Drawing.Size(948, 471)
        Me.SplitContainerRight.SplitterDistance = 57
        Me.SplitContainerRight.SplitterWidth = 1
        Me.SplitContainerRight.TabIndex = 0
        '
        'SettingsButton
        '
        Me.SettingsButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SettingsButton.Location = New System.Drawing.Point(725, 22)
        Me.SettingsButton.Name = "SettingsButton"
        Me.SettingsButton.Size = New System.Drawing.Size(93, 24)
        Me.SettingsButton.TabIndex = 6
        Me.SettingsButton.Text = "导出"
        Me.SettingsButton.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Location = New System.Drawing.Point(575, 22)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(64, 24)
        Me.DeleteButton.TabIndex = 4
        Me.DeleteButton.Text = "删除"
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'ResetButton
        '
        Me.ResetButton.Image = My.Resources.Resources.AppIcon_18
        Me.ResetButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ResetButton.Location = New System.Drawing.Point(15, 21)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(74, 24)
        Me.ResetButton.TabIndex = 40
        Me.ResetButton.Text = "新建(&N)"
        Me.ResetButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.AppIcon_31
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(645, 22)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(77, 24)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "查找"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'RefreshButton
        '
        Me.RefreshButton.Image = My.Resources.Resources.AppIcon_68
        Me.RefreshButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RefreshButton.Location = New System.Drawing.Point(493, 22)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(76, 24)
        Me.RefreshButton.TabIndex = 3
        Me.RefreshButton.Text = "刷新(&R)"
        Me.RefreshButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RefreshButton.UseVisualStyleBackColor = True
        '
        'SummaryButton
        '
        Me.SummaryButton.Image = My.Resources.Resources.AppIcon_87
        Me.SummaryButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SummaryButton.Location = New System.Drawing.Point(822, 22)
        Me.SummaryButton.Name = "SummaryButton"
        Me.SummaryButton.Size = New System.Drawing.Size(77, 24)
        Me.SummaryButton.TabIndex = 7
        Me.SummaryButton.Text = "关闭"
        Me.SummaryButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SummaryButton.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.AppIcon_16
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(95, 21)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(74, 24)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "清空"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PrintButton
        '
        Me.PrintButton.Image = My.Resources.Resources.AppIcon_67
        Me.PrintButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PrintButton.Location = New System.Drawing.Point(15, 21)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(74, 24)
        Me.PrintButton.TabIndex = 1
        Me.PrintButton.Text = "保存(&S)"
        Me.PrintButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PrintButton.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStripGrid
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(948, 413)
        Me.DataGridView1.StandardTab = True
        Me.DataGridView1.TabIndex = 68
        '
        'ContextMenuStripGrid
        '
        Me.ContextMenuStripGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GridOpenFileMenuItem, Me.GridMenuItem2, Me.GridMenuItem3})
        Me.ContextMenuStripGrid.Name = "ContextMenuStripGrid"
        Me.ContextMenuStripGrid.Size = New System.Drawing.Size(149, 70)
        '
        'GridOpenFileMenuItem
        '
        Me.GridOpenFileMenuItem.Name = "GridOpenFileMenuItem"
        Me.GridOpenFileMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.GridOpenFileMenuItem.Text = "编辑"
        '
        'GridMenuItem2
        '
        Me.GridMenuItem2.Name = "GridMenuItem2"
        Me.GridMenuItem2.Size = New System.Drawing.Size(148, 22)
        Me.GridMenuItem2.Text = "删除"
        '
        'GridMenuItem3
        '
        Me.GridMenuItem3.Name = "GridMenuItem3"
        Me.GridMenuItem3.Size = New System.Drawing.Size(148, 22)
        Me.GridMenuItem3.Text = "新建"
        '
        'SplitContainerEditor
        '
        Me.SplitContainerEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerEditor.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerEditor.IsSplitterFixed = True
        Me.SplitContainerEditor.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerEditor.Name = "SplitContainerEditor"
        Me.SplitContainerEditor.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerEditor.Panel1
        '
        Me.SplitContainerEditor.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainerEditor.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainerEditor.Panel1.Controls.Add(Me.ToolStripEditor)
        '
        'SplitContainerEditor.Panel2
        '
        Me.SplitContainerEditor.Panel2.Controls.Add(Me.RichTextBoxNote)
        Me.SplitContainerEditor.Size = New System.Drawing.Size(948, 413)
        Me.SplitContainerEditor.SplitterWidth = 1
        Me.SplitContainerEditor.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(13, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(461, 12)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(509, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 14)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStripEditor
        '
        Me.ToolStripEditor.AllowMerge = False
        Me.ToolStripEditor.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripEditor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripButton10, Me.ToolStripButton11, Me.ToolStripButton12, Me.ToolStripButton13, Me.ToolStripButton14, Me.ToolStripButton15, Me.ToolStripButton16, Me.ToolStripButton17, Me.ToolStripButton18, Me.ToolStripButton19, Me.ToolStripDropDownButton1})
        Me.ToolStripEditor.Location = New System.Drawing.Point(10, 5)
        Me.ToolStripEditor.Name = "ToolStripEditor"
        Me.ToolStripEditor.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripEditor.Size = New System.Drawing.Size(478, 25)
        Me.ToolStripEditor.TabIndex = 40
        Me.ToolStripEditor.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.AppIcon_126
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "保存"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.AppIcon_39
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "背景颜色"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = My.Resources.Resources.AppIcon_91
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "字体"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = My.Resources.Resources.AppIcon_92
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "字体颜色"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.CheckOnClick = True
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = My.Resources.Resources.AppIcon_82
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "粗体"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.CheckOnClick = True
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = My.Resources.Resources.AppIcon_93
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "斜体"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.CheckOnClick = True
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = My.Resources.Resources.AppIcon_140
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "下划线"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.CheckOnClick = True
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = My.Resources.Resources.AppIcon_90
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "删除线"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.CheckOnClick = True
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = My.Resources.Resources.AppIcon_124
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "左对齐"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.CheckOnClick = True
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = My.Resources.Resources.AppIcon_85
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton10.Text = "居中"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.CheckOnClick = True
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = My.Resources.Resources.AppIcon_143
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "右对齐"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.CheckOnClick = True
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = My.Resources.Resources.AppIcon_142
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton12.Text = "项目符号"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = My.Resources.Resources.AppIcon_99
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton13.Text = "撤销"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Image = My.Resources.Resources.AppIcon_100
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton14.Text = "重做"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = My.Resources.Resources.AppIcon_101
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton15.Text = "放大"
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton16.Image = My.Resources.Resources.AppIcon_141
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton16.Text = "缩小"
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton17.Image = My.Resources.Resources.AppIcon_121
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton17.Text = "还原"
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton18.Image = My.Resources.Resources.AppIcon_08
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton18.Text = "插入日期"
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton19.Image = My.Resources.Resources.AppIcon_01
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton19.Text = "查找"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DropDownMenuItem1, Me.DropDownMenuItem2, Me.DropDownMenuItem3})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.AppIcon_120
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripDropDownButton1.Text = "打印"
        '
        'DropDownMenuItem1
        '
        Me.DropDownMenuItem1.Image = My.Resources.Resources.AppIcon_119
        Me.DropDownMenuItem1.Name = "DropDownMenuItem1"
        Me.DropDownMenuItem1.Size = New System.Drawing.Size(124, 22)
        Me.DropDownMenuItem1.Text = "打印预览"
        '
        'DropDownMenuItem2
        '
        Me.DropDownMenuItem2.Image = My.Resources.Resources.AppIcon_118
        Me.DropDownMenuItem2.Name = "DropDownMenuItem2"
        Me.DropDownMenuItem2.Size = New System.Drawing.Size(124, 22)
        Me.DropDownMenuItem2.Text = "页面设置"
        '
        'DropDownMenuItem3
        '
        Me.DropDownMenuItem3.Image = My.Resources.Resources.AppIcon_120
        Me.DropDownMenuItem3.Name = "DropDownMenuItem3"
        Me.DropDownMenuItem3.Size = New System.Drawing.Size(124, 22)
        Me.DropDownMenuItem3.Text = "打印"
        '
        'RichTextBoxNote
        '
        Me.RichTextBoxNote.ContextMenuStrip = Me.ContextMenuStripEditor
        Me.RichTextBoxNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBoxNote.EnableAutoDragDrop = True
        Me.RichTextBoxNote.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RichTextBoxNote.HideSelection = False
        Me.RichTextBoxNote.Location = New System.Drawing.Point(0, 0)
        Me.RichTextBoxNote.Name = "RichTextBoxNote"
        Me.RichTextBoxNote.Size = New System.Drawing.Size(948, 362)
        Me.RichTextBoxNote.TabIndex = 69
        Me.RichTextBoxNote.Text = ""
        '
        'TreeView1
        '
        Me.TreeView1.ContextMenuStrip = Me.ContextMenuStripTree
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(190, 435)
        Me.TreeView1.TabIndex = 2
        '
        'ContextMenuStripTree
        '
        Me.ContextMenuStripTree.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowSelectedMenuItem, Me.TreeMenuItem2})
        Me.ContextMenuStripTree.Name = "ContextMenuStripTree"
        Me.ContextMenuStripTree.Size = New System.Drawing.Size(125, 48)
        '
        'ShowSelectedMenuItem
        '
        Me.ShowSelectedMenuItem.Name = "ShowSelectedMenuItem"
        Me.ShowSelectedMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.ShowSelectedMenuItem.Text = "全部展开"
        '
        'TreeMenuItem2
        '
        Me.TreeMenuItem2.Name = "TreeMenuItem2"
        Me.TreeMenuItem2.Size = New System.Drawing.Size(124, 22)
        Me.TreeMenuItem2.Text = "全部收缩"
        '
        'SplitContainerMain
        '
        Me.SplitContainerMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerMain.IsSplitterFixed = True
        Me.SplitContainerMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerMain.Name = "SplitContainerMain"
        '
        'SplitContainerMain.Panel1
        '
        Me.SplitContainerMain.Panel1.Controls.Add(Me.SplitContainerLeft)
        '
        'SplitContainerMain.Panel2
        '
        Me.SplitContainerMain.Panel2.Controls.Add(Me.SplitContainerRight)
        Me.SplitContainerMain.Size = New System.Drawing.Size(1142, 471)
        Me.SplitContainerMain.SplitterDistance = 190
        Me.SplitContainerMain.TabIndex = 2
        '
        'SplitContainerLeft
        '
        Me.SplitContainerLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerLeft.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerLeft.IsSplitterFixed = True
        Me.SplitContainerLeft.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerLeft.Name = "SplitContainerLeft"
        Me.SplitContainerLeft.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerLeft.Panel1
        '
        Me.SplitContainerLeft.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainerLeft.Panel1.Controls.Add(Me.ComboBox1)
        Me.SplitContainerLeft.Panel1.Controls.Add(Me.Label3)
        '
        'SplitContainerLeft.Panel2
        '
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.TreeView1)
        Me.SplitContainerLeft.Size = New System.Drawing.Size(190, 471)
        Me.SplitContainerLeft.SplitterDistance = 35
        Me.SplitContainerLeft.SplitterWidth = 1
        Me.SplitContainerLeft.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(129, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "年"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox1
        '
        Me.ComboBox1.DisplayMember = ""
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(65, 9)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(61, 20)
        Me.ComboBox1.TabIndex = 34
        Me.ComboBox1.ValueMember = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(32, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "年份"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        '
        'ContextMenuStripForm
        '
        Me.ContextMenuStripForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HideSelectedMenuItem, Me.RestoreAllMenuItem, Me.ShowHiddenMenuItem, Me.HideAllMenuItem})
        Me.ContextMenuStripForm.Name = "ContextMenuStripForm"
        Me.ContextMenuStripForm.Size = New System.Drawing.Size(256, 92)
        '
        'HideSelectedMenuItem
        '
        Me.HideSelectedMenuItem.Name = "HideSelectedMenuItem"
        Me.HideSelectedMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.HideSelectedMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.HideSelectedMenuItem.Text = "全部隐藏选择项"
        '
        'RestoreAllMenuItem
        '
        Me.RestoreAllMenuItem.Name = "RestoreAllMenuItem"
        Me.RestoreAllMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.RestoreAllMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.RestoreAllMenuItem.Text = "恢复所有选择项"
        '
        'ShowHiddenMenuItem
        '
        Me.ShowHiddenMenuItem.Name = "ShowHiddenMenuItem"
        Me.ShowHiddenMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ShowHiddenMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.ShowHiddenMenuItem.Text = "显示隐藏所有选择项"
        '
        'HideAllMenuItem
        '
        Me.HideAllMenuItem.Name = "HideAllMenuItem"
        Me.HideAllMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.HideAllMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.HideAllMenuItem.Text = "隐藏所有选择项"
        '
        'Frm_NoteAffairInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1142, 471)
        Me.ContextMenuStrip = Me.ContextMenuStripForm
        Me.Controls.Add(Me.SplitContainerMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_NoteAffairInfo"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "我的记事本"
        Me.ContextMenuStripEditor.ResumeLayout(False)
        Me.SplitContainerRight.Panel1.ResumeLayout(False)
        Me.SplitContainerRight.Panel1.PerformLayout()
        Me.SplitContainerRight.Panel2.ResumeLayout(False)
        Me.SplitContainerRight.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripGrid.ResumeLayout(False)
        Me.SplitContainerEditor.Panel1.ResumeLayout(False)
        Me.SplitContainerEditor.Panel1.PerformLayout()
        Me.SplitContainerEditor.Panel2.ResumeLayout(False)
        Me.SplitContainerEditor.ResumeLayout(False)
        Me.ToolStripEditor.ResumeLayout(False)
        Me.ToolStripEditor.PerformLayout()
        Me.ContextMenuStripTree.ResumeLayout(False)
        Me.SplitContainerMain.Panel1.ResumeLayout(False)
        Me.SplitContainerMain.Panel2.ResumeLayout(False)
        Me.SplitContainerMain.ResumeLayout(False)
        Me.SplitContainerLeft.Panel1.ResumeLayout(False)
        Me.SplitContainerLeft.Panel1.PerformLayout()
        Me.SplitContainerLeft.Panel2.ResumeLayout(False)
        Me.SplitContainerLeft.ResumeLayout(False)
        Me.ContextMenuStripForm.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
