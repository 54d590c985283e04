<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Send_Email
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Send_Email))
        Me.CmdSend = New System.Windows.Forms.Button()
        Me.gbMail = New System.Windows.Forms.GroupBox()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.lblTip = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.LabelPwd3 = New System.Windows.Forms.Label()
        Me.txtPwd = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSendName = New System.Windows.Forms.TextBox()
        Me.LabelRemark = New System.Windows.Forms.Label()
        Me.txtBody = New System.Windows.Forms.TextBox()
        Me.LabelSortHeight = New System.Windows.Forms.Label()
        Me.txtReceiveName = New System.Windows.Forms.TextBox()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.llbRefresh = New System.Windows.Forms.LinkLabel()
        Me.pic_HotKeys = New System.Windows.Forms.PictureBox()
        Me.gbMail.SuspendLayout()
        CType(Me.pic_HotKeys, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdSend
        '
        Me.CmdSend.Image = My.Resources.Resources.AppIcon_67
        Me.CmdSend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSend.Location = New System.Drawing.Point(371, 309)
        Me.CmdSend.Name = "CmdSend"
        Me.CmdSend.Size = New System.Drawing.Size(79, 24)
        Me.CmdSend.TabIndex = 7
        Me.CmdSend.Text = "发送(&S)"
        Me.CmdSend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdSend.UseVisualStyleBackColor = True
        '
        'gbMail
        '
        Me.gbMail.Controls.Add(Me.btnCopy)
        Me.gbMail.Controls.Add(Me.lblTip)
        Me.gbMail.Controls.Add(Me.Label5)
        Me.gbMail.Controls.Add(Me.Label4)
        Me.gbMail.Controls.Add(Me.txtSubject)
        Me.gbMail.Controls.Add(Me.LabelPwd3)
        Me.gbMail.Controls.Add(Me.txtPwd)
        Me.gbMail.Controls.Add(Me.Label1)
        Me.gbMail.Controls.Add(Me.Label2)
        Me.gbMail.Controls.Add(Me.txtSendName)
        Me.gbMail.Controls.Add(Me.LabelRemark)
        Me.gbMail.Controls.Add(Me.txtBody)
        Me.gbMail.Controls.Add(Me.LabelSortHeight)
        Me.gbMail.Controls.Add(Me.txtReceiveName)
        Me.gbMail.Location = New System.Drawing.Point(16, 12)
        Me.gbMail.Name = "gbMail"
        Me.gbMail.Size = New System.Drawing.Size(528, 282)
        Me.gbMail.TabIndex = 6
        Me.gbMail.TabStop = False
        Me.gbMail.Text = ""
        '
        'btnCopy
        '
        Me.btnCopy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopy.Location = New System.Drawing.Point(459, 133)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(62, 24)
        Me.btnCopy.TabIndex = 6
        Me.btnCopy.Text = "复制"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'lblTip
        '
        Me.lblTip.AutoSize = True
        Me.lblTip.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTip.ForeColor = System.Drawing.Color.Red
        Me.lblTip.Location = New System.Drawing.Point(81, 235)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(389, 24)
        Me.lblTip.TabIndex = 68
        Me.lblTip.Text = "提示："
        Me.lblTip.Visible = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(265, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(158, 20)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "注：密码需开启SMTP"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(36, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 20)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "主题"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(85, 107)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(370, 21)
        Me.txtSubject.TabIndex = 4
        '
        'LabelPwd3
        '
        Me.LabelPwd3.Location = New System.Drawing.Point(30, 80)
        Me.LabelPwd3.Name = "LabelPwd3"
        Me.LabelPwd3.Size = New System.Drawing.Size(54, 20)
        Me.LabelPwd3.TabIndex = 63
        Me.LabelPwd3.Text = "密码"
        Me.LabelPwd3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPwd
        '
        Me.txtPwd.Location = New System.Drawing.Point(85, 80)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(174, 21)
        Me.txtPwd.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(461, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 20)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = "*"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(17, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 20)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "发件人"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSendName
        '
        Me.txtSendName.Location = New System.Drawing.Point(85, 53)
        Me.txtSendName.Name = "txtSendName"
        Me.txtSendName.Size = New System.Drawing.Size(370, 21)
        Me.txtSendName.TabIndex = 2
        '
        'LabelRemark
        '
        Me.LabelRemark.Location = New System.Drawing.Point(37, 135)
        Me.LabelRemark.Name = "LabelRemark"
        Me.LabelRemark.Size = New System.Drawing.Size(47, 20)
        Me.LabelRemark.TabIndex = 57
        Me.LabelRemark.Text = "内容"
        Me.LabelRemark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBody
        '
        Me.txtBody.AcceptsReturn = True
        Me.txtBody.Location = New System.Drawing.Point(85, 134)
        Me.txtBody.Multiline = True
        Me.txtBody.Name = "txtBody"
        Me.txtBody.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBody.Size = New System.Drawing.Size(370, 91)
        Me.txtBody.TabIndex = 5
        '
        'LabelSortHeight
        '
        Me.LabelSortHeight.Location = New System.Drawing.Point(19, 26)
        Me.LabelSortHeight.Name = "LabelSortHeight"
        Me.LabelSortHeight.Size = New System.Drawing.Size(65, 20)
        Me.LabelSortHeight.TabIndex = 55
        Me.LabelSortHeight.Text = "收件地址"
        Me.LabelSortHeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReceiveName
        '
        Me.txtReceiveName.Location = New System.Drawing.Point(85, 26)
        Me.txtReceiveName.Name = "txtReceiveName"
        Me.txtReceiveName.Size = New System.Drawing.Size(370, 21)
        Me.txtReceiveName.TabIndex = 1
        '
        'CmdClose
        '
        Me.CmdClose.Image = My.Resources.Resources.AppIcon_87
        Me.CmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdClose.Location = New System.Drawing.Point(456, 309)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(78, 24)
        Me.CmdClose.TabIndex = 8
        Me.CmdClose.Text = "关闭(&C)"
        Me.CmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'llbRefresh
        '
        Me.llbRefresh.AutoSize = True
        Me.llbRefresh.Location = New System.Drawing.Point(14, 315)
        Me.llbRefresh.Name = "llbRefresh"
        Me.llbRefresh.Size = New System.Drawing.Size(215, 12)
        Me.llbRefresh.TabIndex = 96
        Me.llbRefresh.TabStop = True
        Me.llbRefresh.Text = "点此链接： 在系统默认邮件客户端发送邮件"
        '
        'pic_HotKeys
        '
        Me.pic_HotKeys.Location = New System.Drawing.Point(240, 309)
        Me.pic_HotKeys.Name = "pic_HotKeys"
        Me.pic_HotKeys.Size = New System.Drawing.Size(24, 24)
        Me.pic_HotKeys.TabIndex = 97
        Me.pic_HotKeys.TabStop = False
        Me.pic_HotKeys.Visible = False
        '
        'Frm_Send_Email
        '
        Me.AcceptButton = Me.CmdSend
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(558, 343)
        Me.Controls.Add(Me.pic_HotKeys)
        Me.Controls.Add(Me.llbRefresh)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.gbMail)
        Me.Controls.Add(Me.CmdSend)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Send_Email"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "邮件设置"
        Me.gbMail.ResumeLayout(False)
        Me.gbMail.PerformLayout()
        CType(Me.pic_HotKeys, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdSend As System.Windows.Forms.Button
    Friend WithEvents pic_HotKeys As System.Windows.Forms.PictureBox
    Friend WithEvents gbMail As System.Windows.Forms.GroupBox
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSendName As System.Windows.Forms.TextBox
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtBody As System.Windows.Forms.TextBox
    Friend WithEvents LabelSortHeight As System.Windows.Forms.Label
    Friend WithEvents txtReceiveName As System.Windows.Forms.TextBox
    Friend WithEvents LabelPwd3 As System.Windows.Forms.Label
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents llbRefresh As System.Windows.Forms.LinkLabel
    Friend WithEvents btnCopy As System.Windows.Forms.Button
End Class
