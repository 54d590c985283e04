Partial Class Frm_Finance_Forecast
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Finance_Forecast))
        Me.接收门诊数据ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.接收住院数据ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip_dgv = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.复制单元格ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.导出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Button_Query = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.Button_Transfer = New System.Windows.Forms.Button()
        Me.Button_Calc = New System.Windows.Forms.Button()
        Me.dgvData = New System.Windows.Forms.DataGridView()
        Me.TextBox_Log = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip1_Print = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.全选ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.复制ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.剪贴ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.清空ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.打印ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ContextMenuStrip_dgv.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1_Print.SuspendLayout()
        Me.SuspendLayout()
        '
        '接收门诊数据ToolStripMenuItem
        '
        Me.接收门诊数据ToolStripMenuItem.Name = "接收门诊数据ToolStripMenuItem"
        Me.接收门诊数据ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.接收门诊数据ToolStripMenuItem.Text = "接收门诊数据"
        '
        '接收住院数据ToolStripMenuItem
        '
        Me.接收住院数据ToolStripMenuItem.Name = "接收住院数据ToolStripMenuItem"
        Me.接收住院数据ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.接收住院数据ToolStripMenuItem.Text = "接收住院数据"
        '
        'ContextMenuStrip_dgv
        '
        Me.ContextMenuStrip_dgv.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.复制单元格ToolStripMenuItem, Me.导出ToolStripMenuItem})
        Me.ContextMenuStrip_dgv.Name = "ContextMenuStrip_dgv"
        Me.ContextMenuStrip_dgv.Size = New System.Drawing.Size(125, 48)
        '
        '复制单元格ToolStripMenuItem
        '
        Me.复制单元格ToolStripMenuItem.Name = "复制单元格ToolStripMenuItem"
        Me.复制单元格ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.复制单元格ToolStripMenuItem.Text = "复制单元格"
        '
        '导出ToolStripMenuItem
        '
        Me.导出ToolStripMenuItem.Name = "导出ToolStripMenuItem"
        Me.导出ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.导出ToolStripMenuItem.Text = "导出"
        '
        'Column1
        '
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        Me.Column7.Name = "Column7"
        '
        'Column8
        '
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        Me.Column9.Name = "Column9"
        '
        'Column10
        '
        Me.Column10.Name = "Column10"
        '
        'Column11
        '
        Me.Column11.Name = "Column11"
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
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 303)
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button_Query)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button_Transfer)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button_Calc)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgvData)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TextBox_Log)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Splitter1)
        Me.SplitContainer1.Size = New System.Drawing.Size(988, 357)
        Me.SplitContainer1.TabIndex = 2
        '
        'Button_Query
        '
        Me.Button_Query.Image = My.Resources.AppIcon_31
        Me.Button_Query.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Query.Location = New System.Drawing.Point(276, 14)
        Me.Button_Query.Name = "Button_Query"
        Me.Button_Query.Size = New System.Drawing.Size(77, 24)
        Me.Button_Query.TabIndex = 4
        Me.Button_Query.Text = "查询"
        Me.Button_Query.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Query.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(47, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "类型"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(81, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(176, 32)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(119, 11)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "年度"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(66, 11)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "季度"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(13, 11)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "月度"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Button_Transfer
        '
        Me.Button_Transfer.Location = New System.Drawing.Point(458, 14)
        Me.Button_Transfer.Name = "Button_Transfer"
        Me.Button_Transfer.Size = New System.Drawing.Size(64, 24)
        Me.Button_Transfer.TabIndex = 6
        Me.Button_Transfer.Text = "结转"
        Me.Button_Transfer.UseVisualStyleBackColor = True
        '
        'Button_Calc
        '
        Me.Button_Calc.Location = New System.Drawing.Point(359, 14)
        Me.Button_Calc.Name = "Button_Calc"
        Me.Button_Calc.Size = New System.Drawing.Size(93, 24)
        Me.Button_Calc.TabIndex = 5
        Me.Button_Calc.Text = "计算"
        Me.Button_Calc.UseVisualStyleBackColor = True
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvData.ContextMenuStrip = Me.ContextMenuStrip_dgv
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle30.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvData.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvData.Location = New System.Drawing.Point(3, 0)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.ReadOnly = True
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvData.RowHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.dgvData.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvData.RowTemplate.Height = 23
        Me.dgvData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvData.Size = New System.Drawing.Size(985, 303)
        Me.dgvData.StandardTab = True
        Me.dgvData.TabIndex = 58
        '
        'TextBox_Log
        '
        Me.TextBox_Log.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_Log.ContextMenuStrip = Me.ContextMenuStrip1_Print
        Me.TextBox_Log.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_Log.Location = New System.Drawing.Point(3, 0)
        Me.TextBox_Log.Name = "TextBox_Log"
        Me.TextBox_Log.ReadOnly = True
        Me.TextBox_Log.Size = New System.Drawing.Size(985, 303)
        Me.TextBox_Log.TabIndex = 14
        Me.TextBox_Log.Text = ""
        '
        'ContextMenuStrip1_Print
        '
        Me.ContextMenuStrip1_Print.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.全选ToolStripMenuItem, Me.复制ToolStripMenuItem, Me.剪贴ToolStripMenuItem, Me.清空ToolStripMenuItem, Me.打印ToolStripMenuItem})
        Me.ContextMenuStrip1_Print.Name = "ContextMenuStrip1_Print"
        Me.ContextMenuStrip1_Print.Size = New System.Drawing.Size(146, 114)
        '
        '全选ToolStripMenuItem
        '
        Me.全选ToolStripMenuItem.Name = "全选ToolStripMenuItem"
        Me.全选ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.全选ToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.全选ToolStripMenuItem.Text = "全选"
        '
        '复制ToolStripMenuItem
        '
        Me.复制ToolStripMenuItem.Name = "复制ToolStripMenuItem"
        Me.复制ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.复制ToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.复制ToolStripMenuItem.Text = "复制"
        '
        '剪贴ToolStripMenuItem
        '
        Me.剪贴ToolStripMenuItem.Name = "剪贴ToolStripMenuItem"
        Me.剪贴ToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.剪贴ToolStripMenuItem.Text = "剪贴"
        '
        '清空ToolStripMenuItem
        '
        Me.清空ToolStripMenuItem.Name = "清空ToolStripMenuItem"
        Me.清空ToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.清空ToolStripMenuItem.Text = "清空"
        '
        '打印ToolStripMenuItem
        '
        Me.打印ToolStripMenuItem.Name = "打印ToolStripMenuItem"
        Me.打印ToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.打印ToolStripMenuItem.Text = "打印"
        '
        'Frm_Finance_Forecast
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(988, 357)
        Me.ContextMenuStrip = Me.ContextMenuStrip_dgv
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Finance_Forecast"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "财务结转"
        Me.DataView = Me.dgvData
        Me.rtbDataView = Me.TextBox_Log
        Me.ContextMenuStrip_dgv.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1_Print.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents 接收门诊数据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 接收住院数据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip_dgv As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 复制单元格ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 导出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents Button_Query As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Button_Transfer As System.Windows.Forms.Button
    Friend WithEvents Button_Calc As System.Windows.Forms.Button
    Friend WithEvents dgvData As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox_Log As System.Windows.Forms.RichTextBox
    Friend WithEvents ContextMenuStrip1_Print As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 复制ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 剪贴ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 清空ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打印ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
