<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Bank_Withdraw_Analysis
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
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.gbCalender = New System.Windows.Forms.GroupBox()
        Me.rbDateAnalysis = New System.Windows.Forms.RadioButton()
        Me.rbSaveTypeAnalysis = New System.Windows.Forms.RadioButton()
        Me.rbCardNoAnalysis = New System.Windows.Forms.RadioButton()
        Me.rbCardTypeAnalysis = New System.Windows.Forms.RadioButton()
        Me.rbBankNameAnalysis = New System.Windows.Forms.RadioButton()
        Me.rbFamilyMemberAnalysis = New System.Windows.Forms.RadioButton()
        Me.rbTransferAccountNoAnalysis = New System.Windows.Forms.RadioButton()
        Me.rbOperateTypeAnalysis = New System.Windows.Forms.RadioButton()
        Me.gbType = New System.Windows.Forms.GroupBox()
        Me.rbPole = New System.Windows.Forms.RadioButton()
        Me.rbCurve = New System.Windows.Forms.RadioButton()
        Me.rbBiscuit = New System.Windows.Forms.RadioButton()
        Me.gbStyle = New System.Windows.Forms.GroupBox()
        Me.rb2D = New System.Windows.Forms.RadioButton()
        Me.rb3D = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpStartYear = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpStartMonth = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpEndYear = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpEndMonth = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbDateInclude = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSubAccountNo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFamilyName = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtStartAmt = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtEndEnd = New System.Windows.Forms.TextBox()
        Me.LabelRemark = New System.Windows.Forms.Label()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.CmdAnalysis = New System.Windows.Forms.Button()
        Me.CmdViewDetail = New System.Windows.Forms.Button()
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.CmdExport = New System.Windows.Forms.Button()
        Me.cmdOutputChart = New System.Windows.Forms.Button()
        Me.CmdErase = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.DataPivotChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.DataView = New System.Windows.Forms.DataGridView()
        Me.rtbDataView = New System.Windows.Forms.RichTextBox()
        Me.DataContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextTableView = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextTextView = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuMagnify = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuShrink = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuRecovery = New System.Windows.Forms.ToolStripMenuItem()
        Me.Out_Dg = New System.Windows.Forms.FolderBrowserDialog()
        Me.myChartSaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.gbCalender.SuspendLayout()
        Me.gbType.SuspendLayout()
        Me.gbStyle.SuspendLayout()
        CType(Me.DataPivotChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DataContextMenu.SuspendLayout()
        Me.CopyContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer
        '
        Me.SplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer.Name = "SplitContainer"
        Me.SplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.SplitContainer1)
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer.Size = New System.Drawing.Size(1100, 520)
        Me.SplitContainer.SplitterDistance = 340
        Me.SplitContainer.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.gbCalender)
        Me.SplitContainer1.Panel1.Controls.Add(Me.gbType)
        Me.SplitContainer1.Panel1.Controls.Add(Me.gbStyle)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtpStartYear)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtpStartMonth)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtpEndYear)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtpEndMonth)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbDateInclude)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtSubAccountNo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtFamilyName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label17)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtStartAmt)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label16)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEndEnd)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelRemark)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtRemark)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdAnalysis)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdViewDetail)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdClear)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdExport)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdOutputChart)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdErase)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdClose)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataPivotChart)
        Me.SplitContainer1.Size = New System.Drawing.Size(1100, 340)
        Me.SplitContainer1.SplitterDistance = 126
        Me.SplitContainer1.TabIndex = 1
        '
        'gbCalender
        '
        Me.gbCalender.Controls.Add(Me.rbDateAnalysis)
        Me.gbCalender.Controls.Add(Me.rbSaveTypeAnalysis)
        Me.gbCalender.Controls.Add(Me.rbCardNoAnalysis)
        Me.gbCalender.Controls.Add(Me.rbCardTypeAnalysis)
        Me.gbCalender.Controls.Add(Me.rbBankNameAnalysis)
        Me.gbCalender.Controls.Add(Me.rbFamilyMemberAnalysis)
        Me.gbCalender.Controls.Add(Me.rbTransferAccountNoAnalysis)
        Me.gbCalender.Controls.Add(Me.rbOperateTypeAnalysis)
        Me.gbCalender.Location = New System.Drawing.Point(12, 9)
        Me.gbCalender.Name = "gbCalender"
        Me.gbCalender.Size = New System.Drawing.Size(760, 39)
        Me.gbCalender.TabIndex = 2
        '
        'rbDateAnalysis
        '
        Me.rbDateAnalysis.AutoSize = True
        Me.rbDateAnalysis.Checked = True
        Me.rbDateAnalysis.Location = New System.Drawing.Point(13, 14)
        Me.rbDateAnalysis.Name = "rbDateAnalysis"
        Me.rbDateAnalysis.Size = New System.Drawing.Size(90, 16)
        Me.rbDateAnalysis.TabIndex = 3
        Me.rbDateAnalysis.TabStop = True
        Me.rbDateAnalysis.Text = "按月份"
        Me.rbDateAnalysis.UseVisualStyleBackColor = True
        '
        'rbSaveTypeAnalysis
        '
        Me.rbSaveTypeAnalysis.AutoSize = True
        Me.rbSaveTypeAnalysis.Location = New System.Drawing.Point(106, 14)
        Me.rbSaveTypeAnalysis.Name = "rbSaveTypeAnalysis"
        Me.rbSaveTypeAnalysis.Size = New System.Drawing.Size(90, 16)
        Me.rbSaveTypeAnalysis.TabIndex = 4
        Me.rbSaveTypeAnalysis.Text = "按存款类型"
        Me.rbSaveTypeAnalysis.UseVisualStyleBackColor = True
        '
        'rbCardNoAnalysis
        '
        Me.rbCardNoAnalysis.AutoSize = True
        Me.rbCardNoAnalysis.Location = New System.Drawing.Point(199, 14)
        Me.rbCardNoAnalysis.Name = "rbCardNoAnalysis"
        Me.rbCardNoAnalysis.Size = New System.Drawing.Size(90, 16)
        Me.rbCardNoAnalysis.TabIndex = 5
        Me.rbCardNoAnalysis.Text = "按卡号"
        Me.rbCardNoAnalysis.UseVisualStyleBackColor = True
        '
        'rbCardTypeAnalysis
        '
        Me.rbCardTypeAnalysis.AutoSize = True
        Me.rbCardTypeAnalysis.Location = New System.Drawing.Point(292, 14)
        Me.rbCardTypeAnalysis.Name = "rbCardTypeAnalysis"
        Me.rbCardTypeAnalysis.Size = New System.Drawing.Size(90, 16)
        Me.rbCardTypeAnalysis.TabIndex = 6
        Me.rbCardTypeAnalysis.Text = "按卡类型"
        Me.rbCardTypeAnalysis.UseVisualStyleBackColor = True
        '
        'rbBankNameAnalysis
        '
        Me.rbBankNameAnalysis.AutoSize = True
        Me.rbBankNameAnalysis.Location = New System.Drawing.Point(385, 14)
        Me.rbBankNameAnalysis.Name = "rbBankNameAnalysis"
        Me.rbBankNameAnalysis.Size = New System.Drawing.Size(90, 16)
        Me.rbBankNameAnalysis.TabIndex = 7
        Me.rbBankNameAnalysis.Text = "按银行名称"
        Me.rbBankNameAnalysis.UseVisualStyleBackColor = True
        '
        'rbFamilyMemberAnalysis
        '
        Me.rbFamilyMemberAnalysis.AutoSize = True
        Me.rbFamilyMemberAnalysis.Location = New System.Drawing.Point(478, 14)
        Me.rbFamilyMemberAnalysis.Name = "rbFamilyMemberAnalysis"
        Me.rbFamilyMemberAnalysis.Size = New System.Drawing.Size(90, 16)
        Me.rbFamilyMemberAnalysis.TabIndex = 8
        Me.rbFamilyMemberAnalysis.Text = "按家庭成员"
        Me.rbFamilyMemberAnalysis.UseVisualStyleBackColor = True
        '
        'rbTransferAccountNoAnalysis
        '
        Me.rbTransferAccountNoAnalysis.AutoSize = True
        Me.rbTransferAccountNoAnalysis.Location = New System.Drawing.Point(571, 14)
        Me.rbTransferAccountNoAnalysis.Name = "rbTransferAccountNoAnalysis"
        Me.rbTransferAccountNoAnalysis.Size = New System.Drawing.Size(90, 16)
        Me.rbTransferAccountNoAnalysis.TabIndex = 9
        Me.rbTransferAccountNoAnalysis.Text = "按转账账号"
        Me.rbTransferAccountNoAnalysis.UseVisualStyleBackColor = True
        '
        'rbOperateTypeAnalysis
        '
        Me.rbOperateTypeAnalysis.AutoSize = True
        Me.rbOperateTypeAnalysis.Location = New System.Drawing.Point(664, 14)
        Me.rbOperateTypeAnalysis.Name = "rbOperateTypeAnalysis"
        Me.rbOperateTypeAnalysis.Size = New System.Drawing.Size(90, 16)
        Me.rbOperateTypeAnalysis.TabIndex = 10
        Me.rbOperateTypeAnalysis.Text = "按存取类型"
        Me.rbOperateTypeAnalysis.UseVisualStyleBackColor = True
        '
        'gbType
        '
        Me.gbType.Controls.Add(Me.rbPole)
        Me.gbType.Controls.Add(Me.rbCurve)
        Me.gbType.Controls.Add(Me.rbBiscuit)
        Me.gbType.Location = New System.Drawing.Point(780, 9)
        Me.gbType.Name = "gbType"
        Me.gbType.Size = New System.Drawing.Size(189, 39)
        Me.gbType.TabIndex = 11
        '
        'rbPole
        '
        Me.rbPole.AutoSize = True
        Me.rbPole.Checked = True
        Me.rbPole.Location = New System.Drawing.Point(11, 14)
        Me.rbPole.Name = "rbPole"
        Me.rbPole.Size = New System.Drawing.Size(50, 16)
        Me.rbPole.TabIndex = 12
        Me.rbPole.TabStop = True
        Me.rbPole.Text = "柱状"
        Me.rbPole.UseVisualStyleBackColor = True
        '
        'rbCurve
        '
        Me.rbCurve.AutoSize = True
        Me.rbCurve.Location = New System.Drawing.Point(71, 14)
        Me.rbCurve.Name = "rbCurve"
        Me.rbCurve.Size = New System.Drawing.Size(50, 16)
        Me.rbCurve.TabIndex = 13
        Me.rbCurve.Text = "曲线"
        Me.rbCurve.UseVisualStyleBackColor = True
        '
        'rbBiscuit
        '
        Me.rbBiscuit.AutoSize = True
        Me.rbBiscuit.Location = New System.Drawing.Point(130, 14)
        Me.rbBiscuit.Name = "rbBiscuit"
        Me.rbBiscuit.Size = New System.Drawing.Size(50, 16)
        Me.rbBiscuit.TabIndex = 14
        Me.rbBiscuit.Text = "饼图"
        Me.rbBiscuit.UseVisualStyleBackColor = True
        '
        'gbStyle
        '
        Me.gbStyle.Controls.Add(Me.rb2D)
        Me.gbStyle.Controls.Add(Me.rb3D)
        Me.gbStyle.Location = New System.Drawing.Point(976, 9)
        Me.gbStyle.Name = "gbStyle"
        Me.gbStyle.Size = New System.Drawing.Size(110, 39)
        Me.gbStyle.TabIndex = 15
        '
        'rb2D
        '
        Me.rb2D.AutoSize = True
        Me.rb2D.Checked = True
        Me.rb2D.Location = New System.Drawing.Point(11, 14)
        Me.rb2D.Name = "rb2D"
        Me.rb2D.Size = New System.Drawing.Size(40, 16)
        Me.rb2D.TabIndex = 16
        Me.rb2D.TabStop = True
        Me.rb2D.Text = "2D"
        Me.rb2D.UseVisualStyleBackColor = True
        '
        'rb3D
        '
        Me.rb3D.AutoSize = True
        Me.rb3D.Location = New System.Drawing.Point(60, 14)
        Me.rb3D.Name = "rb3D"
        Me.rb3D.Size = New System.Drawing.Size(40, 16)
        Me.rb3D.TabIndex = 17
        Me.rb3D.Text = "3D"
        Me.rb3D.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 20)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "起始年月"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpStartYear
        '
        Me.dtpStartYear.CustomFormat = "yyyy"
        Me.dtpStartYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartYear.Location = New System.Drawing.Point(98, 56)
        Me.dtpStartYear.Name = "dtpStartYear"
        Me.dtpStartYear.ShowUpDown = True
        Me.dtpStartYear.Size = New System.Drawing.Size(50, 21)
        Me.dtpStartYear.TabIndex = 19
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(149, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 20)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "年"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpStartMonth
        '
        Me.dtpStartMonth.CustomFormat = "MM"
        Me.dtpStartMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartMonth.Location = New System.Drawing.Point(171, 56)
        Me.dtpStartMonth.Name = "dtpStartMonth"
        Me.dtpStartMonth.ShowUpDown = True
        Me.dtpStartMonth.Size = New System.Drawing.Size(38, 21)
        Me.dtpStartMonth.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(211, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 20)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "月"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(231, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "截止年月"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpEndYear
        '
        Me.dtpEndYear.CustomFormat = "yyyy"
        Me.dtpEndYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndYear.Location = New System.Drawing.Point(294, 56)
        Me.dtpEndYear.Name = "dtpEndYear"
        Me.dtpEndYear.ShowUpDown = True
        Me.dtpEndYear.Size = New System.Drawing.Size(50, 21)
        Me.dtpEndYear.TabIndex = 24
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(345, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 20)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "年"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpEndMonth
        '
        Me.dtpEndMonth.CustomFormat = "MM"
        Me.dtpEndMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndMonth.Location = New System.Drawing.Point(367, 56)
        Me.dtpEndMonth.Name = "dtpEndMonth"
        Me.dtpEndMonth.ShowUpDown = True
        Me.dtpEndMonth.Size = New System.Drawing.Size(38, 21)
        Me.dtpEndMonth.TabIndex = 26
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(407, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 20)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "月"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbDateInclude
        '
        Me.cbDateInclude.AutoSize = True
        Me.cbDateInclude.Location = New System.Drawing.Point(430, 60)
        Me.cbDateInclude.Name = "cbDateInclude"
        Me.cbDateInclude.Size = New System.Drawing.Size(48, 16)
        Me.cbDateInclude.TabIndex = 28
        Me.cbDateInclude.Text = "日期"
        Me.cbDateInclude.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(487, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 20)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "账号"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSubAccountNo
        '
        Me.txtSubAccountNo.Location = New System.Drawing.Point(544, 57)
        Me.txtSubAccountNo.Name = "txtSubAccountNo"
        Me.txtSubAccountNo.Size = New System.Drawing.Size(120, 21)
        Me.txtSubAccountNo.TabIndex = 30
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(670, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 20)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "家庭成员"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFamilyName
        '
        Me.txtFamilyName.FormattingEnabled = True
        Me.txtFamilyName.Location = New System.Drawing.Point(733, 57)
        Me.txtFamilyName.Name = "txtFamilyName"
        Me.txtFamilyName.Size = New System.Drawing.Size(100, 20)
        Me.txtFamilyName.TabIndex = 32
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(12, 91)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(83, 20)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "金额"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStartAmt
        '
        Me.txtStartAmt.Location = New System.Drawing.Point(98, 91)
        Me.txtStartAmt.Name = "txtStartAmt"
        Me.txtStartAmt.Size = New System.Drawing.Size(80, 21)
        Me.txtStartAmt.TabIndex = 34
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(180, 91)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(20, 20)
        Me.Label16.TabIndex = 35
        Me.Label16.Text = "至"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEndEnd
        '
        Me.txtEndEnd.Location = New System.Drawing.Point(202, 91)
        Me.txtEndEnd.Name = "txtEndEnd"
        Me.txtEndEnd.Size = New System.Drawing.Size(80, 21)
        Me.txtEndEnd.TabIndex = 36
        '
        'LabelRemark
        '
        Me.LabelRemark.Location = New System.Drawing.Point(285, 91)
        Me.LabelRemark.Name = "LabelRemark"
        Me.LabelRemark.Size = New System.Drawing.Size(40, 20)
        Me.LabelRemark.TabIndex = 37
        Me.LabelRemark.Text = "备注"
        Me.LabelRemark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemark
        '
        Me.txtRemark.Location = New System.Drawing.Point(328, 91)
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(120, 21)
        Me.txtRemark.TabIndex = 38
        '
        'CmdAnalysis
        '
        Me.CmdAnalysis.Location = New System.Drawing.Point(460, 90)
        Me.CmdAnalysis.Name = "CmdAnalysis"
        Me.CmdAnalysis.Size = New System.Drawing.Size(64, 24)
        Me.CmdAnalysis.TabIndex = 39
        Me.CmdAnalysis.Text = "分析"
        Me.CmdAnalysis.UseVisualStyleBackColor = True
        '
        'CmdViewDetail
        '
        Me.CmdViewDetail.Location = New System.Drawing.Point(530, 90)
        Me.CmdViewDetail.Name = "CmdViewDetail"
        Me.CmdViewDetail.Size = New System.Drawing.Size(64, 24)
        Me.CmdViewDetail.TabIndex = 40
        Me.CmdViewDetail.Text = "查看明细"
        Me.CmdViewDetail.UseVisualStyleBackColor = True
        '
        'CmdClear
        '
        Me.CmdClear.Location = New System.Drawing.Point(600, 90)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(64, 24)
        Me.CmdClear.TabIndex = 41
        Me.CmdClear.Text = "重置"
        Me.CmdClear.UseVisualStyleBackColor = True
        '
        'CmdExport
        '
        Me.CmdExport.Location = New System.Drawing.Point(670, 90)
        Me.CmdExport.Name = "CmdExport"
        Me.CmdExport.Size = New System.Drawing.Size(64, 24)
        Me.CmdExport.TabIndex = 42
        Me.CmdExport.Text = "导出"
        Me.CmdExport.UseVisualStyleBackColor = True
        '
        'cmdOutputChart
        '
        Me.cmdOutputChart.Location = New System.Drawing.Point(740, 90)
        Me.cmdOutputChart.Name = "cmdOutputChart"
        Me.cmdOutputChart.Size = New System.Drawing.Size(87, 24)
        Me.cmdOutputChart.TabIndex = 43
        Me.cmdOutputChart.Text = "保存图表"
        Me.cmdOutputChart.UseVisualStyleBackColor = True
        '
        'CmdErase
        '
        Me.CmdErase.Location = New System.Drawing.Point(833, 90)
        Me.CmdErase.Name = "CmdErase"
        Me.CmdErase.Size = New System.Drawing.Size(64, 24)
        Me.CmdErase.TabIndex = 44
        Me.CmdErase.Text = "刷新"
        Me.CmdErase.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(903, 90)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(64, 24)
        Me.CmdClose.TabIndex = 45
        Me.CmdClose.Text = "关闭"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'DataPivotChart
        '
        Me.DataPivotChart.BackColor = System.Drawing.SystemColors.Control
        Me.DataPivotChart.BorderlineColor = System.Drawing.Color.ForestGreen
        Me.DataPivotChart.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.DataPivotChart.BorderlineWidth = 2
        Me.DataPivotChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataPivotChart.Location = New System.Drawing.Point(0, 0)
        Me.DataPivotChart.Name = "DataPivotChart"
        Me.DataPivotChart.Size = New System.Drawing.Size(1100, 200)
        Me.DataPivotChart.TabIndex = 46
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.DataView)
        Me.SplitContainer2.Panel1.Controls.Add(Me.rtbDataView)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Size = New System.Drawing.Size(1100, 170)
        Me.SplitContainer2.SplitterDistance = 700
        Me.SplitContainer2.TabIndex = 47
        '
        'DataView
        '
        Me.DataView.AllowUserToAddRows = False
        Me.DataView.AllowUserToDeleteRows = False
        Me.DataView.ContextMenuStrip = Me.DataContextMenu
        Me.DataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataView.Location = New System.Drawing.Point(0, 0)
        Me.DataView.Name = "DataView"
        Me.DataView.ReadOnly = True
        Me.DataView.RowTemplate.Height = 23
        Me.DataView.Size = New System.Drawing.Size(700, 170)
        Me.DataView.TabIndex = 48
        '
        'rtbDataView
        '
        Me.rtbDataView.BackColor = System.Drawing.SystemColors.Window
        Me.rtbDataView.ContextMenuStrip = Me.CopyContextMenu
        Me.rtbDataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDataView.Location = New System.Drawing.Point(0, 0)
        Me.rtbDataView.Name = "rtbDataView"
        Me.rtbDataView.ReadOnly = True
        Me.rtbDataView.Size = New System.Drawing.Size(700, 170)
        Me.rtbDataView.TabIndex = 49
        Me.rtbDataView.Text = ""
        '
        'DataContextMenu
        '
        Me.DataContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextTableView, Me.ContextTextView})
        Me.DataContextMenu.Name = "DataContextMenu"
        Me.DataContextMenu.Size = New System.Drawing.Size(125, 48)
        '
        'ContextTableView
        '
        Me.ContextTableView.Name = "ContextTableView"
        Me.ContextTableView.Size = New System.Drawing.Size(124, 22)
        Me.ContextTableView.Text = "表格显示"
        '
        'ContextTextView
        '
        Me.ContextTextView.Name = "ContextTextView"
        Me.ContextTextView.Size = New System.Drawing.Size(124, 22)
        Me.ContextTextView.Text = "文本显示"
        '
        'CopyContextMenu
        '
        Me.CopyContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuSelectAll, Me.ToolStripMenuCopy, Me.ToolStripMenuMagnify, Me.ToolStripMenuShrink, Me.ToolStripMenuRecovery})
        Me.CopyContextMenu.Name = "CopyContextMenu"
        Me.CopyContextMenu.Size = New System.Drawing.Size(146, 114)
        '
        'ToolStripMenuSelectAll
        '
        Me.ToolStripMenuSelectAll.Name = "ToolStripMenuSelectAll"
        Me.ToolStripMenuSelectAll.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuSelectAll.Text = "全选"
        '
        'ToolStripMenuCopy
        '
        Me.ToolStripMenuCopy.Name = "ToolStripMenuCopy"
        Me.ToolStripMenuCopy.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuCopy.Text = "复制"
        '
        'ToolStripMenuMagnify
        '
        Me.ToolStripMenuMagnify.Name = "ToolStripMenuMagnify"
        Me.ToolStripMenuMagnify.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuMagnify.Text = "放大字体"
        '
        'ToolStripMenuShrink
        '
        Me.ToolStripMenuShrink.Name = "ToolStripMenuShrink"
        Me.ToolStripMenuShrink.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuShrink.Text = "缩小字体"
        '
        'ToolStripMenuRecovery
        '
        Me.ToolStripMenuRecovery.Name = "ToolStripMenuRecovery"
        Me.ToolStripMenuRecovery.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuRecovery.Text = "恢复正常"
        '
        'Out_Dg
        '
        '
        'myChartSaveFileDialog
        '
        '
        'Frm_Bank_Withdraw_Analysis
        '
        Me.AcceptButton = Me.CmdAnalysis
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1100, 520)
        Me.Controls.Add(Me.SplitContainer)
        Me.Name = "Frm_Bank_Withdraw_Analysis"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "取款分析"
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel2.ResumeLayout(False)
        Me.SplitContainer.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.gbCalender.ResumeLayout(False)
        Me.gbCalender.PerformLayout()
        Me.gbType.ResumeLayout(False)
        Me.gbType.PerformLayout()
        Me.gbStyle.ResumeLayout(False)
        Me.gbStyle.PerformLayout()
        CType(Me.DataPivotChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DataContextMenu.ResumeLayout(False)
        Me.CopyContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub


    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents gbType As System.Windows.Forms.GroupBox
    Friend WithEvents rbCurve As System.Windows.Forms.RadioButton
    Friend WithEvents rbBiscuit As System.Windows.Forms.RadioButton
    Friend WithEvents rbPole As System.Windows.Forms.RadioButton
    Friend WithEvents gbCalender As System.Windows.Forms.GroupBox
    Friend WithEvents rbCardTypeAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents rbCardNoAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents rbSaveTypeAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents rbDateAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpStartMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpStartYear As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpEndMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpEndYear As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbDateInclude As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSubAccountNo As System.Windows.Forms.TextBox
    Friend WithEvents txtFamilyName As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CmdAnalysis As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdExport As System.Windows.Forms.Button
    Friend WithEvents CmdViewDetail As System.Windows.Forms.Button
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents rbBankNameAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtEndEnd As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtStartAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents CmdErase As System.Windows.Forms.Button
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents DataContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextTableView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextTextView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMagnify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShrink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRecovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rbFamilyMemberAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents rbTransferAccountNoAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents rbOperateTypeAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents rtbDataView As System.Windows.Forms.RichTextBox
    Friend WithEvents DataView As System.Windows.Forms.DataGridView
    Friend WithEvents gbStyle As System.Windows.Forms.GroupBox
    Friend WithEvents rb3D As System.Windows.Forms.RadioButton
    Friend WithEvents rb2D As System.Windows.Forms.RadioButton
    Friend WithEvents Out_Dg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents myChartSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdOutputChart As System.Windows.Forms.Button

    Private zoomFactor As Double
End Class
