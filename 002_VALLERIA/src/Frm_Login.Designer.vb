<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Login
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
        Me.LabelDateTime = New System.Windows.Forms.Label()
        Me.LabelUserName = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.LabelPassword = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.CmdConfirm = New System.Windows.Forms.Button()
        Me.CmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelDateTime
        '
        Me.LabelDateTime.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.LabelDateTime.Location = New System.Drawing.Point(12, 12)
        Me.LabelDateTime.Name = "LabelDateTime"
        Me.LabelDateTime.Size = New System.Drawing.Size(273, 20)
        Me.LabelDateTime.TabIndex = 0
        Me.LabelDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelUserName
        '
        Me.LabelUserName.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.LabelUserName.Location = New System.Drawing.Point(40, 48)
        Me.LabelUserName.Name = "LabelUserName"
        Me.LabelUserName.Size = New System.Drawing.Size(60, 20)
        Me.LabelUserName.TabIndex = 1
        Me.LabelUserName.Text = "用户名："
        Me.LabelUserName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(106, 47)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(140, 21)
        Me.txtUserName.TabIndex = 2
        '
        'LabelPassword
        '
        Me.LabelPassword.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.LabelPassword.Location = New System.Drawing.Point(40, 80)
        Me.LabelPassword.Name = "LabelPassword"
        Me.LabelPassword.Size = New System.Drawing.Size(60, 20)
        Me.LabelPassword.TabIndex = 3
        Me.LabelPassword.Text = "密码："
        Me.LabelPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(106, 79)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword.Size = New System.Drawing.Size(140, 21)
        Me.txtPassword.TabIndex = 4
        '
        'CmdConfirm
        '
        Me.CmdConfirm.Location = New System.Drawing.Point(66, 118)
        Me.CmdConfirm.Name = "CmdConfirm"
        Me.CmdConfirm.Size = New System.Drawing.Size(75, 27)
        Me.CmdConfirm.TabIndex = 5
        Me.CmdConfirm.Text = "登录(&L)"
        Me.CmdConfirm.UseVisualStyleBackColor = True
        '
        'CmdCancel
        '
        Me.CmdCancel.Location = New System.Drawing.Point(156, 118)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(75, 27)
        Me.CmdCancel.TabIndex = 6
        Me.CmdCancel.Text = "退出(&X)"
        Me.CmdCancel.UseVisualStyleBackColor = True
        '
        'Frm_Login
        '
        Me.AcceptButton = Me.CmdConfirm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdCancel
        Me.ClientSize = New System.Drawing.Size(297, 160)
        Me.Controls.Add(Me.LabelDateTime)
        Me.Controls.Add(Me.LabelUserName)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.LabelPassword)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.CmdConfirm)
        Me.Controls.Add(Me.CmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "用户登录"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelDateTime As System.Windows.Forms.Label
    Friend WithEvents LabelUserName As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents LabelPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents CmdConfirm As System.Windows.Forms.Button
    Friend WithEvents CmdCancel As System.Windows.Forms.Button
End Class
