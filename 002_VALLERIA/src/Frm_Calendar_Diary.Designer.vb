Partial Class Frm_Calendar_Diary
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Calendar_Diary))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.txt_Month = New System.Windows.Forms.NumericUpDown()
        Me.txt_Year = New System.Windows.Forms.NumericUpDown()
        Me.btn_Preview = New System.Windows.Forms.Button()
        Me.btn_Print = New System.Windows.Forms.Button()
        Me.lab_Tip = New System.Windows.Forms.Label()
        Me.btn_Search = New System.Windows.Forms.Button()
        Me.lab_Year = New System.Windows.Forms.Label()
        Me.btn_Refresh = New System.Windows.Forms.Button()
        Me.btn_Month = New System.Windows.Forms.Button()
        Me.btn_Export = New System.Windows.Forms.Button()
        Me.dgv_List = New System.Windows.Forms.DataGridView()
        Me.cm_DgvMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgv_Calendar = New System.Windows.Forms.DataGridView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Col_Colum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Content = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_State = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.txt_Month, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Year, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cm_DgvMenu.SuspendLayout()
        CType(Me.dgv_Calendar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.txt_Month)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txt_Year)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btn_Preview)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btn_Print)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lab_Tip)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btn_Search)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lab_Year)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btn_Refresh)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btn_Month)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btn_Export)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgv_List)
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgv_Calendar)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Splitter1)
        Me.SplitContainer1.Size = New System.Drawing.Size(749, 468)
        Me.SplitContainer1.SplitterDistance = 45
        Me.SplitContainer1.TabIndex = 3
        '
        'txt_Month
        '
        Me.txt_Month.Location = New System.Drawing.Point(282, 12)
        Me.txt_Month.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.txt_Month.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt_Month.Name = "txt_Month"
        Me.txt_Month.Size = New System.Drawing.Size(41, 21)
        Me.txt_Month.TabIndex = 3
        Me.txt_Month.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txt_Year
        '
        Me.txt_Year.Location = New System.Drawing.Point(224, 12)
        Me.txt_Year.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.txt_Year.Minimum = New Decimal(New Integer() {849, 0, 0, Integer.MinValue})
        Me.txt_Year.Name = "txt_Year"
        Me.txt_Year.Size = New System.Drawing.Size(55, 21)
        Me.txt_Year.TabIndex = 2
        Me.txt_Year.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btn_Preview
        '
        Me.btn_Preview.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_68
        Me.btn_Preview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Preview.Location = New System.Drawing.Point(490, 10)
        Me.btn_Preview.Name = "btn_Preview"
        Me.btn_Preview.Size = New System.Drawing.Size(70, 24)
        Me.btn_Preview.TabIndex = 8
        Me.btn_Preview.Text = "关闭"
        Me.btn_Preview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Preview.UseVisualStyleBackColor = True
        '
        'btn_Print
        '
        Me.btn_Print.Location = New System.Drawing.Point(428, 10)
        Me.btn_Print.Name = "btn_Print"
        Me.btn_Print.Size = New System.Drawing.Size(62, 24)
        Me.btn_Print.TabIndex = 7
        Me.btn_Print.Text = "本月"
        Me.btn_Print.UseVisualStyleBackColor = True
        '
        'lab_Tip
        '
        Me.lab_Tip.AutoSize = True
        Me.lab_Tip.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lab_Tip.ForeColor = System.Drawing.Color.Red
        Me.lab_Tip.Location = New System.Drawing.Point(636, 12)
        Me.lab_Tip.Name = "lab_Tip"
        Me.lab_Tip.Size = New System.Drawing.Size(37, 14)
        Me.lab_Tip.TabIndex = 19
        Me.lab_Tip.Text = "tip..."
        Me.lab_Tip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Search
        '
        Me.btn_Search.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_52
        Me.btn_Search.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Search.Location = New System.Drawing.Point(377, 10)
        Me.btn_Search.Name = "btn_Search"
        Me.btn_Search.Size = New System.Drawing.Size(52, 24)
        Me.btn_Search.TabIndex = 5
        Me.btn_Search.Text = "查询"
        Me.btn_Search.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Search.UseVisualStyleBackColor = True
        '
        'lab_Year
        '
        Me.lab_Year.AutoSize = True
        Me.lab_Year.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold)
        Me.lab_Year.ForeColor = System.Drawing.Color.Red
        Me.lab_Year.Location = New System.Drawing.Point(8, 14)
        Me.lab_Year.Name = "lab_Year"
        Me.lab_Year.Size = New System.Drawing.Size(37, 14)
        Me.lab_Year.TabIndex = 18
        Me.lab_Year.Text = "年度："
        Me.lab_Year.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Refresh
        '
        Me.btn_Refresh.Image = CType(resources.GetObject("btn_Refresh.Image"), System.Drawing.Image)
        Me.btn_Refresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Refresh.Location = New System.Drawing.Point(324, 10)
        Me.btn_Refresh.Name = "btn_Refresh"
        Me.btn_Refresh.Size = New System.Drawing.Size(52, 24)
        Me.btn_Refresh.TabIndex = 4
        Me.btn_Refresh.Text = "下月"
        Me.btn_Refresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Refresh.UseVisualStyleBackColor = True
        '
        'btn_Month
        '
        Me.btn_Month.Image = CType(resources.GetObject("btn_Month.Image"), System.Drawing.Image)
        Me.btn_Month.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Month.Location = New System.Drawing.Point(173, 10)
        Me.btn_Month.Name = "btn_Month"
        Me.btn_Month.Size = New System.Drawing.Size(51, 24)
        Me.btn_Month.TabIndex = 1
        Me.btn_Month.Text = "上月"
        Me.btn_Month.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Month.UseVisualStyleBackColor = True
        '
        'btn_Export
        '
        Me.btn_Export.Image = Global.VALLERIA.My.Resources.Resources.AppIcon_87
        Me.btn_Export.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Export.Location = New System.Drawing.Point(559, 10)
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Size = New System.Drawing.Size(73, 24)
        Me.btn_Export.TabIndex = 9
        Me.btn_Export.Text = "导出"
        Me.btn_Export.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Export.UseVisualStyleBackColor = True
        '
        'dgv_List
        '
        Me.dgv_List.AllowUserToAddRows = False
        Me.dgv_List.AllowUserToDeleteRows = False
        Me.dgv_List.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_List.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_List.ContextMenuStrip = Me.cm_DgvMenu
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_List.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_List.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_List.Location = New System.Drawing.Point(3, 0)
        Me.dgv_List.MultiSelect = False
        Me.dgv_List.Name = "dgv_List"
        Me.dgv_List.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_List.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_List.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgv_List.RowTemplate.Height = 23
        Me.dgv_List.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_List.Size = New System.Drawing.Size(746, 419)
        Me.dgv_List.StandardTab = True
        Me.dgv_List.TabIndex = 60
        Me.dgv_List.Visible = False
        '
        'cm_DgvMenu
        '
        Me.cm_DgvMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem2, Me.ToolStripSeparator1, Me.MenuItem1, Me.MenuItem4})
        Me.cm_DgvMenu.Name = "cm_DgvMenu"
        Me.cm_DgvMenu.Size = New System.Drawing.Size(197, 76)
        '
        'MenuItem2
        '
        Me.MenuItem2.Name = "MenuItem2"
        Me.MenuItem2.Size = New System.Drawing.Size(196, 22)
        Me.MenuItem2.Text = "日记"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(193, 6)
        '
        'MenuItem1
        '
        Me.MenuItem1.Name = "MenuItem1"
        Me.MenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.MenuItem1.Size = New System.Drawing.Size(196, 22)
        Me.MenuItem1.Text = "当日支出"
        '
        'MenuItem4
        '
        Me.MenuItem4.Name = "MenuItem4"
        Me.MenuItem4.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.MenuItem4.Size = New System.Drawing.Size(196, 22)
        Me.MenuItem4.Text = "当日收入"
        '
        'dgv_Calendar
        '
        Me.dgv_Calendar.AllowUserToAddRows = False
        Me.dgv_Calendar.AllowUserToDeleteRows = False
        Me.dgv_Calendar.AllowUserToResizeColumns = False
        Me.dgv_Calendar.AllowUserToResizeRows = False
        Me.dgv_Calendar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Calendar.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_Calendar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_Calendar.ContextMenuStrip = Me.cm_DgvMenu
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Calendar.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgv_Calendar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_Calendar.Location = New System.Drawing.Point(3, 0)
        Me.dgv_Calendar.MultiSelect = False
        Me.dgv_Calendar.Name = "dgv_Calendar"
        Me.dgv_Calendar.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Calendar.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgv_Calendar.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgv_Calendar.RowTemplate.Height = 23
        Me.dgv_Calendar.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgv_Calendar.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv_Calendar.Size = New System.Drawing.Size(746, 419)
        Me.dgv_Calendar.StandardTab = True
        Me.dgv_Calendar.TabIndex = 20
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 419)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'Col_Colum
        '
        Me.Col_Colum.Name = "Col_Colum"
        '
        'Col_Content
        '
        Me.Col_Content.Name = "Col_Content"
        '
        'Col_State
        '
        Me.Col_State.Name = "Col_State"
        '
        'Col_Date
        '
        Me.Col_Date.Name = "Col_Date"
        '
        'Col_Time
        '
        Me.Col_Time.Name = "Col_Time"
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
        'Frm_Calendar_Diary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(749, 468)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Calendar_Diary"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "工作日记"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.txt_Month, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Year, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cm_DgvMenu.ResumeLayout(False)
        CType(Me.dgv_Calendar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
