<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Number_Keyboard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Number_Keyboard))
        Me.CmdClearZero = New System.Windows.Forms.Button()
        Me.CmdBackErase = New System.Windows.Forms.Button()
        Me.Cmd_1 = New System.Windows.Forms.Button()
        Me.Cmd_4 = New System.Windows.Forms.Button()
        Me.Cmd_7 = New System.Windows.Forms.Button()
        Me.Cmd_0 = New System.Windows.Forms.Button()
        Me.Cmd_00 = New System.Windows.Forms.Button()
        Me.Cmd_8 = New System.Windows.Forms.Button()
        Me.Cmd_5 = New System.Windows.Forms.Button()
        Me.Cmd_2 = New System.Windows.Forms.Button()
        Me.CmdPoint = New System.Windows.Forms.Button()
        Me.Cmd_9 = New System.Windows.Forms.Button()
        Me.Cmd_6 = New System.Windows.Forms.Button()
        Me.Cmd_3 = New System.Windows.Forms.Button()
        Me.cmdChu = New System.Windows.Forms.Button()
        Me.cmdCheng = New System.Windows.Forms.Button()
        Me.cmdJian = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdDengyu = New System.Windows.Forms.Button()
        Me.cmdDaoshu = New System.Windows.Forms.Button()
        Me.cmdPercent = New System.Windows.Forms.Button()
        Me.cmdSqrt = New System.Windows.Forms.Button()
        Me.cmdCE = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CmdClearZero
        '
        Me.CmdClearZero.Location = New System.Drawing.Point(167, 6)
        Me.CmdClearZero.Name = "CmdClearZero"
        Me.CmdClearZero.Size = New System.Drawing.Size(54, 24)
        Me.CmdClearZero.TabIndex = 23
        Me.CmdClearZero.Text = "0"
        Me.CmdClearZero.UseVisualStyleBackColor = True
        '
        'CmdBackErase
        '
        Me.CmdBackErase.Location = New System.Drawing.Point(49, 6)
        Me.CmdBackErase.Name = "CmdBackErase"
        Me.CmdBackErase.Size = New System.Drawing.Size(57, 24)
        Me.CmdBackErase.TabIndex = 21
        Me.CmdBackErase.Text = "←"
        Me.CmdBackErase.UseVisualStyleBackColor = True
        '
        'Cmd_1
        '
        Me.Cmd_1.ForeColor = System.Drawing.Color.Blue
        Me.Cmd_1.Location = New System.Drawing.Point(10, 35)
        Me.Cmd_1.Name = "Cmd_1"
        Me.Cmd_1.Size = New System.Drawing.Size(35, 24)
        Me.Cmd_1.TabIndex = 8
        Me.Cmd_1.Text = "1"
        Me.Cmd_1.UseVisualStyleBackColor = True
        '
        'Cmd_4
        '
        Me.Cmd_4.ForeColor = System.Drawing.Color.Blue
        Me.Cmd_4.Location = New System.Drawing.Point(10, 62)
        Me.Cmd_4.Name = "Cmd_4"
        Me.Cmd_4.Size = New System.Drawing.Size(35, 24)
        Me.Cmd_4.TabIndex = 9
        Me.Cmd_4.Text = "4"
        Me.Cmd_4.UseVisualStyleBackColor = True
        '
        'Cmd_7
        '
        Me.Cmd_7.ForeColor = System.Drawing.Color.Blue
        Me.Cmd_7.Location = New System.Drawing.Point(10, 89)
        Me.Cmd_7.Name = "Cmd_7"
        Me.Cmd_7.Size = New System.Drawing.Size(35, 24)
        Me.Cmd_7.TabIndex = 10
        Me.Cmd_7.Text = "7"
        Me.Cmd_7.UseVisualStyleBackColor = True
        '
        'Cmd_0
        '
        Me.Cmd_0.ForeColor = System.Drawing.Color.Blue
        Me.Cmd_0.Location = New System.Drawing.Point(10, 116)
        Me.Cmd_0.Name = "Cmd_0"
        Me.Cmd_0.Size = New System.Drawing.Size(35, 24)
        Me.Cmd_0.TabIndex = 10
        Me.Cmd_0.Text = "0"
        Me.Cmd_0.UseVisualStyleBackColor = True
        '
        'Cmd_00
        '
        Me.Cmd_00.ForeColor = System.Drawing.Color.Blue
        Me.Cmd_00.Location = New System.Drawing.Point(52, 116)
        Me.Cmd_00.Name = "Cmd_00"
        Me.Cmd_00.Size = New System.Drawing.Size(35, 24)
        Me.Cmd_00.TabIndex = 11
        Me.Cmd_00.Text = "00"
        Me.Cmd_00.UseVisualStyleBackColor = True
        '
        'Cmd_8
        '
        Me.Cmd_8.ForeColor = System.Drawing.Color.Blue
        Me.Cmd_8.Location = New System.Drawing.Point(52, 89)
        Me.Cmd_8.Name = "Cmd_8"
        Me.Cmd_8.Size = New System.Drawing.Size(35, 24)
        Me.Cmd_8.TabIndex = 14
        Me.Cmd_8.Text = "8"
        Me.Cmd_8.UseVisualStyleBackColor = True
        '
        'Cmd_5
        '
        Me.Cmd_5.ForeColor = System.Drawing.Color.Blue
        Me.Cmd_5.Location = New System.Drawing.Point(52, 62)
        Me.Cmd_5.Name = "Cmd_5"
        Me.Cmd_5.Size = New System.Drawing.Size(35, 24)
        Me.Cmd_5.TabIndex = 13
        Me.Cmd_5.Text = "5"
        Me.Cmd_5.UseVisualStyleBackColor = True
        '
        'Cmd_2
        '
        Me.Cmd_2.ForeColor = System.Drawing.Color.Blue
        Me.Cmd_2.Location = New System.Drawing.Point(52, 35)
        Me.Cmd_2.Name = "Cmd_2"
        Me.Cmd_2.Size = New System.Drawing.Size(35, 24)
        Me.Cmd_2.TabIndex = 12
        Me.Cmd_2.Text = "2"
        Me.Cmd_2.UseVisualStyleBackColor = True
        '
        'CmdPoint
        '
        Me.CmdPoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CmdPoint.ForeColor = System.Drawing.Color.Blue
        Me.CmdPoint.Location = New System.Drawing.Point(93, 116)
        Me.CmdPoint.Name = "CmdPoint"
        Me.CmdPoint.Size = New System.Drawing.Size(35, 24)
        Me.CmdPoint.TabIndex = 12
        Me.CmdPoint.Text = "."
        Me.CmdPoint.UseVisualStyleBackColor = True
        '
        'Cmd_9
        '
        Me.Cmd_9.ForeColor = System.Drawing.Color.Blue
        Me.Cmd_9.Location = New System.Drawing.Point(93, 89)
        Me.Cmd_9.Name = "Cmd_9"
        Me.Cmd_9.Size = New System.Drawing.Size(35, 24)
        Me.Cmd_9.TabIndex = 18
        Me.Cmd_9.Text = "9"
        Me.Cmd_9.UseVisualStyleBackColor = True
        '
        'Cmd_6
        '
        Me.Cmd_6.ForeColor = System.Drawing.Color.Blue
        Me.Cmd_6.Location = New System.Drawing.Point(93, 62)
        Me.Cmd_6.Name = "Cmd_6"
        Me.Cmd_6.Size = New System.Drawing.Size(35, 24)
        Me.Cmd_6.TabIndex = 17
        Me.Cmd_6.Text = "6"
        Me.Cmd_6.UseVisualStyleBackColor = True
        '
        'Cmd_3
        '
        Me.Cmd_3.ForeColor = System.Drawing.Color.Blue
        Me.Cmd_3.Location = New System.Drawing.Point(93, 35)
        Me.Cmd_3.Name = "Cmd_3"
        Me.Cmd_3.Size = New System.Drawing.Size(35, 24)
        Me.Cmd_3.TabIndex = 16
        Me.Cmd_3.Text = "3"
        Me.Cmd_3.UseVisualStyleBackColor = True
        '
        'cmdChu
        '
        Me.cmdChu.ForeColor = System.Drawing.Color.Red
        Me.cmdChu.Location = New System.Drawing.Point(134, 36)
        Me.cmdChu.Name = "cmdChu"
        Me.cmdChu.Size = New System.Drawing.Size(35, 24)
        Me.cmdChu.TabIndex = 13
        Me.cmdChu.Text = "÷"
        Me.cmdChu.UseVisualStyleBackColor = True
        '
        'cmdCheng
        '
        Me.cmdCheng.ForeColor = System.Drawing.Color.Red
        Me.cmdCheng.Location = New System.Drawing.Point(134, 62)
        Me.cmdCheng.Name = "cmdCheng"
        Me.cmdCheng.Size = New System.Drawing.Size(35, 24)
        Me.cmdCheng.TabIndex = 14
        Me.cmdCheng.Text = "×"
        Me.cmdCheng.UseVisualStyleBackColor = True
        '
        'cmdJian
        '
        Me.cmdJian.ForeColor = System.Drawing.Color.Red
        Me.cmdJian.Location = New System.Drawing.Point(134, 89)
        Me.cmdJian.Name = "cmdJian"
        Me.cmdJian.Size = New System.Drawing.Size(35, 24)
        Me.cmdJian.TabIndex = 15
        Me.cmdJian.Text = "-"
        Me.cmdJian.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.ForeColor = System.Drawing.Color.Red
        Me.cmdAdd.Location = New System.Drawing.Point(134, 116)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(35, 24)
        Me.cmdAdd.TabIndex = 16
        Me.cmdAdd.Text = "+"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdDengyu
        '
        Me.cmdDengyu.ForeColor = System.Drawing.Color.Red
        Me.cmdDengyu.Location = New System.Drawing.Point(175, 116)
        Me.cmdDengyu.Name = "cmdDengyu"
        Me.cmdDengyu.Size = New System.Drawing.Size(43, 24)
        Me.cmdDengyu.TabIndex = 20
        Me.cmdDengyu.Text = "="
        Me.cmdDengyu.UseVisualStyleBackColor = True
        '
        'cmdDaoshu
        '
        Me.cmdDaoshu.ForeColor = System.Drawing.Color.Navy
        Me.cmdDaoshu.Location = New System.Drawing.Point(175, 89)
        Me.cmdDaoshu.Name = "cmdDaoshu"
        Me.cmdDaoshu.Size = New System.Drawing.Size(43, 24)
        Me.cmdDaoshu.TabIndex = 19
        Me.cmdDaoshu.Text = "1/x"
        Me.cmdDaoshu.UseVisualStyleBackColor = True
        '
        'cmdPercent
        '
        Me.cmdPercent.ForeColor = System.Drawing.Color.Navy
        Me.cmdPercent.Location = New System.Drawing.Point(175, 62)
        Me.cmdPercent.Name = "cmdPercent"
        Me.cmdPercent.Size = New System.Drawing.Size(43, 24)
        Me.cmdPercent.TabIndex = 18
        Me.cmdPercent.Text = "%"
        Me.cmdPercent.UseVisualStyleBackColor = True
        '
        'cmdSqrt
        '
        Me.cmdSqrt.ForeColor = System.Drawing.Color.Navy
        Me.cmdSqrt.Location = New System.Drawing.Point(175, 36)
        Me.cmdSqrt.Name = "cmdSqrt"
        Me.cmdSqrt.Size = New System.Drawing.Size(43, 24)
        Me.cmdSqrt.TabIndex = 17
        Me.cmdSqrt.Text = "sqrt"
        Me.cmdSqrt.UseVisualStyleBackColor = True
        '
        'cmdCE
        '
        Me.cmdCE.Location = New System.Drawing.Point(110, 6)
        Me.cmdCE.Name = "cmdCE"
        Me.cmdCE.Size = New System.Drawing.Size(54, 24)
        Me.cmdCE.TabIndex = 22
        Me.cmdCE.Text = "CE"
        Me.cmdCE.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmdClose.ForeColor = System.Drawing.Color.Red
        Me.cmdClose.Location = New System.Drawing.Point(10, 5)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(35, 24)
        Me.cmdClose.TabIndex = 24
        Me.cmdClose.Text = "关闭"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'Frm_Number_Keyboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(228, 145)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdCE)
        Me.Controls.Add(Me.cmdDengyu)
        Me.Controls.Add(Me.cmdDaoshu)
        Me.Controls.Add(Me.cmdPercent)
        Me.Controls.Add(Me.cmdSqrt)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdJian)
        Me.Controls.Add(Me.cmdCheng)
        Me.Controls.Add(Me.cmdChu)
        Me.Controls.Add(Me.CmdPoint)
        Me.Controls.Add(Me.Cmd_9)
        Me.Controls.Add(Me.Cmd_6)
        Me.Controls.Add(Me.Cmd_3)
        Me.Controls.Add(Me.Cmd_00)
        Me.Controls.Add(Me.Cmd_8)
        Me.Controls.Add(Me.Cmd_5)
        Me.Controls.Add(Me.Cmd_2)
        Me.Controls.Add(Me.Cmd_0)
        Me.Controls.Add(Me.Cmd_7)
        Me.Controls.Add(Me.Cmd_4)
        Me.Controls.Add(Me.Cmd_1)
        Me.Controls.Add(Me.CmdBackErase)
        Me.Controls.Add(Me.CmdClearZero)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Number_Keyboard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "计算机"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdClearZero As System.Windows.Forms.Button
    Friend WithEvents CmdBackErase As System.Windows.Forms.Button
    Friend WithEvents Cmd_1 As System.Windows.Forms.Button
    Friend WithEvents Cmd_4 As System.Windows.Forms.Button
    Friend WithEvents Cmd_7 As System.Windows.Forms.Button
    Friend WithEvents Cmd_0 As System.Windows.Forms.Button
    Friend WithEvents Cmd_00 As System.Windows.Forms.Button
    Friend WithEvents Cmd_8 As System.Windows.Forms.Button
    Friend WithEvents Cmd_5 As System.Windows.Forms.Button
    Friend WithEvents Cmd_2 As System.Windows.Forms.Button
    Friend WithEvents CmdPoint As System.Windows.Forms.Button
    Friend WithEvents Cmd_9 As System.Windows.Forms.Button
    Friend WithEvents Cmd_6 As System.Windows.Forms.Button
    Friend WithEvents Cmd_3 As System.Windows.Forms.Button
    Friend WithEvents cmdChu As System.Windows.Forms.Button
    Friend WithEvents cmdCheng As System.Windows.Forms.Button
    Friend WithEvents cmdJian As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdDengyu As System.Windows.Forms.Button
    Friend WithEvents cmdDaoshu As System.Windows.Forms.Button
    Friend WithEvents cmdPercent As System.Windows.Forms.Button
    Friend WithEvents cmdSqrt As System.Windows.Forms.Button
    Friend WithEvents cmdCE As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
