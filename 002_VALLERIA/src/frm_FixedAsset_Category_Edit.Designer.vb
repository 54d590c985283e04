<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_FixedAsset_Category_Edit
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_FixedAsset_Category_Edit))
    Me.TabMain = New System.Windows.Forms.TabControl()
    Me.TabPageEdit = New System.Windows.Forms.TabPage()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.txtUsePeriod = New System.Windows.Forms.TextBox()
    Me.LabelPwd = New System.Windows.Forms.Label()
    Me.cbIsEnabled = New System.Windows.Forms.CheckBox()
    Me.LabelRemark = New System.Windows.Forms.Label()
    Me.txtRemark = New System.Windows.Forms.TextBox()
    Me.LabelPwd2 = New System.Windows.Forms.Label()
    Me.txtCategoryName = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.LabelSubject = New System.Windows.Forms.Label()
    Me.txtCategoryId = New System.Windows.Forms.TextBox()
    Me.LabelPwd1 = New System.Windows.Forms.Label()
    Me.LabelPwd3 = New System.Windows.Forms.Label()
    Me.txtSalvageRate = New System.Windows.Forms.TextBox()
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
    Me.TabMain.Size = New System.Drawing.Size(357, 226)
    Me.TabMain.TabIndex = 0
    '
    'TabPageEdit
    '
    Me.TabPageEdit.Controls.Add(Me.Label1)
    Me.TabPageEdit.Controls.Add(Me.Label3)
    Me.TabPageEdit.Controls.Add(Me.txtUsePeriod)
    Me.TabPageEdit.Controls.Add(Me.LabelPwd)
    Me.TabPageEdit.Controls.Add(Me.cbIsEnabled)
    Me.TabPageEdit.Controls.Add(Me.LabelRemark)
    Me.TabPageEdit.Controls.Add(Me.txtRemark)
    Me.TabPageEdit.Controls.Add(Me.LabelPwd2)
    Me.TabPageEdit.Controls.Add(Me.txtCategoryName)
    Me.TabPageEdit.Controls.Add(Me.Label2)
    Me.TabPageEdit.Controls.Add(Me.LabelSubject)
    Me.TabPageEdit.Controls.Add(Me.txtCategoryId)
    Me.TabPageEdit.Controls.Add(Me.LabelPwd1)
    Me.TabPageEdit.Controls.Add(Me.LabelPwd3)
    Me.TabPageEdit.Controls.Add(Me.txtSalvageRate)
    Me.TabPageEdit.Location = New System.Drawing.Point(4, 22)
    Me.TabPageEdit.Name = "TabPageEdit"
    Me.TabPageEdit.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPageEdit.Size = New System.Drawing.Size(349, 200)
    Me.TabPageEdit.TabIndex = 0
    Me.TabPageEdit.Tag = ""
    Me.TabPageEdit.Text = "分摊方法编辑"
    Me.TabPageEdit.UseVisualStyleBackColor = True
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.Red
    Me.Label1.Location = New System.Drawing.Point(196, 97)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(12, 12)
    Me.Label1.TabIndex = 56
    Me.Label1.Text = "0"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label3
    '
    Me.Label3.Location = New System.Drawing.Point(32, 93)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(97, 20)
    Me.Label3.TabIndex = 55
    Me.Label3.Text = "*      卡片编号："
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtUsePeriod
    '
    Me.txtUsePeriod.Location = New System.Drawing.Point(130, 93)
    Me.txtUsePeriod.Name = "txtUsePeriod"
    Me.txtUsePeriod.Size = New System.Drawing.Size(61, 21)
    Me.txtUsePeriod.TabIndex = 4
    '
    'LabelPwd
    '
    Me.LabelPwd.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.LabelPwd.ForeColor = System.Drawing.Color.Red
    Me.LabelPwd.Location = New System.Drawing.Point(248, 44)
    Me.LabelPwd.Name = "LabelPwd"
    Me.LabelPwd.Size = New System.Drawing.Size(12, 20)
    Me.LabelPwd.TabIndex = 53
    Me.LabelPwd.Text = "卡片编号："
    Me.LabelPwd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'cbIsEnabled
    '
    Me.cbIsEnabled.AutoSize = True
    Me.cbIsEnabled.Location = New System.Drawing.Point(52, 170)
    Me.cbIsEnabled.Name = "cbIsEnabled"
    Me.cbIsEnabled.Size = New System.Drawing.Size(144, 16)
    Me.cbIsEnabled.TabIndex = 6
    Me.cbIsEnabled.Text = "启用"
    Me.cbIsEnabled.UseVisualStyleBackColor = True
    '
    'LabelRemark
    '
    Me.LabelRemark.Location = New System.Drawing.Point(82, 119)
    Me.LabelRemark.Name = "LabelRemark"
    Me.LabelRemark.Size = New System.Drawing.Size(47, 20)
    Me.LabelRemark.TabIndex = 20
    Me.LabelRemark.Text = "         折旧方法备注："
    Me.LabelRemark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtRemark
    '
    Me.txtRemark.AcceptsReturn = True
    Me.txtRemark.Location = New System.Drawing.Point(130, 118)
    Me.txtRemark.Multiline = True
    Me.txtRemark.Name = "txtRemark"
    Me.txtRemark.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtRemark.Size = New System.Drawing.Size(156, 40)
    Me.txtRemark.TabIndex = 5
    '
    'LabelPwd2
    '
    Me.LabelPwd2.Location = New System.Drawing.Point(71, 44)
    Me.LabelPwd2.Name = "LabelPwd2"
    Me.LabelPwd2.Size = New System.Drawing.Size(58, 20)
    Me.LabelPwd2.TabIndex = 10
    Me.LabelPwd2.Text = "         折旧比例(0-100)："
    Me.LabelPwd2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtCategoryName
    '
    Me.txtCategoryName.Location = New System.Drawing.Point(130, 44)
    Me.txtCategoryName.Name = "txtCategoryName"
    Me.txtCategoryName.Size = New System.Drawing.Size(113, 21)
    Me.txtCategoryName.TabIndex = 2
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.Red
    Me.Label2.Location = New System.Drawing.Point(196, 23)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(64, 12)
    Me.Label2.TabIndex = 9
    Me.Label2.Text = "*                 状态："
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'LabelSubject
    '
    Me.LabelSubject.Location = New System.Drawing.Point(75, 19)
    Me.LabelSubject.Name = "LabelSubject"
    Me.LabelSubject.Size = New System.Drawing.Size(54, 20)
    Me.LabelSubject.TabIndex = 7
    Me.LabelSubject.Text = "*     分类方式名称："
    Me.LabelSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtCategoryId
    '
    Me.txtCategoryId.Location = New System.Drawing.Point(130, 19)
    Me.txtCategoryId.Name = "txtCategoryId"
    Me.txtCategoryId.Size = New System.Drawing.Size(61, 21)
    Me.txtCategoryId.TabIndex = 1
    '
    'LabelPwd1
    '
    Me.LabelPwd1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.LabelPwd1.ForeColor = System.Drawing.Color.Red
    Me.LabelPwd1.Location = New System.Drawing.Point(196, 68)
    Me.LabelPwd1.Name = "LabelPwd1"
    Me.LabelPwd1.Size = New System.Drawing.Size(12, 20)
    Me.LabelPwd1.TabIndex = 5
    Me.LabelPwd1.Text = "使用期间："
    Me.LabelPwd1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'LabelPwd3
    '
    Me.LabelPwd3.Location = New System.Drawing.Point(77, 68)
    Me.LabelPwd3.Name = "LabelPwd3"
    Me.LabelPwd3.Size = New System.Drawing.Size(52, 20)
    Me.LabelPwd3.TabIndex = 3
    Me.LabelPwd3.Text = "                     备注："
    Me.LabelPwd3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtSalvageRate
    '
    Me.txtSalvageRate.Location = New System.Drawing.Point(130, 68)
    Me.txtSalvageRate.Name = "txtSalvageRate"
    Me.txtSalvageRate.Size = New System.Drawing.Size(61, 21)
    Me.txtSalvageRate.TabIndex = 3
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
    Me.TabPageSystem.Size = New System.Drawing.Size(349, 200)
    Me.TabPageSystem.TabIndex = 1
    Me.TabPageSystem.Tag = ""
    Me.TabPageSystem.Text = "系统信息"
    Me.TabPageSystem.UseVisualStyleBackColor = True
    '
    'LabelModifyDate
    '
    Me.LabelModifyDate.Location = New System.Drawing.Point(169, 50)
    Me.LabelModifyDate.Name = "LabelModifyDate"
    Me.LabelModifyDate.Size = New System.Drawing.Size(61, 20)
    Me.LabelModifyDate.TabIndex = 11
    Me.LabelModifyDate.Text = "            最后修改时间："
    Me.LabelModifyDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtModifyDate
    '
    Me.txtModifyDate.Location = New System.Drawing.Point(231, 50)
    Me.txtModifyDate.Name = "txtModifyDate"
    Me.txtModifyDate.ReadOnly = True
    Me.txtModifyDate.Size = New System.Drawing.Size(99, 21)
    Me.txtModifyDate.TabIndex = 4
    '
    'LabelCreateDate
    '
    Me.LabelCreateDate.Location = New System.Drawing.Point(12, 49)
    Me.LabelCreateDate.Name = "LabelCreateDate"
    Me.LabelCreateDate.Size = New System.Drawing.Size(54, 20)
    Me.LabelCreateDate.TabIndex = 9
    Me.LabelCreateDate.Text = "        创建时间："
    Me.LabelCreateDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtCreateDate
    '
    Me.txtCreateDate.Location = New System.Drawing.Point(67, 49)
    Me.txtCreateDate.Name = "txtCreateDate"
    Me.txtCreateDate.ReadOnly = True
    Me.txtCreateDate.Size = New System.Drawing.Size(95, 21)
    Me.txtCreateDate.TabIndex = 3
    '
    'LabelModifier
    '
    Me.LabelModifier.Location = New System.Drawing.Point(183, 21)
    Me.LabelModifier.Name = "LabelModifier"
    Me.LabelModifier.Size = New System.Drawing.Size(47, 20)
    Me.LabelModifier.TabIndex = 7
    Me.LabelModifier.Text = "       最后更新："
    Me.LabelModifier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtModifier
    '
    Me.txtModifier.Location = New System.Drawing.Point(231, 21)
    Me.txtModifier.Name = "txtModifier"
    Me.txtModifier.ReadOnly = True
    Me.txtModifier.Size = New System.Drawing.Size(99, 21)
    Me.txtModifier.TabIndex = 2
    '
    'LabelCreator
    '
    Me.LabelCreator.Location = New System.Drawing.Point(19, 20)
    Me.LabelCreator.Name = "LabelCreator"
    Me.LabelCreator.Size = New System.Drawing.Size(47, 20)
    Me.LabelCreator.TabIndex = 5
    Me.LabelCreator.Text = "创建人："
    Me.LabelCreator.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtCreator
    '
    Me.txtCreator.Location = New System.Drawing.Point(67, 20)
    Me.txtCreator.Name = "txtCreator"
    Me.txtCreator.ReadOnly = True
    Me.txtCreator.Size = New System.Drawing.Size(95, 21)
    Me.txtCreator.TabIndex = 1
    '
    'CmdSaveContinue
    '
    Me.CmdSaveContinue.Location = New System.Drawing.Point(42, 244)
    Me.CmdSaveContinue.Name = "CmdSaveContinue"
    Me.CmdSaveContinue.Size = New System.Drawing.Size(64, 24)
    Me.CmdSaveContinue.TabIndex = 7
    Me.CmdSaveContinue.Text = "继续添加(&C)"
    Me.CmdSaveContinue.UseVisualStyleBackColor = True
    '
    'CmdSaveClose
    '
    Me.CmdSaveClose.Location = New System.Drawing.Point(112, 244)
    Me.CmdSaveClose.Name = "CmdSaveClose"
    Me.CmdSaveClose.Size = New System.Drawing.Size(64, 24)
    Me.CmdSaveClose.TabIndex = 8
    Me.CmdSaveClose.Text = "保存(&O)"
    Me.CmdSaveClose.UseVisualStyleBackColor = True
    '
    'CmdReset
    '
    Me.CmdReset.Location = New System.Drawing.Point(183, 244)
    Me.CmdReset.Name = "CmdReset"
    Me.CmdReset.Size = New System.Drawing.Size(64, 24)
    Me.CmdReset.TabIndex = 9
    Me.CmdReset.Text = "重置(&R)"
    Me.CmdReset.UseVisualStyleBackColor = True
    '
    'CmdClose
    '
    Me.CmdClose.Location = New System.Drawing.Point(255, 244)
    Me.CmdClose.Name = "CmdClose"
    Me.CmdClose.Size = New System.Drawing.Size(64, 24)
    Me.CmdClose.TabIndex = 10
    Me.CmdClose.Text = "退出(&X)"
    Me.CmdClose.UseVisualStyleBackColor = True
    '
    'Frm_FixedAsset_Category_Edit
    '
    Me.AcceptButton = Me.CmdSaveContinue
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(366, 278)
    Me.Controls.Add(Me.CmdClose)
    Me.Controls.Add(Me.CmdReset)
    Me.Controls.Add(Me.CmdSaveClose)
    Me.Controls.Add(Me.CmdSaveContinue)
    Me.Controls.Add(Me.TabMain)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "Frm_FixedAsset_Category_Edit"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "费用编号编辑"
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
  Friend WithEvents txtSalvageRate As System.Windows.Forms.TextBox
  Friend WithEvents LabelPwd2 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents LabelSubject As System.Windows.Forms.Label
  Friend WithEvents txtCategoryId As System.Windows.Forms.TextBox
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
  Friend WithEvents LabelPwd As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents txtUsePeriod As System.Windows.Forms.TextBox
  Friend WithEvents txtCategoryName As System.Windows.Forms.TextBox

End Class
