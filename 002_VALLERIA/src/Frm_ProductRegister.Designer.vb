<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ProductRegister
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ProductRegister))
    Me.CmdClose = New System.Windows.Forms.Button
    Me.Label1 = New System.Windows.Forms.Label
    Me.gbRegister = New System.Windows.Forms.GroupBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.Label10 = New System.Windows.Forms.Label
    Me.Label12 = New System.Windows.Forms.Label
    Me.txtAuthorizationNo = New System.Windows.Forms.TextBox
    Me.txtVersionValidatedNo = New System.Windows.Forms.TextBox
    Me.CmdSendInfo = New System.Windows.Forms.Button
    Me.myToolTip = New System.Windows.Forms.ToolTip(Me.components)
    Me.cmdBuy_1 = New System.Windows.Forms.Button
    Me.picQQTalk_01 = New System.Windows.Forms.PictureBox
    Me.picQQTalk_02 = New System.Windows.Forms.PictureBox
    Me.btnCopy = New System.Windows.Forms.Button
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.LinkTaobao = New System.Windows.Forms.LinkLabel
    Me.Label5 = New System.Windows.Forms.Label
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.Label15 = New System.Windows.Forms.Label
    Me.txtProductNo = New System.Windows.Forms.TextBox
    Me.CmdRegister = New System.Windows.Forms.Button
    Me.linkWeb = New System.Windows.Forms.LinkLabel
    Me.gbRegister.SuspendLayout()
    CType(Me.picQQTalk_01, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picQQTalk_02, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'CmdClose
    '
    Me.CmdClose.Location = New System.Drawing.Point(351, 329)
    Me.CmdClose.Name = "CmdClose"
    Me.CmdClose.Size = New System.Drawing.Size(93, 29)
    Me.CmdClose.TabIndex = 7
    Me.CmdClose.Text = "取消退出(&X)"
    Me.CmdClose.UseVisualStyleBackColor = True
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.Green
    Me.Label1.Location = New System.Drawing.Point(21, 20)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(337, 14)
    Me.Label1.TabIndex = 22
    Me.Label1.Text = "请在այբ汇康合理喂养指导软件集成系统中按以下步骤注册"
    '
    'gbRegister
    '
    Me.gbRegister.Controls.Add(Me.Label2)
    Me.gbRegister.Controls.Add(Me.Label10)
    Me.gbRegister.Controls.Add(Me.Label12)
    Me.gbRegister.Controls.Add(Me.txtAuthorizationNo)
    Me.gbRegister.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.gbRegister.Location = New System.Drawing.Point(12, 196)
    Me.gbRegister.Name = "gbRegister"
    Me.gbRegister.Size = New System.Drawing.Size(562, 120)
    Me.gbRegister.TabIndex = 27
    Me.gbRegister.TabStop = False
    Me.gbRegister.Text = "五、下载软件授权码确认注册"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.Red
    Me.Label2.Location = New System.Drawing.Point(84, 93)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(389, 12)
    Me.Label2.TabIndex = 30
    Me.Label2.Text = "交流群20000000"
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.Label10.Location = New System.Drawing.Point(276, 32)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(269, 36)
    Me.Label10.TabIndex = 21
    Me.Label10.Text = "--将重新统计公开监测数据，大家帮忙！" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "统计数据集中在本站取得后，对结果或有质量问题除通报外原则上不再公开。"
    '
    'Label12
    '
    Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label12.ForeColor = System.Drawing.Color.Blue
    Me.Label12.Location = New System.Drawing.Point(12, 28)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(71, 20)
    Me.Label12.TabIndex = 19
    Me.Label12.Text = "授 权 认 证 码"
    Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtAuthorizationNo
    '
    Me.txtAuthorizationNo.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.txtAuthorizationNo.Location = New System.Drawing.Point(86, 28)
    Me.txtAuthorizationNo.Multiline = True
    Me.txtAuthorizationNo.Name = "txtAuthorizationNo"
    Me.txtAuthorizationNo.Size = New System.Drawing.Size(184, 50)
    Me.txtAuthorizationNo.TabIndex = 5
    '
    'txtVersionValidatedNo
    '
    Me.txtVersionValidatedNo.Dock = System.Windows.Forms.DockStyle.Right
    Me.txtVersionValidatedNo.Location = New System.Drawing.Point(447, 0)
    Me.txtVersionValidatedNo.Name = "txtVersionValidatedNo"
    Me.txtVersionValidatedNo.Size = New System.Drawing.Size(139, 21)
    Me.txtVersionValidatedNo.TabIndex = 13
    '
    'CmdSendInfo
    '
    Me.CmdSendInfo.Cursor = System.Windows.Forms.Cursors.Hand
    Me.CmdSendInfo.Location = New System.Drawing.Point(464, 329)
    Me.CmdSendInfo.Name = "CmdSendInfo"
    Me.CmdSendInfo.Size = New System.Drawing.Size(106, 29)
    Me.CmdSendInfo.TabIndex = 8
    Me.CmdSendInfo.Text = "复 制"
    Me.CmdSendInfo.UseVisualStyleBackColor = True
    '
    'myToolTip
    '
    Me.myToolTip.IsBalloon = True
    Me.myToolTip.ShowAlways = True
    '
    'cmdBuy_1
    '
    Me.cmdBuy_1.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cmdBuy_1.ForeColor = System.Drawing.Color.Black
    Me.cmdBuy_1.Location = New System.Drawing.Point(84, 59)
    Me.cmdBuy_1.Name = "cmdBuy_1"
    Me.cmdBuy_1.Size = New System.Drawing.Size(109, 28)
    Me.cmdBuy_1.TabIndex = 3
    Me.cmdBuy_1.Text = "联系本系统开发人员购买"
    Me.myToolTip.SetToolTip(Me.cmdBuy_1, "")
    Me.cmdBuy_1.UseVisualStyleBackColor = True
    '
    'picQQTalk_01
    '
    Me.picQQTalk_01.Cursor = System.Windows.Forms.Cursors.Hand
    Me.picQQTalk_01.Image = Global.VALLERIA.My.Resources.Resources.QQ_Talk
    Me.picQQTalk_01.Location = New System.Drawing.Point(294, 58)
    Me.picQQTalk_01.Name = "picQQTalk_01"
    Me.picQQTalk_01.Size = New System.Drawing.Size(84, 29)
    Me.picQQTalk_01.TabIndex = 27
    Me.picQQTalk_01.TabStop = False
    Me.myToolTip.SetToolTip(Me.picQQTalk_01, "")
    '
    'picQQTalk_02
    '
    Me.picQQTalk_02.Cursor = System.Windows.Forms.Cursors.Hand
    Me.picQQTalk_02.Image = Global.VALLERIA.My.Resources.Resources.QQ_Talk
    Me.picQQTalk_02.Location = New System.Drawing.Point(399, 58)
    Me.picQQTalk_02.Name = "picQQTalk_02"
    Me.picQQTalk_02.Size = New System.Drawing.Size(84, 29)
    Me.picQQTalk_02.TabIndex = 28
    Me.picQQTalk_02.TabStop = False
    Me.myToolTip.SetToolTip(Me.picQQTalk_02, "")
    '
    'btnCopy
    '
    Me.btnCopy.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnCopy.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.btnCopy.Location = New System.Drawing.Point(274, 26)
    Me.btnCopy.Name = "btnCopy"
    Me.btnCopy.Size = New System.Drawing.Size(63, 28)
    Me.btnCopy.TabIndex = 2
    Me.btnCopy.Text = "复制文本"
    Me.btnCopy.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.LinkTaobao)
    Me.GroupBox1.Controls.Add(Me.Label5)
    Me.GroupBox1.Controls.Add(Me.Label4)
    Me.GroupBox1.Controls.Add(Me.Label3)
    Me.GroupBox1.Controls.Add(Me.btnCopy)
    Me.GroupBox1.Controls.Add(Me.picQQTalk_02)
    Me.GroupBox1.Controls.Add(Me.picQQTalk_01)
    Me.GroupBox1.Controls.Add(Me.Label15)
    Me.GroupBox1.Controls.Add(Me.txtProductNo)
    Me.GroupBox1.Controls.Add(Me.cmdBuy_1)
    Me.GroupBox1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.GroupBox1.Location = New System.Drawing.Point(12, 53)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(562, 125)
    Me.GroupBox1.TabIndex = 28
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "一、请先完成下列三件事:"
    '
    'LinkTaobao
    '
    Me.LinkTaobao.AutoSize = True
    Me.LinkTaobao.Cursor = System.Windows.Forms.Cursors.Hand
    Me.LinkTaobao.Font = New System.Drawing.Font("宋体", 9.0!)
    Me.LinkTaobao.Location = New System.Drawing.Point(446, 99)
    Me.LinkTaobao.Name = "LinkTaobao"
    Me.LinkTaobao.Size = New System.Drawing.Size(41, 12)
    Me.LinkTaobao.TabIndex = 37
    Me.LinkTaobao.TabStop = True
    Me.LinkTaobao.Text = "LinkLabel1"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label5.ForeColor = System.Drawing.Color.Black
    Me.Label5.Location = New System.Drawing.Point(229, 68)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(65, 12)
    Me.Label5.TabIndex = 36
    Me.Label5.Text = "序列号:"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label4.ForeColor = System.Drawing.Color.Black
    Me.Label4.Location = New System.Drawing.Point(81, 99)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(365, 12)
    Me.Label4.TabIndex = 32
    Me.Label4.Text = "淘宝"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.Red
    Me.Label3.Location = New System.Drawing.Point(372, 34)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(107, 12)
    Me.Label3.TabIndex = 31
    Me.Label3.Text = "请注意保存"
    '
    'Label15
    '
    Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label15.ForeColor = System.Drawing.Color.Blue
    Me.Label15.Location = New System.Drawing.Point(13, 30)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(68, 20)
    Me.Label15.TabIndex = 26
    Me.Label15.Text = "产 品 序 列 号"
    Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtProductNo
    '
    Me.txtProductNo.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.txtProductNo.Location = New System.Drawing.Point(84, 30)
    Me.txtProductNo.Name = "txtProductNo"
    Me.txtProductNo.ReadOnly = True
    Me.txtProductNo.Size = New System.Drawing.Size(184, 21)
    Me.txtProductNo.TabIndex = 1
    '
    'CmdRegister
    '
    Me.CmdRegister.Cursor = System.Windows.Forms.Cursors.Hand
    Me.CmdRegister.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_67
    Me.CmdRegister.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.CmdRegister.Location = New System.Drawing.Point(137, 329)
    Me.CmdRegister.Name = "CmdRegister"
    Me.CmdRegister.Size = New System.Drawing.Size(102, 29)
    Me.CmdRegister.TabIndex = 6
    Me.CmdRegister.Text = "提交注册(&S)"
    Me.CmdRegister.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.CmdRegister.UseVisualStyleBackColor = True
    '
    'linkWeb
    '
    Me.linkWeb.AutoSize = True
    Me.linkWeb.Cursor = System.Windows.Forms.Cursors.Hand
    Me.linkWeb.Font = New System.Drawing.Font("宋体", 10.0!)
    Me.linkWeb.Location = New System.Drawing.Point(359, 20)
    Me.linkWeb.Name = "linkWeb"
    Me.linkWeb.Size = New System.Drawing.Size(35, 14)
    Me.linkWeb.TabIndex = 31
    Me.linkWeb.TabStop = True
    Me.linkWeb.Text = "www.softreg.example"
    '
    'Frm_ProductRegister
    '
    Me.AcceptButton = Me.CmdRegister
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(586, 371)
    Me.Controls.Add(Me.linkWeb)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.txtVersionValidatedNo)
    Me.Controls.Add(Me.CmdSendInfo)
    Me.Controls.Add(Me.gbRegister)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.CmdClose)
    Me.Controls.Add(Me.CmdRegister)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "Frm_ProductRegister"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "注册本软件"
    Me.gbRegister.ResumeLayout(False)
    Me.gbRegister.PerformLayout()
    CType(Me.picQQTalk_01, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picQQTalk_02, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents CmdRegister As System.Windows.Forms.Button
  Friend WithEvents CmdClose As System.Windows.Forms.Button
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents gbRegister As System.Windows.Forms.GroupBox
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents txtAuthorizationNo As System.Windows.Forms.TextBox
  Friend WithEvents txtVersionValidatedNo As System.Windows.Forms.TextBox
  Friend WithEvents CmdSendInfo As System.Windows.Forms.Button
  Friend WithEvents myToolTip As System.Windows.Forms.ToolTip
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents cmdBuy_1 As System.Windows.Forms.Button
  Friend WithEvents Label15 As System.Windows.Forms.Label
  Friend WithEvents txtProductNo As System.Windows.Forms.TextBox
  Friend WithEvents picQQTalk_01 As System.Windows.Forms.PictureBox
  Friend WithEvents picQQTalk_02 As System.Windows.Forms.PictureBox
  Friend WithEvents btnCopy As System.Windows.Forms.Button
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents linkWeb As System.Windows.Forms.LinkLabel
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents LinkTaobao As System.Windows.Forms.LinkLabel
  Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
