<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_YanShiShutdownTip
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_YanShiShutdownTip))
        Me.btnConfirm = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblTip_2 = New System.Windows.Forms.Label()
        Me.lblTip_1 = New System.Windows.Forms.Label()
        Me.myTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'btnConfirm
        '
        Me.btnConfirm.Location = New System.Drawing.Point(20, 67)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(119, 24)
        Me.btnConfirm.TabIndex = 3
        Me.btnConfirm.Text = "立即执行关机"
        Me.btnConfirm.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(153, 67)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(64, 24)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "取消"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblTip_2
        '
        Me.lblTip_2.AutoSize = True
        Me.lblTip_2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTip_2.Location = New System.Drawing.Point(14, 35)
        Me.lblTip_2.Name = "lblTip_2"
        Me.lblTip_2.Size = New System.Drawing.Size(148, 12)
        Me.lblTip_2.TabIndex = 2
        Me.lblTip_2.Text = "您设置的自助操作类型："
        Me.lblTip_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTip_1
        '
        Me.lblTip_1.AutoSize = True
        Me.lblTip_1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTip_1.ForeColor = System.Drawing.Color.Red
        Me.lblTip_1.Location = New System.Drawing.Point(14, 11)
        Me.lblTip_1.Name = "lblTip_1"
        Me.lblTip_1.Size = New System.Drawing.Size(37, 14)
        Me.lblTip_1.TabIndex = 1
        Me.lblTip_1.Text = "提示"
        Me.lblTip_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'myTimer
        '
        Me.myTimer.Interval = 1000
        '
        'Frm_YanShiShutdownTip
        '
        Me.AcceptButton = Me.btnConfirm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(235, 100)
        Me.Controls.Add(Me.lblTip_2)
        Me.Controls.Add(Me.lblTip_1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnConfirm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_YanShiShutdownTip"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "時間到，執行自動關機"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblTip_2 As System.Windows.Forms.Label
    Friend WithEvents lblTip_1 As System.Windows.Forms.Label
    Friend WithEvents myTimer As System.Windows.Forms.Timer
End Class
