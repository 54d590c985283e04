<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Bank_Save_Interest_Calc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Bank_Save_Interest_Calc))
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.CmdReset = New System.Windows.Forms.Button()
        Me.CmdCalculate = New System.Windows.Forms.Button()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.txtAmt = New System.Windows.Forms.TextBox()
        Me.lbl_13 = New System.Windows.Forms.Label()
        Me.lbl_8 = New System.Windows.Forms.Label()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txtSavePeriod = New System.Windows.Forms.ComboBox()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.lbl_12 = New System.Windows.Forms.Label()
        Me.txtBenliAmt = New System.Windows.Forms.TextBox()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.txtYearRate = New System.Windows.Forms.TextBox()
        Me.lbl_10 = New System.Windows.Forms.Label()
        Me.txtTax = New System.Windows.Forms.TextBox()
        Me.lbl_9 = New System.Windows.Forms.Label()
        Me.txtInterest = New System.Windows.Forms.TextBox()
        Me.lbl_11 = New System.Windows.Forms.Label()
        Me.txtRealInterest = New System.Windows.Forms.TextBox()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.btnNumber = New System.Windows.Forms.PictureBox()
        Me.txtSaveType = New System.Windows.Forms.ComboBox()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.myToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtPmtAmt = New System.Windows.Forms.TextBox()
        Me.txtEndDate = New System.Windows.Forms.TextBox()
        Me.LabelBigNum = New System.Windows.Forms.Label()
        CType(Me.btnNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdClose
        '
        Me.CmdClose.AccessibleDescription = ""
        Me.CmdClose.Image = My.Resources.Resources.AppIcon_87
        Me.CmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdClose.Location = New System.Drawing.Point(380, 226)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(80, 24)
        Me.CmdClose.TabIndex = 13
        Me.CmdClose.Text = "退出(&Q)"
        Me.CmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'CmdReset
        '
        Me.CmdReset.AccessibleDescription = ""
        Me.CmdReset.Image = My.Resources.Resources.AppIcon_87
        Me.CmdReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdReset.Location = New System.Drawing.Point(298, 226)
        Me.CmdReset.Name = "CmdReset"
        Me.CmdReset.Size = New System.Drawing.Size(76, 24)
        Me.CmdReset.TabIndex = 12
        Me.CmdReset.Text = "重置(&R)"
        Me.CmdReset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdReset.UseVisualStyleBackColor = True
        '
        'CmdCalculate
        '
        Me.CmdCalculate.AccessibleDescription = ""
        Me.CmdCalculate.Image = My.Resources.Resources.AppIcon_67
        Me.CmdCalculate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdCalculate.Location = New System.Drawing.Point(216, 226)
        Me.CmdCalculate.Name = "CmdCalculate"
        Me.CmdCalculate.Size = New System.Drawing.Size(74, 24)
        Me.CmdCalculate.TabIndex = 11
        Me.CmdCalculate.Text = "开始计算(&S)"
        Me.CmdCalculate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.myToolTip.SetToolTip(Me.CmdCalculate, "如果您选择的期限是整月，程序会精确计算利息。如选其他期限，程序会按每月30天折算，得出近似值。具体金额以您的银行计算为准。")
        Me.CmdCalculate.UseVisualStyleBackColor = True
        '
        'lbl_4
        '
        Me.lbl_4.Location = New System.Drawing.Point(20, 88)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(60, 20)
        Me.lbl_4.TabIndex = 116
        Me.lbl_4.Text = "存款金额"
        Me.lbl_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAmt
        '
        Me.txtAmt.Location = New System.Drawing.Point(81, 88)
        Me.txtAmt.Name = "txtAmt"
        Me.txtAmt.Size = New System.Drawing.Size(95, 21)
        Me.txtAmt.TabIndex = 3
        '
        'lbl_13
        '
        Me.lbl_13.AutoSize = True
        Me.lbl_13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_13.ForeColor = System.Drawing.Color.Red
        Me.lbl_13.Location = New System.Drawing.Point(257, 182)
        Me.lbl_13.Name = "lbl_13"
        Me.lbl_13.Size = New System.Drawing.Size(116, 12)
        Me.lbl_13.TabIndex = 114
        Me.lbl_13.Text = ""
        Me.lbl_13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_8
        '
        Me.lbl_8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_8.ForeColor = System.Drawing.Color.Red
        Me.lbl_8.Location = New System.Drawing.Point(255, 12)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.Size = New System.Drawing.Size(80, 20)
        Me.lbl_8.TabIndex = 113
        Me.lbl_8.Text = "单位：人民币元"
        Me.lbl_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_2
        '
        Me.lbl_2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_2.ForeColor = System.Drawing.Color.Red
        Me.lbl_2.Location = New System.Drawing.Point(13, 12)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(80, 20)
        Me.lbl_2.TabIndex = 112
        Me.lbl_2.Text = ""
        Me.lbl_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSavePeriod
        '
        Me.txtSavePeriod.DisplayMember = ""
        Me.txtSavePeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtSavePeriod.FormattingEnabled = True
        Me.txtSavePeriod.Location = New System.Drawing.Point(81, 62)
        Me.txtSavePeriod.Name = "txtSavePeriod"
        Me.txtSavePeriod.Size = New System.Drawing.Size(95, 20)
        Me.txtSavePeriod.TabIndex = 2
        Me.txtSavePeriod.ValueMember = ""
        '
        'lbl_3
        '
        Me.lbl_3.Location = New System.Drawing.Point(22, 61)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(58, 20)
        Me.lbl_3.TabIndex = 111
        Me.lbl_3.Text = "存款期限"
        Me.lbl_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_12
        '
        Me.lbl_12.Location = New System.Drawing.Point(242, 131)
        Me.lbl_12.Name = "lbl_12"
        Me.lbl_12.Size = New System.Drawing.Size(93, 20)
        Me.lbl_12.TabIndex = 110
        Me.lbl_12.Text = ""
        Me.lbl_12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBenliAmt
        '
        Me.txtBenliAmt.Location = New System.Drawing.Point(336, 131)
        Me.txtBenliAmt.Name = "txtBenliAmt"
        Me.txtBenliAmt.ReadOnly = True
        Me.txtBenliAmt.Size = New System.Drawing.Size(113, 21)
        Me.txtBenliAmt.TabIndex = 10
        '
        'lbl_5
        '
        Me.lbl_5.Location = New System.Drawing.Point(19, 132)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Size = New System.Drawing.Size(61, 20)
        Me.lbl_5.TabIndex = 109
        Me.lbl_5.Text = "存款利率"
        Me.lbl_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtYearRate
        '
        Me.txtYearRate.Location = New System.Drawing.Point(81, 132)
        Me.txtYearRate.Name = "txtYearRate"
        Me.txtYearRate.Size = New System.Drawing.Size(95, 21)
        Me.txtYearRate.TabIndex = 4
        '
        'lbl_10
        '
        Me.lbl_10.Location = New System.Drawing.Point(268, 61)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.Size = New System.Drawing.Size(67, 20)
        Me.lbl_10.TabIndex = 108
        Me.lbl_10.Text = ""
        Me.lbl_10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTax
        '
        Me.txtTax.Location = New System.Drawing.Point(336, 61)
        Me.txtTax.Name = "txtTax"
        Me.txtTax.ReadOnly = True
        Me.txtTax.Size = New System.Drawing.Size(113, 21)
        Me.txtTax.TabIndex = 8
        '
        'lbl_9
        '
        Me.lbl_9.Location = New System.Drawing.Point(268, 35)
        Me.lbl_9.Name = "lbl_9"
        Me.lbl_9.Size = New System.Drawing.Size(67, 20)
        Me.lbl_9.TabIndex = 102
        Me.lbl_9.Text = "预计利息"
        Me.lbl_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInterest
        '
        Me.txtInterest.Location = New System.Drawing.Point(336, 36)
        Me.txtInterest.Name = "txtInterest"
        Me.txtInterest.ReadOnly = True
        Me.txtInterest.Size = New System.Drawing.Size(113, 21)
        Me.txtInterest.TabIndex = 7
        '
        'lbl_11
        '
        Me.lbl_11.Location = New System.Drawing.Point(268, 86)
        Me.lbl_11.Name = "lbl_11"
        Me.lbl_11.Size = New System.Drawing.Size(67, 20)
        Me.lbl_11.TabIndex = 118
        Me.lbl_11.Text = ""
        Me.lbl_11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRealInterest
        '
        Me.txtRealInterest.Location = New System.Drawing.Point(336, 86)
        Me.txtRealInterest.Name = "txtRealInterest"
        Me.txtRealInterest.ReadOnly = True
        Me.txtRealInterest.Size = New System.Drawing.Size(113, 21)
        Me.txtRealInterest.TabIndex = 9
        '
        'lbl_6
        '
        Me.lbl_6.Location = New System.Drawing.Point(15, 158)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Size = New System.Drawing.Size(63, 20)
        Me.lbl_6.TabIndex = 120
        Me.lbl_6.Text = "起息日期"
        Me.lbl_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpStartDate
        '
        Me.dtpStartDate.CustomFormat = "yyyy年MM月dd日"
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartDate.Location = New System.Drawing.Point(81, 157)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(82, 21)
        Me.dtpStartDate.TabIndex = 5
        '
        'lbl_7
        '
        Me.lbl_7.Location = New System.Drawing.Point(17, 184)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.Size = New System.Drawing.Size(63, 20)
        Me.lbl_7.TabIndex = 122
        Me.lbl_7.Text = "到期日期"
        Me.lbl_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnNumber
        '
        Me.btnNumber.Image = My.Resources.Resources.AppIcon_39
        Me.btnNumber.Location = New System.Drawing.Point(179, 89)
        Me.btnNumber.Name = "btnNumber"
        Me.btnNumber.Size = New System.Drawing.Size(17, 18)
        Me.btnNumber.TabIndex = 187
        Me.btnNumber.TabStop = False
        '
        'txtSaveType
        '
        Me.txtSaveType.DisplayMember = ""
        Me.txtSaveType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtSaveType.FormattingEnabled = True
        Me.txtSaveType.Location = New System.Drawing.Point(81, 36)
        Me.txtSaveType.Name = "txtSaveType"
        Me.txtSaveType.Size = New System.Drawing.Size(95, 20)
        Me.txtSaveType.TabIndex = 1
        Me.txtSaveType.ValueMember = ""
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(22, 35)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(58, 20)
        Me.lbl_1.TabIndex = 189
        Me.lbl_1.Text = "存款类别"
        Me.lbl_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'myToolTip
        '
        Me.myToolTip.AutoPopDelay = 20000
        Me.myToolTip.InitialDelay = 500
        Me.myToolTip.IsBalloon = True
        Me.myToolTip.ReshowDelay = 100
        Me.myToolTip.ShowAlways = True
        '
        'txtPmtAmt
        '
        Me.txtPmtAmt.Location = New System.Drawing.Point(2, 234)
        Me.txtPmtAmt.Name = "txtPmtAmt"
        Me.txtPmtAmt.Size = New System.Drawing.Size(82, 21)
        Me.txtPmtAmt.TabIndex = 190
        Me.txtPmtAmt.Visible = False
        '
        'txtEndDate
        '
        Me.txtEndDate.Location = New System.Drawing.Point(81, 183)
        Me.txtEndDate.Name = "txtEndDate"
        Me.txtEndDate.ReadOnly = True
        Me.txtEndDate.Size = New System.Drawing.Size(82, 21)
        Me.txtEndDate.TabIndex = 6
        '
        'LabelBigNum
        '
        Me.LabelBigNum.AutoSize = True
        Me.LabelBigNum.Location = New System.Drawing.Point(79, 115)
        Me.LabelBigNum.Name = "LabelBigNum"
        Me.LabelBigNum.Size = New System.Drawing.Size(0, 12)
        Me.LabelBigNum.TabIndex = 199
        Me.LabelBigNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_Bank_Save_Interest_Calc
        '
        Me.AcceptButton = Me.CmdCalculate
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(487, 260)
        Me.Controls.Add(Me.LabelBigNum)
        Me.Controls.Add(Me.txtEndDate)
        Me.Controls.Add(Me.txtPmtAmt)
        Me.Controls.Add(Me.txtSaveType)
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.btnNumber)
        Me.Controls.Add(Me.lbl_7)
        Me.Controls.Add(Me.lbl_6)
        Me.Controls.Add(Me.dtpStartDate)
        Me.Controls.Add(Me.lbl_11)
        Me.Controls.Add(Me.txtRealInterest)
        Me.Controls.Add(Me.lbl_4)
        Me.Controls.Add(Me.txtAmt)
        Me.Controls.Add(Me.lbl_13)
        Me.Controls.Add(Me.lbl_8)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txtSavePeriod)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.lbl_12)
        Me.Controls.Add(Me.txtBenliAmt)
        Me.Controls.Add(Me.lbl_5)
        Me.Controls.Add(Me.txtYearRate)
        Me.Controls.Add(Me.lbl_10)
        Me.Controls.Add(Me.txtTax)
        Me.Controls.Add(Me.lbl_9)
        Me.Controls.Add(Me.txtInterest)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.CmdReset)
        Me.Controls.Add(Me.CmdCalculate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Bank_Save_Interest_Calc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "银行存款利息计算器"
        CType(Me.btnNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#Region "项目定义"
    Friend WithEvents CmdClose As System.Windows.Forms.Button '关闭按钮

    Friend WithEvents CmdReset As System.Windows.Forms.Button '重置

    Friend WithEvents CmdCalculate As System.Windows.Forms.Button '计算按钮

    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents txtAmt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_13 As System.Windows.Forms.Label
    Friend WithEvents lbl_8 As System.Windows.Forms.Label
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txtSavePeriod As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_12 As System.Windows.Forms.Label
    Friend WithEvents txtBenliAmt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents txtYearRate As System.Windows.Forms.TextBox

    Friend WithEvents lbl_10 As System.Windows.Forms.Label


    Friend WithEvents txtTax As System.Windows.Forms.TextBox

    Friend WithEvents lbl_9 As System.Windows.Forms.Label
    Friend WithEvents txtInterest As System.Windows.Forms.TextBox
    Friend WithEvents lbl_11 As System.Windows.Forms.Label
    Friend WithEvents txtRealInterest As System.Windows.Forms.TextBox
    Friend WithEvents lbl_6 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_7 As System.Windows.Forms.Label
    Friend WithEvents btnNumber As System.Windows.Forms.PictureBox
    Friend WithEvents txtSaveType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents myToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents txtPmtAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtEndDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelBigNum As System.Windows.Forms.Label
#End Region
End Class
