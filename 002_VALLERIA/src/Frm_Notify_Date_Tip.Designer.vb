<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Notify_Date_Tip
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Notify_Date_Tip))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblDateTip13 = New System.Windows.Forms.Label()
        Me.lblDateTip14 = New System.Windows.Forms.Label()
        Me.lblDateTip12 = New System.Windows.Forms.Label()
        Me.lblDateTip11 = New System.Windows.Forms.Label()
        Me.lblDateTip10 = New System.Windows.Forms.Label()
        Me.lblDateTip9 = New System.Windows.Forms.Label()
        Me.lblDateTip8 = New System.Windows.Forms.Label()
        Me.lblDateTip6 = New System.Windows.Forms.Label()
        Me.lblDateTip5 = New System.Windows.Forms.Label()
        Me.lblDateTip4 = New System.Windows.Forms.Label()
        Me.lblDateTip3 = New System.Windows.Forms.Label()
        Me.lblDateTip2 = New System.Windows.Forms.Label()
        Me.lblDateTip1 = New System.Windows.Forms.Label()
        Me.lblDateTip = New System.Windows.Forms.Label()
        Me.lblDateTip7 = New System.Windows.Forms.Label()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDateTip13)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDateTip14)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDateTip12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDateTip11)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDateTip10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDateTip9)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDateTip8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDateTip6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDateTip5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDateTip4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDateTip3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDateTip2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDateTip1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDateTip)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblDateTip7)
        Me.SplitContainer1.Size = New System.Drawing.Size(329, 281)
        Me.SplitContainer1.SplitterDistance = 255
        Me.SplitContainer1.SplitterWidth = 1
        Me.SplitContainer1.TabIndex = 10
        '
        'lblDateTip13
        '
        Me.lblDateTip13.AutoSize = True
        Me.lblDateTip13.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTip13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblDateTip13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateTip13.Location = New System.Drawing.Point(7, 71)
        Me.lblDateTip13.Name = "lblDateTip13"
        Me.lblDateTip13.Size = New System.Drawing.Size(89, 12)
        Me.lblDateTip13.TabIndex = 4
        Me.lblDateTip13.Text = "lblXin"
        Me.lblDateTip13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateTip14
        '
        Me.lblDateTip14.AutoSize = True
        Me.lblDateTip14.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTip14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblDateTip14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateTip14.Location = New System.Drawing.Point(7, 92)
        Me.lblDateTip14.Name = "lblDateTip14"
        Me.lblDateTip14.Size = New System.Drawing.Size(89, 12)
        Me.lblDateTip14.TabIndex = 5
        Me.lblDateTip14.Text = "lblPi"
        Me.lblDateTip14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateTip12
        '
        Me.lblDateTip12.AutoSize = True
        Me.lblDateTip12.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTip12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblDateTip12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateTip12.Location = New System.Drawing.Point(7, 30)
        Me.lblDateTip12.Name = "lblDateTip12"
        Me.lblDateTip12.Size = New System.Drawing.Size(65, 12)
        Me.lblDateTip12.TabIndex = 2
        Me.lblDateTip12.Text = "本年已工作："
        Me.lblDateTip12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateTip11
        '
        Me.lblDateTip11.AutoSize = True
        Me.lblDateTip11.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTip11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblDateTip11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateTip11.Location = New System.Drawing.Point(7, 50)
        Me.lblDateTip11.Name = "lblDateTip11"
        Me.lblDateTip11.Size = New System.Drawing.Size(65, 12)
        Me.lblDateTip11.TabIndex = 3
        Me.lblDateTip11.Text = "label5"
        Me.lblDateTip11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateTip10
        '
        Me.lblDateTip10.AutoSize = True
        Me.lblDateTip10.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTip10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblDateTip10.ForeColor = System.Drawing.Color.Red
        Me.lblDateTip10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateTip10.Location = New System.Drawing.Point(7, 214)
        Me.lblDateTip10.Name = "lblDateTip10"
        Me.lblDateTip10.Size = New System.Drawing.Size(65, 12)
        Me.lblDateTip10.TabIndex = 13
        Me.lblDateTip10.Text = "label4"
        Me.lblDateTip10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateTip9
        '
        Me.lblDateTip9.AutoSize = True
        Me.lblDateTip9.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTip9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblDateTip9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateTip9.Location = New System.Drawing.Point(7, 175)
        Me.lblDateTip9.Name = "lblDateTip9"
        Me.lblDateTip9.Size = New System.Drawing.Size(41, 12)
        Me.lblDateTip9.TabIndex = 10
        Me.lblDateTip9.Text = "本月已工作："
        Me.lblDateTip9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateTip8
        '
        Me.lblDateTip8.AutoSize = True
        Me.lblDateTip8.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTip8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblDateTip8.ForeColor = System.Drawing.Color.Purple
        Me.lblDateTip8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateTip8.Location = New System.Drawing.Point(7, 234)
        Me.lblDateTip8.Name = "lblDateTip8"
        Me.lblDateTip8.Size = New System.Drawing.Size(65, 12)
        Me.lblDateTip8.TabIndex = 14
        Me.lblDateTip8.Text = "lblGan"
        Me.lblDateTip8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateTip6
        '
        Me.lblDateTip6.AutoSize = True
        Me.lblDateTip6.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTip6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblDateTip6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateTip6.Location = New System.Drawing.Point(7, 113)
        Me.lblDateTip6.Name = "lblDateTip6"
        Me.lblDateTip6.Size = New System.Drawing.Size(41, 12)
        Me.lblDateTip6.TabIndex = 6
        Me.lblDateTip6.Text = "label4"
        Me.lblDateTip6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateTip5
        '
        Me.lblDateTip5.AutoSize = True
        Me.lblDateTip5.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTip5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblDateTip5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateTip5.Location = New System.Drawing.Point(138, 195)
        Me.lblDateTip5.Name = "lblDateTip5"
        Me.lblDateTip5.Size = New System.Drawing.Size(41, 12)
        Me.lblDateTip5.TabIndex = 12
        Me.lblDateTip5.Text = "label4"
        Me.lblDateTip5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateTip4
        '
        Me.lblDateTip4.AutoSize = True
        Me.lblDateTip4.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTip4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblDateTip4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateTip4.Location = New System.Drawing.Point(7, 195)
        Me.lblDateTip4.Name = "lblDateTip4"
        Me.lblDateTip4.Size = New System.Drawing.Size(41, 12)
        Me.lblDateTip4.TabIndex = 11
        Me.lblDateTip4.Text = "label4"
        Me.lblDateTip4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateTip3
        '
        Me.lblDateTip3.AutoSize = True
        Me.lblDateTip3.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTip3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblDateTip3.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDateTip3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateTip3.Location = New System.Drawing.Point(7, 155)
        Me.lblDateTip3.Name = "lblDateTip3"
        Me.lblDateTip3.Size = New System.Drawing.Size(41, 12)
        Me.lblDateTip3.TabIndex = 9
        Me.lblDateTip3.Text = "label4"
        Me.lblDateTip3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateTip2
        '
        Me.lblDateTip2.AutoSize = True
        Me.lblDateTip2.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTip2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblDateTip2.ForeColor = System.Drawing.Color.DeepPink
        Me.lblDateTip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateTip2.Location = New System.Drawing.Point(179, 113)
        Me.lblDateTip2.Name = "lblDateTip2"
        Me.lblDateTip2.Size = New System.Drawing.Size(41, 12)
        Me.lblDateTip2.TabIndex = 7
        Me.lblDateTip2.Text = "label3"
        Me.lblDateTip2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateTip1
        '
        Me.lblDateTip1.AutoSize = True
        Me.lblDateTip1.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTip1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblDateTip1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateTip1.Location = New System.Drawing.Point(7, 134)
        Me.lblDateTip1.Name = "lblDateTip1"
        Me.lblDateTip1.Size = New System.Drawing.Size(41, 12)
        Me.lblDateTip1.TabIndex = 8
        Me.lblDateTip1.Text = "Label1"
        Me.lblDateTip1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateTip
        '
        Me.lblDateTip.AutoSize = True
        Me.lblDateTip.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTip.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblDateTip.ForeColor = System.Drawing.Color.Blue
        Me.lblDateTip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateTip.Location = New System.Drawing.Point(7, 9)
        Me.lblDateTip.Name = "lblDateTip"
        Me.lblDateTip.Size = New System.Drawing.Size(65, 12)
        Me.lblDateTip.TabIndex = 1
        Me.lblDateTip.Text = "今天是："
        Me.lblDateTip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateTip7
        '
        Me.lblDateTip7.AutoSize = True
        Me.lblDateTip7.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTip7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblDateTip7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateTip7.Location = New System.Drawing.Point(7, 6)
        Me.lblDateTip7.Name = "lblDateTip7"
        Me.lblDateTip7.Size = New System.Drawing.Size(65, 12)
        Me.lblDateTip7.TabIndex = 15
        Me.lblDateTip7.Text = "本周已工作："
        Me.lblDateTip7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frm_Notify_Date_Tip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Ivory
        Me.ClientSize = New System.Drawing.Size(329, 281)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Notify_Date_Tip"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "(*^__^*)"
        Me.TopMost = True
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lblDateTip8 As System.Windows.Forms.Label
    Friend WithEvents lblDateTip6 As System.Windows.Forms.Label
    Friend WithEvents lblDateTip5 As System.Windows.Forms.Label
    Friend WithEvents lblDateTip4 As System.Windows.Forms.Label
    Friend WithEvents lblDateTip3 As System.Windows.Forms.Label
    Friend WithEvents lblDateTip2 As System.Windows.Forms.Label
    Friend WithEvents lblDateTip1 As System.Windows.Forms.Label
    Friend WithEvents lblDateTip As System.Windows.Forms.Label
    Friend WithEvents lblDateTip7 As System.Windows.Forms.Label
    Friend WithEvents lblDateTip9 As System.Windows.Forms.Label
    Friend WithEvents lblDateTip10 As System.Windows.Forms.Label
    Friend WithEvents lblDateTip11 As System.Windows.Forms.Label
    Friend WithEvents lblDateTip12 As System.Windows.Forms.Label
    Friend WithEvents lblDateTip14 As System.Windows.Forms.Label
    Friend WithEvents lblDateTip13 As System.Windows.Forms.Label
End Class
