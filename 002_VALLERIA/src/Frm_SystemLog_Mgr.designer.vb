<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SystemLog_Mgr
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SystemLog_Mgr))
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextTableView = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextTextView = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemIdDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ParentItemIdDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemRemarkDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemTypeIdDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MaxValueDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SortHeightDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WarnedFlagDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EnableFlagDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CreatorDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CreateDateDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModifierDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModifyDateDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.SplitMainArea = New System.Windows.Forms.SplitContainer()
        Me.CmdRefresh = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.CmdOutFile = New System.Windows.Forms.Button()
        Me.DataView = New System.Windows.Forms.DataGridView()
        Me.rtbDataView = New System.Windows.Forms.RichTextBox()
        Me.CopyContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuMagnify = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuShrink = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuRecovery = New System.Windows.Forms.ToolStripMenuItem()
        Me.Out_Dg = New System.Windows.Forms.FolderBrowserDialog()
        Me.DataContextMenu.SuspendLayout()
        Me.SplitMainArea.Panel1.SuspendLayout()
        Me.SplitMainArea.Panel2.SuspendLayout()
        Me.SplitMainArea.SuspendLayout()
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CopyContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuItem1.Text = "表格视图"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuItem2.Text = "文本视图"
        '
        'DataContextMenu
        '
        Me.DataContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextTableView, Me.ContextTextView})
        Me.DataContextMenu.Name = "DataContextMenu"
        Me.DataContextMenu.Size = New System.Drawing.Size(125, 48)
        '
        'ContextTableView
        '
        Me.ContextTableView.Name = "ContextTableView"
        Me.ContextTableView.Size = New System.Drawing.Size(124, 22)
        Me.ContextTableView.Text = "表格视图"
        '
        'ContextTextView
        '
        Me.ContextTextView.Name = "ContextTextView"
        Me.ContextTextView.Size = New System.Drawing.Size(124, 22)
        Me.ContextTextView.Text = "文本视图"
        '
        'ItemIdDataGridViewTextBoxColumn
        '
        Me.ItemIdDataGridViewTextBoxColumn.Name = "ItemIdDataGridViewTextBoxColumn"
        '
        'ItemNameDataGridViewTextBoxColumn
        '
        Me.ItemNameDataGridViewTextBoxColumn.Name = "ItemNameDataGridViewTextBoxColumn"
        '
        'ParentItemIdDataGridViewTextBoxColumn
        '
        Me.ParentItemIdDataGridViewTextBoxColumn.Name = "ParentItemIdDataGridViewTextBoxColumn"
        '
        'ItemRemarkDataGridViewTextBoxColumn
        '
        Me.ItemRemarkDataGridViewTextBoxColumn.Name = "ItemRemarkDataGridViewTextBoxColumn"
        '
        'ItemTypeIdDataGridViewTextBoxColumn
        '
        Me.ItemTypeIdDataGridViewTextBoxColumn.Name = "ItemTypeIdDataGridViewTextBoxColumn"
        '
        'MaxValueDataGridViewTextBoxColumn
        '
        Me.MaxValueDataGridViewTextBoxColumn.Name = "MaxValueDataGridViewTextBoxColumn"
        '
        'SortHeightDataGridViewTextBoxColumn
        '
        Me.SortHeightDataGridViewTextBoxColumn.Name = "SortHeightDataGridViewTextBoxColumn"
        '
        'WarnedFlagDataGridViewTextBoxColumn
        '
        Me.WarnedFlagDataGridViewTextBoxColumn.Name = "WarnedFlagDataGridViewTextBoxColumn"
        '
        'EnableFlagDataGridViewTextBoxColumn
        '
        Me.EnableFlagDataGridViewTextBoxColumn.Name = "EnableFlagDataGridViewTextBoxColumn"
        '
        'CreatorDataGridViewTextBoxColumn
        '
        Me.CreatorDataGridViewTextBoxColumn.Name = "CreatorDataGridViewTextBoxColumn"
        '
        'CreateDateDataGridViewTextBoxColumn
        '
        Me.CreateDateDataGridViewTextBoxColumn.Name = "CreateDateDataGridViewTextBoxColumn"
        '
        'ModifierDataGridViewTextBoxColumn
        '
        Me.ModifierDataGridViewTextBoxColumn.Name = "ModifierDataGridViewTextBoxColumn"
        '
        'ModifyDateDataGridViewTextBoxColumn
        '
        Me.ModifyDateDataGridViewTextBoxColumn.Name = "ModifyDateDataGridViewTextBoxColumn"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 308)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'SplitMainArea
        '
        Me.SplitMainArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMainArea.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitMainArea.IsSplitterFixed = True
        Me.SplitMainArea.Location = New System.Drawing.Point(0, 0)
        Me.SplitMainArea.Name = "SplitMainArea"
        Me.SplitMainArea.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitMainArea.Panel1
        '
        Me.SplitMainArea.Panel1.Controls.Add(Me.CmdRefresh)
        Me.SplitMainArea.Panel1.Controls.Add(Me.CmdClose)
        Me.SplitMainArea.Panel1.Controls.Add(Me.CmdOutFile)
        '
        'SplitMainArea.Panel2
        '
        Me.SplitMainArea.Panel2.Controls.Add(Me.DataView)
        Me.SplitMainArea.Panel2.Controls.Add(Me.rtbDataView)
        Me.SplitMainArea.Panel2.Controls.Add(Me.Splitter1)
        Me.SplitMainArea.Size = New System.Drawing.Size(988, 357)
        Me.SplitMainArea.SplitterDistance = 45
        Me.SplitMainArea.TabIndex = 2
        '
        'CmdRefresh
        '
        Me.CmdRefresh.Image = My.Resources.Resources.AppIcon_31
        Me.CmdRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdRefresh.Location = New System.Drawing.Point(34, 12)
        Me.CmdRefresh.Name = "CmdRefresh"
        Me.CmdRefresh.Size = New System.Drawing.Size(77, 24)
        Me.CmdRefresh.TabIndex = 1
        Me.CmdRefresh.Text = "刷新"
        Me.CmdRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdRefresh.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Image = My.Resources.Resources.AppIcon_87
        Me.CmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdClose.Location = New System.Drawing.Point(216, 12)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(77, 24)
        Me.CmdClose.TabIndex = 3
        Me.CmdClose.Text = "关闭"
        Me.CmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'CmdOutFile
        '
        Me.CmdOutFile.Location = New System.Drawing.Point(117, 12)
        Me.CmdOutFile.Name = "CmdOutFile"
        Me.CmdOutFile.Size = New System.Drawing.Size(93, 24)
        Me.CmdOutFile.TabIndex = 2
        Me.CmdOutFile.Text = "导出"
        Me.CmdOutFile.UseVisualStyleBackColor = True
        '
        'DataView
        '
        Me.DataView.AllowUserToAddRows = False
        Me.DataView.AllowUserToDeleteRows = False
        Me.DataView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataView.ContextMenuStrip = Me.DataContextMenu
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataView.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataView.Location = New System.Drawing.Point(3, 0)
        Me.DataView.Name = "DataView"
        Me.DataView.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataView.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataView.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataView.RowTemplate.Height = 23
        Me.DataView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataView.Size = New System.Drawing.Size(985, 308)
        Me.DataView.StandardTab = True
        Me.DataView.TabIndex = 18
        '
        'rtbDataView
        '
        Me.rtbDataView.BackColor = System.Drawing.SystemColors.Window
        Me.rtbDataView.ContextMenuStrip = Me.CopyContextMenu
        Me.rtbDataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDataView.Location = New System.Drawing.Point(3, 0)
        Me.rtbDataView.Name = "rtbDataView"
        Me.rtbDataView.ReadOnly = True
        Me.rtbDataView.Size = New System.Drawing.Size(985, 308)
        Me.rtbDataView.TabIndex = 14
        Me.rtbDataView.Text = ""
        '
        'CopyContextMenu
        '
        Me.CopyContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuSelectAll, Me.ToolStripMenuCopy, Me.ToolStripMenuMagnify, Me.ToolStripMenuShrink, Me.ToolStripMenuRecovery})
        Me.CopyContextMenu.Name = "CopyContextMenu"
        Me.CopyContextMenu.Size = New System.Drawing.Size(146, 114)
        '
        'ToolStripMenuSelectAll
        '
        Me.ToolStripMenuSelectAll.Name = "ToolStripMenuSelectAll"
        Me.ToolStripMenuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuSelectAll.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuSelectAll.Text = "全选"
        '
        'ToolStripMenuCopy
        '
        Me.ToolStripMenuCopy.Name = "ToolStripMenuCopy"
        Me.ToolStripMenuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ToolStripMenuCopy.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuCopy.Text = "复制"
        '
        'ToolStripMenuMagnify
        '
        Me.ToolStripMenuMagnify.Name = "ToolStripMenuMagnify"
        Me.ToolStripMenuMagnify.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuMagnify.Text = "放大字体"
        '
        'ToolStripMenuShrink
        '
        Me.ToolStripMenuShrink.Name = "ToolStripMenuShrink"
        Me.ToolStripMenuShrink.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuShrink.Text = "缩小字体"
        '
        'ToolStripMenuRecovery
        '
        Me.ToolStripMenuRecovery.Name = "ToolStripMenuRecovery"
        Me.ToolStripMenuRecovery.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuRecovery.Text = "恢复默认"
        '
        'Frm_SystemLog_Mgr
        '
        Me.AcceptButton = Me.CmdRefresh
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(988, 357)
        Me.ContextMenuStrip = Me.DataContextMenu
        Me.Controls.Add(Me.SplitMainArea)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_SystemLog_Mgr"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "数据导出"
        Me.DataContextMenu.ResumeLayout(False)
        Me.SplitMainArea.Panel1.ResumeLayout(False)
        Me.SplitMainArea.Panel2.ResumeLayout(False)
        Me.SplitMainArea.ResumeLayout(False)
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CopyContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextTableView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextTextView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemIdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParentItemIdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemRemarkDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemTypeIdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxValueDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SortHeightDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarnedFlagDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EnableFlagDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreatorDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreateDateDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModifierDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModifyDateDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents SplitMainArea As System.Windows.Forms.SplitContainer
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdOutFile As System.Windows.Forms.Button
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents CmdRefresh As System.Windows.Forms.Button
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
End Class
