<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Subject_Tree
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
        Me.TreeViewSubject = New System.Windows.Forms.TreeView()
        Me.CmdConfirm = New System.Windows.Forms.Button()
        Me.CmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TreeViewSubject
        '
        Me.TreeViewSubject.HideSelection = False
        Me.TreeViewSubject.Location = New System.Drawing.Point(8, 8)
        Me.TreeViewSubject.Name = "TreeViewSubject"
        Me.TreeViewSubject.Size = New System.Drawing.Size(244, 300)
        Me.TreeViewSubject.TabIndex = 0
        '
        'CmdConfirm
        '
        Me.CmdConfirm.Location = New System.Drawing.Point(96, 316)
        Me.CmdConfirm.Name = "CmdConfirm"
        Me.CmdConfirm.Size = New System.Drawing.Size(75, 27)
        Me.CmdConfirm.TabIndex = 1
        Me.CmdConfirm.Text = "确定(&O)"
        Me.CmdConfirm.UseVisualStyleBackColor = True
        '
        'CmdCancel
        '
        Me.CmdCancel.Location = New System.Drawing.Point(177, 316)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(75, 27)
        Me.CmdCancel.TabIndex = 2
        Me.CmdCancel.Text = "取消(&C)"
        Me.CmdCancel.UseVisualStyleBackColor = True
        '
        'Frm_Subject_Tree
        '
        Me.AcceptButton = Me.CmdConfirm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdCancel
        Me.ClientSize = New System.Drawing.Size(260, 351)
        Me.Controls.Add(Me.TreeViewSubject)
        Me.Controls.Add(Me.CmdConfirm)
        Me.Controls.Add(Me.CmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Frm_Subject_Tree"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "选择科目"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TreeViewSubject As System.Windows.Forms.TreeView
    Friend WithEvents CmdConfirm As System.Windows.Forms.Button
    Friend WithEvents CmdCancel As System.Windows.Forms.Button
End Class
