<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Calendar_More_Detail
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not components Is Nothing Then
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Calendar_More_Detail))
        Me.CopyContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuMagnify = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuShrink = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuRecovery = New System.Windows.Forms.ToolStripMenuItem()
        Me.rtbDataView = New System.Windows.Forms.RichTextBox()
        Me.CopyContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'CopyContextMenu
        '
        Me.CopyContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuMagnify, Me.ToolStripMenuShrink, Me.ToolStripMenuRecovery})
        Me.CopyContextMenu.Name = "CopyContextMenu"
        Me.CopyContextMenu.Size = New System.Drawing.Size(101, 70)
        '
        'ToolStripMenuMagnify
        '
        Me.ToolStripMenuMagnify.Name = "ToolStripMenuMagnify"
        Me.ToolStripMenuMagnify.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuMagnify.Text = "放大显示"
        '
        'ToolStripMenuShrink
        '
        Me.ToolStripMenuShrink.Name = "ToolStripMenuShrink"
        Me.ToolStripMenuShrink.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuShrink.Text = "缩小显示"
        '
        'ToolStripMenuRecovery
        '
        Me.ToolStripMenuRecovery.Name = "ToolStripMenuRecovery"
        Me.ToolStripMenuRecovery.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuRecovery.Text = "恢复缺省"
        '
        'rtbDataView
        '
        Me.rtbDataView.BackColor = System.Drawing.SystemColors.Window
        Me.rtbDataView.ContextMenuStrip = Me.CopyContextMenu
        Me.rtbDataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDataView.Location = New System.Drawing.Point(0, 0)
        Me.rtbDataView.Name = "rtbDataView"
        Me.rtbDataView.ReadOnly = True
        Me.rtbDataView.Size = New System.Drawing.Size(704, 411)
        Me.rtbDataView.TabIndex = 15
        Me.rtbDataView.Text = ""
        '
        'Frm_Calendar_More_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 411)
        Me.Controls.Add(Me.rtbDataView)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Calendar_More_Detail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "万年历-详细日历-更多内容"
        Me.CopyContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
End Class
