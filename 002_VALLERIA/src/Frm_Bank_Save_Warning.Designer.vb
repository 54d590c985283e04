<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Bank_Save_Warning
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Bank_Save_Warning))
        Me.CmdConfirm = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rtbDataView = New System.Windows.Forms.RichTextBox()
        Me.CopyContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmMagnify = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmShrink = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmRecovery = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtDisplayInfo = New System.Windows.Forms.Label()
        Me.cbIKnowBankSave = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.CopyContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdConfirm
        '
        Me.CmdConfirm.Location = New System.Drawing.Point(309, 308)
        Me.CmdConfirm.Name = "CmdConfirm"
        Me.CmdConfirm.Size = New System.Drawing.Size(64, 24)
        Me.CmdConfirm.TabIndex = 4
        Me.CmdConfirm.Text = "确认(&ESC)"
        Me.CmdConfirm.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rtbDataView)
        Me.GroupBox1.Controls.Add(Me.txtDisplayInfo)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(370, 282)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "提示信息"
        '
        'rtbDataView
        '
        Me.rtbDataView.BackColor = System.Drawing.Color.Ivory
        Me.rtbDataView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbDataView.ContextMenuStrip = Me.CopyContextMenu
        Me.rtbDataView.Location = New System.Drawing.Point(15, 78)
        Me.rtbDataView.Name = "rtbDataView"
        Me.rtbDataView.ReadOnly = True
        Me.rtbDataView.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbDataView.Size = New System.Drawing.Size(339, 192)
        Me.rtbDataView.TabIndex = 63
        Me.rtbDataView.Text = ""
        '
        'CopyContextMenu
        '
        Me.CopyContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmSelectAll, Me.cmCopy, Me.cmMagnify, Me.cmShrink, Me.cmRecovery})
        Me.CopyContextMenu.Name = "CopyContextMenu"
        Me.CopyContextMenu.Size = New System.Drawing.Size(146, 114)
        '
        'cmSelectAll
        '
        Me.cmSelectAll.Name = "cmSelectAll"
        Me.cmSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.cmSelectAll.Size = New System.Drawing.Size(145, 22)
        Me.cmSelectAll.Text = "全选"
        '
        'cmCopy
        '
        Me.cmCopy.Name = "cmCopy"
        Me.cmCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.cmCopy.Size = New System.Drawing.Size(145, 22)
        Me.cmCopy.Text = "复制"
        '
        'cmMagnify
        '
        Me.cmMagnify.Name = "cmMagnify"
        Me.cmMagnify.Size = New System.Drawing.Size(145, 22)
        Me.cmMagnify.Text = "放大"
        '
        'cmShrink
        '
        Me.cmShrink.Name = "cmShrink"
        Me.cmShrink.Size = New System.Drawing.Size(145, 22)
        Me.cmShrink.Text = "缩小"
        '
        'cmRecovery
        '
        Me.cmRecovery.Name = "cmRecovery"
        Me.cmRecovery.Size = New System.Drawing.Size(145, 22)
        Me.cmRecovery.Text = "恢复初始大小"
        '
        'txtDisplayInfo
        '
        Me.txtDisplayInfo.AutoSize = True
        Me.txtDisplayInfo.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtDisplayInfo.ForeColor = System.Drawing.Color.Red
        Me.txtDisplayInfo.Location = New System.Drawing.Point(20, 19)
        Me.txtDisplayInfo.Name = "txtDisplayInfo"
        Me.txtDisplayInfo.Size = New System.Drawing.Size(327, 36)
        Me.txtDisplayInfo.TabIndex = 9
        Me.txtDisplayInfo.Text = "【自动/手动存银行】（重要提示，请仔细阅读！）"
        '
        'cbIKnowBankSave
        '
        Me.cbIKnowBankSave.AutoSize = True
        Me.cbIKnowBankSave.Location = New System.Drawing.Point(34, 312)
        Me.cbIKnowBankSave.Name = "cbIKnowBankSave"
        Me.cbIKnowBankSave.Size = New System.Drawing.Size(180, 16)
        Me.cbIKnowBankSave.TabIndex = 11
        Me.cbIKnowBankSave.Text = "已阅读，下次不再显示(&C)"
        Me.cbIKnowBankSave.UseVisualStyleBackColor = True
        '
        'Frm_Bank_Save_Warning
        '
        Me.AcceptButton = Me.CmdConfirm
        Me.CancelButton = Me.CmdConfirm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Ivory
        Me.ClientSize = New System.Drawing.Size(398, 341)
        Me.Controls.Add(Me.cbIKnowBankSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CmdConfirm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Bank_Save_Warning"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "请注意【自动/手动存银行】"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.CopyContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdConfirm As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtDisplayInfo As System.Windows.Forms.Label
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents cbIKnowBankSave As System.Windows.Forms.CheckBox
End Class
