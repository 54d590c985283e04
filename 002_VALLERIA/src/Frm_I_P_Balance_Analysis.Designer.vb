''' <summary>
''' The layout of the income and payout balance analysis: period kind and its year, quarter and
''' month, chart kind and style, the chart above and the grid below.
''' </summary>
Partial Class Frm_I_P_Balance_Analysis
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.gbCalender = New System.Windows.Forms.GroupBox()
        Me.rbBalanceYearAnalysis = New System.Windows.Forms.RadioButton()
        Me.rbBalanceQuarterAnalysis = New System.Windows.Forms.RadioButton()
        Me.rbBalanceMonthAnalysis = New System.Windows.Forms.RadioButton()
        Me.rbBalanceDayAnalysis = New System.Windows.Forms.RadioButton()
        Me.Label_y = New System.Windows.Forms.Label()
        Me.txtYear = New System.Windows.Forms.ComboBox()
        Me.Label_q = New System.Windows.Forms.Label()
        Me.txtQuarter = New System.Windows.Forms.ComboBox()
        Me.Label_m = New System.Windows.Forms.Label()
        Me.txtMonth = New System.Windows.Forms.ComboBox()
        Me.gbType = New System.Windows.Forms.GroupBox()
        Me.rbPole = New System.Windows.Forms.RadioButton()
        Me.rbCurve = New System.Windows.Forms.RadioButton()
        Me.rbBiscuit = New System.Windows.Forms.RadioButton()
        Me.gbStyle = New System.Windows.Forms.GroupBox()
        Me.rb2D = New System.Windows.Forms.RadioButton()
        Me.rb3D = New System.Windows.Forms.RadioButton()
        Me.chkCursorLock = New System.Windows.Forms.CheckBox()
        Me.CmdAnalysis = New System.Windows.Forms.Button()
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.cmdOutputChart = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.DataPivotChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.DataView = New System.Windows.Forms.DataGridView()
        Me.rtbDataView = New System.Windows.Forms.RichTextBox()
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        Me.gbCalender.SuspendLayout()
        Me.gbType.SuspendLayout()
        Me.gbStyle.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.DataPivotChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer
        '
        Me.SplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer.IsSplitterFixed = True
        Me.SplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer.Size = New System.Drawing.Size(958, 479)
        Me.SplitContainer.SplitterDistance = 86
        Me.SplitContainer.TabIndex = 0
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.gbCalender)
        Me.SplitContainer.Panel1.Controls.Add(Me.Label_y)
        Me.SplitContainer.Panel1.Controls.Add(Me.txtYear)
        Me.SplitContainer.Panel1.Controls.Add(Me.Label_q)
        Me.SplitContainer.Panel1.Controls.Add(Me.txtQuarter)
        Me.SplitContainer.Panel1.Controls.Add(Me.Label_m)
        Me.SplitContainer.Panel1.Controls.Add(Me.txtMonth)
        Me.SplitContainer.Panel1.Controls.Add(Me.gbType)
        Me.SplitContainer.Panel1.Controls.Add(Me.gbStyle)
        Me.SplitContainer.Panel1.Controls.Add(Me.chkCursorLock)
        Me.SplitContainer.Panel1.Controls.Add(Me.CmdAnalysis)
        Me.SplitContainer.Panel1.Controls.Add(Me.CmdClear)
        Me.SplitContainer.Panel1.Controls.Add(Me.cmdOutputChart)
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.Controls.Add(Me.SplitContainer1)
        Me.SplitContainer.Name = "SplitContainer"
        '
        'gbCalender
        '
        Me.gbCalender.Controls.Add(Me.rbBalanceYearAnalysis)
        Me.gbCalender.Controls.Add(Me.rbBalanceQuarterAnalysis)
        Me.gbCalender.Controls.Add(Me.rbBalanceMonthAnalysis)
        Me.gbCalender.Controls.Add(Me.rbBalanceDayAnalysis)
        Me.gbCalender.Location = New System.Drawing.Point(8, 2)
        Me.gbCalender.Size = New System.Drawing.Size(262, 40)
        Me.gbCalender.TabIndex = 0
        Me.gbCalender.TabStop = False
        Me.gbCalender.Name = "gbCalender"
        '
        'rbBalanceYearAnalysis
        '
        Me.rbBalanceYearAnalysis.Checked = True
        Me.rbBalanceYearAnalysis.Location = New System.Drawing.Point(8, 15)
        Me.rbBalanceYearAnalysis.Size = New System.Drawing.Size(58, 18)
        Me.rbBalanceYearAnalysis.TabIndex = 0
        Me.rbBalanceYearAnalysis.TabStop = True
        Me.rbBalanceYearAnalysis.Text = "年"
        Me.rbBalanceYearAnalysis.UseVisualStyleBackColor = True
        Me.rbBalanceYearAnalysis.Name = "rbBalanceYearAnalysis"
        '
        'rbBalanceQuarterAnalysis
        '
        Me.rbBalanceQuarterAnalysis.Location = New System.Drawing.Point(68, 15)
        Me.rbBalanceQuarterAnalysis.Size = New System.Drawing.Size(58, 18)
        Me.rbBalanceQuarterAnalysis.TabIndex = 1
        Me.rbBalanceQuarterAnalysis.Text = "季"
        Me.rbBalanceQuarterAnalysis.UseVisualStyleBackColor = True
        Me.rbBalanceQuarterAnalysis.Name = "rbBalanceQuarterAnalysis"
        '
        'rbBalanceMonthAnalysis
        '
        Me.rbBalanceMonthAnalysis.Location = New System.Drawing.Point(128, 15)
        Me.rbBalanceMonthAnalysis.Size = New System.Drawing.Size(58, 18)
        Me.rbBalanceMonthAnalysis.TabIndex = 2
        Me.rbBalanceMonthAnalysis.Text = "月"
        Me.rbBalanceMonthAnalysis.UseVisualStyleBackColor = True
        Me.rbBalanceMonthAnalysis.Name = "rbBalanceMonthAnalysis"
        '
        'rbBalanceDayAnalysis
        '
        Me.rbBalanceDayAnalysis.Location = New System.Drawing.Point(188, 15)
        Me.rbBalanceDayAnalysis.Size = New System.Drawing.Size(58, 18)
        Me.rbBalanceDayAnalysis.TabIndex = 3
        Me.rbBalanceDayAnalysis.Text = "日"
        Me.rbBalanceDayAnalysis.UseVisualStyleBackColor = True
        Me.rbBalanceDayAnalysis.Name = "rbBalanceDayAnalysis"
        '
        'Label_y
        '
        Me.Label_y.Location = New System.Drawing.Point(278, 18)
        Me.Label_y.Size = New System.Drawing.Size(32, 16)
        Me.Label_y.TabIndex = 1
        Me.Label_y.Text = "年份"
        Me.Label_y.Name = "Label_y"
        '
        'txtYear
        '
        Me.txtYear.Location = New System.Drawing.Point(312, 14)
        Me.txtYear.Size = New System.Drawing.Size(60, 20)
        Me.txtYear.TabIndex = 2
        Me.txtYear.Name = "txtYear"
        '
        'Label_q
        '
        Me.Label_q.Location = New System.Drawing.Point(380, 18)
        Me.Label_q.Size = New System.Drawing.Size(32, 16)
        Me.Label_q.TabIndex = 3
        Me.Label_q.Text = "季度"
        Me.Label_q.Name = "Label_q"
        '
        'txtQuarter
        '
        Me.txtQuarter.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.txtQuarter.Location = New System.Drawing.Point(414, 14)
        Me.txtQuarter.Size = New System.Drawing.Size(44, 20)
        Me.txtQuarter.TabIndex = 4
        Me.txtQuarter.Name = "txtQuarter"
        '
        'Label_m
        '
        Me.Label_m.Location = New System.Drawing.Point(466, 18)
        Me.Label_m.Size = New System.Drawing.Size(32, 16)
        Me.Label_m.TabIndex = 5
        Me.Label_m.Text = "月份"
        Me.Label_m.Name = "Label_m"
        '
        'txtMonth
        '
        Me.txtMonth.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.txtMonth.Location = New System.Drawing.Point(500, 14)
        Me.txtMonth.Size = New System.Drawing.Size(44, 20)
        Me.txtMonth.TabIndex = 6
        Me.txtMonth.Name = "txtMonth"
        '
        'gbType
        '
        Me.gbType.Controls.Add(Me.rbPole)
        Me.gbType.Controls.Add(Me.rbCurve)
        Me.gbType.Controls.Add(Me.rbBiscuit)
        Me.gbType.Location = New System.Drawing.Point(8, 44)
        Me.gbType.Size = New System.Drawing.Size(200, 38)
        Me.gbType.TabIndex = 7
        Me.gbType.TabStop = False
        Me.gbType.Name = "gbType"
        '
        'rbPole
        '
        Me.rbPole.Checked = True
        Me.rbPole.Location = New System.Drawing.Point(8, 14)
        Me.rbPole.Size = New System.Drawing.Size(58, 18)
        Me.rbPole.TabIndex = 0
        Me.rbPole.TabStop = True
        Me.rbPole.Text = "柱形"
        Me.rbPole.UseVisualStyleBackColor = True
        Me.rbPole.Name = "rbPole"
        '
        'rbCurve
        '
        Me.rbCurve.Location = New System.Drawing.Point(68, 14)
        Me.rbCurve.Size = New System.Drawing.Size(58, 18)
        Me.rbCurve.TabIndex = 1
        Me.rbCurve.Text = "曲线"
        Me.rbCurve.UseVisualStyleBackColor = True
        Me.rbCurve.Name = "rbCurve"
        '
        'rbBiscuit
        '
        Me.rbBiscuit.Location = New System.Drawing.Point(128, 14)
        Me.rbBiscuit.Size = New System.Drawing.Size(58, 18)
        Me.rbBiscuit.TabIndex = 2
        Me.rbBiscuit.Text = "饼图"
        Me.rbBiscuit.UseVisualStyleBackColor = True
        Me.rbBiscuit.Name = "rbBiscuit"
        '
        'gbStyle
        '
        Me.gbStyle.Controls.Add(Me.rb2D)
        Me.gbStyle.Controls.Add(Me.rb3D)
        Me.gbStyle.Location = New System.Drawing.Point(214, 44)
        Me.gbStyle.Size = New System.Drawing.Size(118, 38)
        Me.gbStyle.TabIndex = 8
        Me.gbStyle.TabStop = False
        Me.gbStyle.Name = "gbStyle"
        '
        'rb2D
        '
        Me.rb2D.Checked = True
        Me.rb2D.Location = New System.Drawing.Point(8, 14)
        Me.rb2D.Size = New System.Drawing.Size(48, 18)
        Me.rb2D.TabIndex = 0
        Me.rb2D.TabStop = True
        Me.rb2D.Text = "2D"
        Me.rb2D.UseVisualStyleBackColor = True
        Me.rb2D.Name = "rb2D"
        '
        'rb3D
        '
        Me.rb3D.Location = New System.Drawing.Point(60, 14)
        Me.rb3D.Size = New System.Drawing.Size(48, 18)
        Me.rb3D.TabIndex = 1
        Me.rb3D.Text = "3D"
        Me.rb3D.UseVisualStyleBackColor = True
        Me.rb3D.Name = "rb3D"
        '
        'chkCursorLock
        '
        Me.chkCursorLock.Location = New System.Drawing.Point(342, 58)
        Me.chkCursorLock.Size = New System.Drawing.Size(60, 18)
        Me.chkCursorLock.TabIndex = 9
        Me.chkCursorLock.Text = "交互"
        Me.chkCursorLock.UseVisualStyleBackColor = True
        Me.chkCursorLock.Name = "chkCursorLock"
        '
        'CmdAnalysis
        '
        Me.CmdAnalysis.Location = New System.Drawing.Point(560, 12)
        Me.CmdAnalysis.Size = New System.Drawing.Size(76, 24)
        Me.CmdAnalysis.TabIndex = 10
        Me.CmdAnalysis.Text = "分析(&A)"
        Me.CmdAnalysis.UseVisualStyleBackColor = True
        Me.CmdAnalysis.Name = "CmdAnalysis"
        '
        'CmdClear
        '
        Me.CmdClear.Location = New System.Drawing.Point(560, 50)
        Me.CmdClear.Size = New System.Drawing.Size(76, 24)
        Me.CmdClear.TabIndex = 11
        Me.CmdClear.Text = "清除(&C)"
        Me.CmdClear.UseVisualStyleBackColor = True
        Me.CmdClear.Name = "CmdClear"
        '
        'cmdOutputChart
        '
        Me.cmdOutputChart.Location = New System.Drawing.Point(644, 12)
        Me.cmdOutputChart.Size = New System.Drawing.Size(76, 24)
        Me.cmdOutputChart.TabIndex = 12
        Me.cmdOutputChart.Text = "导出图表"
        Me.cmdOutputChart.UseVisualStyleBackColor = True
        Me.cmdOutputChart.Name = "cmdOutputChart"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.Size = New System.Drawing.Size(958, 389)
        Me.SplitContainer1.SplitterDistance = 240
        Me.SplitContainer1.TabIndex = 0
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DataPivotChart)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataView)
        Me.SplitContainer1.Panel2.Controls.Add(Me.rtbDataView)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'DataPivotChart
        '
        Me.DataPivotChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataPivotChart.Location = New System.Drawing.Point(0, 0)
        Me.DataPivotChart.Size = New System.Drawing.Size(958, 240)
        Me.DataPivotChart.TabIndex = 0
        Me.DataPivotChart.Text = "DataPivotChart"
        Me.DataPivotChart.Name = "DataPivotChart"
        '
        'DataView
        '
        Me.DataView.AllowUserToAddRows = False
        Me.DataView.AllowUserToDeleteRows = False
        Me.DataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataView.Location = New System.Drawing.Point(0, 0)
        Me.DataView.ReadOnly = True
        Me.DataView.Size = New System.Drawing.Size(958, 145)
        Me.DataView.TabIndex = 0
        Me.DataView.Name = "DataView"
        '
        'rtbDataView
        '
        Me.rtbDataView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDataView.Location = New System.Drawing.Point(0, 0)
        Me.rtbDataView.ReadOnly = True
        Me.rtbDataView.Size = New System.Drawing.Size(958, 145)
        Me.rtbDataView.TabIndex = 1
        Me.rtbDataView.Text = ""
        Me.rtbDataView.Visible = False
        Me.rtbDataView.WordWrap = False
        Me.rtbDataView.Name = "rtbDataView"
        '
        'Frm_I_P_Balance_Analysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(958, 479)
        Me.ShowInTaskbar = False
        Me.Text = "收支平衡分析"
        Me.Controls.Add(Me.SplitContainer)
        Me.Name = "Frm_I_P_Balance_Analysis"
        CType(Me.DataView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataPivotChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.gbStyle.ResumeLayout(False)
        Me.gbType.ResumeLayout(False)
        Me.gbCalender.ResumeLayout(False)
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chkCursorLock As System.Windows.Forms.CheckBox
End Class
