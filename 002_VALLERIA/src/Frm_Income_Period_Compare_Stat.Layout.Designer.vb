Partial Class Frm_Income_Period_Compare_Stat
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        '注意: 以下过程是 Windows 窗体设计器所必需的
        '可以使用 Windows 窗体设计器修改它。  不要
        '使用代码编辑器修改它。
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Income_Period_Compare_Stat))
        Me.StripMenuWps = New System.Windows.Forms.ToolStripMenuItem
        Me.StripMenuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.txtHidden = New System.Windows.Forms.TextBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnQuery = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.dtpEnd = New System.Windows.Forms.DateTimePicker
        Me.dtpStart = New System.Windows.Forms.DateTimePicker
        Me.lblDateSep = New System.Windows.Forms.Label
        Me.chkInsertBefore = New System.Windows.Forms.CheckBox
        Me.lblSubject = New System.Windows.Forms.Label
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.cboMode = New System.Windows.Forms.ComboBox
        Me.lblMode = New System.Windows.Forms.Label
        Me.grpPeriod = New System.Windows.Forms.GroupBox
        Me.rdoBillNo = New System.Windows.Forms.RadioButton
        Me.rdoYear = New System.Windows.Forms.RadioButton
        Me.rdoMonth = New System.Windows.Forms.RadioButton
        Me.dgvData = New System.Windows.Forms.DataGridView
        Me.cms_rich = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StripMenuPrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.StripMenuCurrentPrinter = New System.Windows.Forms.ToolStripMenuItem
        Me.rtbReport = New System.Windows.Forms.RichTextBox
        Me.cms_grid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StripMenuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.StripMenuCopyAll = New System.Windows.Forms.ToolStripMenuItem
        Me.StripMenuExport = New System.Windows.Forms.ToolStripMenuItem
        Me.StripMenuSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.StripMenuSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.grpPeriod.SuspendLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms_grid.SuspendLayout()
        Me.cms_rich.SuspendLayout()
        Me.SuspendLayout()
        '
        'StripMenuWps
        '
        Me.StripMenuWps.Name = "Vo9MbLuslby"
        Me.StripMenuWps.Size = New System.Drawing.Size(100, 22)
        Me.StripMenuWps.Text = "WPS"
        '
        'StripMenuEdit
        '
        Me.StripMenuEdit.Name = "odKMbhEuK9C"
        Me.StripMenuEdit.Size = New System.Drawing.Size(100, 22)
        Me.StripMenuEdit.Text = "编辑"
        '
        'Column1
        '
        Me.Column1.Name = "auxMb5tr3Wr"
        '
        'Column2
        '
        Me.Column2.Name = "rx2MbV6qdjg2p1gzH"
        '
        'Column3
        '
        Me.Column3.Name = "DyHMbdc5jnQ"
        '
        'Column4
        '
        Me.Column4.Name = "du5MbIUPTln"
        '
        'Column5
        '
        Me.Column5.Name = "Ij7MblXmT80"
        '
        'Column6
        '
        Me.Column6.Name = "mSDMb8WUoNl"
        '
        'Column7
        '
        Me.Column7.Name = "kohMbcKpi2R"
        '
        'Column8
        '
        Me.Column8.Name = "fIbMbeUe4Tf"
        '
        'Column9
        '
        Me.Column9.Name = "Cx1MbRrBvil"
        '
        'Column10
        '
        Me.Column10.Name = "DGPMbgBWJKw"
        '
        'Column11
        '
        Me.Column11.Name = "NnkMb2b5JFQ"
        '
        'Column12
        '
        Me.Column12.Name = "Column12"
        '
        'Column13
        '
        Me.Column13.Name = "Column13"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "WRXMbonRmRR"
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtHidden)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnDelete)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnQuery)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnExit)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtpEnd)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtpStart)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDateSep)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkInsertBefore)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblSubject)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtSubject)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cboMode)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblMode)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grpPeriod)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgvData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.rtbReport)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Splitter1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1204, 357)
        Me.SplitContainer1.SplitterDistance = 62
        Me.SplitContainer1.TabIndex = 2
        '
        'txtHidden
        '
        Me.txtHidden.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtHidden.Location = New System.Drawing.Point(1152, 0)
        Me.txtHidden.Name = "dAkM8aoUTOv"
        Me.txtHidden.Size = New System.Drawing.Size(52, 21)
        Me.txtHidden.TabIndex = 64
        Me.txtHidden.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(906, 19)
        Me.btnDelete.Name = "zccMjDpAnSx"
        Me.btnDelete.Size = New System.Drawing.Size(93, 24)
        Me.btnDelete.TabIndex = 10
        Me.btnDelete.Text = "导出(&E)"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnQuery
        '
        Me.btnQuery.Image = My.Resources.Resources.AppIcon_68
        Me.btnQuery.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnQuery.Location = New System.Drawing.Point(824, 19)
        Me.btnQuery.Name = "oYQMh23TRFO"
        Me.btnQuery.Size = New System.Drawing.Size(76, 24)
        Me.btnQuery.TabIndex = 9
        Me.btnQuery.Text = "查询(&Q)"
        Me.btnQuery.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQuery.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Image = My.Resources.Resources.AppIcon_87
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(1005, 20)
        Me.btnExit.Name = "aEMMD8RtLxB"
        Me.btnExit.Size = New System.Drawing.Size(74, 23)
        Me.btnExit.TabIndex = 11
        Me.btnExit.Text = "退出(&T)"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'dtpEnd
        '
        Me.dtpEnd.CustomFormat = "yyyy-MM"
        Me.dtpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd.Location = New System.Drawing.Point(268, 22)
        Me.dtpEnd.Name = "pdJMDQN5Nuj"
        Me.dtpEnd.ShowUpDown = True
        Me.dtpEnd.Size = New System.Drawing.Size(61, 21)
        Me.dtpEnd.TabIndex = 5
        '
        'dtpStart
        '
        Me.dtpStart.CustomFormat = "yyyy-MM"
        Me.dtpStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart.Location = New System.Drawing.Point(189, 22)
        Me.dtpStart.Name = "UpKMDOvV6Z3"
        Me.dtpStart.ShowUpDown = True
        Me.dtpStart.Size = New System.Drawing.Size(63, 21)
        Me.dtpStart.TabIndex = 4
        '
        'lblDateSep
        '
        Me.lblDateSep.Location = New System.Drawing.Point(250, 25)
        Me.lblDateSep.Name = "TbBMghR3IBX"
        Me.lblDateSep.Size = New System.Drawing.Size(19, 20)
        Me.lblDateSep.TabIndex = 59
        Me.lblDateSep.Text = "起"
        Me.lblDateSep.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkInsertBefore
        '
        Me.chkInsertBefore.AutoSize = True
        Me.chkInsertBefore.Location = New System.Drawing.Point(524, 24)
        Me.chkInsertBefore.Name = "eqaMn93MSEJ"
        Me.chkInsertBefore.Size = New System.Drawing.Size(72, 16)
        Me.chkInsertBefore.TabIndex = 7
        Me.chkInsertBefore.Text = "包含下级"
        Me.chkInsertBefore.UseVisualStyleBackColor = True
        '
        'lblSubject
        '
        Me.lblSubject.Location = New System.Drawing.Point(339, 23)
        Me.lblSubject.Name = "vioMLh5Z2lH"
        Me.lblSubject.Size = New System.Drawing.Size(31, 20)
        Me.lblSubject.TabIndex = 56
        Me.lblSubject.Text = "科目"
        Me.lblSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(371, 22)
        Me.txtSubject.Name = "c6iMRg8wbPq"
        Me.txtSubject.ReadOnly = True
        Me.txtSubject.Size = New System.Drawing.Size(144, 21)
        Me.txtSubject.TabIndex = 6
        '
        'cboMode
        '
        Me.cboMode.DisplayMember = "ka1MbjdlPe1"
        Me.cboMode.FormattingEnabled = True
        Me.cboMode.Location = New System.Drawing.Point(652, 21)
        Me.cboMode.Name = "QJwM7RJZKwv"
        Me.cboMode.Size = New System.Drawing.Size(131, 20)
        Me.cboMode.TabIndex = 8
        Me.cboMode.ValueMember = "g3SjWil"
        '
        'lblMode
        '
        Me.lblMode.Location = New System.Drawing.Point(592, 21)
        Me.lblMode.Name = "DkPMDe6wRfr"
        Me.lblMode.Size = New System.Drawing.Size(60, 20)
        Me.lblMode.TabIndex = 53
        Me.lblMode.Text = "来源"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpPeriod
        '
        Me.grpPeriod.Controls.Add(Me.rdoBillNo)
        Me.grpPeriod.Controls.Add(Me.rdoYear)
        Me.grpPeriod.Controls.Add(Me.rdoMonth)
        Me.grpPeriod.Location = New System.Drawing.Point(26, 10)
        Me.grpPeriod.Name = "VLiMTGRCvN8"
        Me.grpPeriod.Size = New System.Drawing.Size(157, 39)
        Me.grpPeriod.TabIndex = 45
        Me.grpPeriod.TabStop = False
        '
        'rdoBillNo
        '
        Me.rdoBillNo.Location = New System.Drawing.Point(103, 14)
        Me.rdoBillNo.Name = "qyTMniLsDZG"
        Me.rdoBillNo.Size = New System.Drawing.Size(48, 16)
        Me.rdoBillNo.TabIndex = 3
        Me.rdoBillNo.TabStop = True
        Me.rdoBillNo.Text = "季"
        Me.rdoBillNo.UseVisualStyleBackColor = True
        '
        'rdoYear
        '
        Me.rdoYear.Location = New System.Drawing.Point(55, 14)
        Me.rdoYear.Name = "eqaMn"
        Me.rdoYear.Size = New System.Drawing.Size(47, 16)
        Me.rdoYear.TabIndex = 2
        Me.rdoYear.TabStop = True
        Me.rdoYear.Text = "年"
        Me.rdoYear.UseVisualStyleBackColor = True
        '
        'rdoMonth
        '
        Me.rdoMonth.Location = New System.Drawing.Point(8, 14)
        Me.rdoMonth.Name = "tj5MnGomg6d"
        Me.rdoMonth.Size = New System.Drawing.Size(48, 16)
        Me.rdoMonth.TabIndex = 1
        Me.rdoMonth.TabStop = True
        Me.rdoMonth.Checked = True
        Me.rdoMonth.Text = "月"
        Me.rdoMonth.UseVisualStyleBackColor = True
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.dgvData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvData.ContextMenuStrip = Me.cms_grid
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.False
        Me.dgvData.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvData.Location = New System.Drawing.Point(3, 0)
        Me.dgvData.Name = "tR2Mjd7AQvd"
        Me.dgvData.ReadOnly = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.dgvData.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvData.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvData.RowTemplate.Height = 23
        Me.dgvData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvData.Size = New System.Drawing.Size(1201, 291)
        Me.dgvData.StandardTab = True
        Me.dgvData.TabIndex = 21
        '
        'cms_grid
        '
        Me.cms_grid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StripMenuPrintPreview, Me.StripMenuCurrentPrinter})
        Me.cms_grid.Name = "s3mMjOqY2XO"
        Me.cms_grid.Size = New System.Drawing.Size(125, 48)
        '
        'StripMenuPrintPreview
        '
        Me.StripMenuPrintPreview.Name = "U28MjEP6rvU"
        Me.StripMenuPrintPreview.Size = New System.Drawing.Size(124, 22)
        Me.StripMenuPrintPreview.Text = "表格"
        '
        'StripMenuCurrentPrinter
        '
        Me.StripMenuCurrentPrinter.Name = "vfsMjQgDhWS"
        Me.StripMenuCurrentPrinter.Size = New System.Drawing.Size(124, 22)
        Me.StripMenuCurrentPrinter.Text = "文本"
        '
        'rtbReport
        '
        Me.rtbReport.BackColor = System.Drawing.SystemColors.Window
        Me.rtbReport.ContextMenuStrip = Me.cms_rich
        Me.rtbReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbReport.Location = New System.Drawing.Point(3, 0)
        Me.rtbReport.Name = "B2lMjXYt1U6"
        Me.rtbReport.ReadOnly = True
        Me.rtbReport.Size = New System.Drawing.Size(1201, 291)
        Me.rtbReport.TabIndex = 15
        Me.rtbReport.Text = ""
        '
        'cms_rich
        '
        Me.cms_rich.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StripMenuCopy, Me.StripMenuCopyAll, Me.StripMenuExport, Me.StripMenuSelectAll, Me.StripMenuSaveAs})
        Me.cms_rich.Name = "nWLMjWiKnjo"
        Me.cms_rich.Size = New System.Drawing.Size(146, 114)
        '
        'StripMenuCopy
        '
        Me.StripMenuCopy.Name = "zccMjDpAnSx"
        Me.StripMenuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.StripMenuCopy.Size = New System.Drawing.Size(145, 22)
        Me.StripMenuCopy.Text = "复制(&C)"
        '
        'StripMenuCopyAll
        '
        Me.StripMenuCopyAll.Name = "UMuMjLo6bZu"
        Me.StripMenuCopyAll.Size = New System.Drawing.Size(145, 22)
        Me.StripMenuCopyAll.Text = "复制全部(&S)"
        '
        'StripMenuExport
        '
        Me.StripMenuExport.Name = "hZgMjhFs2w2"
        Me.StripMenuExport.Size = New System.Drawing.Size(145, 22)
        Me.StripMenuExport.Text = "另存为"
        '
        'StripMenuSelectAll
        '
        Me.StripMenuSelectAll.Name = "pG8MjzkAx7o"
        Me.StripMenuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.StripMenuSelectAll.Size = New System.Drawing.Size(145, 22)
        Me.StripMenuSelectAll.Text = "全选(&A)"
        '
        'StripMenuSaveAs
        '
        Me.StripMenuSaveAs.Name = "hLrMjVUMo3v"
        Me.StripMenuSaveAs.Size = New System.Drawing.Size(145, 22)
        Me.StripMenuSaveAs.Text = "另存为...(&O)"
        '
        'Frm_Income_Period_Compare_Stat
        '
        Me.AcceptButton = Me.btnQuery
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1204, 357)
        Me.ContextMenuStrip = Me.cms_grid
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Income_Period_Compare_Stat"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "收入期间比较"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.grpPeriod.ResumeLayout(False)
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms_grid.ResumeLayout(False)
        Me.cms_rich.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StripMenuCopyAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StripMenuExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StripMenuSaveAs As System.Windows.Forms.ToolStripMenuItem
End Class
