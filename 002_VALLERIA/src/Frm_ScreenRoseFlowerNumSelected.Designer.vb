<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ScreenRoseFlowerNumSelected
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ScreenRoseFlowerNumSelected))
        Me.lbDisp = New System.Windows.Forms.Label
        Me.nudRoseNum = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.CmdConfirm = New System.Windows.Forms.Button
        Me.CmdClose = New System.Windows.Forms.Button
        Me.myToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbDisplayTopmostAlways = New System.Windows.Forms.CheckBox
        CType(Me.nudRoseNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbDisp
        '
        Me.lbDisp.AutoSize = True
        Me.lbDisp.Location = New System.Drawing.Point(181, 27)
        Me.lbDisp.Name = "lbDisp"
        Me.lbDisp.Size = New System.Drawing.Size(53, 12)
        Me.lbDisp.TabIndex = 68
        Me.lbDisp.Text = "朵"
        Me.lbDisp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudRoseNum
        '
        Me.nudRoseNum.Location = New System.Drawing.Point(116, 22)
        Me.nudRoseNum.Maximum = New Decimal(New Integer() {399, 0, 0, 0})
        Me.nudRoseNum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRoseNum.Name = "nudRoseNum"
        Me.nudRoseNum.Size = New System.Drawing.Size(60, 21)
        Me.nudRoseNum.TabIndex = 1
        Me.nudRoseNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 17)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "显示数量："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdConfirm
        '
        Me.CmdConfirm.Image = My.Resources.AppIcon_67
        Me.CmdConfirm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdConfirm.Location = New System.Drawing.Point(58, 82)
        Me.CmdConfirm.Name = "CmdConfirm"
        Me.CmdConfirm.Size = New System.Drawing.Size(80, 24)
        Me.CmdConfirm.TabIndex = 3
        Me.CmdConfirm.Tag = ""
        Me.CmdConfirm.Text = "确认"
        Me.CmdConfirm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.myToolTip.SetToolTip(Me.CmdConfirm, "按下““确认””按钮后，支持手机客户机出摊！")
        Me.CmdConfirm.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Image = My.Resources.AppIcon_87
        Me.CmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdClose.Location = New System.Drawing.Point(152, 82)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(80, 24)
        Me.CmdClose.TabIndex = 4
        Me.CmdClose.Text = "取消"
        Me.CmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'myToolTip
        '
        Me.myToolTip.IsBalloon = True
        Me.myToolTip.ShowAlways = True
        '
        'cbDisplayTopmostAlways
        '
        Me.cbDisplayTopmostAlways.AutoSize = True
        Me.cbDisplayTopmostAlways.Location = New System.Drawing.Point(17, 55)
        Me.cbDisplayTopmostAlways.Name = "cbDisplayTopmostAlways"
        Me.cbDisplayTopmostAlways.Size = New System.Drawing.Size(108, 16)
        Me.cbDisplayTopmostAlways.TabIndex = 2
        Me.cbDisplayTopmostAlways.Text = "总在顶端显示窗体"
        Me.cbDisplayTopmostAlways.UseVisualStyleBackColor = True
        '
        'Frm_ScreenRoseFlowerNumSelected
        '
        Me.AcceptButton = Me.CmdConfirm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(254, 116)
        Me.Controls.Add(Me.cbDisplayTopmostAlways)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.CmdConfirm)
        Me.Controls.Add(Me.lbDisp)
        Me.Controls.Add(Me.nudRoseNum)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ScreenRoseFlowerNumSelected"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "请选择屏幕同时显示的玫瑰花数量"
        Me.TopMost = True
        CType(Me.nudRoseNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbDisp As System.Windows.Forms.Label
    Friend WithEvents nudRoseNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmdConfirm As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents myToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cbDisplayTopmostAlways As System.Windows.Forms.CheckBox
End Class
