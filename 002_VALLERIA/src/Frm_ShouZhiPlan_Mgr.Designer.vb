<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ShouZhiPlan_Mgr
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ShouZhiPlan_Mgr))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.CmdRefresh = New System.Windows.Forms.Button()
        Me.CmdDelete = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.CmdAdd = New System.Windows.Forms.Button()
        Me.DataView = New System.Windows.Forms.DataGridView()
        Me.rtbDataView = New System.Windows.Forms.RichTextBox()
        Me.CopyContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuMagnify = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuShrink = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuRecovery = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextTableView = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextTextView = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CopyContextMenu.SuspendLayout()
        Me.DataContextMenu.SuspendLayout()
        Me.SuspendLayout()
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdRefresh)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdDelete)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdClose)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdAdd)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataView)
        Me.SplitContainer1.Panel2.Controls.Add(Me.rtbDataView)
        Me.SplitContainer1.Size = New System.Drawing.Size(958, 384)
        Me.SplitContainer1.SplitterDistance = 46
        Me.SplitContainer1.TabIndex = 0
        '
        'CmdRefresh
        '
        Me.CmdRefresh.Image = My.Resources.Resources.AppIcon_31
        Me.CmdRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdRefresh.Location = New System.Drawing.Point(124, 11)
        Me.CmdRefresh.Name = "CmdRefresh"
        Me.CmdRefresh.Size = New System.Drawing.Size(77, 24)
        Me.CmdRefresh.TabIndex = 3
        Me.CmdRefresh.Text = "刷新(&R)"
        Me.CmdRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdRefresh.UseVisualStyleBackColor = True
        '
        'CmdDelete
        '
        Me.CmdDelete.Image = My.Resources.Resources.AppIcon_16
        Me.CmdDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdDelete.Location = New System.Drawing.Point(207, 11)
        Me.CmdDelete.Name = "CmdDelete"
        Me.CmdDelete.Size = New System.Drawing.Size(74, 24)
        Me.CmdDelete.TabIndex = 4
        Me.CmdDelete.Text = "刪除記錄(&D)"
        Me.CmdDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdDelete.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Image = My.Resources.Resources.AppIcon_87
        Me.CmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdClose.Location = New System.Drawing.Point(287, 12)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(74, 23)
        Me.CmdClose.TabIndex = 5
        Me.CmdClose.Text = "退出(&C)"
        Me.CmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'CmdAdd
        '
        Me.CmdAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdAdd.Location = New System.Drawing.Point(29, 11)
        Me.CmdAdd.Name = "CmdAdd"
        Me.CmdAdd.Size = New System.Drawing.Size(88, 24)
        Me.CmdAdd.TabIndex = 2
        Me.CmdAdd.Text = "增加(&A)"
        Me.CmdAdd.UseVisualStyleBackColor = True
        '
        'DataView
        '
        Me.DataView.AllowUserToAddRows = False
        Me.DataView.AllowUserToDeleteRows = False
        Me.DataView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.DataView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.False
        Me.DataView.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataView.Location = New System.Drawing.Point(0, 0)
        Me.DataView.MultiSelect = False
        Me.DataView.Name = "DataView"
        Me.DataView.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.DataView.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataView.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataView.RowTemplate.Height = 23
        Me.DataView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataView.Size = New System.Drawing.Size(958, 334)
        Me.DataView.StandardTab = True
        Me.DataView.TabIndex = 16
        '
        'rtbDataView
        '
        Me.rtbDataView.BackColor = System.Drawing.SystemColors.Window
        Me.rtbDataView.ContextMenuStrip = Me.CopyContextMenu
        Me.rtbDataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDataView.Location = New System.Drawing.Point(0, 0)
        Me.rtbDataView.Name = "rtbDataView"
        Me.rtbDataView.ReadOnly = True
        Me.rtbDataView.Size = New System.Drawing.Size(958, 334)
        Me.rtbDataView.TabIndex = 15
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
        Me.ToolStripMenuSelectAll.Text = "全部選取"
        '
        'ToolStripMenuCopy
        '
        Me.ToolStripMenuCopy.Name = "ToolStripMenuCopy"
        Me.ToolStripMenuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ToolStripMenuCopy.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuCopy.Text = "複製"
        '
        'ToolStripMenuMagnify
        '
        Me.ToolStripMenuMagnify.Name = "ToolStripMenuMagnify"
        Me.ToolStripMenuMagnify.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuMagnify.Text = "放大"
        '
        'ToolStripMenuShrink
        '
        Me.ToolStripMenuShrink.Name = "ToolStripMenuShrink"
        Me.ToolStripMenuShrink.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuShrink.Text = "縮小"
        '
        'ToolStripMenuRecovery
        '
        Me.ToolStripMenuRecovery.Name = "ToolStripMenuRecovery"
        Me.ToolStripMenuRecovery.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuRecovery.Text = "還原"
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
        Me.ContextTableView.Text = "表格視圖"
        '
        'ContextTextView
        '
        Me.ContextTextView.Name = "ContextTextView"
        Me.ContextTextView.Size = New System.Drawing.Size(124, 22)
        Me.ContextTextView.Text = "文字視圖"
        '
        'Frm_ShouZhiPlan_Mgr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(958, 384)
        Me.ContextMenuStrip = Me.DataContextMenu
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ShouZhiPlan_Mgr"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "計畫執行期程請款維護"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CopyContextMenu.ResumeLayout(False)
        Me.DataContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents CmdDelete As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdAdd As System.Windows.Forms.Button
    Friend WithEvents CmdRefresh As System.Windows.Forms.Button
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents DataContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextTableView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextTextView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
End Class
