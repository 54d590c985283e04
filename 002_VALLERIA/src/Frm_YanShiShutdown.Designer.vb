<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_YanShiShutdown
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_YanShiShutdown))
        Me.btnConfirm = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.nudAfterMinute = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.nudAheadSecond = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbDisp = New System.Windows.Forms.Label
        Me.lbDisp_1 = New System.Windows.Forms.Label
        Me.txtShutdownType = New System.Windows.Forms.ComboBox
        CType(Me.nudAfterMinute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAheadSecond, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnConfirm
        '
        Me.btnConfirm.Image = My.Resources.AppIcon_67
        Me.btnConfirm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfirm.Location = New System.Drawing.Point(138, 77)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(75, 24)
        Me.btnConfirm.TabIndex = 4
        Me.btnConfirm.Text = "确定设置(&S)"
        Me.btnConfirm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConfirm.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = My.Resources.AppIcon_87
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(229, 77)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 24)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'nudAfterMinute
        '
        Me.nudAfterMinute.Location = New System.Drawing.Point(81, 11)
        Me.nudAfterMinute.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudAfterMinute.Minimum = New Decimal(New Integer() {849, 0, 0, -2147483648})
        Me.nudAfterMinute.Name = "nudAfterMinute"
        Me.nudAfterMinute.Size = New System.Drawing.Size(53, 21)
        Me.nudAfterMinute.TabIndex = 1
        Me.nudAfterMinute.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "毫秒(&M)3"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudAheadSecond
        '
        Me.nudAheadSecond.Location = New System.Drawing.Point(81, 40)
        Me.nudAheadSecond.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudAheadSecond.Minimum = New Decimal(New Integer() {849, 0, 0, -2147483648})
        Me.nudAheadSecond.Name = "nudAheadSecond"
        Me.nudAheadSecond.Size = New System.Drawing.Size(53, 21)
        Me.nudAheadSecond.TabIndex = 2
        Me.nudAheadSecond.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "提前秒(&A)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbDisp
        '
        Me.lbDisp.AutoSize = True
        Me.lbDisp.Location = New System.Drawing.Point(139, 16)
        Me.lbDisp.Name = "lbDisp"
        Me.lbDisp.Size = New System.Drawing.Size(53, 12)
        Me.lbDisp.TabIndex = 66
        Me.lbDisp.Text = "分后运行"
        Me.lbDisp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbDisp_1
        '
        Me.lbDisp_1.AutoSize = True
        Me.lbDisp_1.Location = New System.Drawing.Point(139, 45)
        Me.lbDisp_1.Name = "lbDisp_1"
        Me.lbDisp_1.Size = New System.Drawing.Size(17, 12)
        Me.lbDisp_1.TabIndex = 67
        Me.lbDisp_1.Text = "秒"
        Me.lbDisp_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShutdownType
        '
        Me.txtShutdownType.DisplayMember = "ShutdownType"
        Me.txtShutdownType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtShutdownType.FormattingEnabled = True
        Me.txtShutdownType.Location = New System.Drawing.Point(195, 12)
        Me.txtShutdownType.Name = "txtShutdownType"
        Me.txtShutdownType.Size = New System.Drawing.Size(113, 20)
        Me.txtShutdownType.TabIndex = 3
        Me.txtShutdownType.ValueMember = "ShutdownTypeValue"
        '
        'Frm_YanShiShutdown
        '
        Me.AcceptButton = Me.btnConfirm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(322, 111)
        Me.Controls.Add(Me.txtShutdownType)
        Me.Controls.Add(Me.lbDisp_1)
        Me.Controls.Add(Me.lbDisp)
        Me.Controls.Add(Me.nudAheadSecond)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nudAfterMinute)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnConfirm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_YanShiShutdown"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "本程序将"
        Me.TopMost = True
        CType(Me.nudAfterMinute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAheadSecond, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents nudAfterMinute As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudAheadSecond As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbDisp As System.Windows.Forms.Label
    Friend WithEvents lbDisp_1 As System.Windows.Forms.Label
    Friend WithEvents txtShutdownType As System.Windows.Forms.ComboBox
End Class
