<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_NoteAffairInfo_MsgBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_NoteAffairInfo_MsgBox))
        Me.CmdConfirm = New System.Windows.Forms.Button()
        Me.rtbDataView = New System.Windows.Forms.RichTextBox()
        Me.CopyContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmMagnify = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmShrink = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmRecovery = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdConfirm
        '
        Me.CmdConfirm.Location = New System.Drawing.Point(366, 227)
        Me.CmdConfirm.Name = "CmdConfirm"
        Me.CmdConfirm.Size = New System.Drawing.Size(64, 24)
        Me.CmdConfirm.TabIndex = 1
        Me.CmdConfirm.Text = "确定(&Y)"
        Me.CmdConfirm.UseVisualStyleBackColor = True
        '
        'rtbDataView
        '
        Me.rtbDataView.AutoWordSelection = True
        Me.rtbDataView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtbDataView.ContextMenuStrip = Me.CopyContextMenu
        Me.rtbDataView.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.rtbDataView.Location = New System.Drawing.Point(9, 9)
        Me.rtbDataView.Name = "rtbDataView"
        Me.rtbDataView.ReadOnly = True
        Me.rtbDataView.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbDataView.Size = New System.Drawing.Size(426, 208)
        Me.rtbDataView.TabIndex = 2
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
        Me.cmRecovery.Text = "还原"
        '
        'Frm_NoteAffairInfo_MsgBox
        '
        Me.AcceptButton = Me.CmdConfirm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(446, 259)
        Me.Controls.Add(Me.rtbDataView)
        Me.Controls.Add(Me.CmdConfirm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_NoteAffairInfo_MsgBox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "消息资料"
        Me.CopyContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdConfirm As System.Windows.Forms.Button
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmRecovery As System.Windows.Forms.ToolStripMenuItem
End Class
