<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Holiday_Warning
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Holiday_Warning))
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
        Me.Cmd_Recover = New System.Windows.Forms.Button()
        Me.Cmd_Small = New System.Windows.Forms.Button()
        Me.Cmd_Big = New System.Windows.Forms.Button()
        Me.cbIKnowHoliday = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.CopyContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdConfirm
        '
        Me.CmdConfirm.Location = New System.Drawing.Point(364, 321)
        Me.CmdConfirm.Name = "CmdConfirm"
        Me.CmdConfirm.Size = New System.Drawing.Size(64, 24)
        Me.CmdConfirm.TabIndex = 4
        Me.CmdConfirm.Text = "确定(&O)"
        Me.CmdConfirm.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rtbDataView)
        Me.GroupBox1.Controls.Add(Me.txtDisplayInfo)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(14, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(422, 265)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "注意"
        '
        'rtbDataView
        '
        Me.rtbDataView.BackColor = System.Drawing.Color.Ivory
        Me.rtbDataView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbDataView.ContextMenuStrip = Me.CopyContextMenu
        Me.rtbDataView.Location = New System.Drawing.Point(17, 77)
        Me.rtbDataView.Name = "rtbDataView"
        Me.rtbDataView.ReadOnly = True
        Me.rtbDataView.ShortcutsEnabled = False
        Me.rtbDataView.Size = New System.Drawing.Size(388, 172)
        Me.rtbDataView.TabIndex = 7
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
        Me.cmSelectAll.Text = "全选(&A)"
        '
        'cmCopy
        '
        Me.cmCopy.Name = "cmCopy"
        Me.cmCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.cmCopy.Size = New System.Drawing.Size(145, 22)
        Me.cmCopy.Text = "复制(&C)"
        '
        'cmMagnify
        '
        Me.cmMagnify.Name = "cmMagnify"
        Me.cmMagnify.Size = New System.Drawing.Size(145, 22)
        Me.cmMagnify.Text = "放大(&A)"
        '
        'cmShrink
        '
        Me.cmShrink.Name = "cmShrink"
        Me.cmShrink.Size = New System.Drawing.Size(145, 22)
        Me.cmShrink.Text = "缩小(&S)"
        '
        'cmRecovery
        '
        Me.cmRecovery.Name = "cmRecovery"
        Me.cmRecovery.Size = New System.Drawing.Size(145, 22)
        Me.cmRecovery.Text = "恢复(&R)"
        '
        'txtDisplayInfo
        '
        Me.txtDisplayInfo.AutoSize = True
        Me.txtDisplayInfo.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtDisplayInfo.ForeColor = System.Drawing.Color.Red
        Me.txtDisplayInfo.Location = New System.Drawing.Point(14, 23)
        Me.txtDisplayInfo.Name = "txtDisplayInfo"
        Me.txtDisplayInfo.Size = New System.Drawing.Size(47, 12)
        Me.txtDisplayInfo.TabIndex = 1
        Me.txtDisplayInfo.Text = "初始化"
        '
        'Cmd_Recover
        '
        Me.Cmd_Recover.Location = New System.Drawing.Point(294, 321)
        Me.Cmd_Recover.Name = "Cmd_Recover"
        Me.Cmd_Recover.Size = New System.Drawing.Size(64, 24)
        Me.Cmd_Recover.TabIndex = 11
        Me.Cmd_Recover.Text = "恢复(&R)"
        Me.Cmd_Recover.UseVisualStyleBackColor = True
        '
        'Cmd_Small
        '
        Me.Cmd_Small.Location = New System.Drawing.Point(224, 321)
        Me.Cmd_Small.Name = "Cmd_Small"
        Me.Cmd_Small.Size = New System.Drawing.Size(64, 24)
        Me.Cmd_Small.TabIndex = 12
        Me.Cmd_Small.Text = "缩小(&S)"
        Me.Cmd_Small.UseVisualStyleBackColor = True
        '
        'Cmd_Big
        '
        Me.Cmd_Big.Location = New System.Drawing.Point(154, 321)
        Me.Cmd_Big.Name = "Cmd_Big"
        Me.Cmd_Big.Size = New System.Drawing.Size(64, 24)
        Me.Cmd_Big.TabIndex = 13
        Me.Cmd_Big.Text = "放大(&B)"
        Me.Cmd_Big.UseVisualStyleBackColor = True
        '
        'cbIKnowHoliday
        '
        Me.cbIKnowHoliday.AutoSize = True
        Me.cbIKnowHoliday.Location = New System.Drawing.Point(31, 290)
        Me.cbIKnowHoliday.Name = "cbIKnowHoliday"
        Me.cbIKnowHoliday.Size = New System.Drawing.Size(180, 16)
        Me.cbIKnowHoliday.TabIndex = 14
        Me.cbIKnowHoliday.Text = "本周工作日已知晓上述相关假期"
        Me.cbIKnowHoliday.UseVisualStyleBackColor = True
        '
        'Frm_Holiday_Warning
        '
        Me.AcceptButton = Me.CmdConfirm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Ivory
        Me.ClientSize = New System.Drawing.Size(449, 354)
        Me.Controls.Add(Me.cbIKnowHoliday)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Cmd_Big)
        Me.Controls.Add(Me.CmdConfirm)
        Me.Controls.Add(Me.Cmd_Small)
        Me.Controls.Add(Me.Cmd_Recover)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Holiday_Warning"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "假日期间提示"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.CopyContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdConfirm As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDisplayInfo As System.Windows.Forms.Label
    Friend WithEvents Cmd_Recover As System.Windows.Forms.Button
    Friend WithEvents Cmd_Small As System.Windows.Forms.Button
    Friend WithEvents Cmd_Big As System.Windows.Forms.Button
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbIKnowHoliday As System.Windows.Forms.CheckBox
End Class
