<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_DiaryInfo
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_DiaryInfo))
        Me.lbTime = New System.Windows.Forms.Label
        Me.CopyContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuMagnify = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuShrink = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuRecovery = New System.Windows.Forms.ToolStripMenuItem
        Me.CmdClose = New System.Windows.Forms.Button
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdDelete = New System.Windows.Forms.Button
        Me.txtDiaryInfo = New System.Windows.Forms.RichTextBox
        Me.CopyContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbTime
        '
        Me.lbTime.AutoSize = True
        Me.lbTime.Font = New System.Drawing.Font("黑体", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lbTime.ForeColor = System.Drawing.Color.Red
        Me.lbTime.Location = New System.Drawing.Point(22, 7)
        Me.lbTime.Name = "lbTime"
        Me.lbTime.Size = New System.Drawing.Size(37, 14)
        Me.lbTime.TabIndex = 20
        Me.lbTime.Text = "Label"
        Me.lbTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CopyContextMenu
        '
        Me.CopyContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuSelectAll, Me.ToolStripMenuCopy, Me.ToolStripMenuMagnify, Me.ToolStripMenuShrink, Me.ToolStripMenuRecovery})
        Me.CopyContextMenu.Name = "CopyContextMenu"
        Me.CopyContextMenu.Size = New System.Drawing.Size(150, 114)
        '
        'ToolStripMenuSelectAll
        '
        Me.ToolStripMenuSelectAll.Name = "ToolStripMenuSelectAll"
        Me.ToolStripMenuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuSelectAll.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuSelectAll.Text = "全选(&A)"
        '
        'ToolStripMenuCopy
        '
        Me.ToolStripMenuCopy.Name = "ToolStripMenuCopy"
        Me.ToolStripMenuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ToolStripMenuCopy.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuCopy.Text = "复制(&C)"
        '
        'ToolStripMenuMagnify
        '
        Me.ToolStripMenuMagnify.Name = "ToolStripMenuMagnify"
        Me.ToolStripMenuMagnify.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.ToolStripMenuMagnify.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuMagnify.Text = "放大字体(&B)"
        '
        'ToolStripMenuShrink
        '
        Me.ToolStripMenuShrink.Name = "ToolStripMenuShrink"
        Me.ToolStripMenuShrink.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.ToolStripMenuShrink.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuShrink.Text = "缩小字体(&M)"
        '
        'ToolStripMenuRecovery
        '
        Me.ToolStripMenuRecovery.Name = "ToolStripMenuRecovery"
        Me.ToolStripMenuRecovery.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ToolStripMenuRecovery.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuRecovery.Text = "恢复默认字体(&R)"
        '
        'CmdClose
        '
        Me.CmdClose.Image = My.Resources.Resources.AppIcon_87
        Me.CmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdClose.Location = New System.Drawing.Point(578, 91)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(74, 23)
        Me.CmdClose.TabIndex = 4
        Me.CmdClose.Text = "关闭(&X)"
        Me.CmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'CmdSave
        '
        Me.CmdSave.Image = My.Resources.Resources.AppIcon_67
        Me.CmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSave.Location = New System.Drawing.Point(578, 33)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(74, 24)
        Me.CmdSave.TabIndex = 2
        Me.CmdSave.Text = "保存(&S)"
        Me.CmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdSave.UseVisualStyleBackColor = True
        '
        'CmdDelete
        '
        Me.CmdDelete.Image = My.Resources.Resources.AppIcon_16
        Me.CmdDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdDelete.Location = New System.Drawing.Point(578, 62)
        Me.CmdDelete.Name = "CmdDelete"
        Me.CmdDelete.Size = New System.Drawing.Size(74, 24)
        Me.CmdDelete.TabIndex = 3
        Me.CmdDelete.Text = "删除(&O)"
        Me.CmdDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdDelete.UseVisualStyleBackColor = True
        '
        'txtDiaryInfo
        '
        Me.txtDiaryInfo.BackColor = System.Drawing.SystemColors.Window
        Me.txtDiaryInfo.ContextMenuStrip = Me.CopyContextMenu
        Me.txtDiaryInfo.Location = New System.Drawing.Point(16, 34)
        Me.txtDiaryInfo.Name = "txtDiaryInfo"
        Me.txtDiaryInfo.Size = New System.Drawing.Size(546, 361)
        Me.txtDiaryInfo.TabIndex = 21
        Me.txtDiaryInfo.Text = ""
        '
        'Frm_DiaryInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 413)
        Me.Controls.Add(Me.txtDiaryInfo)
        Me.Controls.Add(Me.CmdDelete)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.lbTime)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_DiaryInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "详细记事信息"
        Me.CopyContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbTime As System.Windows.Forms.Label
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmdDelete As System.Windows.Forms.Button
    Friend WithEvents txtDiaryInfo As System.Windows.Forms.RichTextBox
End Class
