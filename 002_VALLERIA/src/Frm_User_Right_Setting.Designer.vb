<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_User_Right_Setting
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_User_Right_Setting))
        Me.TabMain = New System.Windows.Forms.TabControl
        Me.TabPageUserGroup = New System.Windows.Forms.TabPage
        Me.txtUserGroup = New System.Windows.Forms.ComboBox
        Me.LabelIsEnabled = New System.Windows.Forms.Label
        Me.CmdClose = New System.Windows.Forms.Button
        Me.CmdAllExpand = New System.Windows.Forms.Button
        Me.CmdAllSelected = New System.Windows.Forms.Button
        Me.CmdSaveClose = New System.Windows.Forms.Button
        Me.CmdSaveContinue = New System.Windows.Forms.Button
        Me.TreeViewUserRight = New System.Windows.Forms.TreeView
        Me.LabelInfoSelected = New System.Windows.Forms.Label
        Me.TabPageUser = New System.Windows.Forms.TabPage
        Me.txtUserName = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmdClose1 = New System.Windows.Forms.Button
        Me.CmdAllExpand1 = New System.Windows.Forms.Button
        Me.CmdAllSelected1 = New System.Windows.Forms.Button
        Me.CmdSaveClose1 = New System.Windows.Forms.Button
        Me.CmdSaveContinue1 = New System.Windows.Forms.Button
        Me.TreeViewUserRight1 = New System.Windows.Forms.TreeView
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabMain.SuspendLayout()
        Me.TabPageUserGroup.SuspendLayout()
        Me.TabPageUser.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabMain
        '
        Me.TabMain.Controls.Add(Me.TabPageUserGroup)
        Me.TabMain.Controls.Add(Me.TabPageUser)
        Me.TabMain.Location = New System.Drawing.Point(7, 7)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.SelectedIndex = 0
        Me.TabMain.Size = New System.Drawing.Size(352, 395)
        Me.TabMain.TabIndex = 24
        '
        'TabPageUserGroup
        '
        Me.TabPageUserGroup.Controls.Add(Me.txtUserGroup)
        Me.TabPageUserGroup.Controls.Add(Me.LabelIsEnabled)
        Me.TabPageUserGroup.Controls.Add(Me.CmdClose)
        Me.TabPageUserGroup.Controls.Add(Me.CmdAllExpand)
        Me.TabPageUserGroup.Controls.Add(Me.CmdAllSelected)
        Me.TabPageUserGroup.Controls.Add(Me.CmdSaveClose)
        Me.TabPageUserGroup.Controls.Add(Me.CmdSaveContinue)
        Me.TabPageUserGroup.Controls.Add(Me.TreeViewUserRight)
        Me.TabPageUserGroup.Controls.Add(Me.LabelInfoSelected)
        Me.TabPageUserGroup.Location = New System.Drawing.Point(4, 22)
        Me.TabPageUserGroup.Name = "TabPageUserGroup"
        Me.TabPageUserGroup.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageUserGroup.Size = New System.Drawing.Size(344, 369)
        Me.TabPageUserGroup.TabIndex = 0
        Me.TabPageUserGroup.Tag = "user_group_right"
        Me.TabPageUserGroup.Text = "用户组权限设定"
        Me.TabPageUserGroup.UseVisualStyleBackColor = True
        '
        'txtUserGroup
        '
        Me.txtUserGroup.DisplayMember = ""
        Me.txtUserGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtUserGroup.FormattingEnabled = True
        Me.txtUserGroup.Location = New System.Drawing.Point(142, 21)
        Me.txtUserGroup.Name = "txtUserGroup"
        Me.txtUserGroup.Size = New System.Drawing.Size(117, 20)
        Me.txtUserGroup.TabIndex = 34
        Me.txtUserGroup.ValueMember = ""
        '
        'LabelIsEnabled
        '
        Me.LabelIsEnabled.Location = New System.Drawing.Point(76, 21)
        Me.LabelIsEnabled.Name = "LabelIsEnabled"
        Me.LabelIsEnabled.Size = New System.Drawing.Size(66, 20)
        Me.LabelIsEnabled.TabIndex = 33
        Me.LabelIsEnabled.Text = "用户组名称:"
        Me.LabelIsEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(274, 336)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(64, 24)
        Me.CmdClose.TabIndex = 30
        Me.CmdClose.Text = "关闭(&C)"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'CmdAllExpand
        '
        Me.CmdAllExpand.Location = New System.Drawing.Point(208, 336)
        Me.CmdAllExpand.Name = "CmdAllExpand"
        Me.CmdAllExpand.Size = New System.Drawing.Size(64, 24)
        Me.CmdAllExpand.TabIndex = 29
        Me.CmdAllExpand.Text = "全展开"
        Me.CmdAllExpand.UseVisualStyleBackColor = True
        '
        'CmdAllSelected
        '
        Me.CmdAllSelected.Location = New System.Drawing.Point(141, 336)
        Me.CmdAllSelected.Name = "CmdAllSelected"
        Me.CmdAllSelected.Size = New System.Drawing.Size(64, 24)
        Me.CmdAllSelected.TabIndex = 28
        Me.CmdAllSelected.Text = "全选"
        Me.CmdAllSelected.UseVisualStyleBackColor = True
        '
        'CmdSaveClose
        '
        Me.CmdSaveClose.Location = New System.Drawing.Point(73, 336)
        Me.CmdSaveClose.Name = "CmdSaveClose"
        Me.CmdSaveClose.Size = New System.Drawing.Size(64, 24)
        Me.CmdSaveClose.TabIndex = 27
        Me.CmdSaveClose.Text = "保存关闭(&S)"
        Me.CmdSaveClose.UseVisualStyleBackColor = True
        '
        'CmdSaveContinue
        '
        Me.CmdSaveContinue.Location = New System.Drawing.Point(6, 336)
        Me.CmdSaveContinue.Name = "CmdSaveContinue"
        Me.CmdSaveContinue.Size = New System.Drawing.Size(64, 24)
        Me.CmdSaveContinue.TabIndex = 26
        Me.CmdSaveContinue.Text = "连续保存(&X)"
        Me.CmdSaveContinue.UseVisualStyleBackColor = True
        '
        'TreeViewUserRight
        '
        Me.TreeViewUserRight.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TreeViewUserRight.Location = New System.Drawing.Point(15, 76)
        Me.TreeViewUserRight.Name = "TreeViewUserRight"
        Me.TreeViewUserRight.Size = New System.Drawing.Size(307, 244)
        Me.TreeViewUserRight.TabIndex = 24
        '
        'LabelInfoSelected
        '
        Me.LabelInfoSelected.AutoSize = True
        Me.LabelInfoSelected.Location = New System.Drawing.Point(18, 48)
        Me.LabelInfoSelected.Name = "LabelInfoSelected"
        Me.LabelInfoSelected.Size = New System.Drawing.Size(233, 24)
        Me.LabelInfoSelected.TabIndex = 25
        Me.LabelInfoSelected.Text = ""
        '
        'TabPageUser
        '
        Me.TabPageUser.Controls.Add(Me.txtUserName)
        Me.TabPageUser.Controls.Add(Me.Label1)
        Me.TabPageUser.Controls.Add(Me.CmdClose1)
        Me.TabPageUser.Controls.Add(Me.CmdAllExpand1)
        Me.TabPageUser.Controls.Add(Me.CmdAllSelected1)
        Me.TabPageUser.Controls.Add(Me.CmdSaveClose1)
        Me.TabPageUser.Controls.Add(Me.CmdSaveContinue1)
        Me.TabPageUser.Controls.Add(Me.TreeViewUserRight1)
        Me.TabPageUser.Controls.Add(Me.Label2)
        Me.TabPageUser.Location = New System.Drawing.Point(4, 22)
        Me.TabPageUser.Name = "TabPageUser"
        Me.TabPageUser.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageUser.Size = New System.Drawing.Size(344, 369)
        Me.TabPageUser.TabIndex = 1
        Me.TabPageUser.Tag = "user_right"
        Me.TabPageUser.Text = "用户权限设定"
        Me.TabPageUser.UseVisualStyleBackColor = True
        '
        'txtUserName
        '
        Me.txtUserName.DisplayMember = ""
        Me.txtUserName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtUserName.FormattingEnabled = True
        Me.txtUserName.Location = New System.Drawing.Point(119, 18)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(118, 20)
        Me.txtUserName.TabIndex = 45
        Me.txtUserName.ValueMember = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(83, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 20)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "用户:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdClose1
        '
        Me.CmdClose1.Location = New System.Drawing.Point(274, 336)
        Me.CmdClose1.Name = "CmdClose1"
        Me.CmdClose1.Size = New System.Drawing.Size(64, 24)
        Me.CmdClose1.TabIndex = 41
        Me.CmdClose1.Text = "关闭(&C)"
        Me.CmdClose1.UseVisualStyleBackColor = True
        '
        'CmdAllExpand1
        '
        Me.CmdAllExpand1.Location = New System.Drawing.Point(208, 336)
        Me.CmdAllExpand1.Name = "CmdAllExpand1"
        Me.CmdAllExpand1.Size = New System.Drawing.Size(64, 24)
        Me.CmdAllExpand1.TabIndex = 40
        Me.CmdAllExpand1.Text = "全展开"
        Me.CmdAllExpand1.UseVisualStyleBackColor = True
        '
        'CmdAllSelected1
        '
        Me.CmdAllSelected1.Location = New System.Drawing.Point(141, 336)
        Me.CmdAllSelected1.Name = "CmdAllSelected1"
        Me.CmdAllSelected1.Size = New System.Drawing.Size(64, 24)
        Me.CmdAllSelected1.TabIndex = 39
        Me.CmdAllSelected1.Text = "全选"
        Me.CmdAllSelected1.UseVisualStyleBackColor = True
        '
        'CmdSaveClose1
        '
        Me.CmdSaveClose1.Location = New System.Drawing.Point(73, 336)
        Me.CmdSaveClose1.Name = "CmdSaveClose1"
        Me.CmdSaveClose1.Size = New System.Drawing.Size(64, 24)
        Me.CmdSaveClose1.TabIndex = 38
        Me.CmdSaveClose1.Text = "保存关闭(&S)"
        Me.CmdSaveClose1.UseVisualStyleBackColor = True
        '
        'CmdSaveContinue1
        '
        Me.CmdSaveContinue1.Location = New System.Drawing.Point(6, 336)
        Me.CmdSaveContinue1.Name = "CmdSaveContinue1"
        Me.CmdSaveContinue1.Size = New System.Drawing.Size(64, 24)
        Me.CmdSaveContinue1.TabIndex = 37
        Me.CmdSaveContinue1.Text = "连续保存(&X)"
        Me.CmdSaveContinue1.UseVisualStyleBackColor = True
        '
        'TreeViewUserRight1
        '
        Me.TreeViewUserRight1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TreeViewUserRight1.Location = New System.Drawing.Point(15, 76)
        Me.TreeViewUserRight1.Name = "TreeViewUserRight1"
        Me.TreeViewUserRight1.Size = New System.Drawing.Size(307, 244)
        Me.TreeViewUserRight1.TabIndex = 35
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(15, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(306, 27)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = ""
        '
        'Frm_User_Right_Setting
        '
        Me.AcceptButton = Me.CmdSaveContinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(365, 408)
        Me.Controls.Add(Me.TabMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_User_Right_Setting"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "权限设定"
        Me.TabMain.ResumeLayout(False)
        Me.TabPageUserGroup.ResumeLayout(False)
        Me.TabPageUserGroup.PerformLayout()
        Me.TabPageUser.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPageUserGroup As System.Windows.Forms.TabPage
    Friend WithEvents TabPageUser As System.Windows.Forms.TabPage
    Friend WithEvents TreeViewUserRight As System.Windows.Forms.TreeView
    Friend WithEvents LabelInfoSelected As System.Windows.Forms.Label
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdAllExpand As System.Windows.Forms.Button
    Friend WithEvents CmdAllSelected As System.Windows.Forms.Button
    Friend WithEvents CmdSaveClose As System.Windows.Forms.Button
    Friend WithEvents CmdSaveContinue As System.Windows.Forms.Button
    Friend WithEvents txtUserGroup As System.Windows.Forms.ComboBox
    Friend WithEvents LabelIsEnabled As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmdClose1 As System.Windows.Forms.Button
    Friend WithEvents CmdAllExpand1 As System.Windows.Forms.Button
    Friend WithEvents CmdAllSelected1 As System.Windows.Forms.Button
    Friend WithEvents CmdSaveClose1 As System.Windows.Forms.Button
    Friend WithEvents CmdSaveContinue1 As System.Windows.Forms.Button
    Friend WithEvents TreeViewUserRight1 As System.Windows.Forms.TreeView
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
