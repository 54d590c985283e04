<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_User_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_User_Edit))
        Me.TabMain = New System.Windows.Forms.TabControl()
        Me.TabPageEdit = New System.Windows.Forms.TabPage()
        Me.CmdFamilyAdd = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LabelPwd = New System.Windows.Forms.Label()
        Me.txtUserGroup = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbIsEnabled = New System.Windows.Forms.CheckBox()
        Me.LabelRemark = New System.Windows.Forms.Label()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LabelPwd2 = New System.Windows.Forms.Label()
        Me.txtPwd = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelSubject = New System.Windows.Forms.Label()
        Me.txtUserAccount = New System.Windows.Forms.TextBox()
        Me.LabelPwd1 = New System.Windows.Forms.Label()
        Me.LabelPwd3 = New System.Windows.Forms.Label()
        Me.txtConfirmPwd = New System.Windows.Forms.TextBox()
        Me.TabPageSystem = New System.Windows.Forms.TabPage()
        Me.LabelModifyDate = New System.Windows.Forms.Label()
        Me.txtModifyDate = New System.Windows.Forms.TextBox()
        Me.LabelCreateDate = New System.Windows.Forms.Label()
        Me.txtCreateDate = New System.Windows.Forms.TextBox()
        Me.LabelModifier = New System.Windows.Forms.Label()
        Me.txtModifier = New System.Windows.Forms.TextBox()
        Me.LabelCreator = New System.Windows.Forms.Label()
        Me.txtCreator = New System.Windows.Forms.TextBox()
        Me.CmdSaveContinue = New System.Windows.Forms.Button()
        Me.CmdSaveClose = New System.Windows.Forms.Button()
        Me.CmdReset = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.CmdPasswordReset = New System.Windows.Forms.Button()
        Me.TabMain.SuspendLayout()
        Me.TabPageEdit.SuspendLayout()
        Me.TabPageSystem.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabMain
        '
        Me.TabMain.Controls.Add(Me.TabPageEdit)
        Me.TabMain.Controls.Add(Me.TabPageSystem)
        Me.TabMain.Location = New System.Drawing.Point(6, 7)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.SelectedIndex = 0
        Me.TabMain.Size = New System.Drawing.Size(357, 240)
        Me.TabMain.TabIndex = 0
        '
        'TabPageEdit
        '
        Me.TabPageEdit.Controls.Add(Me.CmdFamilyAdd)
        Me.TabPageEdit.Controls.Add(Me.Label1)
        Me.TabPageEdit.Controls.Add(Me.Label12)
        Me.TabPageEdit.Controls.Add(Me.LabelPwd)
        Me.TabPageEdit.Controls.Add(Me.txtUserGroup)
        Me.TabPageEdit.Controls.Add(Me.Label4)
        Me.TabPageEdit.Controls.Add(Me.txtUserName)
        Me.TabPageEdit.Controls.Add(Me.Label3)
        Me.TabPageEdit.Controls.Add(Me.cbIsEnabled)
        Me.TabPageEdit.Controls.Add(Me.LabelRemark)
        Me.TabPageEdit.Controls.Add(Me.txtRemark)
        Me.TabPageEdit.Controls.Add(Me.Label6)
        Me.TabPageEdit.Controls.Add(Me.LabelPwd2)
        Me.TabPageEdit.Controls.Add(Me.txtPwd)
        Me.TabPageEdit.Controls.Add(Me.Label2)
        Me.TabPageEdit.Controls.Add(Me.LabelSubject)
        Me.TabPageEdit.Controls.Add(Me.txtUserAccount)
        Me.TabPageEdit.Controls.Add(Me.LabelPwd1)
        Me.TabPageEdit.Controls.Add(Me.LabelPwd3)
        Me.TabPageEdit.Controls.Add(Me.txtConfirmPwd)
        Me.TabPageEdit.Location = New System.Drawing.Point(4, 22)
        Me.TabPageEdit.Name = "TabPageEdit"
        Me.TabPageEdit.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageEdit.Size = New System.Drawing.Size(349, 214)
        Me.TabPageEdit.TabIndex = 0
        Me.TabPageEdit.Tag = ""
        Me.TabPageEdit.Text = "修改"
        Me.TabPageEdit.UseVisualStyleBackColor = True
        '
        'CmdFamilyAdd
        '
        Me.CmdFamilyAdd.Image = My.Resources.Resources.AppIcon_20
        Me.CmdFamilyAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdFamilyAdd.Location = New System.Drawing.Point(228, 90)
        Me.CmdFamilyAdd.Name = "CmdFamilyAdd"
        Me.CmdFamilyAdd.Size = New System.Drawing.Size(54, 24)
        Me.CmdFamilyAdd.TabIndex = 13
        Me.CmdFamilyAdd.Text = "新增账号"
        Me.CmdFamilyAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdFamilyAdd.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(117, 185)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(226, 12)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "重置密码请点击下面右侧"“密码重置”"按钮"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(215, 115)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(12, 20)
        Me.Label12.TabIndex = 54
        Me.Label12.Text = "人员编号"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPwd
        '
        Me.LabelPwd.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelPwd.ForeColor = System.Drawing.Color.Red
        Me.LabelPwd.Location = New System.Drawing.Point(215, 43)
        Me.LabelPwd.Name = "LabelPwd"
        Me.LabelPwd.Size = New System.Drawing.Size(12, 20)
        Me.LabelPwd.TabIndex = 53
        Me.LabelPwd.Text = "密码长度 >= 9!"
        Me.LabelPwd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserGroup
        '
        Me.txtUserGroup.DisplayMember = "UserGroupName"
        Me.txtUserGroup.FormattingEnabled = True
        Me.txtUserGroup.Location = New System.Drawing.Point(126, 115)
        Me.txtUserGroup.Name = "txtUserGroup"
        Me.txtUserGroup.Size = New System.Drawing.Size(85, 20)
        Me.txtUserGroup.TabIndex = 5
        Me.txtUserGroup.ValueMember = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(71, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 20)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "用户组"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserName
        '
        Me.txtUserName.DisplayMember = ""
        Me.txtUserName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtUserName.FormattingEnabled = True
        Me.txtUserName.Location = New System.Drawing.Point(126, 92)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(85, 20)
        Me.txtUserName.TabIndex = 4
        Me.txtUserName.ValueMember = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(67, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 20)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "用户名称"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbIsEnabled
        '
        Me.cbIsEnabled.AutoSize = True
        Me.cbIsEnabled.Location = New System.Drawing.Point(15, 186)
        Me.cbIsEnabled.Name = "cbIsEnabled"
        Me.cbIsEnabled.Size = New System.Drawing.Size(96, 16)
        Me.cbIsEnabled.TabIndex = 7
        Me.cbIsEnabled.Text = "停用"
        Me.cbIsEnabled.UseVisualStyleBackColor = True
        '
        'LabelRemark
        '
        Me.LabelRemark.Location = New System.Drawing.Point(78, 139)
        Me.LabelRemark.Name = "LabelRemark"
        Me.LabelRemark.Size = New System.Drawing.Size(47, 20)
        Me.LabelRemark.TabIndex = 20
        Me.LabelRemark.Text = "人员"
        Me.LabelRemark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemark
        '
        Me.txtRemark.AcceptsReturn = True
        Me.txtRemark.Location = New System.Drawing.Point(126, 138)
        Me.txtRemark.Multiline = True
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemark.Size = New System.Drawing.Size(156, 40)
        Me.txtRemark.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(215, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 20)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "账号"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPwd2
        '
        Me.LabelPwd2.Location = New System.Drawing.Point(80, 44)
        Me.LabelPwd2.Name = "LabelPwd2"
        Me.LabelPwd2.Size = New System.Drawing.Size(45, 20)
        Me.LabelPwd2.TabIndex = 10
        Me.LabelPwd2.Text = "原密码"
        Me.LabelPwd2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPwd
        '
        Me.txtPwd.Location = New System.Drawing.Point(126, 44)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPwd.Size = New System.Drawing.Size(85, 21)
        Me.txtPwd.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(215, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 20)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelSubject
        '
        Me.LabelSubject.Location = New System.Drawing.Point(71, 19)
        Me.LabelSubject.Name = "LabelSubject"
        Me.LabelSubject.Size = New System.Drawing.Size(54, 20)
        Me.LabelSubject.TabIndex = 7
        Me.LabelSubject.Text = "#"
        Me.LabelSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserAccount
        '
        Me.txtUserAccount.Location = New System.Drawing.Point(126, 19)
        Me.txtUserAccount.Name = "txtUserAccount"
        Me.txtUserAccount.Size = New System.Drawing.Size(85, 21)
        Me.txtUserAccount.TabIndex = 1
        '
        'LabelPwd1
        '
        Me.LabelPwd1.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelPwd1.ForeColor = System.Drawing.Color.Red
        Me.LabelPwd1.Location = New System.Drawing.Point(215, 68)
        Me.LabelPwd1.Name = "LabelPwd1"
        Me.LabelPwd1.Size = New System.Drawing.Size(12, 20)
        Me.LabelPwd1.TabIndex = 5
        Me.LabelPwd1.Text = ""
        Me.LabelPwd1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPwd3
        '
        Me.LabelPwd3.Location = New System.Drawing.Point(65, 68)
        Me.LabelPwd3.Name = "LabelPwd3"
        Me.LabelPwd3.Size = New System.Drawing.Size(60, 20)
        Me.LabelPwd3.TabIndex = 3
        Me.LabelPwd3.Text = ""
        Me.LabelPwd3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtConfirmPwd
        '
        Me.txtConfirmPwd.Location = New System.Drawing.Point(126, 68)
        Me.txtConfirmPwd.Name = "txtConfirmPwd"
        Me.txtConfirmPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtConfirmPwd.Size = New System.Drawing.Size(85, 21)
        Me.txtConfirmPwd.TabIndex = 3
        '
        'TabPageSystem
        '
        Me.TabPageSystem.Controls.Add(Me.LabelModifyDate)
        Me.TabPageSystem.Controls.Add(Me.txtModifyDate)
        Me.TabPageSystem.Controls.Add(Me.LabelCreateDate)
        Me.TabPageSystem.Controls.Add(Me.txtCreateDate)
        Me.TabPageSystem.Controls.Add(Me.LabelModifier)
        Me.TabPageSystem.Controls.Add(Me.txtModifier)
        Me.TabPageSystem.Controls.Add(Me.LabelCreator)
        Me.TabPageSystem.Controls.Add(Me.txtCreator)
        Me.TabPageSystem.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSystem.Name = "TabPageSystem"
        Me.TabPageSystem.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSystem.Size = New System.Drawing.Size(349, 214)
        Me.TabPageSystem.TabIndex = 1
        Me.TabPageSystem.Tag = ""
        Me.TabPageSystem.Text = "系统信息"
        Me.TabPageSystem.UseVisualStyleBackColor = True
        '
        'LabelModifyDate
        '
        Me.LabelModifyDate.Location = New System.Drawing.Point(168, 49)
        Me.LabelModifyDate.Name = "LabelModifyDate"
        Me.LabelModifyDate.Size = New System.Drawing.Size(61, 20)
        Me.LabelModifyDate.TabIndex = 11
        Me.LabelModifyDate.Text = "修改日期"
        Me.LabelModifyDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtModifyDate
        '
        Me.txtModifyDate.Location = New System.Drawing.Point(230, 49)
        Me.txtModifyDate.Name = "txtModifyDate"
        Me.txtModifyDate.ReadOnly = True
        Me.txtModifyDate.Size = New System.Drawing.Size(99, 21)
        Me.txtModifyDate.TabIndex = 4
        '
        'LabelCreateDate
        '
        Me.LabelCreateDate.Location = New System.Drawing.Point(11, 48)
        Me.LabelCreateDate.Name = "LabelCreateDate"
        Me.LabelCreateDate.Size = New System.Drawing.Size(54, 20)
        Me.LabelCreateDate.TabIndex = 9
        Me.LabelCreateDate.Text = "建立日期"
        Me.LabelCreateDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCreateDate
        '
        Me.txtCreateDate.Location = New System.Drawing.Point(66, 48)
        Me.txtCreateDate.Name = "txtCreateDate"
        Me.txtCreateDate.ReadOnly = True
        Me.txtCreateDate.Size = New System.Drawing.Size(95, 21)
        Me.txtCreateDate.TabIndex = 3
        '
        'LabelModifier
        '
        Me.LabelModifier.Location = New System.Drawing.Point(182, 20)
        Me.LabelModifier.Name = "LabelModifier"
        Me.LabelModifier.Size = New System.Drawing.Size(47, 20)
        Me.LabelModifier.TabIndex = 7
        Me.LabelModifier.Text = "修改者"
        Me.LabelModifier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtModifier
        '
        Me.txtModifier.Location = New System.Drawing.Point(230, 20)
        Me.txtModifier.Name = "txtModifier"
        Me.txtModifier.ReadOnly = True
        Me.txtModifier.Size = New System.Drawing.Size(99, 21)
        Me.txtModifier.TabIndex = 2
        '
        'LabelCreator
        '
        Me.LabelCreator.Location = New System.Drawing.Point(18, 19)
        Me.LabelCreator.Name = "LabelCreator"
        Me.LabelCreator.Size = New System.Drawing.Size(47, 20)
        Me.LabelCreator.TabIndex = 5
        Me.LabelCreator.Text = "建立者"
        Me.LabelCreator.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCreator
        '
        Me.txtCreator.Location = New System.Drawing.Point(66, 19)
        Me.txtCreator.Name = "txtCreator"
        Me.txtCreator.ReadOnly = True
        Me.txtCreator.Size = New System.Drawing.Size(95, 21)
        Me.txtCreator.TabIndex = 1
        '
        'CmdSaveContinue
        '
        Me.CmdSaveContinue.Location = New System.Drawing.Point(11, 255)
        Me.CmdSaveContinue.Name = "CmdSaveContinue"
        Me.CmdSaveContinue.Size = New System.Drawing.Size(64, 24)
        Me.CmdSaveContinue.TabIndex = 8
        Me.CmdSaveContinue.Text = "连续新增"
        Me.CmdSaveContinue.UseVisualStyleBackColor = True
        '
        'CmdSaveClose
        '
        Me.CmdSaveClose.Location = New System.Drawing.Point(81, 255)
        Me.CmdSaveClose.Name = "CmdSaveClose"
        Me.CmdSaveClose.Size = New System.Drawing.Size(64, 24)
        Me.CmdSaveClose.TabIndex = 9
        Me.CmdSaveClose.Text = "保存关闭"
        Me.CmdSaveClose.UseVisualStyleBackColor = True
        '
        'CmdReset
        '
        Me.CmdReset.Location = New System.Drawing.Point(152, 255)
        Me.CmdReset.Name = "CmdReset"
        Me.CmdReset.Size = New System.Drawing.Size(64, 24)
        Me.CmdReset.TabIndex = 10
        Me.CmdReset.Text = "重置"
        Me.CmdReset.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(224, 255)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(64, 24)
        Me.CmdClose.TabIndex = 11
        Me.CmdClose.Text = "关闭"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'CmdPasswordReset
        '
        Me.CmdPasswordReset.Location = New System.Drawing.Point(294, 255)
        Me.CmdPasswordReset.Name = "CmdPasswordReset"
        Me.CmdPasswordReset.Size = New System.Drawing.Size(64, 24)
        Me.CmdPasswordReset.TabIndex = 12
        Me.CmdPasswordReset.Text = "密码重置"
        Me.CmdPasswordReset.UseVisualStyleBackColor = True
        '
        'Frm_User_Edit
        '
        Me.AcceptButton = Me.CmdSaveContinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(366, 288)
        Me.Controls.Add(Me.CmdPasswordReset)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.CmdReset)
        Me.Controls.Add(Me.CmdSaveClose)
        Me.Controls.Add(Me.CmdSaveContinue)
        Me.Controls.Add(Me.TabMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_User_Edit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "警钟HSE后台管理系统"
        Me.TabMain.ResumeLayout(False)
        Me.TabPageEdit.ResumeLayout(False)
        Me.TabPageEdit.PerformLayout()
        Me.TabPageSystem.ResumeLayout(False)
        Me.TabPageSystem.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPageEdit As System.Windows.Forms.TabPage
    Friend WithEvents TabPageSystem As System.Windows.Forms.TabPage
    Friend WithEvents LabelPwd1 As System.Windows.Forms.Label
    Friend WithEvents LabelPwd3 As System.Windows.Forms.Label
    Friend WithEvents txtConfirmPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LabelPwd2 As System.Windows.Forms.Label
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents txtUserAccount As System.Windows.Forms.TextBox
    Friend WithEvents CmdSaveContinue As System.Windows.Forms.Button
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents CmdSaveClose As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents LabelModifyDate As System.Windows.Forms.Label
    Friend WithEvents txtModifyDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreateDate As System.Windows.Forms.Label
    Friend WithEvents txtCreateDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelModifier As System.Windows.Forms.Label
    Friend WithEvents txtModifier As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreator As System.Windows.Forms.Label
    Friend WithEvents txtCreator As System.Windows.Forms.TextBox
    Friend WithEvents cbIsEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents txtUserName As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUserGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelPwd As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CmdPasswordReset As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmdFamilyAdd As System.Windows.Forms.Button

End Class
