<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Affairs_Remind_Add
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Affairs_Remind_Add))
        Me.lblSeparatorTop = New System.Windows.Forms.Label()
        Me.lblSeparatorBottom = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtOccurFreq = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nudAdvanceDay = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelRemark = New System.Windows.Forms.Label()
        Me.txtAffairsDiscription = New System.Windows.Forms.TextBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.txtAffairsName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nudCustomDay = New System.Windows.Forms.NumericUpDown()
        Me.lbDay = New System.Windows.Forms.Label()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.CmdReset = New System.Windows.Forms.Button()
        Me.CmdSaveClose = New System.Windows.Forms.Button()
        Me.CmdSaveContinue = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.CmdListen = New System.Windows.Forms.Button()
        Me.CmdBrowser = New System.Windows.Forms.Button()
        Me.txtBgSoundPath = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BackgroundSound = New AxWMPLib.AxWindowsMediaPlayer()
        Me.ofdBackup = New System.Windows.Forms.OpenFileDialog()
        CType(Me.nudAdvanceDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCustomDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BackgroundSound, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSeparatorTop
        '
        Me.lblSeparatorTop.BackColor = System.Drawing.SystemColors.Control
        Me.lblSeparatorTop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSeparatorTop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSeparatorTop.Location = New System.Drawing.Point(18, 44)
        Me.lblSeparatorTop.Name = "lblSeparatorTop"
        Me.lblSeparatorTop.Size = New System.Drawing.Size(400, 2)
        Me.lblSeparatorTop.TabIndex = 25
        '
        'lblSeparatorBottom
        '
        Me.lblSeparatorBottom.BackColor = System.Drawing.SystemColors.Control
        Me.lblSeparatorBottom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSeparatorBottom.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSeparatorBottom.Location = New System.Drawing.Point(21, 297)
        Me.lblSeparatorBottom.Name = "lblSeparatorBottom"
        Me.lblSeparatorBottom.Size = New System.Drawing.Size(400, 2)
        Me.lblSeparatorBottom.TabIndex = 26
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Blue
        Me.lblTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitle.Location = New System.Drawing.Point(17, 13)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(89, 19)
        Me.lblTitle.TabIndex = 3
        Me.lblTitle.Text = "新增提醒"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 20)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "开始日期"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpStartDate
        '
        Me.dtpStartDate.CustomFormat = "yyyy-MM-dd"
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartDate.Location = New System.Drawing.Point(75, 66)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(85, 21)
        Me.dtpStartDate.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "结束日期"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpEndDate
        '
        Me.dtpEndDate.CustomFormat = "yyyy-MM-dd"
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndDate.Location = New System.Drawing.Point(75, 95)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(85, 21)
        Me.dtpEndDate.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(339, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(12, 20)
        Me.Label12.TabIndex = 57
        Me.Label12.Text = "*"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOccurFreq
        '
        Me.txtOccurFreq.DisplayMember = ""
        Me.txtOccurFreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtOccurFreq.FormattingEnabled = True
        Me.txtOccurFreq.Location = New System.Drawing.Point(249, 66)
        Me.txtOccurFreq.Name = "txtOccurFreq"
        Me.txtOccurFreq.Size = New System.Drawing.Size(88, 20)
        Me.txtOccurFreq.TabIndex = 2
        Me.txtOccurFreq.ValueMember = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(171, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 20)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "重复周期："
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudAdvanceDay
        '
        Me.nudAdvanceDay.Location = New System.Drawing.Point(249, 96)
        Me.nudAdvanceDay.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.nudAdvanceDay.Name = "nudAdvanceDay"
        Me.nudAdvanceDay.Size = New System.Drawing.Size(61, 21)
        Me.nudAdvanceDay.TabIndex = 5
        Me.nudAdvanceDay.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(171, 97)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 20)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "提前天数："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(315, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 20)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "*"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelRemark
        '
        Me.LabelRemark.Location = New System.Drawing.Point(14, 134)
        Me.LabelRemark.Name = "LabelRemark"
        Me.LabelRemark.Size = New System.Drawing.Size(60, 54)
        Me.LabelRemark.TabIndex = 62
        Me.LabelRemark.Text = "事务描述："
        Me.LabelRemark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAffairsDiscription
        '
        Me.txtAffairsDiscription.AcceptsReturn = True
        Me.txtAffairsDiscription.Location = New System.Drawing.Point(75, 133)
        Me.txtAffairsDiscription.Multiline = True
        Me.txtAffairsDiscription.Name = "txtAffairsDiscription"
        Me.txtAffairsDiscription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAffairsDiscription.Size = New System.Drawing.Size(326, 79)
        Me.txtAffairsDiscription.TabIndex = 6
        '
        'Label123
        '
        Me.Label123.Location = New System.Drawing.Point(16, 229)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(58, 20)
        Me.Label123.TabIndex = 64
        Me.Label123.Text = "事务名称"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAffairsName
        '
        Me.txtAffairsName.Location = New System.Drawing.Point(75, 229)
        Me.txtAffairsName.Name = "txtAffairsName"
        Me.txtAffairsName.Size = New System.Drawing.Size(246, 21)
        Me.txtAffairsName.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(326, 230)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 20)
        Me.Label6.TabIndex = 65
        Me.Label6.Text = "*"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudCustomDay
        '
        Me.nudCustomDay.Location = New System.Drawing.Point(353, 66)
        Me.nudCustomDay.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudCustomDay.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCustomDay.Name = "nudCustomDay"
        Me.nudCustomDay.Size = New System.Drawing.Size(50, 21)
        Me.nudCustomDay.TabIndex = 3
        Me.nudCustomDay.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbDay
        '
        Me.lbDay.Location = New System.Drawing.Point(406, 67)
        Me.lbDay.Name = "lbDay"
        Me.lbDay.Size = New System.Drawing.Size(18, 20)
        Me.lbDay.TabIndex = 67
        Me.lbDay.Text = "天"
        Me.lbDay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdClose
        '
        Me.CmdClose.Image = My.Resources.AppIcon_87
        Me.CmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdClose.Location = New System.Drawing.Point(312, 311)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(80, 24)
        Me.CmdClose.TabIndex = 14
        Me.CmdClose.Text = "关闭(&X)"
        Me.CmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'CmdReset
        '
        Me.CmdReset.Image = My.Resources.AppIcon_08
        Me.CmdReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdReset.Location = New System.Drawing.Point(226, 311)
        Me.CmdReset.Name = "CmdReset"
        Me.CmdReset.Size = New System.Drawing.Size(77, 24)
        Me.CmdReset.TabIndex = 13
        Me.CmdReset.Text = "重置(&R)"
        Me.CmdReset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdReset.UseVisualStyleBackColor = True
        '
        'CmdSaveClose
        '
        Me.CmdSaveClose.Image = My.Resources.AppIcon_16
        Me.CmdSaveClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSaveClose.Location = New System.Drawing.Point(139, 311)
        Me.CmdSaveClose.Name = "CmdSaveClose"
        Me.CmdSaveClose.Size = New System.Drawing.Size(78, 24)
        Me.CmdSaveClose.TabIndex = 12
        Me.CmdSaveClose.Text = "保存关闭"
        Me.CmdSaveClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdSaveClose.UseVisualStyleBackColor = True
        '
        'CmdSaveContinue
        '
        Me.CmdSaveContinue.Image = My.Resources.AppIcon_67
        Me.CmdSaveContinue.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSaveContinue.Location = New System.Drawing.Point(51, 311)
        Me.CmdSaveContinue.Name = "CmdSaveContinue"
        Me.CmdSaveContinue.Size = New System.Drawing.Size(78, 24)
        Me.CmdSaveContinue.TabIndex = 11
        Me.CmdSaveContinue.Text = "保存继续"
        Me.CmdSaveContinue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdSaveContinue.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Red
        Me.Label30.Location = New System.Drawing.Point(155, 14)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(213, 12)
        Me.Label30.TabIndex = 96
        Me.Label30.Text = "注：带*号的为必填项"
        '
        'CmdListen
        '
        Me.CmdListen.Location = New System.Drawing.Point(362, 260)
        Me.CmdListen.Name = "CmdListen"
        Me.CmdListen.Size = New System.Drawing.Size(37, 24)
        Me.CmdListen.TabIndex = 10
        Me.CmdListen.Text = "试听"
        Me.CmdListen.UseVisualStyleBackColor = True
        '
        'CmdBrowser
        '
        Me.CmdBrowser.Location = New System.Drawing.Point(325, 260)
        Me.CmdBrowser.Name = "CmdBrowser"
        Me.CmdBrowser.Size = New System.Drawing.Size(37, 24)
        Me.CmdBrowser.TabIndex = 9
        Me.CmdBrowser.Text = "浏览"
        Me.CmdBrowser.UseVisualStyleBackColor = True
        '
        'txtBgSoundPath
        '
        Me.txtBgSoundPath.Location = New System.Drawing.Point(75, 263)
        Me.txtBgSoundPath.Name = "txtBgSoundPath"
        Me.txtBgSoundPath.ReadOnly = True
        Me.txtBgSoundPath.Size = New System.Drawing.Size(246, 21)
        Me.txtBgSoundPath.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(17, 263)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 20)
        Me.Label7.TabIndex = 146
        Me.Label7.Text = "提醒音乐"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BackgroundSound
        '
        Me.BackgroundSound.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BackgroundSound.Enabled = True
        Me.BackgroundSound.Location = New System.Drawing.Point(0, 315)
        Me.BackgroundSound.Name = "BackgroundSound"
        Me.BackgroundSound.OcxState = CType(resources.GetObject("BackgroundSound.OcxState"), System.Windows.Forms.AxHost.State)
        Me.BackgroundSound.Size = New System.Drawing.Size(438, 31)
        Me.BackgroundSound.TabIndex = 147
        Me.BackgroundSound.Visible = False
        '
        'ofdBackup
        '
        Me.ofdBackup.FileName = "OpenFileDialog1"
        '
        'Frm_Affairs_Remind_Add
        '
        Me.AcceptButton = Me.CmdSaveContinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(438, 346)
        Me.Controls.Add(Me.BackgroundSound)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CmdListen)
        Me.Controls.Add(Me.CmdBrowser)
        Me.Controls.Add(Me.txtBgSoundPath)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.CmdSaveClose)
        Me.Controls.Add(Me.CmdSaveContinue)
        Me.Controls.Add(Me.lbDay)
        Me.Controls.Add(Me.nudCustomDay)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.CmdReset)
        Me.Controls.Add(Me.Label123)
        Me.Controls.Add(Me.txtAffairsName)
        Me.Controls.Add(Me.LabelRemark)
        Me.Controls.Add(Me.txtAffairsDiscription)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nudAdvanceDay)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtOccurFreq)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtpStartDate)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblSeparatorBottom)
        Me.Controls.Add(Me.lblSeparatorTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Affairs_Remind_Add"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "添加事务提醒"
        CType(Me.nudAdvanceDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCustomDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BackgroundSound, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblSeparatorTop As System.Windows.Forms.Label
    Friend WithEvents lblSeparatorBottom As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtOccurFreq As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudAdvanceDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtAffairsDiscription As System.Windows.Forms.TextBox
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents txtAffairsName As System.Windows.Forms.TextBox
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nudCustomDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbDay As System.Windows.Forms.Label
    Friend WithEvents CmdSaveClose As System.Windows.Forms.Button
    Friend WithEvents CmdSaveContinue As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents CmdListen As System.Windows.Forms.Button
    Friend WithEvents CmdBrowser As System.Windows.Forms.Button
    Friend WithEvents txtBgSoundPath As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BackgroundSound As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents ofdBackup As System.Windows.Forms.OpenFileDialog
End Class
