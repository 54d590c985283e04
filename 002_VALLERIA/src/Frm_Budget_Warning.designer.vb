<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Budget_Warning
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Budget_Warning))
        Me.CmdConfirm = New System.Windows.Forms.Button()
        Me.gbInfo = New System.Windows.Forms.GroupBox()
        Me.LabelWarningInfo = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBudgetEndDate = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtBudgetStartDate = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBudgetPeriod = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCurrentBudget = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAccumulateAmt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtOverProportion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtOverBudget = New System.Windows.Forms.TextBox()
        Me.txtSubjectId = New System.Windows.Forms.TextBox()
        Me.cbIKnow = New System.Windows.Forms.CheckBox()
        Me.gbInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdConfirm
        '
        Me.CmdConfirm.Location = New System.Drawing.Point(279, 284)
        Me.CmdConfirm.Name = "CmdConfirm"
        Me.CmdConfirm.Size = New System.Drawing.Size(62, 24)
        Me.CmdConfirm.TabIndex = 9
        Me.CmdConfirm.Text = "确定"
        Me.CmdConfirm.UseVisualStyleBackColor = True
        '
        'gbInfo
        '
        Me.gbInfo.Controls.Add(Me.LabelWarningInfo)
        Me.gbInfo.Controls.Add(Me.Label7)
        Me.gbInfo.Controls.Add(Me.txtBudgetEndDate)
        Me.gbInfo.Controls.Add(Me.Label6)
        Me.gbInfo.Controls.Add(Me.txtBudgetStartDate)
        Me.gbInfo.Controls.Add(Me.Label4)
        Me.gbInfo.Controls.Add(Me.txtBudgetPeriod)
        Me.gbInfo.Controls.Add(Me.Label3)
        Me.gbInfo.Controls.Add(Me.txtCurrentBudget)
        Me.gbInfo.Controls.Add(Me.Label2)
        Me.gbInfo.Controls.Add(Me.txtAccumulateAmt)
        Me.gbInfo.Controls.Add(Me.Label1)
        Me.gbInfo.Controls.Add(Me.txtOverProportion)
        Me.gbInfo.Controls.Add(Me.Label5)
        Me.gbInfo.Controls.Add(Me.txtOverBudget)
        Me.gbInfo.Location = New System.Drawing.Point(12, 12)
        Me.gbInfo.Name = "gbInfo"
        Me.gbInfo.Size = New System.Drawing.Size(332, 263)
        Me.gbInfo.TabIndex = 23
        Me.gbInfo.TabStop = False
        Me.gbInfo.Text = "预算预警信息"
        '
        'LabelWarningInfo
        '
        Me.LabelWarningInfo.AutoSize = True
        Me.LabelWarningInfo.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelWarningInfo.ForeColor = System.Drawing.Color.Red
        Me.LabelWarningInfo.Location = New System.Drawing.Point(39, 214)
        Me.LabelWarningInfo.Name = "LabelWarningInfo"
        Me.LabelWarningInfo.Size = New System.Drawing.Size(0, 12)
        Me.LabelWarningInfo.TabIndex = 32
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(19, 183)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(173, 20)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "预算结束时间"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBudgetEndDate
        '
        Me.txtBudgetEndDate.Location = New System.Drawing.Point(192, 183)
        Me.txtBudgetEndDate.Name = "txtBudgetEndDate"
        Me.txtBudgetEndDate.ReadOnly = True
        Me.txtBudgetEndDate.Size = New System.Drawing.Size(120, 21)
        Me.txtBudgetEndDate.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(19, 158)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(173, 20)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "预算开始时间"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBudgetStartDate
        '
        Me.txtBudgetStartDate.Location = New System.Drawing.Point(192, 158)
        Me.txtBudgetStartDate.Name = "txtBudgetStartDate"
        Me.txtBudgetStartDate.ReadOnly = True
        Me.txtBudgetStartDate.Size = New System.Drawing.Size(120, 21)
        Me.txtBudgetStartDate.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(19, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(173, 20)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "预算期间"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBudgetPeriod
        '
        Me.txtBudgetPeriod.Location = New System.Drawing.Point(192, 133)
        Me.txtBudgetPeriod.Name = "txtBudgetPeriod"
        Me.txtBudgetPeriod.ReadOnly = True
        Me.txtBudgetPeriod.Size = New System.Drawing.Size(120, 21)
        Me.txtBudgetPeriod.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(19, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(173, 20)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "当前预算金额"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCurrentBudget
        '
        Me.txtCurrentBudget.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtCurrentBudget.ForeColor = System.Drawing.Color.Red
        Me.txtCurrentBudget.Location = New System.Drawing.Point(192, 52)
        Me.txtCurrentBudget.Name = "txtCurrentBudget"
        Me.txtCurrentBudget.ReadOnly = True
        Me.txtCurrentBudget.Size = New System.Drawing.Size(120, 21)
        Me.txtCurrentBudget.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(19, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(173, 20)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "累计金额"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAccumulateAmt
        '
        Me.txtAccumulateAmt.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtAccumulateAmt.ForeColor = System.Drawing.Color.Red
        Me.txtAccumulateAmt.Location = New System.Drawing.Point(192, 25)
        Me.txtAccumulateAmt.Name = "txtAccumulateAmt"
        Me.txtAccumulateAmt.ReadOnly = True
        Me.txtAccumulateAmt.Size = New System.Drawing.Size(120, 21)
        Me.txtAccumulateAmt.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(19, 106)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 20)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "超预算比例"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOverProportion
        '
        Me.txtOverProportion.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtOverProportion.ForeColor = System.Drawing.Color.Red
        Me.txtOverProportion.Location = New System.Drawing.Point(192, 106)
        Me.txtOverProportion.Name = "txtOverProportion"
        Me.txtOverProportion.ReadOnly = True
        Me.txtOverProportion.Size = New System.Drawing.Size(120, 21)
        Me.txtOverProportion.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(19, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(173, 20)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "超预算金额"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOverBudget
        '
        Me.txtOverBudget.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtOverBudget.ForeColor = System.Drawing.Color.Red
        Me.txtOverBudget.Location = New System.Drawing.Point(192, 79)
        Me.txtOverBudget.Name = "txtOverBudget"
        Me.txtOverBudget.ReadOnly = True
        Me.txtOverBudget.Size = New System.Drawing.Size(120, 21)
        Me.txtOverBudget.TabIndex = 3
        '
        'txtSubjectId
        '
        Me.txtSubjectId.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtSubjectId.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtSubjectId.ForeColor = System.Drawing.Color.Red
        Me.txtSubjectId.Location = New System.Drawing.Point(270, 0)
        Me.txtSubjectId.Name = "txtSubjectId"
        Me.txtSubjectId.ReadOnly = True
        Me.txtSubjectId.Size = New System.Drawing.Size(86, 21)
        Me.txtSubjectId.TabIndex = 10
        Me.txtSubjectId.Visible = False
        '
        'cbIKnow
        '
        Me.cbIKnow.AutoSize = True
        Me.cbIKnow.Location = New System.Drawing.Point(27, 287)
        Me.cbIKnow.Name = "cbIKnow"
        Me.cbIKnow.Size = New System.Drawing.Size(216, 16)
        Me.cbIKnow.TabIndex = 8
        Me.cbIKnow.Text = "本次预算预警我已了解，不再提示"
        Me.cbIKnow.UseVisualStyleBackColor = True
        '
        'Frm_Budget_Warning
        '
        Me.AcceptButton = Me.CmdConfirm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Ivory
        Me.ClientSize = New System.Drawing.Size(356, 316)
        Me.Controls.Add(Me.cbIKnow)
        Me.Controls.Add(Me.txtSubjectId)
        Me.Controls.Add(Me.gbInfo)
        Me.Controls.Add(Me.CmdConfirm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Budget_Warning"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "预算预警"
        Me.gbInfo.ResumeLayout(False)
        Me.gbInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdConfirm As System.Windows.Forms.Button
    Friend WithEvents gbInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtOverBudget As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtBudgetEndDate As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtBudgetStartDate As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBudgetPeriod As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCurrentBudget As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAccumulateAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtOverProportion As System.Windows.Forms.TextBox
    Friend WithEvents LabelWarningInfo As System.Windows.Forms.Label
    Friend WithEvents txtSubjectId As System.Windows.Forms.TextBox
    Friend WithEvents cbIKnow As System.Windows.Forms.CheckBox
End Class
