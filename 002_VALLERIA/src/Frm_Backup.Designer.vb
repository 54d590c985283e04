<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Backup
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Backup))
        Me.TabControlBackupRecovery = New System.Windows.Forms.TabControl()
        Me.TabPageDataBackup = New System.Windows.Forms.TabPage()
        Me.btnCompactDB = New System.Windows.Forms.Button()
        Me.CmdCancelBackup = New System.Windows.Forms.Button()
        Me.CmdConfirmBackup = New System.Windows.Forms.Button()
        Me.gbFolderSelected = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmdFolderPathSelected = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFolderPath = New System.Windows.Forms.TextBox()
        Me.TabPageDataRecovery = New System.Windows.Forms.TabPage()
        Me.cbIamConfirm = New System.Windows.Forms.CheckBox()
        Me.CmdCancelRecovery = New System.Windows.Forms.Button()
        Me.CmdConfirmRecovery = New System.Windows.Forms.Button()
        Me.gbFileSelected = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbFileSize = New System.Windows.Forms.Label()
        Me.CmdFilePathSelected = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.fbdBackup = New System.Windows.Forms.FolderBrowserDialog()
        Me.ofdBackup = New System.Windows.Forms.OpenFileDialog()
        Me.myToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControlBackupRecovery.SuspendLayout()
        Me.TabPageDataBackup.SuspendLayout()
        Me.gbFolderSelected.SuspendLayout()
        Me.TabPageDataRecovery.SuspendLayout()
        Me.gbFileSelected.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControlBackupRecovery
        '
        Me.TabControlBackupRecovery.Controls.Add(Me.TabPageDataBackup)
        Me.TabControlBackupRecovery.Controls.Add(Me.TabPageDataRecovery)
        Me.TabControlBackupRecovery.Location = New System.Drawing.Point(7, 9)
        Me.TabControlBackupRecovery.Name = "TabControlBackupRecovery"
        Me.TabControlBackupRecovery.SelectedIndex = 0
        Me.TabControlBackupRecovery.Size = New System.Drawing.Size(473, 229)
        Me.TabControlBackupRecovery.TabIndex = 10
        '
        'TabPageDataBackup
        '
        Me.TabPageDataBackup.Controls.Add(Me.btnCompactDB)
        Me.TabPageDataBackup.Controls.Add(Me.CmdCancelBackup)
        Me.TabPageDataBackup.Controls.Add(Me.CmdConfirmBackup)
        Me.TabPageDataBackup.Controls.Add(Me.gbFolderSelected)
        Me.TabPageDataBackup.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDataBackup.Name = "TabPageDataBackup"
        Me.TabPageDataBackup.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDataBackup.Size = New System.Drawing.Size(465, 203)
        Me.TabPageDataBackup.TabIndex = 0
        Me.TabPageDataBackup.Text = "数据备份"
        Me.TabPageDataBackup.UseVisualStyleBackColor = True
        '
        'btnCompactDB
        '
        Me.btnCompactDB.AccessibleDescription = "压缩"
        Me.btnCompactDB.Location = New System.Drawing.Point(32, 170)
        Me.btnCompactDB.Name = "btnCompactDB"
        Me.btnCompactDB.Size = New System.Drawing.Size(88, 24)
        Me.btnCompactDB.TabIndex = 3
        Me.btnCompactDB.Text = "优化并压缩"
        Me.myToolTip.SetToolTip(Me.btnCompactDB, "优化并压缩数据库，请确保数据库文件已释放")
        Me.btnCompactDB.UseVisualStyleBackColor = True
        '
        'CmdCancelBackup
        '
        Me.CmdCancelBackup.AccessibleDescription = "取消"
        Me.CmdCancelBackup.Image = My.Resources.AppIcon_87
        Me.CmdCancelBackup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdCancelBackup.Location = New System.Drawing.Point(335, 170)
        Me.CmdCancelBackup.Name = "CmdCancelBackup"
        Me.CmdCancelBackup.Size = New System.Drawing.Size(76, 24)
        Me.CmdCancelBackup.TabIndex = 2
        Me.CmdCancelBackup.Text = "取消"
        Me.CmdCancelBackup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdCancelBackup.UseVisualStyleBackColor = True
        '
        'CmdConfirmBackup
        '
        Me.CmdConfirmBackup.AccessibleDescription = "确定"
        Me.CmdConfirmBackup.Image = My.Resources.AppIcon_67
        Me.CmdConfirmBackup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdConfirmBackup.Location = New System.Drawing.Point(237, 170)
        Me.CmdConfirmBackup.Name = "CmdConfirmBackup"
        Me.CmdConfirmBackup.Size = New System.Drawing.Size(74, 24)
        Me.CmdConfirmBackup.TabIndex = 1
        Me.CmdConfirmBackup.Text = "确定"
        Me.CmdConfirmBackup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdConfirmBackup.UseVisualStyleBackColor = True
        '
        'gbFolderSelected
        '
        Me.gbFolderSelected.Controls.Add(Me.Label3)
        Me.gbFolderSelected.Controls.Add(Me.CmdFolderPathSelected)
        Me.gbFolderSelected.Controls.Add(Me.Label1)
        Me.gbFolderSelected.Controls.Add(Me.txtFolderPath)
        Me.gbFolderSelected.Location = New System.Drawing.Point(12, 11)
        Me.gbFolderSelected.Name = "gbFolderSelected"
        Me.gbFolderSelected.Size = New System.Drawing.Size(434, 145)
        Me.gbFolderSelected.TabIndex = 0
        Me.gbFolderSelected.TabStop = False
        Me.gbFolderSelected.Text = "数据备份目录"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(377, 24)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "注意：上述备份文件夹中将在每天““第一次””进入软件时生成日期字符串命名的新文件夹。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "建议将此文件夹复制到移动设备并及时刻录到光盘，做好防病毒穿透保护。"
        '
        'CmdFolderPathSelected
        '
        Me.CmdFolderPathSelected.AccessibleDescription = ""
        Me.CmdFolderPathSelected.Image = My.Resources.AppIcon_11
        Me.CmdFolderPathSelected.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdFolderPathSelected.Location = New System.Drawing.Point(341, 48)
        Me.CmdFolderPathSelected.Name = "CmdFolderPathSelected"
        Me.CmdFolderPathSelected.Size = New System.Drawing.Size(75, 24)
        Me.CmdFolderPathSelected.TabIndex = 7
        Me.CmdFolderPathSelected.Text = "选择路径"
        Me.CmdFolderPathSelected.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdFolderPathSelected.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "备份文件夹："
        '
        'txtFolderPath
        '
        Me.txtFolderPath.Location = New System.Drawing.Point(20, 50)
        Me.txtFolderPath.Name = "txtFolderPath"
        Me.txtFolderPath.ReadOnly = True
        Me.txtFolderPath.Size = New System.Drawing.Size(315, 21)
        Me.txtFolderPath.TabIndex = 0
        '
        'TabPageDataRecovery
        '
        Me.TabPageDataRecovery.Controls.Add(Me.cbIamConfirm)
        Me.TabPageDataRecovery.Controls.Add(Me.CmdCancelRecovery)
        Me.TabPageDataRecovery.Controls.Add(Me.CmdConfirmRecovery)
        Me.TabPageDataRecovery.Controls.Add(Me.gbFileSelected)
        Me.TabPageDataRecovery.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDataRecovery.Name = "TabPageDataRecovery"
        Me.TabPageDataRecovery.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDataRecovery.Size = New System.Drawing.Size(465, 203)
        Me.TabPageDataRecovery.TabIndex = 1
        Me.TabPageDataRecovery.Text = "数据恢复"
        Me.TabPageDataRecovery.UseVisualStyleBackColor = True
        '
        'cbIamConfirm
        '
        Me.cbIamConfirm.AutoSize = True
        Me.cbIamConfirm.Location = New System.Drawing.Point(32, 172)
        Me.cbIamConfirm.Name = "cbIamConfirm"
        Me.cbIamConfirm.Size = New System.Drawing.Size(132, 16)
        Me.cbIamConfirm.TabIndex = 2
        Me.cbIamConfirm.Text = "退出时自动备份数据"
        Me.cbIamConfirm.UseVisualStyleBackColor = True
        '
        'CmdCancelRecovery
        '
        Me.CmdCancelRecovery.AccessibleDescription = ""
        Me.CmdCancelRecovery.Image = My.Resources.AppIcon_87
        Me.CmdCancelRecovery.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdCancelRecovery.Location = New System.Drawing.Point(335, 170)
        Me.CmdCancelRecovery.Name = "CmdCancelRecovery"
        Me.CmdCancelRecovery.Size = New System.Drawing.Size(76, 24)
        Me.CmdCancelRecovery.TabIndex = 4
        Me.CmdCancelRecovery.Text = "取消"
        Me.CmdCancelRecovery.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdCancelRecovery.UseVisualStyleBackColor = True
        '
        'CmdConfirmRecovery
        '
        Me.CmdConfirmRecovery.AccessibleDescription = ""
        Me.CmdConfirmRecovery.Image = My.Resources.AppIcon_67
        Me.CmdConfirmRecovery.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdConfirmRecovery.Location = New System.Drawing.Point(237, 170)
        Me.CmdConfirmRecovery.Name = "CmdConfirmRecovery"
        Me.CmdConfirmRecovery.Size = New System.Drawing.Size(74, 24)
        Me.CmdConfirmRecovery.TabIndex = 3
        Me.CmdConfirmRecovery.Text = "确定"
        Me.CmdConfirmRecovery.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdConfirmRecovery.UseVisualStyleBackColor = True
        '
        'gbFileSelected
        '
        Me.gbFileSelected.Controls.Add(Me.Label4)
        Me.gbFileSelected.Controls.Add(Me.lbFileSize)
        Me.gbFileSelected.Controls.Add(Me.CmdFilePathSelected)
        Me.gbFileSelected.Controls.Add(Me.Label2)
        Me.gbFileSelected.Controls.Add(Me.txtFilePath)
        Me.gbFileSelected.Location = New System.Drawing.Point(12, 12)
        Me.gbFileSelected.Name = "gbFileSelected"
        Me.gbFileSelected.Size = New System.Drawing.Size(436, 145)
        Me.gbFileSelected.TabIndex = 3
        Me.gbFileSelected.TabStop = False
        Me.gbFileSelected.Text = "所选文件"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(347, 36)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "注意：恢复数据将覆盖当前数据库，恢复前请确认所选文件为正确的备份文件。"
        '
        'lbFileSize
        '
        Me.lbFileSize.AutoSize = True
        Me.lbFileSize.Location = New System.Drawing.Point(160, 30)
        Me.lbFileSize.Name = "lbFileSize"
        Me.lbFileSize.Size = New System.Drawing.Size(0, 12)
        Me.lbFileSize.TabIndex = 7
        '
        'CmdFilePathSelected
        '
        Me.CmdFilePathSelected.AccessibleDescription = ""
        Me.CmdFilePathSelected.Image = My.Resources.AppIcon_11
        Me.CmdFilePathSelected.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdFilePathSelected.Location = New System.Drawing.Point(342, 47)
        Me.CmdFilePathSelected.Name = "CmdFilePathSelected"
        Me.CmdFilePathSelected.Size = New System.Drawing.Size(75, 24)
        Me.CmdFilePathSelected.TabIndex = 1
        Me.CmdFilePathSelected.Text = "选择路径"
        Me.CmdFilePathSelected.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdFilePathSelected.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "请选择数据库备份文件："
        '
        'txtFilePath
        '
        Me.txtFilePath.Location = New System.Drawing.Point(20, 49)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.ReadOnly = True
        Me.txtFilePath.Size = New System.Drawing.Size(316, 21)
        Me.txtFilePath.TabIndex = 0
        '
        'myToolTip
        '
        Me.myToolTip.AutoPopDelay = 20000
        Me.myToolTip.InitialDelay = 500
        Me.myToolTip.IsBalloon = True
        Me.myToolTip.ReshowDelay = 100
        Me.myToolTip.ShowAlways = True
        '
        'Frm_Backup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(485, 244)
        Me.Controls.Add(Me.TabControlBackupRecovery)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Backup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "数据备份"
        Me.TabControlBackupRecovery.ResumeLayout(False)
        Me.TabPageDataBackup.ResumeLayout(False)
        Me.gbFolderSelected.ResumeLayout(False)
        Me.gbFolderSelected.PerformLayout()
        Me.TabPageDataRecovery.ResumeLayout(False)
        Me.TabPageDataRecovery.PerformLayout()
        Me.gbFileSelected.ResumeLayout(False)
        Me.gbFileSelected.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControlBackupRecovery As System.Windows.Forms.TabControl
    Friend WithEvents TabPageDataBackup As System.Windows.Forms.TabPage
    Friend WithEvents TabPageDataRecovery As System.Windows.Forms.TabPage
    Friend WithEvents gbFolderSelected As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFolderPath As System.Windows.Forms.TextBox
    Friend WithEvents CmdCancelBackup As System.Windows.Forms.Button
    Friend WithEvents CmdConfirmBackup As System.Windows.Forms.Button
    Friend WithEvents CmdCancelRecovery As System.Windows.Forms.Button
    Friend WithEvents CmdConfirmRecovery As System.Windows.Forms.Button
    Friend WithEvents gbFileSelected As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents CmdFilePathSelected As System.Windows.Forms.Button
    Friend WithEvents CmdFolderPathSelected As System.Windows.Forms.Button
    Friend WithEvents fbdBackup As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ofdBackup As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lbFileSize As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbIamConfirm As System.Windows.Forms.CheckBox
    Friend WithEvents btnCompactDB As System.Windows.Forms.Button
    Friend WithEvents myToolTip As System.Windows.Forms.ToolTip
End Class
