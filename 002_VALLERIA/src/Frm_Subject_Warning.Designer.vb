<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Subject_Warning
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Subject_Warning))
        Me.CmdConfirm = New System.Windows.Forms.Button()
        Me.GroupBoxInfo = New System.Windows.Forms.GroupBox()
        Me.LabelWarningInfo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtOverProportion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtOverAmt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPerMonthSumAmt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAcumulateAmt = New System.Windows.Forms.TextBox()
        Me.txtSubjectId = New System.Windows.Forms.TextBox()
        Me.cbIKnow = New System.Windows.Forms.CheckBox()
        Me.GroupBoxInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdConfirm
        '
        Me.CmdConfirm.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_67
        Me.CmdConfirm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdConfirm.Location = New System.Drawing.Point(251, 174)
        Me.CmdConfirm.Name = "CmdConfirm"
        Me.CmdConfirm.Size = New System.Drawing.Size(72, 24)
        Me.CmdConfirm.TabIndex = 6
        Me.CmdConfirm.Text = "确认(&Y)"
        Me.CmdConfirm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdConfirm.UseVisualStyleBackColor = True
        '
        'GroupBoxInfo
        '
        Me.GroupBoxInfo.Controls.Add(Me.LabelWarningInfo)
        Me.GroupBoxInfo.Controls.Add(Me.Label3)
        Me.GroupBoxInfo.Controls.Add(Me.txtOverProportion)
        Me.GroupBoxInfo.Controls.Add(Me.Label2)
        Me.GroupBoxInfo.Controls.Add(Me.txtOverAmt)
        Me.GroupBoxInfo.Controls.Add(Me.Label1)
        Me.GroupBoxInfo.Controls.Add(Me.txtPerMonthSumAmt)
        Me.GroupBoxInfo.Controls.Add(Me.Label5)
        Me.GroupBoxInfo.Controls.Add(Me.txtAcumulateAmt)
        Me.GroupBoxInfo.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxInfo.Name = "GroupBoxInfo"
        Me.GroupBoxInfo.Size = New System.Drawing.Size(320, 148)
        Me.GroupBoxInfo.TabIndex = 23
        Me.GroupBoxInfo.TabStop = False
        Me.GroupBoxInfo.Text = ""
        '
        'LabelWarningInfo
        '
        Me.LabelWarningInfo.AutoSize = True
        Me.LabelWarningInfo.ForeColor = System.Drawing.Color.Red
        Me.LabelWarningInfo.Location = New System.Drawing.Point(19, 213)
        Me.LabelWarningInfo.Name = "LabelWarningInfo"
        Me.LabelWarningInfo.Size = New System.Drawing.Size(0, 12)
        Me.LabelWarningInfo.TabIndex = 32
        Me.LabelWarningInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(19, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(173, 20)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "超出比例:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOverProportion
        '
        Me.txtOverProportion.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtOverProportion.ForeColor = System.Drawing.Color.Red
        Me.txtOverProportion.Location = New System.Drawing.Point(192, 106)
        Me.txtOverProportion.Name = "txtOverProportion"
        Me.txtOverProportion.ReadOnly = True
        Me.txtOverProportion.Size = New System.Drawing.Size(108, 21)
        Me.txtOverProportion.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(19, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(173, 20)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "超出金额:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOverAmt
        '
        Me.txtOverAmt.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtOverAmt.ForeColor = System.Drawing.Color.Red
        Me.txtOverAmt.Location = New System.Drawing.Point(192, 79)
        Me.txtOverAmt.Name = "txtOverAmt"
        Me.txtOverAmt.ReadOnly = True
        Me.txtOverAmt.Size = New System.Drawing.Size(108, 21)
        Me.txtOverAmt.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(19, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 20)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "本期支出金额:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPerMonthSumAmt
        '
        Me.txtPerMonthSumAmt.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtPerMonthSumAmt.ForeColor = System.Drawing.Color.Red
        Me.txtPerMonthSumAmt.Location = New System.Drawing.Point(192, 52)
        Me.txtPerMonthSumAmt.Name = "txtPerMonthSumAmt"
        Me.txtPerMonthSumAmt.ReadOnly = True
        Me.txtPerMonthSumAmt.Size = New System.Drawing.Size(108, 21)
        Me.txtPerMonthSumAmt.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(19, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(173, 20)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "上期支出金额:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAcumulateAmt
        '
        Me.txtAcumulateAmt.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtAcumulateAmt.ForeColor = System.Drawing.Color.Red
        Me.txtAcumulateAmt.Location = New System.Drawing.Point(192, 25)
        Me.txtAcumulateAmt.Name = "txtAcumulateAmt"
        Me.txtAcumulateAmt.ReadOnly = True
        Me.txtAcumulateAmt.Size = New System.Drawing.Size(108, 21)
        Me.txtAcumulateAmt.TabIndex = 1
        '
        'txtSubjectId
        '
        Me.txtSubjectId.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtSubjectId.Location = New System.Drawing.Point(292, 0)
        Me.txtSubjectId.Name = "txtSubjectId"
        Me.txtSubjectId.Size = New System.Drawing.Size(52, 21)
        Me.txtSubjectId.TabIndex = 27
        Me.txtSubjectId.Visible = False
        '
        'cbIKnow
        '
        Me.cbIKnow.AutoSize = True
        Me.cbIKnow.Location = New System.Drawing.Point(23, 178)
        Me.cbIKnow.Name = "cbIKnow"
        Me.cbIKnow.Size = New System.Drawing.Size(204, 16)
        Me.cbIKnow.TabIndex = 28
        Me.cbIKnow.Text = "我知道了, 不再提示该科目"
        Me.cbIKnow.UseVisualStyleBackColor = True
        '
        'Frm_Subject_Warning
        '
        Me.AcceptButton = Me.CmdConfirm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Ivory
        Me.ClientSize = New System.Drawing.Size(344, 207)
        Me.Controls.Add(Me.cbIKnow)
        Me.Controls.Add(Me.txtSubjectId)
        Me.Controls.Add(Me.GroupBoxInfo)
        Me.Controls.Add(Me.CmdConfirm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Subject_Warning"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "科目支出预警"
        Me.GroupBoxInfo.ResumeLayout(False)
        Me.GroupBoxInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdConfirm As System.Windows.Forms.Button
    Friend WithEvents GroupBoxInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAcumulateAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtOverProportion As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOverAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPerMonthSumAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabelWarningInfo As System.Windows.Forms.Label
    Friend WithEvents txtSubjectId As System.Windows.Forms.TextBox
    Friend WithEvents cbIKnow As System.Windows.Forms.CheckBox
End Class
