<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Data_Copy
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Data_Copy))
        Me.CmdCopy = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.gbCopyPeriod = New System.Windows.Forms.GroupBox()
        Me.rbCustomize = New System.Windows.Forms.RadioButton()
        Me.rbTheDayBeforeYesterday = New System.Windows.Forms.RadioButton()
        Me.rbYesterday = New System.Windows.Forms.RadioButton()
        Me.dtpDateCopy = New System.Windows.Forms.DateTimePicker()
        Me.LabelCopy = New System.Windows.Forms.Label()
        Me.gbCopyPeriod.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdCopy
        '
        Me.CmdCopy.Location = New System.Drawing.Point(54, 95)
        Me.CmdCopy.Name = "CmdCopy"
        Me.CmdCopy.Size = New System.Drawing.Size(64, 24)
        Me.CmdCopy.TabIndex = 4
        Me.CmdCopy.Text = "复制(&Y)"
        Me.CmdCopy.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(126, 95)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(64, 24)
        Me.CmdClose.TabIndex = 5
        Me.CmdClose.Text = "取消"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'gbCopyPeriod
        '
        Me.gbCopyPeriod.Controls.Add(Me.rbCustomize)
        Me.gbCopyPeriod.Controls.Add(Me.rbTheDayBeforeYesterday)
        Me.gbCopyPeriod.Controls.Add(Me.rbYesterday)
        Me.gbCopyPeriod.Location = New System.Drawing.Point(12, 7)
        Me.gbCopyPeriod.Name = "gbCopyPeriod"
        Me.gbCopyPeriod.Size = New System.Drawing.Size(184, 46)
        Me.gbCopyPeriod.TabIndex = 6
        Me.gbCopyPeriod.TabStop = False
        '
        'rbCustomize
        '
        Me.rbCustomize.AutoSize = True
        Me.rbCustomize.Location = New System.Drawing.Point(119, 18)
        Me.rbCustomize.Name = "rbCustomize"
        Me.rbCustomize.Size = New System.Drawing.Size(59, 16)
        Me.rbCustomize.TabIndex = 2
        Me.rbCustomize.TabStop = True
        Me.rbCustomize.Text = "自定义"
        Me.rbCustomize.UseVisualStyleBackColor = True
        '
        'rbTheDayBeforeYesterday
        '
        Me.rbTheDayBeforeYesterday.AutoSize = True
        Me.rbTheDayBeforeYesterday.Location = New System.Drawing.Point(66, 18)
        Me.rbTheDayBeforeYesterday.Name = "rbTheDayBeforeYesterday"
        Me.rbTheDayBeforeYesterday.Size = New System.Drawing.Size(47, 16)
        Me.rbTheDayBeforeYesterday.TabIndex = 1
        Me.rbTheDayBeforeYesterday.TabStop = True
        Me.rbTheDayBeforeYesterday.Text = "前天"
        Me.rbTheDayBeforeYesterday.UseVisualStyleBackColor = True
        '
        'rbYesterday
        '
        Me.rbYesterday.AutoSize = True
        Me.rbYesterday.Location = New System.Drawing.Point(13, 18)
        Me.rbYesterday.Name = "rbYesterday"
        Me.rbYesterday.Size = New System.Drawing.Size(47, 16)
        Me.rbYesterday.TabIndex = 0
        Me.rbYesterday.TabStop = True
        Me.rbYesterday.Text = "昨天"
        Me.rbYesterday.UseVisualStyleBackColor = True
        '
        'dtpDateCopy
        '
        Me.dtpDateCopy.CustomFormat = "yyyy年MM月dd日"
        Me.dtpDateCopy.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDateCopy.Location = New System.Drawing.Point(109, 61)
        Me.dtpDateCopy.Name = "dtpDateCopy"
        Me.dtpDateCopy.Size = New System.Drawing.Size(87, 21)
        Me.dtpDateCopy.TabIndex = 3
        '
        'LabelCopy
        '
        Me.LabelCopy.AutoSize = True
        Me.LabelCopy.Location = New System.Drawing.Point(43, 65)
        Me.LabelCopy.Name = "LabelCopy"
        Me.LabelCopy.Size = New System.Drawing.Size(65, 12)
        Me.LabelCopy.TabIndex = 8
        Me.LabelCopy.Text = "复制日期："
        '
        'Frm_Data_Copy
        '
        Me.AcceptButton = Me.CmdCopy
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(209, 128)
        Me.Controls.Add(Me.LabelCopy)
        Me.Controls.Add(Me.dtpDateCopy)
        Me.Controls.Add(Me.gbCopyPeriod)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.CmdCopy)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Data_Copy"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "数据录入—复制"
        Me.gbCopyPeriod.ResumeLayout(False)
        Me.gbCopyPeriod.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdCopy As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents gbCopyPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents rbCustomize As System.Windows.Forms.RadioButton
    Friend WithEvents rbTheDayBeforeYesterday As System.Windows.Forms.RadioButton
    Friend WithEvents rbYesterday As System.Windows.Forms.RadioButton
    Friend WithEvents dtpDateCopy As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelCopy As System.Windows.Forms.Label
End Class
