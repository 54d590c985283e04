<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_AutoUpdate
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_AutoUpdate))
        Me.picFlag = New System.Windows.Forms.PictureBox()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ProgressCdownload = New System.Windows.Forms.ProgressBar()
        Me.lblFileSizeProportion = New System.Windows.Forms.Label()
        Me.lblPorportionText = New System.Windows.Forms.Label()
        Me.lblCurrDownFile = New System.Windows.Forms.Label()
        Me.lblServerVer = New System.Windows.Forms.Label()
        Me.Progressdownload = New System.Windows.Forms.ProgressBar()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblTotalFileSizeProportion = New System.Windows.Forms.Label()
        Me.lblPercent_Total = New System.Windows.Forms.Label()
        Me.lblPercent_Curr = New System.Windows.Forms.Label()
        Me.lblCurrVer = New System.Windows.Forms.Label()
        Me.lblProportion = New System.Windows.Forms.Label()
        Me.lblTotalProcess = New System.Windows.Forms.Label()
        Me.lblCurrProcess = New System.Windows.Forms.Label()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.linkWeb = New System.Windows.Forms.LinkLabel()
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picFlag
        '
        Me.picFlag.BackColor = System.Drawing.Color.Transparent
        Me.picFlag.Image = My.Resources.Resources.Ready
        Me.picFlag.Location = New System.Drawing.Point(12, 321)
        Me.picFlag.Name = "picFlag"
        Me.picFlag.Size = New System.Drawing.Size(21, 21)
        Me.picFlag.TabIndex = 0
        Me.picFlag.TabStop = False
        '
        'LblStatus
        '
        Me.LblStatus.AutoSize = True
        Me.LblStatus.BackColor = System.Drawing.Color.Transparent
        Me.LblStatus.Location = New System.Drawing.Point(39, 326)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(107, 12)
        Me.LblStatus.TabIndex = 1
        Me.LblStatus.Text = "正在连接服务器..."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label11.Location = New System.Drawing.Point(139, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(200, 12)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "您可以随时检查并更新到最新版本"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.Location = New System.Drawing.Point(192, 68)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(341, 12)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "感谢您使用立即在线升级程序，您将获得应用程序的最新版本。"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(488, 319)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "取消(&Q)"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ProgressCdownload
        '
        Me.ProgressCdownload.Location = New System.Drawing.Point(86, 108)
        Me.ProgressCdownload.Name = "ProgressCdownload"
        Me.ProgressCdownload.Size = New System.Drawing.Size(288, 23)
        Me.ProgressCdownload.TabIndex = 10
        '
        'lblFileSizeProportion
        '
        Me.lblFileSizeProportion.BackColor = System.Drawing.Color.Transparent
        Me.lblFileSizeProportion.Location = New System.Drawing.Point(86, 88)
        Me.lblFileSizeProportion.Name = "lblFileSizeProportion"
        Me.lblFileSizeProportion.Size = New System.Drawing.Size(288, 12)
        Me.lblFileSizeProportion.TabIndex = 7
        Me.lblFileSizeProportion.Text = " "
        Me.lblFileSizeProportion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPorportionText
        '
        Me.lblPorportionText.AutoSize = True
        Me.lblPorportionText.BackColor = System.Drawing.Color.Transparent
        Me.lblPorportionText.Location = New System.Drawing.Point(240, 64)
        Me.lblPorportionText.Name = "lblPorportionText"
        Me.lblPorportionText.Size = New System.Drawing.Size(11, 12)
        Me.lblPorportionText.TabIndex = 13
        Me.lblPorportionText.Text = " "
        '
        'lblCurrDownFile
        '
        Me.lblCurrDownFile.AutoSize = True
        Me.lblCurrDownFile.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrDownFile.Location = New System.Drawing.Point(43, 40)
        Me.lblCurrDownFile.Name = "lblCurrDownFile"
        Me.lblCurrDownFile.Size = New System.Drawing.Size(89, 12)
        Me.lblCurrDownFile.TabIndex = 6
        Me.lblCurrDownFile.Text = "当前下载文件："
        '
        'lblServerVer
        '
        Me.lblServerVer.AutoSize = True
        Me.lblServerVer.BackColor = System.Drawing.Color.Transparent
        Me.lblServerVer.Location = New System.Drawing.Point(227, 17)
        Me.lblServerVer.Name = "lblServerVer"
        Me.lblServerVer.Size = New System.Drawing.Size(77, 12)
        Me.lblServerVer.TabIndex = 4
        Me.lblServerVer.Text = "服务器版本："
        '
        'Progressdownload
        '
        Me.Progressdownload.Location = New System.Drawing.Point(86, 137)
        Me.Progressdownload.Name = "Progressdownload"
        Me.Progressdownload.Size = New System.Drawing.Size(288, 23)
        Me.Progressdownload.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.lblTotalFileSizeProportion)
        Me.GroupBox1.Controls.Add(Me.lblPercent_Total)
        Me.GroupBox1.Controls.Add(Me.lblPercent_Curr)
        Me.GroupBox1.Controls.Add(Me.lblCurrVer)
        Me.GroupBox1.Controls.Add(Me.Progressdownload)
        Me.GroupBox1.Controls.Add(Me.lblServerVer)
        Me.GroupBox1.Controls.Add(Me.lblProportion)
        Me.GroupBox1.Controls.Add(Me.lblCurrDownFile)
        Me.GroupBox1.Controls.Add(Me.lblPorportionText)
        Me.GroupBox1.Controls.Add(Me.lblFileSizeProportion)
        Me.GroupBox1.Controls.Add(Me.lblTotalProcess)
        Me.GroupBox1.Controls.Add(Me.ProgressCdownload)
        Me.GroupBox1.Controls.Add(Me.lblCurrProcess)
        Me.GroupBox1.Location = New System.Drawing.Point(152, 104)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(417, 179)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "在线更新"
        '
        'lblTotalFileSizeProportion
        '
        Me.lblTotalFileSizeProportion.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalFileSizeProportion.Location = New System.Drawing.Point(86, 166)
        Me.lblTotalFileSizeProportion.Name = "lblTotalFileSizeProportion"
        Me.lblTotalFileSizeProportion.Size = New System.Drawing.Size(288, 12)
        Me.lblTotalFileSizeProportion.TabIndex = 16
        Me.lblTotalFileSizeProportion.Text = " "
        Me.lblTotalFileSizeProportion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPercent_Total
        '
        Me.lblPercent_Total.AutoSize = True
        Me.lblPercent_Total.BackColor = System.Drawing.Color.Transparent
        Me.lblPercent_Total.Location = New System.Drawing.Point(378, 143)
        Me.lblPercent_Total.Name = "lblPercent_Total"
        Me.lblPercent_Total.Size = New System.Drawing.Size(11, 12)
        Me.lblPercent_Total.TabIndex = 15
        Me.lblPercent_Total.Text = " "
        Me.lblPercent_Total.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPercent_Curr
        '
        Me.lblPercent_Curr.AutoSize = True
        Me.lblPercent_Curr.BackColor = System.Drawing.Color.Transparent
        Me.lblPercent_Curr.Location = New System.Drawing.Point(378, 114)
        Me.lblPercent_Curr.Name = "lblPercent_Curr"
        Me.lblPercent_Curr.Size = New System.Drawing.Size(11, 12)
        Me.lblPercent_Curr.TabIndex = 14
        Me.lblPercent_Curr.Text = " "
        Me.lblPercent_Curr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCurrVer
        '
        Me.lblCurrVer.AutoSize = True
        Me.lblCurrVer.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrVer.Location = New System.Drawing.Point(67, 17)
        Me.lblCurrVer.Name = "lblCurrVer"
        Me.lblCurrVer.Size = New System.Drawing.Size(65, 12)
        Me.lblCurrVer.TabIndex = 3
        Me.lblCurrVer.Text = "当前版本："
        '
        'lblProportion
        '
        Me.lblProportion.AutoSize = True
        Me.lblProportion.BackColor = System.Drawing.Color.Transparent
        Me.lblProportion.Location = New System.Drawing.Point(43, 64)
        Me.lblProportion.Name = "lblProportion"
        Me.lblProportion.Size = New System.Drawing.Size(191, 12)
        Me.lblProportion.TabIndex = 5
        Me.lblProportion.Text = "已下载更新文件/需更新文件总数："
        '
        'lblTotalProcess
        '
        Me.lblTotalProcess.AutoSize = True
        Me.lblTotalProcess.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalProcess.Location = New System.Drawing.Point(19, 142)
        Me.lblTotalProcess.Name = "lblTotalProcess"
        Me.lblTotalProcess.Size = New System.Drawing.Size(53, 12)
        Me.lblTotalProcess.TabIndex = 12
        Me.lblTotalProcess.Text = "总体进度"
        '
        'lblCurrProcess
        '
        Me.lblCurrProcess.AutoSize = True
        Me.lblCurrProcess.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrProcess.Location = New System.Drawing.Point(19, 112)
        Me.lblCurrProcess.Name = "lblCurrProcess"
        Me.lblCurrProcess.Size = New System.Drawing.Size(53, 12)
        Me.lblCurrProcess.TabIndex = 11
        Me.lblCurrProcess.Text = "当前进度"
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Image = My.Resources.Resources.Logo
        Me.picLogo.Location = New System.Drawing.Point(43, 25)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(50, 50)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogo.TabIndex = 19
        Me.picLogo.TabStop = False
        '
        'linkWeb
        '
        Me.linkWeb.AutoSize = True
        Me.linkWeb.BackColor = System.Drawing.Color.Transparent
        Me.linkWeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.linkWeb.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.linkWeb.LinkColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.linkWeb.Location = New System.Drawing.Point(345, 13)
        Me.linkWeb.Name = "linkWeb"
        Me.linkWeb.Size = New System.Drawing.Size(35, 14)
        Me.linkWeb.TabIndex = 32
        Me.linkWeb.TabStop = True
        Me.linkWeb.Text = "官网"
        Me.linkWeb.VisitedLinkColor = System.Drawing.Color.White
        '
        'Frm_AutoUpdate
        '
        Me.AcceptButton = Me.btnCancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Back
        Me.ClientSize = New System.Drawing.Size(587, 353)
        Me.ControlBox = False
        Me.Controls.Add(Me.linkWeb)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.picFlag)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_AutoUpdate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "自动更新升级"
        CType(Me.picFlag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picFlag As System.Windows.Forms.PictureBox
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ProgressCdownload As System.Windows.Forms.ProgressBar
    Friend WithEvents lblFileSizeProportion As System.Windows.Forms.Label
    Friend WithEvents lblPorportionText As System.Windows.Forms.Label
    Friend WithEvents lblCurrDownFile As System.Windows.Forms.Label
    Friend WithEvents lblServerVer As System.Windows.Forms.Label
    Friend WithEvents Progressdownload As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCurrVer As System.Windows.Forms.Label
    Friend WithEvents lblProportion As System.Windows.Forms.Label
    Friend WithEvents lblTotalProcess As System.Windows.Forms.Label
    Friend WithEvents lblCurrProcess As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents linkWeb As System.Windows.Forms.LinkLabel
    Friend WithEvents lblPercent_Curr As System.Windows.Forms.Label
    Friend WithEvents lblPercent_Total As System.Windows.Forms.Label
    Friend WithEvents lblTotalFileSizeProportion As System.Windows.Forms.Label
End Class
