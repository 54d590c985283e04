Partial Class Frm_Holiday_Edit
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Holiday_Edit))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Lbl_Days = New System.Windows.Forms.Label()
        Me.Num_DayCount = New System.Windows.Forms.NumericUpDown()
        Me.Num_Hours = New System.Windows.Forms.NumericUpDown()
        Me.Chk_Enabled = New System.Windows.Forms.CheckBox()
        Me.Btn_RemoveAttachment = New System.Windows.Forms.Button()
        Me.Btn_AddAttachment = New System.Windows.Forms.Button()
        Me.Txt_Attachment = New System.Windows.Forms.TextBox()
        Me.Lbl_Attachment = New System.Windows.Forms.Label()
        Me.Cmb_Range3 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Range2 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Range1 = New System.Windows.Forms.ComboBox()
        Me.Lbl_ScoreNote = New System.Windows.Forms.Label()
        Me.Chk_EndDate = New System.Windows.Forms.CheckBox()
        Me.Chk_Time = New System.Windows.Forms.CheckBox()
        Me.Lbl_Time = New System.Windows.Forms.Label()
        Me.Cmb_User = New System.Windows.Forms.ComboBox()
        Me.Lbl_User = New System.Windows.Forms.Label()
        Me.Lbl_Date = New System.Windows.Forms.Label()
        Me.Lbl_EndDate = New System.Windows.Forms.Label()
        Me.Dtp_EndDate = New System.Windows.Forms.DateTimePicker()
        Me.Cmb_Project = New System.Windows.Forms.ComboBox()
        Me.Lbl_Project = New System.Windows.Forms.Label()
        Me.Lbl_Employee = New System.Windows.Forms.Label()
        Me.Txt_Employee = New System.Windows.Forms.TextBox()
        Me.Cmb_Department = New System.Windows.Forms.ComboBox()
        Me.Lbl_Department = New System.Windows.Forms.Label()
        Me.Lbl_Tilde2 = New System.Windows.Forms.Label()
        Me.Num_Day = New System.Windows.Forms.NumericUpDown()
        Me.Lbl_Tilde1 = New System.Windows.Forms.Label()
        Me.Num_Month = New System.Windows.Forms.NumericUpDown()
        Me.Lbl_Required = New System.Windows.Forms.Label()
        Me.Chk_Option = New System.Windows.Forms.CheckBox()
        Me.Lbl_Remark = New System.Windows.Forms.Label()
        Me.Txt_Remark = New System.Windows.Forms.TextBox()
        Me.Lbl_BillNo = New System.Windows.Forms.Label()
        Me.Txt_BillNo = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Lbl_Amount = New System.Windows.Forms.Label()
        Me.Txt_Amount = New System.Windows.Forms.TextBox()
        Me.Lbl_AttendanceDays = New System.Windows.Forms.Label()
        Me.Txt_AttendanceDays = New System.Windows.Forms.TextBox()
        Me.Lbl_Content = New System.Windows.Forms.Label()
        Me.Txt_Content = New System.Windows.Forms.TextBox()
        Me.Lbl_Holiday = New System.Windows.Forms.Label()
        Me.Txt_Holiday = New System.Windows.Forms.TextBox()
        Me.Btn_New = New System.Windows.Forms.Button()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Btn_Edit = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.LBL_Leap_Month = New System.Windows.Forms.Label()
        Me.chkAdvance = New System.Windows.Forms.CheckBox()
        Me.chkAdjust = New System.Windows.Forms.CheckBox()
        Me.txtShift1 = New System.Windows.Forms.TextBox()
        Me.txtShift2 = New System.Windows.Forms.TextBox()
        Me.txtShift3 = New System.Windows.Forms.TextBox()
        Me.txtShift4 = New System.Windows.Forms.TextBox()
        Me.txtShift5 = New System.Windows.Forms.TextBox()
        Me.txtShift6 = New System.Windows.Forms.TextBox()
        Me.CHK_Is_Holiday_Ring_Music = New System.Windows.Forms.CheckBox()
        Me.GRP_Holiday_Music = New System.Windows.Forms.GroupBox()
        Me.CHK_Is_Holiday_Do_Program = New System.Windows.Forms.CheckBox()
        Me.GRP_Holiday_Program = New System.Windows.Forms.GroupBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Num_DayCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_Hours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_Day, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_Month, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(6, 7)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(419, 390)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Lbl_Days)
        Me.TabPage1.Controls.Add(Me.Num_DayCount)
        Me.TabPage1.Controls.Add(Me.Num_Hours)
        Me.TabPage1.Controls.Add(Me.Chk_Enabled)
        Me.TabPage1.Controls.Add(Me.Btn_RemoveAttachment)
        Me.TabPage1.Controls.Add(Me.Btn_AddAttachment)
        Me.TabPage1.Controls.Add(Me.Txt_Attachment)
        Me.TabPage1.Controls.Add(Me.Lbl_Attachment)
        Me.TabPage1.Controls.Add(Me.Cmb_Range3)
        Me.TabPage1.Controls.Add(Me.Cmb_Range2)
        Me.TabPage1.Controls.Add(Me.Cmb_Range1)
        Me.TabPage1.Controls.Add(Me.Lbl_ScoreNote)
        Me.TabPage1.Controls.Add(Me.Chk_EndDate)
        Me.TabPage1.Controls.Add(Me.Chk_Time)
        Me.TabPage1.Controls.Add(Me.Lbl_Time)
        Me.TabPage1.Controls.Add(Me.Cmb_User)
        Me.TabPage1.Controls.Add(Me.Lbl_User)
        Me.TabPage1.Controls.Add(Me.Lbl_Date)
        Me.TabPage1.Controls.Add(Me.Lbl_EndDate)
        Me.TabPage1.Controls.Add(Me.Dtp_EndDate)
        Me.TabPage1.Controls.Add(Me.Cmb_Project)
        Me.TabPage1.Controls.Add(Me.Lbl_Project)
        Me.TabPage1.Controls.Add(Me.Lbl_Employee)
        Me.TabPage1.Controls.Add(Me.Txt_Employee)
        Me.TabPage1.Controls.Add(Me.Cmb_Department)
        Me.TabPage1.Controls.Add(Me.Lbl_Department)
        Me.TabPage1.Controls.Add(Me.Lbl_Tilde2)
        Me.TabPage1.Controls.Add(Me.Num_Day)
        Me.TabPage1.Controls.Add(Me.Lbl_Tilde1)
        Me.TabPage1.Controls.Add(Me.Num_Month)
        Me.TabPage1.Controls.Add(Me.Lbl_Required)
        Me.TabPage1.Controls.Add(Me.Chk_Option)
        Me.TabPage1.Controls.Add(Me.Lbl_Remark)
        Me.TabPage1.Controls.Add(Me.Txt_Remark)
        Me.TabPage1.Controls.Add(Me.Lbl_BillNo)
        Me.TabPage1.Controls.Add(Me.Txt_BillNo)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(411, 364)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "1"
        Me.TabPage1.Text = "基本"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Lbl_Days
        '
        Me.Lbl_Days.Location = New System.Drawing.Point(52, 200)
        Me.Lbl_Days.Name = "Lbl_Days"
        Me.Lbl_Days.Size = New System.Drawing.Size(78, 20)
        Me.Lbl_Days.TabIndex = 144
        Me.Lbl_Days.Text = "留职.年薪:"
        Me.Lbl_Days.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Num_DayCount
        '
        Me.Num_DayCount.Location = New System.Drawing.Point(130, 199)
        Me.Num_DayCount.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.Num_DayCount.Name = "Num_DayCount"
        Me.Num_DayCount.Size = New System.Drawing.Size(61, 21)
        Me.Num_DayCount.TabIndex = 12
        Me.Num_DayCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Num_Hours
        '
        Me.Num_Hours.Location = New System.Drawing.Point(130, 147)
        Me.Num_Hours.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.Num_Hours.Minimum = New Decimal(New Integer() {849, 0, 0, -2147483648})
        Me.Num_Hours.Name = "Num_Hours"
        Me.Num_Hours.Size = New System.Drawing.Size(55, 21)
        Me.Num_Hours.TabIndex = 9
        Me.Num_Hours.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Chk_Enabled
        '
        Me.Chk_Enabled.AutoSize = True
        Me.Chk_Enabled.Location = New System.Drawing.Point(244, 98)
        Me.Chk_Enabled.Name = "Chk_Enabled"
        Me.Chk_Enabled.Size = New System.Drawing.Size(48, 16)
        Me.Chk_Enabled.TabIndex = 142
        Me.Chk_Enabled.Text = "可用"
        Me.Chk_Enabled.UseVisualStyleBackColor = True
        '
        'Btn_RemoveAttachment
        '
        Me.Btn_RemoveAttachment.Location = New System.Drawing.Point(316, 247)
        Me.Btn_RemoveAttachment.Name = "Btn_RemoveAttachment"
        Me.Btn_RemoveAttachment.Size = New System.Drawing.Size(37, 24)
        Me.Btn_RemoveAttachment.TabIndex = 16
        Me.Btn_RemoveAttachment.Text = "试听"
        Me.Btn_RemoveAttachment.UseVisualStyleBackColor = True
        '
        'Btn_AddAttachment
        '
        Me.Btn_AddAttachment.Location = New System.Drawing.Point(279, 247)
        Me.Btn_AddAttachment.Name = "Btn_AddAttachment"
        Me.Btn_AddAttachment.Size = New System.Drawing.Size(37, 24)
        Me.Btn_AddAttachment.TabIndex = 15
        Me.Btn_AddAttachment.Text = "+"
        Me.Btn_AddAttachment.UseVisualStyleBackColor = True
        '
        'Txt_Attachment
        '
        Me.Txt_Attachment.Location = New System.Drawing.Point(130, 250)
        Me.Txt_Attachment.Name = "Txt_Attachment"
        Me.Txt_Attachment.ReadOnly = True
        Me.Txt_Attachment.Size = New System.Drawing.Size(143, 21)
        Me.Txt_Attachment.TabIndex = 14
        '
        'Lbl_Attachment
        '
        Me.Lbl_Attachment.AutoSize = True
        Me.Lbl_Attachment.Location = New System.Drawing.Point(49, 254)
        Me.Lbl_Attachment.Name = "Lbl_Attachment"
        Me.Lbl_Attachment.Size = New System.Drawing.Size(77, 12)
        Me.Lbl_Attachment.TabIndex = 141
        Me.Lbl_Attachment.Text = "附件类型:"
        Me.Lbl_Attachment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cmb_Range3
        '
        Me.Cmb_Range3.DisplayMember = "Name"
        Me.Cmb_Range3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Range3.FormattingEnabled = True
        Me.Cmb_Range3.Location = New System.Drawing.Point(280, 96)
        Me.Cmb_Range3.Name = "Cmb_Range3"
        Me.Cmb_Range3.Size = New System.Drawing.Size(71, 20)
        Me.Cmb_Range3.TabIndex = 6
        Me.Cmb_Range3.ValueMember = "ID"
        '
        'Cmb_Range2
        '
        Me.Cmb_Range2.DisplayMember = "Name"
        Me.Cmb_Range2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Range2.FormattingEnabled = True
        Me.Cmb_Range2.Location = New System.Drawing.Point(182, 96)
        Me.Cmb_Range2.Name = "Cmb_Range2"
        Me.Cmb_Range2.Size = New System.Drawing.Size(95, 20)
        Me.Cmb_Range2.TabIndex = 5
        Me.Cmb_Range2.ValueMember = "ID"
        '
        'Cmb_Range1
        '
        Me.Cmb_Range1.DisplayMember = "Name"
        Me.Cmb_Range1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Range1.FormattingEnabled = True
        Me.Cmb_Range1.Location = New System.Drawing.Point(130, 96)
        Me.Cmb_Range1.Name = "Cmb_Range1"
        Me.Cmb_Range1.Size = New System.Drawing.Size(49, 20)
        Me.Cmb_Range1.TabIndex = 4
        Me.Cmb_Range1.ValueMember = "ID"
        '
        'Lbl_ScoreNote
        '
        Me.Lbl_ScoreNote.AutoSize = True
        Me.Lbl_ScoreNote.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbl_ScoreNote.ForeColor = System.Drawing.Color.Red
        Me.Lbl_ScoreNote.Location = New System.Drawing.Point(194, 151)
        Me.Lbl_ScoreNote.Name = "Lbl_ScoreNote"
        Me.Lbl_ScoreNote.Size = New System.Drawing.Size(136, 12)
        Me.Lbl_ScoreNote.TabIndex = 137
        Me.Lbl_ScoreNote.Text = "*用户得分和当前用户无关"
        Me.Lbl_ScoreNote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Chk_EndDate
        '
        Me.Chk_EndDate.AutoSize = True
        Me.Chk_EndDate.Location = New System.Drawing.Point(59, 177)
        Me.Chk_EndDate.Name = "Chk_EndDate"
        Me.Chk_EndDate.Size = New System.Drawing.Size(15, 14)
        Me.Chk_EndDate.TabIndex = 136
        Me.Chk_EndDate.UseVisualStyleBackColor = True
        '
        'Chk_Time
        '
        Me.Chk_Time.AutoSize = True
        Me.Chk_Time.Location = New System.Drawing.Point(59, 151)
        Me.Chk_Time.Name = "Chk_Time"
        Me.Chk_Time.Size = New System.Drawing.Size(15, 14)
        Me.Chk_Time.TabIndex = 8
        Me.Chk_Time.UseVisualStyleBackColor = True
        '
        'Lbl_Time
        '
        Me.Lbl_Time.Location = New System.Drawing.Point(74, 148)
        Me.Lbl_Time.Name = "Lbl_Time"
        Me.Lbl_Time.Size = New System.Drawing.Size(53, 20)
        Me.Lbl_Time.TabIndex = 8
        Me.Lbl_Time.Text = "时间:"
        Me.Lbl_Time.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cmb_User
        '
        Me.Cmb_User.DisplayMember = "Name"
        Me.Cmb_User.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_User.FormattingEnabled = True
        Me.Cmb_User.Location = New System.Drawing.Point(130, 46)
        Me.Cmb_User.Name = "Cmb_User"
        Me.Cmb_User.Size = New System.Drawing.Size(137, 20)
        Me.Cmb_User.TabIndex = 2
        Me.Cmb_User.ValueMember = "ID"
        '
        'Lbl_User
        '
        Me.Lbl_User.Location = New System.Drawing.Point(77, 46)
        Me.Lbl_User.Name = "Lbl_User"
        Me.Lbl_User.Size = New System.Drawing.Size(53, 20)
        Me.Lbl_User.TabIndex = 72
        Me.Lbl_User.Text = "UID:"
        Me.Lbl_User.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_Date
        '
        Me.Lbl_Date.Location = New System.Drawing.Point(74, 96)
        Me.Lbl_Date.Name = "Lbl_Date"
        Me.Lbl_Date.Size = New System.Drawing.Size(53, 20)
        Me.Lbl_Date.TabIndex = 70
        Me.Lbl_Date.Text = ""
        Me.Lbl_Date.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_EndDate
        '
        Me.Lbl_EndDate.Location = New System.Drawing.Point(67, 174)
        Me.Lbl_EndDate.Name = "Lbl_EndDate"
        Me.Lbl_EndDate.Size = New System.Drawing.Size(60, 20)
        Me.Lbl_EndDate.TabIndex = 10
        Me.Lbl_EndDate.Text = "结束时间:"
        Me.Lbl_EndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Dtp_EndDate
        '
        Me.Dtp_EndDate.CustomFormat = "yyyy/MM/dd"
        Me.Dtp_EndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtp_EndDate.Location = New System.Drawing.Point(130, 173)
        Me.Dtp_EndDate.Name = "Dtp_EndDate"
        Me.Dtp_EndDate.Size = New System.Drawing.Size(90, 21)
        Me.Dtp_EndDate.TabIndex = 11
        '
        'Cmb_Project
        '
        Me.Cmb_Project.DisplayMember = "Name"
        Me.Cmb_Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Project.FormattingEnabled = True
        Me.Cmb_Project.Location = New System.Drawing.Point(130, 225)
        Me.Cmb_Project.Name = "Cmb_Project"
        Me.Cmb_Project.Size = New System.Drawing.Size(61, 20)
        Me.Cmb_Project.TabIndex = 13
        Me.Cmb_Project.ValueMember = "ID"
        '
        'Lbl_Project
        '
        Me.Lbl_Project.Location = New System.Drawing.Point(81, 225)
        Me.Lbl_Project.Name = "Lbl_Project"
        Me.Lbl_Project.Size = New System.Drawing.Size(49, 20)
        Me.Lbl_Project.TabIndex = 63
        Me.Lbl_Project.Text = "项目:"
        Me.Lbl_Project.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_Employee
        '
        Me.Lbl_Employee.Location = New System.Drawing.Point(52, 121)
        Me.Lbl_Employee.Name = "Lbl_Employee"
        Me.Lbl_Employee.Size = New System.Drawing.Size(77, 20)
        Me.Lbl_Employee.TabIndex = 61
        Me.Lbl_Employee.Text = "员工:"
        Me.Lbl_Employee.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_Employee
        '
        Me.Txt_Employee.Location = New System.Drawing.Point(130, 121)
        Me.Txt_Employee.Name = "Txt_Employee"
        Me.Txt_Employee.ReadOnly = True
        Me.Txt_Employee.Size = New System.Drawing.Size(137, 21)
        Me.Txt_Employee.TabIndex = 7
        '
        'Cmb_Department
        '
        Me.Cmb_Department.DisplayMember = "Name"
        Me.Cmb_Department.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Department.FormattingEnabled = True
        Me.Cmb_Department.Location = New System.Drawing.Point(130, 71)
        Me.Cmb_Department.Name = "Cmb_Department"
        Me.Cmb_Department.Size = New System.Drawing.Size(167, 20)
        Me.Cmb_Department.TabIndex = 3
        Me.Cmb_Department.ValueMember = "ID"
        '
        'Lbl_Department
        '
        Me.Lbl_Department.Location = New System.Drawing.Point(77, 71)
        Me.Lbl_Department.Name = "Lbl_Department"
        Me.Lbl_Department.Size = New System.Drawing.Size(53, 20)
        Me.Lbl_Department.TabIndex = 59
        Me.Lbl_Department.Text = "部门:"
        Me.Lbl_Department.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_Tilde2
        '
        Me.Lbl_Tilde2.Location = New System.Drawing.Point(224, 96)
        Me.Lbl_Tilde2.Name = "Lbl_Tilde2"
        Me.Lbl_Tilde2.Size = New System.Drawing.Size(14, 20)
        Me.Lbl_Tilde2.TabIndex = 57
        Me.Lbl_Tilde2.Text = "~"
        Me.Lbl_Tilde2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Num_Day
        '
        Me.Num_Day.Location = New System.Drawing.Point(185, 95)
        Me.Num_Day.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.Num_Day.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num_Day.Name = "Num_Day"
        Me.Num_Day.Size = New System.Drawing.Size(37, 21)
        Me.Num_Day.TabIndex = 5
        Me.Num_Day.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Lbl_Tilde1
        '
        Me.Lbl_Tilde1.Location = New System.Drawing.Point(168, 96)
        Me.Lbl_Tilde1.Name = "Lbl_Tilde1"
        Me.Lbl_Tilde1.Size = New System.Drawing.Size(16, 20)
        Me.Lbl_Tilde1.TabIndex = 56
        Me.Lbl_Tilde1.Text = "~"
        Me.Lbl_Tilde1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Num_Month
        '
        Me.Num_Month.Location = New System.Drawing.Point(130, 95)
        Me.Num_Month.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.Num_Month.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num_Month.Name = "Num_Month"
        Me.Num_Month.Size = New System.Drawing.Size(37, 21)
        Me.Num_Month.TabIndex = 4
        Me.Num_Month.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Lbl_Required
        '
        Me.Lbl_Required.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbl_Required.ForeColor = System.Drawing.Color.Red
        Me.Lbl_Required.Location = New System.Drawing.Point(249, 19)
        Me.Lbl_Required.Name = "Lbl_Required"
        Me.Lbl_Required.Size = New System.Drawing.Size(10, 20)
        Me.Lbl_Required.TabIndex = 53
        Me.Lbl_Required.Text = "*"
        Me.Lbl_Required.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Chk_Option
        '
        Me.Chk_Option.AutoSize = True
        Me.Chk_Option.Location = New System.Drawing.Point(52, 329)
        Me.Chk_Option.Name = "Chk_Option"
        Me.Chk_Option.Size = New System.Drawing.Size(192, 16)
        Me.Chk_Option.TabIndex = 18
        Me.Chk_Option.Text = ""
        Me.Chk_Option.UseVisualStyleBackColor = True
        '
        'Lbl_Remark
        '
        Me.Lbl_Remark.Location = New System.Drawing.Point(82, 277)
        Me.Lbl_Remark.Name = "Lbl_Remark"
        Me.Lbl_Remark.Size = New System.Drawing.Size(47, 20)
        Me.Lbl_Remark.TabIndex = 20
        Me.Lbl_Remark.Text = "备注:"
        Me.Lbl_Remark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_Remark
        '
        Me.Txt_Remark.AcceptsReturn = True
        Me.Txt_Remark.Location = New System.Drawing.Point(130, 276)
        Me.Txt_Remark.Multiline = True
        Me.Txt_Remark.Name = "Txt_Remark"
        Me.Txt_Remark.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_Remark.Size = New System.Drawing.Size(186, 40)
        Me.Txt_Remark.TabIndex = 17
        '
        'Lbl_BillNo
        '
        Me.Lbl_BillNo.Location = New System.Drawing.Point(71, 20)
        Me.Lbl_BillNo.Name = "Lbl_BillNo"
        Me.Lbl_BillNo.Size = New System.Drawing.Size(58, 20)
        Me.Lbl_BillNo.TabIndex = 10
        Me.Lbl_BillNo.Text = "单号:"
        Me.Lbl_BillNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_BillNo
        '
        Me.Txt_BillNo.Location = New System.Drawing.Point(130, 20)
        Me.Txt_BillNo.Name = "Txt_BillNo"
        Me.Txt_BillNo.Size = New System.Drawing.Size(113, 21)
        Me.Txt_BillNo.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Lbl_Amount)
        Me.TabPage2.Controls.Add(Me.Txt_Amount)
        Me.TabPage2.Controls.Add(Me.Lbl_AttendanceDays)
        Me.TabPage2.Controls.Add(Me.Txt_AttendanceDays)
        Me.TabPage2.Controls.Add(Me.Lbl_Content)
        Me.TabPage2.Controls.Add(Me.Txt_Content)
        Me.TabPage2.Controls.Add(Me.Lbl_Holiday)
        Me.TabPage2.Controls.Add(Me.Txt_Holiday)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(411, 364)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = ""
        Me.TabPage2.Text = "用户得分"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Lbl_Amount
        '
        Me.Lbl_Amount.Location = New System.Drawing.Point(201, 53)
        Me.Lbl_Amount.Name = "Lbl_Amount"
        Me.Lbl_Amount.Size = New System.Drawing.Size(61, 20)
        Me.Lbl_Amount.TabIndex = 11
        Me.Lbl_Amount.Text = "金额:"
        Me.Lbl_Amount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_Amount
        '
        Me.Txt_Amount.Location = New System.Drawing.Point(263, 53)
        Me.Txt_Amount.Name = "Txt_Amount"
        Me.Txt_Amount.ReadOnly = True
        Me.Txt_Amount.Size = New System.Drawing.Size(120, 21)
        Me.Txt_Amount.TabIndex = 4
        '
        'Lbl_AttendanceDays
        '
        Me.Lbl_AttendanceDays.Location = New System.Drawing.Point(16, 52)
        Me.Lbl_AttendanceDays.Name = "Lbl_AttendanceDays"
        Me.Lbl_AttendanceDays.Size = New System.Drawing.Size(54, 20)
        Me.Lbl_AttendanceDays.TabIndex = 9
        Me.Lbl_AttendanceDays.Text = "考勤天数:"
        Me.Lbl_AttendanceDays.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_AttendanceDays
        '
        Me.Txt_AttendanceDays.Location = New System.Drawing.Point(71, 52)
        Me.Txt_AttendanceDays.Name = "Txt_AttendanceDays"
        Me.Txt_AttendanceDays.ReadOnly = True
        Me.Txt_AttendanceDays.Size = New System.Drawing.Size(116, 21)
        Me.Txt_AttendanceDays.TabIndex = 3
        '
        'Lbl_Content
        '
        Me.Lbl_Content.Location = New System.Drawing.Point(215, 24)
        Me.Lbl_Content.Name = "Lbl_Content"
        Me.Lbl_Content.Size = New System.Drawing.Size(47, 20)
        Me.Lbl_Content.TabIndex = 7
        Me.Lbl_Content.Text = "Content:"
        Me.Lbl_Content.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_Content
        '
        Me.Txt_Content.Location = New System.Drawing.Point(263, 24)
        Me.Txt_Content.Name = "Txt_Content"
        Me.Txt_Content.ReadOnly = True
        Me.Txt_Content.Size = New System.Drawing.Size(120, 21)
        Me.Txt_Content.TabIndex = 2
        '
        'Lbl_Holiday
        '
        Me.Lbl_Holiday.Location = New System.Drawing.Point(23, 23)
        Me.Lbl_Holiday.Name = "Lbl_Holiday"
        Me.Lbl_Holiday.Size = New System.Drawing.Size(47, 20)
        Me.Lbl_Holiday.TabIndex = 5
        Me.Lbl_Holiday.Text = "请假"
        Me.Lbl_Holiday.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_Holiday
        '
        Me.Txt_Holiday.Location = New System.Drawing.Point(71, 23)
        Me.Txt_Holiday.Name = "Txt_Holiday"
        Me.Txt_Holiday.ReadOnly = True
        Me.Txt_Holiday.Size = New System.Drawing.Size(116, 21)
        Me.Txt_Holiday.TabIndex = 1
        '
        'Btn_New
        '
        Me.Btn_New.Location = New System.Drawing.Point(62, 404)
        Me.Btn_New.Name = "Btn_New"
        Me.Btn_New.Size = New System.Drawing.Size(64, 24)
        Me.Btn_New.TabIndex = 19
        Me.Btn_New.Text = "新建"
        Me.Btn_New.UseVisualStyleBackColor = True
        '
        'Btn_Save
        '
        Me.Btn_Save.Location = New System.Drawing.Point(140, 404)
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.Size = New System.Drawing.Size(64, 24)
        Me.Btn_Save.TabIndex = 20
        Me.Btn_Save.Text = "保存"
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(219, 404)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(64, 24)
        Me.Btn_Close.TabIndex = 21
        Me.Btn_Close.Text = "关闭"
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_Edit
        '
        Me.Btn_Edit.Location = New System.Drawing.Point(297, 404)
        Me.Btn_Edit.Name = "Btn_Edit"
        Me.Btn_Edit.Size = New System.Drawing.Size(64, 24)
        Me.Btn_Edit.TabIndex = 22
        Me.Btn_Edit.Text = "修改"
        Me.Btn_Edit.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "选择文件"
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(0, 405)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(429, 31)
        Me.AxWindowsMediaPlayer1.TabIndex = 25
        Me.AxWindowsMediaPlayer1.Visible = False
        '
        'LBL_Leap_Month
        '
        Me.LBL_Leap_Month.AutoSize = True
        Me.LBL_Leap_Month.Location = New System.Drawing.Point(355, 100)
        Me.LBL_Leap_Month.Name = "LBL_Leap_Month"
        Me.LBL_Leap_Month.Size = New System.Drawing.Size(29, 12)
        Me.LBL_Leap_Month.TabIndex = 40
        Me.LBL_Leap_Month.Text = "闰月"
        '
        'chkAdvance
        '
        Me.chkAdvance.AutoSize = True
        Me.chkAdvance.Location = New System.Drawing.Point(18, 90)
        Me.chkAdvance.Name = "chkAdvance"
        Me.chkAdvance.Size = New System.Drawing.Size(72, 16)
        Me.chkAdvance.TabIndex = 10
        Me.chkAdvance.Text = "提前提醒"
        Me.chkAdvance.UseVisualStyleBackColor = True
        '
        'chkAdjust
        '
        Me.chkAdjust.AutoSize = True
        Me.chkAdjust.Location = New System.Drawing.Point(18, 117)
        Me.chkAdjust.Name = "chkAdjust"
        Me.chkAdjust.Size = New System.Drawing.Size(48, 16)
        Me.chkAdjust.TabIndex = 11
        Me.chkAdjust.Text = "调班"
        Me.chkAdjust.UseVisualStyleBackColor = True
        '
        'txtShift1
        '
        Me.txtShift1.Location = New System.Drawing.Point(71, 114)
        Me.txtShift1.Name = "txtShift1"
        Me.txtShift1.Size = New System.Drawing.Size(50, 21)
        Me.txtShift1.TabIndex = 12
        '
        'txtShift2
        '
        Me.txtShift2.Location = New System.Drawing.Point(126, 114)
        Me.txtShift2.Name = "txtShift2"
        Me.txtShift2.Size = New System.Drawing.Size(50, 21)
        Me.txtShift2.TabIndex = 13
        '
        'txtShift3
        '
        Me.txtShift3.Location = New System.Drawing.Point(181, 114)
        Me.txtShift3.Name = "txtShift3"
        Me.txtShift3.Size = New System.Drawing.Size(50, 21)
        Me.txtShift3.TabIndex = 14
        '
        'txtShift4
        '
        Me.txtShift4.Location = New System.Drawing.Point(236, 114)
        Me.txtShift4.Name = "txtShift4"
        Me.txtShift4.Size = New System.Drawing.Size(50, 21)
        Me.txtShift4.TabIndex = 15
        '
        'txtShift5
        '
        Me.txtShift5.Location = New System.Drawing.Point(291, 114)
        Me.txtShift5.Name = "txtShift5"
        Me.txtShift5.Size = New System.Drawing.Size(50, 21)
        Me.txtShift5.TabIndex = 16
        '
        'txtShift6
        '
        Me.txtShift6.Location = New System.Drawing.Point(346, 114)
        Me.txtShift6.Name = "txtShift6"
        Me.txtShift6.Size = New System.Drawing.Size(50, 21)
        Me.txtShift6.TabIndex = 17
        '
        'CHK_Is_Holiday_Ring_Music
        '
        Me.CHK_Is_Holiday_Ring_Music.AutoSize = True
        Me.CHK_Is_Holiday_Ring_Music.Location = New System.Drawing.Point(18, 147)
        Me.CHK_Is_Holiday_Ring_Music.Name = "CHK_Is_Holiday_Ring_Music"
        Me.CHK_Is_Holiday_Ring_Music.Size = New System.Drawing.Size(108, 16)
        Me.CHK_Is_Holiday_Ring_Music.TabIndex = 18
        Me.CHK_Is_Holiday_Ring_Music.Text = "节日时播放铃声"
        Me.CHK_Is_Holiday_Ring_Music.UseVisualStyleBackColor = True
        '
        'GRP_Holiday_Music
        '
        Me.GRP_Holiday_Music.Location = New System.Drawing.Point(18, 167)
        Me.GRP_Holiday_Music.Name = "GRP_Holiday_Music"
        Me.GRP_Holiday_Music.Size = New System.Drawing.Size(375, 45)
        Me.GRP_Holiday_Music.TabIndex = 19
        Me.GRP_Holiday_Music.TabStop = False
        Me.GRP_Holiday_Music.Text = "节日铃声"
        '
        'CHK_Is_Holiday_Do_Program
        '
        Me.CHK_Is_Holiday_Do_Program.AutoSize = True
        Me.CHK_Is_Holiday_Do_Program.Location = New System.Drawing.Point(18, 220)
        Me.CHK_Is_Holiday_Do_Program.Name = "CHK_Is_Holiday_Do_Program"
        Me.CHK_Is_Holiday_Do_Program.Size = New System.Drawing.Size(108, 16)
        Me.CHK_Is_Holiday_Do_Program.TabIndex = 20
        Me.CHK_Is_Holiday_Do_Program.Text = "节日时运行程序"
        Me.CHK_Is_Holiday_Do_Program.UseVisualStyleBackColor = True
        '
        'GRP_Holiday_Program
        '
        Me.GRP_Holiday_Program.Location = New System.Drawing.Point(18, 240)
        Me.GRP_Holiday_Program.Name = "GRP_Holiday_Program"
        Me.GRP_Holiday_Program.Size = New System.Drawing.Size(375, 45)
        Me.GRP_Holiday_Program.TabIndex = 21
        Me.GRP_Holiday_Program.TabStop = False
        Me.GRP_Holiday_Program.Text = "节日运行程序"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(71, 300)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(64, 24)
        Me.btnAdd.TabIndex = 22
        Me.btnAdd.Text = "添加"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        Me.btnModify.Location = New System.Drawing.Point(151, 300)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(64, 24)
        Me.btnModify.TabIndex = 23
        Me.btnModify.Text = "修改"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(231, 300)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(64, 24)
        Me.btnDelete.TabIndex = 24
        Me.btnDelete.Text = "删除"
        Me.btnDelete.UseVisualStyleBackColor = True
        Me.TabPage1.Controls.Add(Me.LBL_Leap_Month)
        Me.TabPage2.Controls.Add(Me.chkAdvance)
        Me.TabPage2.Controls.Add(Me.chkAdjust)
        Me.TabPage2.Controls.Add(Me.txtShift1)
        Me.TabPage2.Controls.Add(Me.txtShift2)
        Me.TabPage2.Controls.Add(Me.txtShift3)
        Me.TabPage2.Controls.Add(Me.txtShift4)
        Me.TabPage2.Controls.Add(Me.txtShift5)
        Me.TabPage2.Controls.Add(Me.txtShift6)
        Me.TabPage2.Controls.Add(Me.CHK_Is_Holiday_Ring_Music)
        Me.TabPage2.Controls.Add(Me.GRP_Holiday_Music)
        Me.TabPage2.Controls.Add(Me.CHK_Is_Holiday_Do_Program)
        Me.TabPage2.Controls.Add(Me.GRP_Holiday_Program)
        Me.TabPage2.Controls.Add(Me.btnAdd)
        Me.TabPage2.Controls.Add(Me.btnModify)
        Me.TabPage2.Controls.Add(Me.btnDelete)
        '
        'Frm_Holiday_Edit
        '
        Me.AcceptButton = Me.Btn_New
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(429, 436)
        Me.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.Controls.Add(Me.Btn_Edit)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Btn_Save)
        Me.Controls.Add(Me.Btn_New)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Holiday_Edit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "请假信息"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.Num_DayCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_Hours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_Day, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_Month, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Lbl_Days As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attachment As System.Windows.Forms.Label
    Friend WithEvents Lbl_ScoreNote As System.Windows.Forms.Label
    Friend WithEvents Lbl_Time As System.Windows.Forms.Label
    Friend WithEvents Lbl_User As System.Windows.Forms.Label
    Friend WithEvents Lbl_Date As System.Windows.Forms.Label
    Friend WithEvents Lbl_EndDate As System.Windows.Forms.Label
    Friend WithEvents Lbl_Project As System.Windows.Forms.Label
    Friend WithEvents Lbl_Employee As System.Windows.Forms.Label
    Friend WithEvents Lbl_Department As System.Windows.Forms.Label
    Friend WithEvents Lbl_Tilde2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Tilde1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Required As System.Windows.Forms.Label
    Friend WithEvents Lbl_Remark As System.Windows.Forms.Label
    Friend WithEvents Lbl_BillNo As System.Windows.Forms.Label
    Friend WithEvents Lbl_Amount As System.Windows.Forms.Label
    Friend WithEvents Lbl_AttendanceDays As System.Windows.Forms.Label
    Friend WithEvents Lbl_Content As System.Windows.Forms.Label
    Friend WithEvents Lbl_Holiday As System.Windows.Forms.Label
    Friend WithEvents LBL_Leap_Month As System.Windows.Forms.Label
    Friend WithEvents chkAdvance As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdjust As System.Windows.Forms.CheckBox
    Friend WithEvents txtShift1 As System.Windows.Forms.TextBox
    Friend WithEvents txtShift2 As System.Windows.Forms.TextBox
    Friend WithEvents txtShift3 As System.Windows.Forms.TextBox
    Friend WithEvents txtShift4 As System.Windows.Forms.TextBox
    Friend WithEvents txtShift5 As System.Windows.Forms.TextBox
    Friend WithEvents txtShift6 As System.Windows.Forms.TextBox
    Friend WithEvents CHK_Is_Holiday_Ring_Music As System.Windows.Forms.CheckBox
    Friend WithEvents GRP_Holiday_Music As System.Windows.Forms.GroupBox
    Friend WithEvents CHK_Is_Holiday_Do_Program As System.Windows.Forms.CheckBox
    Friend WithEvents GRP_Holiday_Program As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button

    ' The names this layout gives the controls that Frm_Holiday_Edit.vb declares.
    Friend Property TabControl1() As System.Windows.Forms.TabControl
        Get
            Return TabMain
        End Get
        Set(ByVal value As System.Windows.Forms.TabControl)
            TabMain = value
        End Set
    End Property
    Friend Property TabPage1() As System.Windows.Forms.TabPage
        Get
            Return TabPageEdit
        End Get
        Set(ByVal value As System.Windows.Forms.TabPage)
            TabPageEdit = value
        End Set
    End Property
    Friend Property TabPage2() As System.Windows.Forms.TabPage
        Get
            Return TabPageSystem
        End Get
        Set(ByVal value As System.Windows.Forms.TabPage)
            TabPageSystem = value
        End Set
    End Property
    Friend Property Txt_BillNo() As System.Windows.Forms.TextBox
        Get
            Return txtHolidayName
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtHolidayName = value
        End Set
    End Property
    Friend Property Cmb_User() As System.Windows.Forms.ComboBox
        Get
            Return txtHolidayType
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtHolidayType = value
        End Set
    End Property
    Friend Property Cmb_Department() As System.Windows.Forms.ComboBox
        Get
            Return txtHolidayCategory
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtHolidayCategory = value
        End Set
    End Property
    Friend Property Num_Month() As System.Windows.Forms.NumericUpDown
        Get
            Return NumericUpDownMonth
        End Get
        Set(ByVal value As System.Windows.Forms.NumericUpDown)
            NumericUpDownMonth = value
        End Set
    End Property
    Friend Property Num_Day() As System.Windows.Forms.NumericUpDown
        Get
            Return NumericUpDownDay
        End Get
        Set(ByVal value As System.Windows.Forms.NumericUpDown)
            NumericUpDownDay = value
        End Set
    End Property
    Friend Property Cmb_Range1() As System.Windows.Forms.ComboBox
        Get
            Return txtOtherMonth
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtOtherMonth = value
        End Set
    End Property
    Friend Property Cmb_Range2() As System.Windows.Forms.ComboBox
        Get
            Return txtOtherNo
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtOtherNo = value
        End Set
    End Property
    Friend Property Cmb_Range3() As System.Windows.Forms.ComboBox
        Get
            Return txtOtherWeekday
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtOtherWeekday = value
        End Set
    End Property
    Friend Property Chk_Enabled() As System.Windows.Forms.CheckBox
        Get
            Return cbRunMonth
        End Get
        Set(ByVal value As System.Windows.Forms.CheckBox)
            cbRunMonth = value
        End Set
    End Property
    Friend Property Txt_Employee() As System.Windows.Forms.TextBox
        Get
            Return txtHolidayDate
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtHolidayDate = value
        End Set
    End Property
    Friend Property Chk_Time() As System.Windows.Forms.CheckBox
        Get
            Return cbIncludeSYear
        End Get
        Set(ByVal value As System.Windows.Forms.CheckBox)
            cbIncludeSYear = value
        End Set
    End Property
    Friend Property Num_Hours() As System.Windows.Forms.NumericUpDown
        Get
            Return nudStartYear
        End Get
        Set(ByVal value As System.Windows.Forms.NumericUpDown)
            nudStartYear = value
        End Set
    End Property
    Friend Property Chk_EndDate() As System.Windows.Forms.CheckBox
        Get
            Return cbIncludeEDate
        End Get
        Set(ByVal value As System.Windows.Forms.CheckBox)
            cbIncludeEDate = value
        End Set
    End Property
    Friend Property Dtp_EndDate() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndDate
        End Get
        Set(ByVal value As System.Windows.Forms.DateTimePicker)
            dtpEndDate = value
        End Set
    End Property
    Friend Property Num_DayCount() As System.Windows.Forms.NumericUpDown
        Get
            Return nudAdvanceDay
        End Get
        Set(ByVal value As System.Windows.Forms.NumericUpDown)
            nudAdvanceDay = value
        End Set
    End Property
    Friend Property Cmb_Project() As System.Windows.Forms.ComboBox
        Get
            Return txtImportant
        End Get
        Set(ByVal value As System.Windows.Forms.ComboBox)
            txtImportant = value
        End Set
    End Property
    Friend Property Txt_Attachment() As System.Windows.Forms.TextBox
        Get
            Return txtBgSoundPath
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtBgSoundPath = value
        End Set
    End Property
    Friend Property Btn_AddAttachment() As System.Windows.Forms.Button
        Get
            Return CmdBrowser1
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdBrowser1 = value
        End Set
    End Property
    Friend Property Btn_RemoveAttachment() As System.Windows.Forms.Button
        Get
            Return CmdListen1
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdListen1 = value
        End Set
    End Property
    Friend Property Txt_Remark() As System.Windows.Forms.TextBox
        Get
            Return txtRemark
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtRemark = value
        End Set
    End Property
    Friend Property Chk_Option() As System.Windows.Forms.CheckBox
        Get
            Return cbIsEnabled
        End Get
        Set(ByVal value As System.Windows.Forms.CheckBox)
            cbIsEnabled = value
        End Set
    End Property
    Friend Property Txt_Holiday() As System.Windows.Forms.TextBox
        Get
            Return txtCreator
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCreator = value
        End Set
    End Property
    Friend Property Txt_Content() As System.Windows.Forms.TextBox
        Get
            Return txtCreateDate
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtCreateDate = value
        End Set
    End Property
    Friend Property Txt_AttendanceDays() As System.Windows.Forms.TextBox
        Get
            Return txtModifier
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtModifier = value
        End Set
    End Property
    Friend Property Txt_Amount() As System.Windows.Forms.TextBox
        Get
            Return txtModifyDate
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            txtModifyDate = value
        End Set
    End Property
    Friend Property Btn_New() As System.Windows.Forms.Button
        Get
            Return CmdSaveContinue
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdSaveContinue = value
        End Set
    End Property
    Friend Property Btn_Save() As System.Windows.Forms.Button
        Get
            Return CmdSaveClose
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdSaveClose = value
        End Set
    End Property
    Friend Property Btn_Close() As System.Windows.Forms.Button
        Get
            Return CmdClose
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdClose = value
        End Set
    End Property
    Friend Property Btn_Edit() As System.Windows.Forms.Button
        Get
            Return CmdReset
        End Get
        Set(ByVal value As System.Windows.Forms.Button)
            CmdReset = value
        End Set
    End Property
    Friend Property OpenFileDialog1() As System.Windows.Forms.OpenFileDialog
        Get
            Return ofdBackup
        End Get
        Set(ByVal value As System.Windows.Forms.OpenFileDialog)
            ofdBackup = value
        End Set
    End Property
    Friend Property AxWindowsMediaPlayer1() As AxWMPLib.AxWindowsMediaPlayer
        Get
            Return BackgroundSound
        End Get
        Set(ByVal value As AxWMPLib.AxWindowsMediaPlayer)
            BackgroundSound = value
        End Set
    End Property
End Class
