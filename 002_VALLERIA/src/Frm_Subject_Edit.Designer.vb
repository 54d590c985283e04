<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Subject_Edit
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

    '必需的设计器变量
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Subject_Edit))
        Me.TabMain = New System.Windows.Forms.TabControl()
        Me.TabPageEdit = New System.Windows.Forms.TabPage()
        Me.btnNumber = New System.Windows.Forms.PictureBox()
        Me.cbIsEnabled = New System.Windows.Forms.CheckBox()
        Me.LabelRemark = New System.Windows.Forms.Label()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.LabelLimit = New System.Windows.Forms.Label()
        Me.LabelNum = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LabelMaxValue = New System.Windows.Forms.Label()
        Me.txtMaxValue = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelSortHeight = New System.Windows.Forms.Label()
        Me.txtSortHeight = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelSubject = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelParentSubject = New System.Windows.Forms.Label()
        Me.txtParentSubject = New System.Windows.Forms.TextBox()
        Me.TabPageSystem = New System.Windows.Forms.TabPage()
        Me.LabelModifyDate = New System.Windows.Forms.Label()
        Me.txtModifyDate = New System.Windows.Forms.TextBox()
        Me.LabelCreateDate = New System.Windows.Forms.Label()
        Me.txtCreateDate = New System.Windows.Forms.TextBox()
        Me.LabelModifier = New System.Windows.Forms.Label()
        Me.txtModifier = New System.Windows.Forms.TextBox()
        Me.LabelCreator = New System.Windows.Forms.Label()
        Me.txtCreator = New System.Windows.Forms.TextBox()
        Me.txtParentSubjectId = New System.Windows.Forms.TextBox()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.CmdReset = New System.Windows.Forms.Button()
        Me.CmdSaveClose = New System.Windows.Forms.Button()
        Me.CmdSaveContinue = New System.Windows.Forms.Button()
        Me.TabMain.SuspendLayout()
        Me.TabPageEdit.SuspendLayout()
        CType(Me.btnNumber, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabMain.Size = New System.Drawing.Size(365, 247)
        Me.TabMain.TabIndex = 0
        '
        'TabPageEdit
        '
        Me.TabPageEdit.Controls.Add(Me.btnNumber)
        Me.TabPageEdit.Controls.Add(Me.cbIsEnabled)
        Me.TabPageEdit.Controls.Add(Me.LabelRemark)
        Me.TabPageEdit.Controls.Add(Me.txtRemark)
        Me.TabPageEdit.Controls.Add(Me.LabelLimit)
        Me.TabPageEdit.Controls.Add(Me.LabelNum)
        Me.TabPageEdit.Controls.Add(Me.Label6)
        Me.TabPageEdit.Controls.Add(Me.LabelMaxValue)
        Me.TabPageEdit.Controls.Add(Me.txtMaxValue)
        Me.TabPageEdit.Controls.Add(Me.Label4)
        Me.TabPageEdit.Controls.Add(Me.LabelSortHeight)
        Me.TabPageEdit.Controls.Add(Me.txtSortHeight)
        Me.TabPageEdit.Controls.Add(Me.Label2)
        Me.TabPageEdit.Controls.Add(Me.LabelSubject)
        Me.TabPageEdit.Controls.Add(Me.txtSubject)
        Me.TabPageEdit.Controls.Add(Me.cmdSelect)
        Me.TabPageEdit.Controls.Add(Me.Label1)
        Me.TabPageEdit.Controls.Add(Me.LabelParentSubject)
        Me.TabPageEdit.Controls.Add(Me.txtParentSubject)
        Me.TabPageEdit.Location = New System.Drawing.Point(4, 22)
        Me.TabPageEdit.Name = "TabPageEdit"
        Me.TabPageEdit.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageEdit.Size = New System.Drawing.Size(357, 221)
        Me.TabPageEdit.TabIndex = 0
        Me.TabPageEdit.Tag = ""
        Me.TabPageEdit.Text = "科目信息录入"
        Me.TabPageEdit.UseVisualStyleBackColor = True
        '
        'btnNumber
        '
        Me.btnNumber.Image = My.Resources.Resources.AppIcon_39
        Me.btnNumber.Location = New System.Drawing.Point(199, 104)
        Me.btnNumber.Name = "btnNumber"
        Me.btnNumber.Size = New System.Drawing.Size(17, 18)
        Me.btnNumber.TabIndex = 188
        Me.btnNumber.TabStop = False
        '
        'cbIsEnabled
        '
        Me.cbIsEnabled.AutoSize = True
        Me.cbIsEnabled.Location = New System.Drawing.Point(36, 185)
        Me.cbIsEnabled.Name = "cbIsEnabled"
        Me.cbIsEnabled.Size = New System.Drawing.Size(192, 16)
        Me.cbIsEnabled.TabIndex = 6
        Me.cbIsEnabled.Text = "是否有效（不可直接保存修改）"
        Me.cbIsEnabled.UseVisualStyleBackColor = True
        '
        'LabelRemark
        '
        Me.LabelRemark.Location = New System.Drawing.Point(46, 131)
        Me.LabelRemark.Name = "LabelRemark"
        Me.LabelRemark.Size = New System.Drawing.Size(47, 20)
        Me.LabelRemark.TabIndex = 20
        Me.LabelRemark.Text = "备     注:"
        Me.LabelRemark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemark
        '
        Me.txtRemark.AcceptsReturn = True
        Me.txtRemark.Location = New System.Drawing.Point(94, 130)
        Me.txtRemark.Multiline = True
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemark.Size = New System.Drawing.Size(156, 40)
        Me.txtRemark.TabIndex = 5
        '
        'LabelLimit
        '
        Me.LabelLimit.AutoSize = True
        Me.LabelLimit.Location = New System.Drawing.Point(234, 108)
        Me.LabelLimit.Name = "LabelLimit"
        Me.LabelLimit.Size = New System.Drawing.Size(59, 12)
        Me.LabelLimit.TabIndex = 17
        Me.LabelLimit.Text = "编码长度:"
        Me.LabelLimit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNum
        '
        Me.LabelNum.AutoSize = True
        Me.LabelNum.Location = New System.Drawing.Point(217, 82)
        Me.LabelNum.Name = "LabelNum"
        Me.LabelNum.Size = New System.Drawing.Size(89, 12)
        Me.LabelNum.TabIndex = 16
        Me.LabelNum.Text = "起始:"
        Me.LabelNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(221, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 20)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "*"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelMaxValue
        '
        Me.LabelMaxValue.Location = New System.Drawing.Point(23, 103)
        Me.LabelMaxValue.Name = "LabelMaxValue"
        Me.LabelMaxValue.Size = New System.Drawing.Size(70, 20)
        Me.LabelMaxValue.TabIndex = 13
        Me.LabelMaxValue.Text = "最大值:"
        Me.LabelMaxValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMaxValue
        '
        Me.txtMaxValue.Location = New System.Drawing.Point(94, 103)
        Me.txtMaxValue.Name = "txtMaxValue"
        Me.txtMaxValue.Size = New System.Drawing.Size(104, 21)
        Me.txtMaxValue.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(204, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 20)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "*"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelSortHeight
        '
        Me.LabelSortHeight.Location = New System.Drawing.Point(32, 76)
        Me.LabelSortHeight.Name = "LabelSortHeight"
        Me.LabelSortHeight.Size = New System.Drawing.Size(61, 20)
        Me.LabelSortHeight.TabIndex = 10
        Me.LabelSortHeight.Text = "科目排序:"
        Me.LabelSortHeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSortHeight
        '
        Me.txtSortHeight.Location = New System.Drawing.Point(94, 76)
        Me.txtSortHeight.Name = "txtSortHeight"
        Me.txtSortHeight.Size = New System.Drawing.Size(104, 21)
        Me.txtSortHeight.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(256, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 20)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "*"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelSubject
        '
        Me.LabelSubject.Location = New System.Drawing.Point(46, 49)
        Me.LabelSubject.Name = "LabelSubject"
        Me.LabelSubject.Size = New System.Drawing.Size(47, 20)
        Me.LabelSubject.TabIndex = 7
        Me.LabelSubject.Text = "本级科目:"
        Me.LabelSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(94, 49)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(156, 21)
        Me.txtSubject.TabIndex = 1
        '
        'cmdSelect
        '
        Me.cmdSelect.Location = New System.Drawing.Point(272, 19)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(39, 27)
        Me.cmdSelect.TabIndex = 11
        Me.cmdSelect.Text = "查找(&P)"
        Me.cmdSelect.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(256, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 20)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "*"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelParentSubject
        '
        Me.LabelParentSubject.Location = New System.Drawing.Point(46, 22)
        Me.LabelParentSubject.Name = "LabelParentSubject"
        Me.LabelParentSubject.Size = New System.Drawing.Size(47, 20)
        Me.LabelParentSubject.TabIndex = 3
        Me.LabelParentSubject.Text = "上级科目:"
        Me.LabelParentSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtParentSubject
        '
        Me.txtParentSubject.Location = New System.Drawing.Point(94, 22)
        Me.txtParentSubject.Name = "txtParentSubject"
        Me.txtParentSubject.ReadOnly = True
        Me.txtParentSubject.Size = New System.Drawing.Size(156, 21)
        Me.txtParentSubject.TabIndex = 2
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
        Me.TabPageSystem.Size = New System.Drawing.Size(357, 221)
        Me.TabPageSystem.TabIndex = 1
        Me.TabPageSystem.Tag = ""
        Me.TabPageSystem.Text = "系统信息"
        Me.TabPageSystem.UseVisualStyleBackColor = True
        '
        'LabelModifyDate
        '
        Me.LabelModifyDate.Location = New System.Drawing.Point(172, 53)
        Me.LabelModifyDate.Name = "LabelModifyDate"
        Me.LabelModifyDate.Size = New System.Drawing.Size(61, 20)
        Me.LabelModifyDate.TabIndex = 11
        Me.LabelModifyDate.Text = "最后修改:"
        Me.LabelModifyDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtModifyDate
        '
        Me.txtModifyDate.Location = New System.Drawing.Point(234, 53)
        Me.txtModifyDate.Name = "txtModifyDate"
        Me.txtModifyDate.ReadOnly = True
        Me.txtModifyDate.Size = New System.Drawing.Size(99, 21)
        Me.txtModifyDate.TabIndex = 11
        '
        'LabelCreateDate
        '
        Me.LabelCreateDate.Location = New System.Drawing.Point(14, 52)
        Me.LabelCreateDate.Name = "LabelCreateDate"
        Me.LabelCreateDate.Size = New System.Drawing.Size(54, 20)
        Me.LabelCreateDate.TabIndex = 9
        Me.LabelCreateDate.Text = "创建时间:"
        Me.LabelCreateDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCreateDate
        '
        Me.txtCreateDate.Location = New System.Drawing.Point(69, 52)
        Me.txtCreateDate.Name = "txtCreateDate"
        Me.txtCreateDate.ReadOnly = True
        Me.txtCreateDate.Size = New System.Drawing.Size(99, 21)
        Me.txtCreateDate.TabIndex = 9
        '
        'LabelModifier
        '
        Me.LabelModifier.Location = New System.Drawing.Point(186, 24)
        Me.LabelModifier.Name = "LabelModifier"
        Me.LabelModifier.Size = New System.Drawing.Size(47, 20)
        Me.LabelModifier.TabIndex = 7
        Me.LabelModifier.Text = "修改人:"
        Me.LabelModifier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtModifier
        '
        Me.txtModifier.Location = New System.Drawing.Point(234, 24)
        Me.txtModifier.Name = "txtModifier"
        Me.txtModifier.ReadOnly = True
        Me.txtModifier.Size = New System.Drawing.Size(99, 21)
        Me.txtModifier.TabIndex = 10
        '
        'LabelCreator
        '
        Me.LabelCreator.Location = New System.Drawing.Point(21, 23)
        Me.LabelCreator.Name = "LabelCreator"
        Me.LabelCreator.Size = New System.Drawing.Size(47, 20)
        Me.LabelCreator.TabIndex = 5
        Me.LabelCreator.Text = "创建人:"
        Me.LabelCreator.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCreator
        '
        Me.txtCreator.Location = New System.Drawing.Point(69, 23)
        Me.txtCreator.Name = "txtCreator"
        Me.txtCreator.ReadOnly = True
        Me.txtCreator.Size = New System.Drawing.Size(99, 21)
        Me.txtCreator.TabIndex = 8
        '
        'txtParentSubjectId
        '
        Me.txtParentSubjectId.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtParentSubjectId.Enabled = False
        Me.txtParentSubjectId.Location = New System.Drawing.Point(315, 0)
        Me.txtParentSubjectId.Name = "txtParentSubjectId"
        Me.txtParentSubjectId.Size = New System.Drawing.Size(60, 21)
        Me.txtParentSubjectId.TabIndex = 22
        Me.txtParentSubjectId.Visible = False
        '
        'CmdClose
        '
        Me.CmdClose.Image = My.Resources.Resources.AppIcon_87
        Me.CmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdClose.Location = New System.Drawing.Point(277, 262)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(80, 24)
        Me.CmdClose.TabIndex = 26
        Me.CmdClose.Text = "退出"
        Me.CmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'CmdReset
        '
        Me.CmdReset.Image = My.Resources.Resources.AppIcon_08
        Me.CmdReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdReset.Location = New System.Drawing.Point(189, 262)
        Me.CmdReset.Name = "CmdReset"
        Me.CmdReset.Size = New System.Drawing.Size(77, 24)
        Me.CmdReset.TabIndex = 25
        Me.CmdReset.Text = "重置"
        Me.CmdReset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdReset.UseVisualStyleBackColor = True
        '
        'CmdSaveClose
        '
        Me.CmdSaveClose.Image = My.Resources.Resources.AppIcon_16
        Me.CmdSaveClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSaveClose.Location = New System.Drawing.Point(100, 262)
        Me.CmdSaveClose.Name = "CmdSaveClose"
        Me.CmdSaveClose.Size = New System.Drawing.Size(78, 24)
        Me.CmdSaveClose.TabIndex = 24
        Me.CmdSaveClose.Text = "保存并关闭"
        Me.CmdSaveClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdSaveClose.UseVisualStyleBackColor = True
        '
        'CmdSaveContinue
        '
        Me.CmdSaveContinue.Image = My.Resources.Resources.AppIcon_67
        Me.CmdSaveContinue.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSaveContinue.Location = New System.Drawing.Point(12, 262)
        Me.CmdSaveContinue.Name = "CmdSaveContinue"
        Me.CmdSaveContinue.Size = New System.Drawing.Size(78, 24)
        Me.CmdSaveContinue.TabIndex = 23
        Me.CmdSaveContinue.Text = "保存并继续"
        Me.CmdSaveContinue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdSaveContinue.UseVisualStyleBackColor = True
        '
        'Frm_Subject_Edit
        '
        Me.AcceptButton = Me.CmdSaveContinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(375, 295)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.CmdReset)
        Me.Controls.Add(Me.CmdSaveClose)
        Me.Controls.Add(Me.CmdSaveContinue)
        Me.Controls.Add(Me.txtParentSubjectId)
        Me.Controls.Add(Me.TabMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Subject_Edit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "科目信息录入"
        Me.TabMain.ResumeLayout(False)
        Me.TabPageEdit.ResumeLayout(False)
        Me.TabPageEdit.PerformLayout()
        CType(Me.btnNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageSystem.ResumeLayout(False)
        Me.TabPageSystem.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPageEdit As System.Windows.Forms.TabPage
    Friend WithEvents TabPageSystem As System.Windows.Forms.TabPage
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelParentSubject As System.Windows.Forms.Label
    Friend WithEvents txtParentSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LabelMaxValue As System.Windows.Forms.Label
    Friend WithEvents txtMaxValue As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelSortHeight As System.Windows.Forms.Label
    Friend WithEvents txtSortHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents LabelLimit As System.Windows.Forms.Label
    Friend WithEvents LabelNum As System.Windows.Forms.Label
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents LabelModifyDate As System.Windows.Forms.Label
    Friend WithEvents txtModifyDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreateDate As System.Windows.Forms.Label
    Friend WithEvents txtCreateDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelModifier As System.Windows.Forms.Label
    Friend WithEvents txtModifier As System.Windows.Forms.TextBox
    Friend WithEvents LabelCreator As System.Windows.Forms.Label
    Friend WithEvents txtCreator As System.Windows.Forms.TextBox
    Friend WithEvents txtParentSubjectId As System.Windows.Forms.TextBox
    Friend WithEvents cbIsEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdReset As System.Windows.Forms.Button
    Friend WithEvents CmdSaveClose As System.Windows.Forms.Button
    Friend WithEvents CmdSaveContinue As System.Windows.Forms.Button
    Friend WithEvents btnNumber As System.Windows.Forms.PictureBox
End Class
