<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Illuminate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Illuminate))
        Me.CmdConfirm = New System.Windows.Forms.Button()
        Me.rtxtInfo = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'CmdConfirm
        '
        Me.CmdConfirm.Location = New System.Drawing.Point(273, 254)
        Me.CmdConfirm.Name = "CmdConfirm"
        Me.CmdConfirm.Size = New System.Drawing.Size(64, 24)
        Me.CmdConfirm.TabIndex = 5
        Me.CmdConfirm.Text = "确定(&O)"
        Me.CmdConfirm.UseVisualStyleBackColor = True
        '
        'rtxtInfo
        '
        Me.rtxtInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtxtInfo.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.rtxtInfo.Location = New System.Drawing.Point(8, 9)
        Me.rtxtInfo.Name = "rtxtInfo"
        Me.rtxtInfo.ReadOnly = True
        Me.rtxtInfo.Size = New System.Drawing.Size(343, 232)
        Me.rtxtInfo.TabIndex = 6
        Me.rtxtInfo.Text = resources.GetString("rtxtInfo.Text")
        '
        'Frm_Illuminate
        '
        Me.AcceptButton = Me.CmdConfirm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(359, 286)
        Me.Controls.Add(Me.rtxtInfo)
        Me.Controls.Add(Me.CmdConfirm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Illuminate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "说明"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdConfirm As System.Windows.Forms.Button
    Friend WithEvents rtxtInfo As System.Windows.Forms.RichTextBox
End Class
