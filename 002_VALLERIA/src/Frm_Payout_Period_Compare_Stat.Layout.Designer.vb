Partial Class Frm_Payout_Period_Compare_Stat
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Payout_Period_Compare_Stat))
        Me.menuvioExcel2007 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuvioCSV = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.vsbLine2 = New System.Windows.Forms.Splitter()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.Btn_view = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Btn_export = New System.Windows.Forms.Button()
        Me.Dv_begin = New System.Windows.Forms.DateTimePicker()
        Me.Dv_end = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Rad_Y = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_Title = New System.Windows.Forms.TextBox()
        Me.Cbo_Year = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.GroupBox()
        Me.rad_Earn_CaclPath_YYMM = New System.Windows.Forms.RadioButton()
        Me.rad_Earn_CaclPath_YM = New System.Windows.Forms.RadioButton()
        Me.rad_Earn_CaclPath_G = New System.Windows.Forms.RadioButton()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStripx = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu_editcopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_browser = New System.Windows.Forms.ToolStripMenuItem()
        Me.Txt_Memo = New System.Windows.Forms.RichTextBox()
        Me.MenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Menu_EditSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_EditCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_PageSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_saveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_print = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCsvEncoding = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ContextTableView = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripx.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'menuvioExcel2007
        '
        Me.menuvioExcel2007.Name = "menuvioExcel2007"
        Me.menuvioExcel2007.Size = New System.Drawing.Size(100, 22)
        Me.menuvioExcel2007.Text = "Excel 2007"
        '
        'menuvioCSV
        '
        Me.menuvioCSV.Name = "menuvioCSV"
        Me.menuvioCSV.Size = New System.Drawing.Size(100, 22)
        Me.menuvioCSV.Text = "CSVファイル"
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
        'vsbLine2
        '
        Me.vsbLine2.Location = New System.Drawing.Point(0, 0)
        Me.vsbLine2.Name = "vsbLine2"
        Me.vsbLine2.Size = New System.Drawing.Size(3, 291)
        Me.vsbLine2.TabIndex = 2
        Me.vsbLine2.TabStop = False
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.Button2)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Btn_view)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Btn_export)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Dv_begin)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Dv_end)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Rad_Y)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Txt_Title)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Cbo_Year)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Panel10)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.DataGridView1)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Txt_Memo)
        Me.SplitContainer3.Panel2.Controls.Add(Me.vsbLine2)
        Me.SplitContainer3.Size = New System.Drawing.Size(1191, 357)
        Me.SplitContainer3.SplitterDistance = 62
        Me.SplitContainer3.TabIndex = 2
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(927, 18)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(93, 24)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "关闭(&X)"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Btn_view
        '
        Me.Btn_view.Image = My.Resources.AppIcon_68
        Me.Btn_view.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_view.Location = New System.Drawing.Point(845, 18)
        Me.Btn_view.Name = "Btn_view"
        Me.Btn_view.Size = New System.Drawing.Size(76, 24)
        Me.Btn_view.TabIndex = 9
        Me.Btn_view.Text = "查询(&Q)"
        Me.Btn_view.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_view.UseVisualStyleBackColor = True
        '
        'Btn_export
        '
        Me.Btn_export.Image = My.Resources.AppIcon_87
        Me.Btn_export.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_export.Location = New System.Drawing.Point(1026, 19)
        Me.Btn_export.Name = "Btn_export"
        Me.Btn_export.Size = New System.Drawing.Size(74, 23)
        Me.Btn_export.TabIndex = 11
        Me.Btn_export.Text = "导出(&E)"
        Me.Btn_export.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_export.UseVisualStyleBackColor = True
        '
        'Dv_begin
        '
        Me.Dv_begin.CustomFormat = "yyyy/MM/dd"
        Me.Dv_begin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dv_begin.Location = New System.Drawing.Point(279, 22)
        Me.Dv_begin.Name = "Dv_begin"
        Me.Dv_begin.ShowUpDown = True
        Me.Dv_begin.Size = New System.Drawing.Size(61, 21)
        Me.Dv_begin.TabIndex = 5
        '
        'Dv_end
        '
        Me.Dv_end.CustomFormat = "yyyy/MM/dd"
        Me.Dv_end.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dv_end.Location = New System.Drawing.Point(200, 22)
        Me.Dv_end.Name = "Dv_end"
        Me.Dv_end.ShowUpDown = True
        Me.Dv_end.Size = New System.Drawing.Size(63, 21)
        Me.Dv_end.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(261, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 20)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "来源"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Rad_Y
        '
        Me.Rad_Y.AutoSize = True
        Me.Rad_Y.Location = New System.Drawing.Point(540, 23)
        Me.Rad_Y.Name = "Rad_Y"
        Me.Rad_Y.Size = New System.Drawing.Size(72, 16)
        Me.Rad_Y.TabIndex = 7
        Me.Rad_Y.Text = "包含下级"
        Me.Rad_Y.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(355, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 20)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "科目"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_Title
        '
        Me.Txt_Title.Location = New System.Drawing.Point(387, 21)
        Me.Txt_Title.Name = "Txt_Title"
        Me.Txt_Title.ReadOnly = True
        Me.Txt_Title.Size = New System.Drawing.Size(144, 21)
        Me.Txt_Title.TabIndex = 6
        '
        'Cbo_Year
        '
        Me.Cbo_Year.DisplayMember = "Text"
        Me.Cbo_Year.FormattingEnabled = True
        Me.Cbo_Year.Location = New System.Drawing.Point(668, 20)
        Me.Cbo_Year.Name = "Cbo_Year"
        Me.Cbo_Year.Size = New System.Drawing.Size(131, 20)
        Me.Cbo_Year.TabIndex = 8
        Me.Cbo_Year.ValueMember = "Value"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(608, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "日期"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.rad_Earn_CaclPath_G)
        Me.Panel10.Controls.Add(Me.rad_Earn_CaclPath_YM)
        Me.Panel10.Controls.Add(Me.rad_Earn_CaclPath_YYMM)
        Me.Panel10.Location = New System.Drawing.Point(26, 10)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(157, 39)
        Me.Panel10.TabIndex = 45
        Me.Panel10.TabStop = False
        '
        'rad_Earn_CaclPath_G
        '
        Me.rad_Earn_CaclPath_G.Location = New System.Drawing.Point(103, 14)
        Me.rad_Earn_CaclPath_G.Name = "rad_Earn_CaclPath_G"
        Me.rad_Earn_CaclPath_G.Size = New System.Drawing.Size(48, 16)
        Me.rad_Earn_CaclPath_G.TabIndex = 3
        Me.rad_Earn_CaclPath_G.TabStop = True
        Me.rad_Earn_CaclPath_G.Text = "年"
        Me.rad_Earn_CaclPath_G.UseVisualStyleBackColor = True
        '
        'rad_Earn_CaclPath_YM
        '
        Me.rad_Earn_CaclPath_YM.Location = New System.Drawing.Point(55, 14)
        Me.rad_Earn_CaclPath_YM.Name = "rad_Earn_CaclPath_YM"
        Me.rad_Earn_CaclPath_YM.Size = New System.Drawing.Size(47, 16)
        Me.rad_Earn_CaclPath_YM.TabIndex = 2
        Me.rad_Earn_CaclPath_YM.TabStop = True
        Me.rad_Earn_CaclPath_YM.Text = "季"
        Me.rad_Earn_CaclPath_YM.UseVisualStyleBackColor = True
        '
        'rad_Earn_CaclPath_YYMM
        '
        Me.rad_Earn_CaclPath_YYMM.Location = New System.Drawing.Point(8, 14)
        Me.rad_Earn_CaclPath_YYMM.Name = "rad_Earn_CaclPath_YYMM"
        Me.rad_Earn_CaclPath_YYMM.Size = New System.Drawing.Size(48, 16)
        Me.rad_Earn_CaclPath_YYMM.TabIndex = 1
        Me.rad_Earn_CaclPath_YYMM.TabStop = True
        Me.rad_Earn_CaclPath_YYMM.Checked = True
        Me.rad_Earn_CaclPath_YYMM.Text = "月"
        Me.rad_Earn_CaclPath_YYMM.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStripx
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(3, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView1.Size = New System.Drawing.Size(1188, 291)
        Me.DataGridView1.StandardTab = True
        Me.DataGridView1.TabIndex = 21
        '
        'ContextMenuStripx
        '
        Me.ContextMenuStripx.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_editcopy, Me.menu_browser})
        Me.ContextMenuStripx.Items.Add(Me.ContextTableView)
        Me.ContextMenuStripx.Name = "ContextMenuStripx"
        Me.ContextMenuStripx.Size = New System.Drawing.Size(125, 48)
        '
        'menu_editcopy
        '
        Me.menu_editcopy.Name = "menu_editcopy"
        Me.menu_editcopy.Size = New System.Drawing.Size(124, 22)
        Me.menu_editcopy.Text = "ｸﾘｯﾌﾟﾎﾞｰﾄﾞへ"
        '
        'menu_browser
        '
        Me.menu_browser.Name = "menu_browser"
        Me.menu_browser.Size = New System.Drawing.Size(124, 22)
        Me.menu_browser.Text = "文本"
        '
        'ContextTableView
        '
        Me.ContextTableView.Name = "ContextTableView"
        Me.ContextTableView.Size = New System.Drawing.Size(152, 22)
        Me.ContextTableView.Text = "表格"
        '
        'Txt_Memo
        '
        Me.Txt_Memo.BackColor = System.Drawing.SystemColors.Window
        Me.Txt_Memo.ContextMenuStrip = Me.MenuStrip1
        Me.Txt_Memo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Memo.Location = New System.Drawing.Point(3, 0)
        Me.Txt_Memo.Name = "Txt_Memo"
        Me.Txt_Memo.ReadOnly = True
        Me.Txt_Memo.Size = New System.Drawing.Size(1188, 291)
        Me.Txt_Memo.TabIndex = 15
        Me.Txt_Memo.Text = ""
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_EditSelectAll, Me.Menu_EditCopy, Me.menu_PageSetup, Me.menu_saveAs, Me.menu_print})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(146, 114)
        '
        'Menu_EditSelectAll
        '
        Me.Menu_EditSelectAll.Name = "Menu_EditSelectAll"
        Me.Menu_EditSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.Menu_EditSelectAll.Size = New System.Drawing.Size(145, 22)
        Me.Menu_EditSelectAll.Text = "全选"
        '
        'Menu_EditCopy
        '
        Me.Menu_EditCopy.Name = "Menu_EditCopy"
        Me.Menu_EditCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.Menu_EditCopy.Size = New System.Drawing.Size(145, 22)
        Me.Menu_EditCopy.Text = "复制"
        '
        'menu_PageSetup
        '
        Me.menu_PageSetup.Name = "menu_PageSetup"
        Me.menu_PageSetup.Size = New System.Drawing.Size(145, 22)
        Me.menu_PageSetup.Text = "页面设置"
        '
        'menu_saveAs
        '
        Me.menu_saveAs.Name = "menu_saveAs"
        Me.menu_saveAs.Size = New System.Drawing.Size(145, 22)
        Me.menu_saveAs.Text = "另存为"
        '
        'menu_print
        '
        Me.menu_print.Name = "menu_print"
        Me.menu_print.Size = New System.Drawing.Size(145, 22)
        Me.menu_print.Text = "打印"
        '
        'txtCsvEncoding
        '
        Me.txtCsvEncoding.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtCsvEncoding.Location = New System.Drawing.Point(1139, 0)
        Me.txtCsvEncoding.Name = "txtCsvEncoding"
        Me.txtCsvEncoding.Size = New System.Drawing.Size(52, 21)
        Me.txtCsvEncoding.TabIndex = 27
        Me.txtCsvEncoding.Visible = False
        '
        'Frm_Payout_Period_Compare_Stat
        '
        Me.AcceptButton = Me.Btn_view
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1191, 357)
        Me.ContextMenuStrip = Me.ContextMenuStripx
        Me.Controls.Add(Me.txtCsvEncoding)
        Me.Controls.Add(Me.SplitContainer3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Payout_Period_Compare_Stat"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "支出期间比较"
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripx.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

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
    Friend WithEvents menu_PageSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_saveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_print As System.Windows.Forms.ToolStripMenuItem
End Class
