Partial Class Frm_PI_Year_Stat
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New ComponentModel.Container
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Frm_PI_Year_Stat))
        Me.mnuClear = New ToolStripMenuItem
        Me.ToolStripMenuItem1 = New ToolStripMenuItem
        Me.DataGridViewTextBoxColumn1 = New DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New DataGridViewTextBoxColumn
        Me.Splitter1 = New Splitter
        Me.SplitContainer1 = New SplitContainer
        Me.dtpYear = New DateTimePicker
        Me.btnPrint = New Button
        Me.btnQuery = New Button
        Me.btnExit = New Button
        Me.lblYear = New Label
        Me.grpMode = New GroupBox
        Me.rbYear = New RadioButton
        Me.rbYearMonth = New RadioButton
        Me.rbQuarter = New RadioButton
        Me.btnExcel = New Button
        Me.rtbResult = New RichTextBox
        Me.cmsResult = New ContextMenuStrip(Me.components)
        Me.mnuSelectAll = New ToolStripMenuItem
        Me.mnuCopy = New ToolStripMenuItem
        Me.mnuCut = New ToolStripMenuItem
        Me.mnuPaste = New ToolStripMenuItem
        Me.mnuSaveToFile = New ToolStripMenuItem
        Me.cmdPrevYear = New Button
        Me.cmdNextYear = New Button
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.grpMode.SuspendLayout()
        Me.cmsResult.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuClear
        '
        Me.mnuClear.Name = "mnuClear"
        Me.mnuClear.Size = New System.Drawing.Size(100, 22)
        Me.mnuClear.Text = "清空(&E)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuItem1.Text = ""
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 291)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtpYear)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnPrint)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnQuery)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnExit)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblYear)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grpMode)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnExcel)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdPrevYear)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdNextYear)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.rtbResult)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Splitter1)
        Me.SplitContainer1.Size = New System.Drawing.Size(988, 357)
        Me.SplitContainer1.SplitterDistance = 62
        Me.SplitContainer1.TabIndex = 2
        '
        'dtpYear
        '
        Me.dtpYear.CustomFormat = "yyyy年"
        Me.dtpYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpYear.Location = New System.Drawing.Point(246, 21)
        Me.dtpYear.Name = "dtpYear"
        Me.dtpYear.ShowUpDown = True
        Me.dtpYear.Size = New System.Drawing.Size(53, 21)
        Me.dtpYear.TabIndex = 4
        '
        'btnPrint
        '
        Me.btnPrint.Image = My.Resources.AppIcon_68
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(481, 19)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(76, 24)
        Me.btnPrint.TabIndex = 7
        Me.btnPrint.Text = "打印(&P)"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnQuery
        '
        Me.btnQuery.Image = CType(resources.GetObject("btnQuery.Image"), System.Drawing.Image)
        Me.btnQuery.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnQuery.Location = New System.Drawing.Point(404, 19)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Size = New System.Drawing.Size(69, 24)
        Me.btnQuery.TabIndex = 6
        Me.btnQuery.Text = "查询(&Q)"
        Me.btnQuery.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQuery.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(326, 19)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(68, 24)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "退出(&X)"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(301, 22)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(19, 20)
        Me.lblYear.TabIndex = 47
        Me.lblYear.Text = "年"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpMode
        '
        Me.grpMode.Controls.Add(Me.rbYear)
        Me.grpMode.Controls.Add(Me.rbYearMonth)
        Me.grpMode.Controls.Add(Me.rbQuarter)
        Me.grpMode.Location = New System.Drawing.Point(26, 10)
        Me.grpMode.Name = "grpMode"
        Me.grpMode.Size = New System.Drawing.Size(195, 39)
        Me.grpMode.TabIndex = 45
        Me.grpMode.TabStop = False
        '
        'rbYear
        '
        Me.rbYear.Location = New System.Drawing.Point(133, 14)
        Me.rbYear.Name = "rbYear"
        Me.rbYear.Size = New System.Drawing.Size(59, 16)
        Me.rbYear.TabIndex = 3
        Me.rbYear.TabStop = True
        Me.rbYear.Text = "按年份"
        Me.rbYear.UseVisualStyleBackColor = True
        '
        'rbYearMonth
        '
        Me.rbYearMonth.Location = New System.Drawing.Point(69, 14)
        Me.rbYearMonth.Name = "rbYearMonth"
        Me.rbYearMonth.Size = New System.Drawing.Size(59, 16)
        Me.rbYearMonth.TabIndex = 2
        Me.rbYearMonth.TabStop = True
        Me.rbYearMonth.Text = "按年月"
        Me.rbYearMonth.UseVisualStyleBackColor = True
        '
        'rbQuarter
        '
        Me.rbQuarter.Location = New System.Drawing.Point(8, 14)
        Me.rbQuarter.Name = "rbQuarter"
        Me.rbQuarter.Size = New System.Drawing.Size(59, 16)
        Me.rbQuarter.TabIndex = 1
        Me.rbQuarter.TabStop = True
        Me.rbQuarter.Text = "按季度"
        Me.rbQuarter.UseVisualStyleBackColor = True
        '
        'btnExcel
        '
        Me.btnExcel.Image = My.Resources.AppIcon_87
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(566, 19)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(74, 24)
        Me.btnExcel.TabIndex = 8
        Me.btnExcel.Text = "&Excel"
        Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'cmdPrevYear
        '
        Me.cmdPrevYear.Location = New System.Drawing.Point(224, 19)
        Me.cmdPrevYear.Name = "cmdPrevYear"
        Me.cmdPrevYear.Size = New System.Drawing.Size(20, 24)
        Me.cmdPrevYear.TabIndex = 9
        Me.cmdPrevYear.Text = "<"
        Me.cmdPrevYear.UseVisualStyleBackColor = True
        '
        'cmdNextYear
        '
        Me.cmdNextYear.Location = New System.Drawing.Point(648, 19)
        Me.cmdNextYear.Name = "cmdNextYear"
        Me.cmdNextYear.Size = New System.Drawing.Size(20, 24)
        Me.cmdNextYear.TabIndex = 10
        Me.cmdNextYear.Text = ">"
        Me.cmdNextYear.UseVisualStyleBackColor = True
        '
        'rtbResult
        '
        Me.rtbResult.BackColor = System.Drawing.SystemColors.Window
        Me.rtbResult.ContextMenuStrip = Me.cmsResult
        Me.rtbResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbResult.Location = New System.Drawing.Point(3, 0)
        Me.rtbResult.Name = "rtbResult"
        Me.rtbResult.ReadOnly = True
        Me.rtbResult.Size = New System.Drawing.Size(985, 291)
        Me.rtbResult.TabIndex = 15
        Me.rtbResult.Text = ""
        Me.rtbResult.WordWrap = False
        '
        'cmsResult
        '
        Me.cmsResult.Items.AddRange(New ToolStripItem() {Me.mnuSelectAll, Me.mnuCopy, Me.mnuCut, Me.mnuPaste, Me.mnuSaveToFile})
        Me.cmsResult.Name = "cmsResult"
        Me.cmsResult.Size = New System.Drawing.Size(146, 114)
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSelectAll.Size = New System.Drawing.Size(145, 22)
        Me.mnuSelectAll.Text = "全部选定(&A)"
        '
        'mnuCopy
        '
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy.Size = New System.Drawing.Size(145, 22)
        Me.mnuCopy.Text = "复制(&C)"
        '
        'mnuCut
        '
        Me.mnuCut.Name = "mnuCut"
        Me.mnuCut.Size = New System.Drawing.Size(145, 22)
        Me.mnuCut.Text = "剪切(&T)"
        '
        'mnuPaste
        '
        Me.mnuPaste.Name = "mnuPaste"
        Me.mnuPaste.Size = New System.Drawing.Size(145, 22)
        Me.mnuPaste.Text = "粘贴(&P)"
        '
        'mnuSaveToFile
        '
        Me.mnuSaveToFile.Name = "mnuSaveToFile"
        Me.mnuSaveToFile.Size = New System.Drawing.Size(145, 22)
        Me.mnuSaveToFile.Text = "保存到文件(&S)..."
        '
        'Frm_PI_Year_Stat
        '
        Me.AcceptButton = Me.btnPrint
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(988, 357)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_PI_Year_Stat"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "年收支统计"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.grpMode.ResumeLayout(False)
        Me.cmsResult.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents mnuClear As ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents btnPrint As Button
    Friend WithEvents btnExcel As Button
    Friend WithEvents mnuCut As ToolStripMenuItem
    Friend WithEvents mnuPaste As ToolStripMenuItem
    Friend WithEvents mnuSaveToFile As ToolStripMenuItem
End Class
