Partial Class Frm_PI_Day_Stat
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_PI_Day_Stat))
        Me.Menu_MainList = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_2MainList = New System.Windows.Forms.ToolStripMenuItem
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
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Split_szt1 = New System.Windows.Forms.Splitter
        Me.Frame_szt1 = New System.Windows.Forms.SplitContainer
        Me.ComboBox_stat_item = New System.Windows.Forms.ComboBox
        Me.DateTimePicker_start_item = New System.Windows.Forms.DateTimePicker
        Me.Button_All = New System.Windows.Forms.Label
        Me.DateTimePicker_stat_item = New System.Windows.Forms.DateTimePicker
        Me.Btn_Update = New System.Windows.Forms.Button
        Me.Btn_Select = New System.Windows.Forms.Button
        Me.rtbDiagnosisInfo = New System.Windows.Forms.RichTextBox
        Me.CMenu_PopList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Menu_SelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Copy = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Print = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_PatientList = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_RegisteredList = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.Frame_szt1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_szt1.Panel1.SuspendLayout()
        Me.Frame_szt1.Panel2.SuspendLayout()
        Me.Frame_szt1.SuspendLayout()
        Me.CMenu_PopList.SuspendLayout()
        Me.SuspendLayout()
        '
        'Menu_MainList
        '
        Me.Menu_MainList.Name = "Menu_MainList"
        Me.Menu_MainList.Size = New System.Drawing.Size(100, 22)
        Me.Menu_MainList.Text = "Menu..."
        '
        'menu_2MainList
        '
        Me.menu_2MainList.Name = "menu_2MainList"
        Me.menu_2MainList.Size = New System.Drawing.Size(100, 22)
        Me.menu_2MainList.Text = "Menu..."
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
        'Column13
        '
        Me.Column13.Name = "Column13"
        '
        'Column14
        '
        Me.Column14.Name = "Column14"
        '
        'Split_szt1
        '
        Me.Split_szt1.Location = New System.Drawing.Point(0, 0)
        Me.Split_szt1.Name = "Split_szt1"
        Me.Split_szt1.Size = New System.Drawing.Size(3, 301)
        Me.Split_szt1.TabIndex = 2
        Me.Split_szt1.TabStop = False
        '
        'Frame_szt1
        '
        Me.Frame_szt1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_szt1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.Frame_szt1.IsSplitterFixed = True
        Me.Frame_szt1.Location = New System.Drawing.Point(0, 0)
        Me.Frame_szt1.Name = "Frame_szt1"
        Me.Frame_szt1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'Frame_szt1.Panel1
        '
        Me.Frame_szt1.Panel1.Controls.Add(Me.ComboBox_stat_item)
        Me.Frame_szt1.Panel1.Controls.Add(Me.DateTimePicker_start_item)
        Me.Frame_szt1.Panel1.Controls.Add(Me.Button_All)
        Me.Frame_szt1.Panel1.Controls.Add(Me.DateTimePicker_stat_item)
        Me.Frame_szt1.Panel1.Controls.Add(Me.Btn_Update)
        Me.Frame_szt1.Panel1.Controls.Add(Me.Btn_Select)
        '
        'Frame_szt1.Panel2
        '
        Me.Frame_szt1.Panel2.Controls.Add(Me.rtbDiagnosisInfo)
        Me.Frame_szt1.Panel2.Controls.Add(Me.Split_szt1)
        Me.Frame_szt1.Size = New System.Drawing.Size(988, 357)
        Me.Frame_szt1.SplitterDistance = 52
        Me.Frame_szt1.TabIndex = 2
        '
        'ComboBox_stat_item
        '
        Me.ComboBox_stat_item.DisplayMember = "FA_Name"
        Me.ComboBox_stat_item.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_stat_item.FormattingEnabled = True
        Me.ComboBox_stat_item.Location = New System.Drawing.Point(29, 18)
        Me.ComboBox_stat_item.Name = "ComboBox_stat_item"
        Me.ComboBox_stat_item.Size = New System.Drawing.Size(101, 20)
        Me.ComboBox_stat_item.TabIndex = 1
        Me.ComboBox_stat_item.ValueMember = "INPUT_ID"
        '
        'DateTimePicker_start_item
        '
        Me.DateTimePicker_start_item.CustomFormat = "yyyy年MM月"
        Me.DateTimePicker_start_item.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker_start_item.Location = New System.Drawing.Point(242, 17)
        Me.DateTimePicker_start_item.Name = "DateTimePicker_start_item"
        Me.DateTimePicker_start_item.Size = New System.Drawing.Size(85, 21)
        Me.DateTimePicker_start_item.TabIndex = 3
        '
        'Button_All
        '
        Me.Button_All.Location = New System.Drawing.Point(223, 18)
        Me.Button_All.Name = "Button_All"
        Me.Button_All.Size = New System.Drawing.Size(20, 20)
        Me.Button_All.TabIndex = 53
        Me.Button_All.Text = "▼"
        Me.Button_All.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DateTimePicker_stat_item
        '
        Me.DateTimePicker_stat_item.CustomFormat = "yyyy年MM月"
        Me.DateTimePicker_stat_item.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker_stat_item.Location = New System.Drawing.Point(136, 17)
        Me.DateTimePicker_stat_item.Name = "DateTimePicker_stat_item"
        Me.DateTimePicker_stat_item.Size = New System.Drawing.Size(85, 21)
        Me.DateTimePicker_stat_item.TabIndex = 2
        '
        'Btn_Update
        '
        Me.Btn_Update.Image = My.Resources.Resources.AppIcon_68
        Me.Btn_Update.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Update.Location = New System.Drawing.Point(374, 14)
        Me.Btn_Update.Name = "Btn_Update"
        Me.Btn_Update.Size = New System.Drawing.Size(76, 24)
        Me.Btn_Update.TabIndex = 4
        Me.Btn_Update.Text = "统计(&L)"
        Me.Btn_Update.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Update.UseVisualStyleBackColor = True
        '
        'Btn_Select
        '
        Me.Btn_Select.Image = My.Resources.Resources.AppIcon_87
        Me.Btn_Select.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Select.Location = New System.Drawing.Point(459, 14)
        Me.Btn_Select.Name = "Btn_Select"
        Me.Btn_Select.Size = New System.Drawing.Size(74, 24)
        Me.Btn_Select.TabIndex = 5
        Me.Btn_Select.Text = "关闭(&X)"
        Me.Btn_Select.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Select.UseVisualStyleBackColor = True
        '
        'rtbDiagnosisInfo
        '
        Me.rtbDiagnosisInfo.BackColor = System.Drawing.SystemColors.Window
        Me.rtbDiagnosisInfo.ContextMenuStrip = Me.CMenu_PopList
        Me.rtbDiagnosisInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDiagnosisInfo.Location = New System.Drawing.Point(3, 0)
        Me.rtbDiagnosisInfo.Name = "rtbDiagnosisInfo"
        Me.rtbDiagnosisInfo.ReadOnly = True
        Me.rtbDiagnosisInfo.Size = New System.Drawing.Size(985, 301)
        Me.rtbDiagnosisInfo.TabIndex = 15
        Me.rtbDiagnosisInfo.Text = ""
        Me.rtbDiagnosisInfo.WordWrap = False
        '
        'CMenu_PopList
        '
        Me.CMenu_PopList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_SelectAll, Me.Menu_Copy, Me.Menu_Print, Me.Menu_PatientList, Me.Menu_RegisteredList})
        Me.CMenu_PopList.Name = "CMenu_PopList"
        Me.CMenu_PopList.Size = New System.Drawing.Size(146, 114)
        '
        'Menu_SelectAll
        '
        Me.Menu_SelectAll.Name = "Menu_SelectAll"
        Me.Menu_SelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.Menu_SelectAll.Size = New System.Drawing.Size(145, 22)
        Me.Menu_SelectAll.Text = "全选(&A)"
        '
        'Menu_Copy
        '
        Me.Menu_Copy.Name = "Menu_Copy"
        Me.Menu_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.Menu_Copy.Size = New System.Drawing.Size(145, 22)
        Me.Menu_Copy.Text = "复制(&C)"
        '
        'Menu_Print
        '
        Me.Menu_Print.Name = "Menu_Print"
        Me.Menu_Print.Size = New System.Drawing.Size(145, 22)
        Me.Menu_Print.Text = "打印(&P)"
        '
        'Menu_PatientList
        '
        Me.Menu_PatientList.Name = "Menu_PatientList"
        Me.Menu_PatientList.Size = New System.Drawing.Size(145, 22)
        Me.Menu_PatientList.Text = "导出就诊时间..."
        '
        'Menu_RegisteredList
        '
        Me.Menu_RegisteredList.Name = "Menu_RegisteredList"
        Me.Menu_RegisteredList.Size = New System.Drawing.Size(145, 22)
        Me.Menu_RegisteredList.Text = "导出发放明细单..."
        '
        'Frm_PI_Day_Stat
        '
        Me.AcceptButton = Me.Btn_Update
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(988, 357)
        Me.Controls.Add(Me.Frame_szt1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_PI_Day_Stat"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "日收支统计"
        Me.Frame_szt1.Panel1.ResumeLayout(False)
        Me.Frame_szt1.Panel2.ResumeLayout(False)
        CType(Me.Frame_szt1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_szt1.ResumeLayout(False)
        Me.CMenu_PopList.ResumeLayout(False)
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
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Menu_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_PatientList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_RegisteredList As System.Windows.Forms.ToolStripMenuItem
End Class
