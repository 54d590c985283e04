<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Affairs_Remind_Warning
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
        Me.LabelTitle = New System.Windows.Forms.Label()
        Me.DataView = New System.Windows.Forms.DataGridView()
        Me.cbIKnowTodayAffairRemind = New System.Windows.Forms.CheckBox()
        Me.CmdClose = New System.Windows.Forms.Button()
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelTitle
        '
        Me.LabelTitle.Location = New System.Drawing.Point(12, 9)
        Me.LabelTitle.Name = "LabelTitle"
        Me.LabelTitle.Size = New System.Drawing.Size(500, 20)
        Me.LabelTitle.TabIndex = 0
        Me.LabelTitle.Text = "您有以下事务需要办理："
        '
        'DataView
        '
        Me.DataView.AllowUserToAddRows = False
        Me.DataView.AllowUserToDeleteRows = False
        Me.DataView.Location = New System.Drawing.Point(12, 32)
        Me.DataView.Name = "DataView"
        Me.DataView.ReadOnly = True
        Me.DataView.RowHeadersVisible = False
        Me.DataView.Size = New System.Drawing.Size(500, 200)
        Me.DataView.TabIndex = 1
        '
        'cbIKnowTodayAffairRemind
        '
        Me.cbIKnowTodayAffairRemind.AutoSize = True
        Me.cbIKnowTodayAffairRemind.Location = New System.Drawing.Point(12, 246)
        Me.cbIKnowTodayAffairRemind.Name = "cbIKnowTodayAffairRemind"
        Me.cbIKnowTodayAffairRemind.Size = New System.Drawing.Size(96, 16)
        Me.cbIKnowTodayAffairRemind.TabIndex = 2
        Me.cbIKnowTodayAffairRemind.Text = "今天不再提醒"
        Me.cbIKnowTodayAffairRemind.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(437, 240)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(75, 27)
        Me.CmdClose.TabIndex = 3
        Me.CmdClose.Text = "关闭(&C)"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'Frm_Affairs_Remind_Warning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(524, 279)
        Me.Controls.Add(Me.LabelTitle)
        Me.Controls.Add(Me.DataView)
        Me.Controls.Add(Me.cbIKnowTodayAffairRemind)
        Me.Controls.Add(Me.CmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Affairs_Remind_Warning"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "事务提醒"
        Me.TopMost = True
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelTitle As System.Windows.Forms.Label
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    Friend WithEvents cbIKnowTodayAffairRemind As System.Windows.Forms.CheckBox
    Friend WithEvents CmdClose As System.Windows.Forms.Button
End Class
