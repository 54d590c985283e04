<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Data_Tip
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Data_Tip))
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.txtInputPeriod = New System.Windows.Forms.ComboBox()
        Me.LabelIsEnabled = New System.Windows.Forms.Label()
        Me.CmdRecover = New System.Windows.Forms.Button()
        Me.CmdShrink = New System.Windows.Forms.Button()
        Me.CmdMagnify = New System.Windows.Forms.Button()
        Me.rtbDataView = New System.Windows.Forms.RichTextBox()
        Me.CopyContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuMagnify = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuShrink = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuRecovery = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(253, 282)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(64, 24)
        Me.CmdClose.TabIndex = 5
        Me.CmdClose.Text = "退 出"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'txtInputPeriod
        '
        Me.txtInputPeriod.DisplayMember = "备份日期"
        Me.txtInputPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtInputPeriod.FormattingEnabled = True
        Me.txtInputPeriod.Location = New System.Drawing.Point(115, 9)
        Me.txtInputPeriod.Name = "txtInputPeriod"
        Me.txtInputPeriod.Size = New System.Drawing.Size(153, 20)
        Me.txtInputPeriod.TabIndex = 8
        Me.txtInputPeriod.ValueMember = "备份日期"
        '
        'LabelIsEnabled
        '
        Me.LabelIsEnabled.Location = New System.Drawing.Point(49, 9)
        Me.LabelIsEnabled.Name = "LabelIsEnabled"
        Me.LabelIsEnabled.Size = New System.Drawing.Size(66, 20)
        Me.LabelIsEnabled.TabIndex = 7
        Me.LabelIsEnabled.Text = "起始时间:"
        Me.LabelIsEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdRecover
        '
        Me.CmdRecover.Location = New System.Drawing.Point(183, 281)
        Me.CmdRecover.Name = "CmdRecover"
        Me.CmdRecover.Size = New System.Drawing.Size(64, 24)
        Me.CmdRecover.TabIndex = 9
        Me.CmdRecover.Text = "还 原"
        Me.CmdRecover.UseVisualStyleBackColor = True
        '
        'CmdShrink
        '
        Me.CmdShrink.Location = New System.Drawing.Point(113, 281)
        Me.CmdShrink.Name = "CmdShrink"
        Me.CmdShrink.Size = New System.Drawing.Size(64, 24)
        Me.CmdShrink.TabIndex = 10
        Me.CmdShrink.Text = "缩 小"
        Me.CmdShrink.UseVisualStyleBackColor = True
        '
        'CmdMagnify
        '
        Me.CmdMagnify.Location = New System.Drawing.Point(43, 281)
        Me.CmdMagnify.Name = "CmdMagnify"
        Me.CmdMagnify.Size = New System.Drawing.Size(64, 24)
        Me.CmdMagnify.TabIndex = 11
        Me.CmdMagnify.Text = "放 大"
        Me.CmdMagnify.UseVisualStyleBackColor = True
        '
        'rtbDataView
        '
        Me.rtbDataView.BackColor = System.Drawing.SystemColors.Window
        Me.rtbDataView.ContextMenuStrip = Me.CopyContextMenu
        Me.rtbDataView.Location = New System.Drawing.Point(8, 37)
        Me.rtbDataView.Name = "rtbDataView"
        Me.rtbDataView.ReadOnly = True
        Me.rtbDataView.Size = New System.Drawing.Size(342, 230)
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
        Me.ToolStripMenuSelectAll.Text = "全部选择"
        '
        'ToolStripMenuCopy
        '
        Me.ToolStripMenuCopy.Name = "ToolStripMenuCopy"
        Me.ToolStripMenuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ToolStripMenuCopy.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuCopy.Text = "复  制(&C)"
        '
        'ToolStripMenuMagnify
        '
        Me.ToolStripMenuMagnify.Name = "ToolStripMenuMagnify"
        Me.ToolStripMenuMagnify.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuMagnify.Text = "调  大(&+)"
        '
        'ToolStripMenuShrink
        '
        Me.ToolStripMenuShrink.Name = "ToolStripMenuShrink"
        Me.ToolStripMenuShrink.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuShrink.Text = "调  小(&-)"
        '
        'ToolStripMenuRecovery
        '
        Me.ToolStripMenuRecovery.Name = "ToolStripMenuRecovery"
        Me.ToolStripMenuRecovery.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuRecovery.Text = "恢复大小(&R)"
        '
        'Frm_Data_Tip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(359, 315)
        Me.Controls.Add(Me.rtbDataView)
        Me.Controls.Add(Me.CmdMagnify)
        Me.Controls.Add(Me.CmdShrink)
        Me.Controls.Add(Me.CmdRecover)
        Me.Controls.Add(Me.txtInputPeriod)
        Me.Controls.Add(Me.LabelIsEnabled)
        Me.Controls.Add(Me.CmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Data_Tip"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "数据提示"
        Me.CopyContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents txtInputPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents LabelIsEnabled As System.Windows.Forms.Label
    Friend WithEvents CmdRecover As System.Windows.Forms.Button
    Friend WithEvents CmdShrink As System.Windows.Forms.Button
    Friend WithEvents CmdMagnify As System.Windows.Forms.Button
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
End Class
