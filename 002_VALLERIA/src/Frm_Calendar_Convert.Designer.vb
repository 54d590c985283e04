Partial Class Frm_Calendar_Convert
    Inherits System.Windows.Forms.Form

    Friend WithEvents Tab1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Chk_Next_View As System.Windows.Forms.CheckBox
    Friend WithEvents Lb_MIN As System.Windows.Forms.Label
    Friend WithEvents NUD_TCD_Minute As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lb_Week As System.Windows.Forms.Label
    Friend WithEvents Cmd_TCD_Minute As System.Windows.Forms.Button
    Friend WithEvents Tp_S_Calendar As System.Windows.Forms.Button
    Friend WithEvents Cmd_TCD_Hour As System.Windows.Forms.Button
    Friend WithEvents Lb_Date As System.Windows.Forms.Label
    Friend WithEvents Txt_S_Time As System.Windows.Forms.TextBox
    Friend WithEvents Lb_Hour As System.Windows.Forms.Label
    Friend WithEvents NUD_TCD_HOUR As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lb_S_Day As System.Windows.Forms.Label
    Friend WithEvents NUD_OLD_Day As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lb_Day As System.Windows.Forms.Label
    Friend WithEvents NUD_OLD_Month As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lb_S_Month As System.Windows.Forms.Label
    Friend WithEvents NUD_OLD_YEAR As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lb_Old_Year As System.Windows.Forms.Label
    Friend WithEvents Lb_S_Year As System.Windows.Forms.Label
    Friend WithEvents Txt_S_Year As System.Windows.Forms.TextBox
    Friend WithEvents Combo_DAY As System.Windows.Forms.ComboBox
    Friend WithEvents Lb_S_FM As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Lb_WEEK2 As System.Windows.Forms.Label
    Friend WithEvents Chk_AD As System.Windows.Forms.CheckBox
    Friend WithEvents Lb_Doctor As System.Windows.Forms.Label
    Friend WithEvents Txt_Dr_Code As System.Windows.Forms.TextBox
    Friend WithEvents Lb_S_Line As System.Windows.Forms.Label
    Friend WithEvents Txt_Medicine_id As System.Windows.Forms.TextBox
    Friend WithEvents Lb_ICD_Code As System.Windows.Forms.Label
    Friend WithEvents Txt_ICD_CODE As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Week As System.Windows.Forms.ComboBox
    Friend WithEvents Lb_Dx_Code As System.Windows.Forms.Label
    Friend WithEvents Cmb_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Lb_Use_Toilet_DAY As System.Windows.Forms.Label
    Friend WithEvents NUD_Year_Range As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lb_Enter_Time As System.Windows.Forms.Label
    Friend WithEvents Combo_FM As System.Windows.Forms.ComboBox
    Friend WithEvents Lb_S_Line_Time As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Lb_Patient_Name As System.Windows.Forms.Label
    Friend WithEvents Txt_B_Line_Day As System.Windows.Forms.TextBox
    Friend WithEvents Lb_ROUNDSHEET_NO As System.Windows.Forms.Label
    Friend WithEvents Txt_B_Line_Month As System.Windows.Forms.TextBox
    Friend WithEvents Lb_Enter_Line As System.Windows.Forms.Label
    Friend WithEvents Txt_ENTER_LINE As System.Windows.Forms.TextBox
    Friend WithEvents Lb_Doctor_Name As System.Windows.Forms.Label
    Friend WithEvents Txt_Roundsheet_No As System.Windows.Forms.TextBox
    Friend WithEvents Lb_B_DT As System.Windows.Forms.Label
    Friend WithEvents DTP_B_DT As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lb_S_DT As System.Windows.Forms.Label
    Friend WithEvents DTP_S_DT As System.Windows.Forms.DateTimePicker
    Friend WithEvents Cmd_Edit_Line As System.Windows.Forms.Button
    Friend WithEvents Lb_Bottom As System.Windows.Forms.Label
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents ldranghzy As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents cbxBanZi As System.Windows.Forms.ComboBox
    Friend WithEvents cbxWeekDay As System.Windows.Forms.ComboBox
    Friend WithEvents lbChinese As System.Windows.Forms.Label
    Friend WithEvents lbNL_1 As System.Windows.Forms.Label
    Friend WithEvents lbNL_2 As System.Windows.Forms.Label
    Friend WithEvents lbNL_3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents txid As System.Windows.Forms.TextBox
    Friend WithEvents outid As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents cmd_Main As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Calendar_Convert))
        Me.Tab1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Chk_Next_View = New System.Windows.Forms.CheckBox()
        Me.Lb_MIN = New System.Windows.Forms.Label()
        Me.NUD_TCD_Minute = New System.Windows.Forms.NumericUpDown()
        Me.Lb_Week = New System.Windows.Forms.Label()
        Me.Cmd_TCD_Minute = New System.Windows.Forms.Button()
        Me.Tp_S_Calendar = New System.Windows.Forms.Button()
        Me.Cmd_TCD_Hour = New System.Windows.Forms.Button()
        Me.Lb_Date = New System.Windows.Forms.Label()
        Me.Txt_S_Time = New System.Windows.Forms.TextBox()
        Me.Lb_Hour = New System.Windows.Forms.Label()
        Me.NUD_TCD_HOUR = New System.Windows.Forms.NumericUpDown()
        Me.Lb_S_Day = New System.Windows.Forms.Label()
        Me.NUD_OLD_Day = New System.Windows.Forms.NumericUpDown()
        Me.Lb_Day = New System.Windows.Forms.Label()
        Me.NUD_OLD_Month = New System.Windows.Forms.NumericUpDown()
        Me.Lb_S_Month = New System.Windows.Forms.Label()
        Me.NUD_OLD_YEAR = New System.Windows.Forms.NumericUpDown()
        Me.Lb_Old_Year = New System.Windows.Forms.Label()
        Me.Lb_S_Year = New System.Windows.Forms.Label()
        Me.Txt_S_Year = New System.Windows.Forms.TextBox()
        Me.Combo_DAY = New System.Windows.Forms.ComboBox()
        Me.Lb_S_FM = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Lb_WEEK2 = New System.Windows.Forms.Label()
        Me.Chk_AD = New System.Windows.Forms.CheckBox()
        Me.Lb_Doctor = New System.Windows.Forms.Label()
        Me.Txt_Dr_Code = New System.Windows.Forms.TextBox()
        Me.Lb_S_Line = New System.Windows.Forms.Label()
        Me.Txt_Medicine_id = New System.Windows.Forms.TextBox()
        Me.Lb_ICD_Code = New System.Windows.Forms.Label()
        Me.Txt_ICD_CODE = New System.Windows.Forms.TextBox()
        Me.Cmb_Week = New System.Windows.Forms.ComboBox()
        Me.Lb_Dx_Code = New System.Windows.Forms.Label()
        Me.Cmb_Type = New System.Windows.Forms.ComboBox()
        Me.Lb_Use_Toilet_DAY = New System.Windows.Forms.Label()
        Me.NUD_Year_Range = New System.Windows.Forms.NumericUpDown()
        Me.Lb_Enter_Time = New System.Windows.Forms.Label()
        Me.Combo_FM = New System.Windows.Forms.ComboBox()
        Me.Lb_S_Line_Time = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Lb_Patient_Name = New System.Windows.Forms.Label()
        Me.Txt_B_Line_Day = New System.Windows.Forms.TextBox()
        Me.Lb_ROUNDSHEET_NO = New System.Windows.Forms.Label()
        Me.Txt_B_Line_Month = New System.Windows.Forms.TextBox()
        Me.Lb_Enter_Line = New System.Windows.Forms.Label()
        Me.Txt_ENTER_LINE = New System.Windows.Forms.TextBox()
        Me.Lb_Doctor_Name = New System.Windows.Forms.Label()
        Me.Txt_Roundsheet_No = New System.Windows.Forms.TextBox()
        Me.Lb_B_DT = New System.Windows.Forms.Label()
        Me.DTP_B_DT = New System.Windows.Forms.DateTimePicker()
        Me.Lb_S_DT = New System.Windows.Forms.Label()
        Me.DTP_S_DT = New System.Windows.Forms.DateTimePicker()
        Me.Cmd_Edit_Line = New System.Windows.Forms.Button()
        Me.Lb_Bottom = New System.Windows.Forms.Label()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.ldranghzy = New System.Windows.Forms.ComboBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.cbxBanZi = New System.Windows.Forms.ComboBox()
        Me.cbxWeekDay = New System.Windows.Forms.ComboBox()
        Me.lbChinese = New System.Windows.Forms.Label()
        Me.lbNL_1 = New System.Windows.Forms.Label()
        Me.lbNL_2 = New System.Windows.Forms.Label()
        Me.lbNL_3 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.txid = New System.Windows.Forms.TextBox()
        Me.outid = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.cmd_Main = New System.Windows.Forms.Button()
        ' The names Frm_Calendar_Convert.vb declares for these controls.
        Me.TabPage = Me.Tab1
        Me.txtGanZiCalc = Me.Combo_DAY
        Me.cbBanZiShi = Me.Chk_Next_View
        Me.nudYear = Me.NUD_OLD_YEAR
        Me.lbDisp = Me.Lb_Week
        Me.nudMonth = Me.NUD_OLD_Month
        Me.cmdToday = Me.Tp_S_Calendar
        Me.nudDay = Me.NUD_OLD_Day
        Me.cmdPrevDay = Me.Cmd_TCD_Minute
        Me.cmdNextDay = Me.Cmd_TCD_Hour
        Me.nudHour = Me.NUD_TCD_HOUR
        Me.nudMinute = Me.NUD_TCD_Minute
        Me.txtNongli = Me.Txt_S_Year
        Me.txtGanZi = Me.Txt_S_Time
        Me.txtGanZi_1 = Me.Combo_FM
        Me.nudYear_1 = Me.NUD_Year_Range
        Me.lbDisp_1 = Me.Lb_WEEK2
        Me.txtMonth_1 = Me.Cmb_Type
        Me.cbIsRunYue = Me.Chk_AD
        Me.txtDay_1 = Me.Cmb_Week
        Me.txtGongli_1 = Me.Txt_ICD_CODE
        Me.txtNongli_1 = Me.Txt_Medicine_id
        Me.txtGanZi_2 = Me.Txt_Dr_Code
        Me.dtpStartDate = Me.DTP_S_DT
        Me.dtpEndDate = Me.DTP_B_DT
        Me.txtGapDay = Me.Txt_Roundsheet_No
        Me.txtGapWeek = Me.Txt_ENTER_LINE
        Me.txtGapMonth = Me.Txt_B_Line_Month
        Me.txtRealWeek = Me.Txt_B_Line_Day
        Me.CmdLiNian = Me.Cmd_Edit_Line
        Me.Button3 = Me.cmdPrevDay
        Me.Tab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.NUD_TCD_Minute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_TCD_HOUR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_OLD_Day, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_OLD_Month, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD_OLD_YEAR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.NUD_Year_Range, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab1
        '
        Me.Tab1.Controls.Add(Me.TabPage1)
        Me.Tab1.Controls.Add(Me.TabPage2)
        Me.Tab1.Controls.Add(Me.TabPage3)
        Me.Tab1.Location = New System.Drawing.Point(7, 8)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.SelectedIndex = 0
        Me.Tab1.Size = New System.Drawing.Size(331, 243)
        Me.Tab1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Chk_Next_View)
        Me.TabPage1.Controls.Add(Me.Lb_MIN)
        Me.TabPage1.Controls.Add(Me.NUD_TCD_Minute)
        Me.TabPage1.Controls.Add(Me.Lb_Week)
        Me.TabPage1.Controls.Add(Me.Cmd_TCD_Minute)
        Me.TabPage1.Controls.Add(Me.Tp_S_Calendar)
        Me.TabPage1.Controls.Add(Me.Cmd_TCD_Hour)
        Me.TabPage1.Controls.Add(Me.Lb_Date)
        Me.TabPage1.Controls.Add(Me.Txt_S_Time)
        Me.TabPage1.Controls.Add(Me.Lb_Hour)
        Me.TabPage1.Controls.Add(Me.NUD_TCD_HOUR)
        Me.TabPage1.Controls.Add(Me.Lb_S_Day)
        Me.TabPage1.Controls.Add(Me.NUD_OLD_Day)
        Me.TabPage1.Controls.Add(Me.Lb_Day)
        Me.TabPage1.Controls.Add(Me.NUD_OLD_Month)
        Me.TabPage1.Controls.Add(Me.Lb_S_Month)
        Me.TabPage1.Controls.Add(Me.NUD_OLD_YEAR)
        Me.TabPage1.Controls.Add(Me.Lb_Old_Year)
        Me.TabPage1.Controls.Add(Me.Lb_S_Year)
        Me.TabPage1.Controls.Add(Me.Txt_S_Year)
        Me.TabPage1.Controls.Add(Me.Combo_DAY)
        Me.TabPage1.Controls.Add(Me.Lb_S_FM)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(323, 217)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "新增"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Chk_Next_View
        '
        Me.Chk_Next_View.AutoSize = True
        Me.Chk_Next_View.Location = New System.Drawing.Point(226, 19)
        Me.Chk_Next_View.Name = "Chk_Next_View"
        Me.Chk_Next_View.Size = New System.Drawing.Size(84, 16)
        Me.Chk_Next_View.TabIndex = 2
        Me.Chk_Next_View.Text = "下次顯示"
        Me.Chk_Next_View.UseVisualStyleBackColor = True
        '
        'Lb_MIN
        '
        Me.Lb_MIN.AutoSize = True
        Me.Lb_MIN.Location = New System.Drawing.Point(202, 128)
        Me.Lb_MIN.Name = "Lb_MIN"
        Me.Lb_MIN.Size = New System.Drawing.Size(17, 12)
        Me.Lb_MIN.TabIndex = 67
        Me.Lb_MIN.Text = "分"
        Me.Lb_MIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NUD_TCD_Minute
        '
        Me.NUD_TCD_Minute.Location = New System.Drawing.Point(149, 123)
        Me.NUD_TCD_Minute.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NUD_TCD_Minute.Name = "NUD_TCD_Minute"
        Me.NUD_TCD_Minute.Size = New System.Drawing.Size(49, 21)
        Me.NUD_TCD_Minute.TabIndex = 7
        Me.NUD_TCD_Minute.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Lb_Week
        '
        Me.Lb_Week.AutoSize = True
        Me.Lb_Week.Location = New System.Drawing.Point(157, 47)
        Me.Lb_Week.Name = "Lb_Week"
        Me.Lb_Week.Size = New System.Drawing.Size(77, 12)
        Me.Lb_Week.TabIndex = 65
        Me.Lb_Week.Text = "鐘點別"
        Me.Lb_Week.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmd_TCD_Minute
        '
        Me.Cmd_TCD_Minute.Image = CType(resources.GetObject("Cmd_TCD_Minute.Image"), System.Drawing.Image)
        Me.Cmd_TCD_Minute.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_TCD_Minute.Location = New System.Drawing.Point(156, 94)
        Me.Cmd_TCD_Minute.Name = "Cmd_TCD_Minute"
        Me.Cmd_TCD_Minute.Size = New System.Drawing.Size(52, 24)
        Me.Cmd_TCD_Minute.TabIndex = 11
        Me.Cmd_TCD_Minute.Text = "改時間"
        Me.Cmd_TCD_Minute.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Cmd_TCD_Minute.UseVisualStyleBackColor = True
        '
        'Tp_S_Calendar
        '
        Me.Tp_S_Calendar.Image = CType(resources.GetObject("Tp_S_Calendar.Image"), System.Drawing.Image)
        Me.Tp_S_Calendar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Tp_S_Calendar.Location = New System.Drawing.Point(156, 67)
        Me.Tp_S_Calendar.Name = "Tp_S_Calendar"
        Me.Tp_S_Calendar.Size = New System.Drawing.Size(51, 24)
        Me.Tp_S_Calendar.TabIndex = 10
        Me.Tp_S_Calendar.Text = "..."
        Me.Tp_S_Calendar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Tp_S_Calendar.UseVisualStyleBackColor = True
        '
        'Cmd_TCD_Hour
        '
        Me.Cmd_TCD_Hour.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_TCD_Hour.Location = New System.Drawing.Point(214, 94)
        Me.Cmd_TCD_Hour.Name = "Cmd_TCD_Hour"
        Me.Cmd_TCD_Hour.Size = New System.Drawing.Size(63, 24)
        Me.Cmd_TCD_Hour.TabIndex = 12
        Me.Cmd_TCD_Hour.Text = "改鐘點"
        Me.Cmd_TCD_Hour.UseVisualStyleBackColor = True
        '
        'Lb_Date
        '
        Me.Lb_Date.Location = New System.Drawing.Point(23, 179)
        Me.Lb_Date.Name = "Lb_Date"
        Me.Lb_Date.Size = New System.Drawing.Size(54, 20)
        Me.Lb_Date.TabIndex = 61
        Me.Lb_Date.Text = "回診時間"
        Me.Lb_Date.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_S_Time
        '
        Me.Txt_S_Time.Location = New System.Drawing.Point(77, 178)
        Me.Txt_S_Time.Name = "Txt_S_Time"
        Me.Txt_S_Time.ReadOnly = True
        Me.Txt_S_Time.Size = New System.Drawing.Size(212, 21)
        Me.Txt_S_Time.TabIndex = 9
        '
        'Lb_Hour
        '
        Me.Lb_Hour.AutoSize = True
        Me.Lb_Hour.Location = New System.Drawing.Point(130, 128)
        Me.Lb_Hour.Name = "Lb_Hour"
        Me.Lb_Hour.Size = New System.Drawing.Size(17, 12)
        Me.Lb_Hour.TabIndex = 57
        Me.Lb_Hour.Text = "時"
        Me.Lb_Hour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NUD_TCD_HOUR
        '
        Me.NUD_TCD_HOUR.Location = New System.Drawing.Point(77, 123)
        Me.NUD_TCD_HOUR.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.NUD_TCD_HOUR.Name = "NUD_TCD_HOUR"
        Me.NUD_TCD_HOUR.Size = New System.Drawing.Size(49, 21)
        Me.NUD_TCD_HOUR.TabIndex = 6
        Me.NUD_TCD_HOUR.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Lb_S_Day
        '
        Me.Lb_S_Day.Location = New System.Drawing.Point(30, 125)
        Me.Lb_S_Day.Name = "Lb_S_Day"
        Me.Lb_S_Day.Size = New System.Drawing.Size(46, 17)
        Me.Lb_S_Day.TabIndex = 55
        Me.Lb_S_Day.Text = "鐘點"
        Me.Lb_S_Day.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NUD_OLD_Day
        '
        Me.NUD_OLD_Day.Location = New System.Drawing.Point(77, 96)
        Me.NUD_OLD_Day.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NUD_OLD_Day.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD_OLD_Day.Name = "NUD_OLD_Day"
        Me.NUD_OLD_Day.Size = New System.Drawing.Size(73, 21)
        Me.NUD_OLD_Day.TabIndex = 5
        Me.NUD_OLD_Day.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Lb_Day
        '
        Me.Lb_Day.Location = New System.Drawing.Point(30, 98)
        Me.Lb_Day.Name = "Lb_Day"
        Me.Lb_Day.Size = New System.Drawing.Size(46, 17)
        Me.Lb_Day.TabIndex = 53
        Me.Lb_Day.Text = "天數"
        Me.Lb_Day.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NUD_OLD_Month
        '
        Me.NUD_OLD_Month.Location = New System.Drawing.Point(77, 69)
        Me.NUD_OLD_Month.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NUD_OLD_Month.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD_OLD_Month.Name = "NUD_OLD_Month"
        Me.NUD_OLD_Month.Size = New System.Drawing.Size(73, 21)
        Me.NUD_OLD_Month.TabIndex = 4
        Me.NUD_OLD_Month.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Lb_S_Month
        '
        Me.Lb_S_Month.Location = New System.Drawing.Point(30, 71)
        Me.Lb_S_Month.Name = "Lb_S_Month"
        Me.Lb_S_Month.Size = New System.Drawing.Size(46, 17)
        Me.Lb_S_Month.TabIndex = 51
        Me.Lb_S_Month.Text = "月"
        Me.Lb_S_Month.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NUD_OLD_YEAR
        '
        Me.NUD_OLD_YEAR.Location = New System.Drawing.Point(77, 42)
        Me.NUD_OLD_YEAR.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.NUD_OLD_YEAR.Minimum = New Decimal(New Integer() {849, 0, 0, -2147483648})
        Me.NUD_OLD_YEAR.Name = "NUD_OLD_YEAR"
        Me.NUD_OLD_YEAR.Size = New System.Drawing.Size(73, 21)
        Me.NUD_OLD_YEAR.TabIndex = 3
        Me.NUD_OLD_YEAR.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Lb_Old_Year
        '
        Me.Lb_Old_Year.Location = New System.Drawing.Point(30, 44)
        Me.Lb_Old_Year.Name = "Lb_Old_Year"
        Me.Lb_Old_Year.Size = New System.Drawing.Size(46, 17)
        Me.Lb_Old_Year.TabIndex = 49
        Me.Lb_Old_Year.Text = "範圍年"
        Me.Lb_Old_Year.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_S_Year
        '
        Me.Lb_S_Year.Location = New System.Drawing.Point(23, 152)
        Me.Lb_S_Year.Name = "Lb_S_Year"
        Me.Lb_S_Year.Size = New System.Drawing.Size(54, 20)
        Me.Lb_S_Year.TabIndex = 48
        Me.Lb_S_Year.Text = "操作年"
        Me.Lb_S_Year.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_S_Year
        '
        Me.Txt_S_Year.Location = New System.Drawing.Point(77, 151)
        Me.Txt_S_Year.Name = "Txt_S_Year"
        Me.Txt_S_Year.ReadOnly = True
        Me.Txt_S_Year.Size = New System.Drawing.Size(212, 21)
        Me.Txt_S_Year.TabIndex = 8
        '
        'Combo_DAY
        '
        Me.Combo_DAY.DisplayMember = "Name"
        Me.Combo_DAY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_DAY.FormattingEnabled = True
        Me.Combo_DAY.Location = New System.Drawing.Point(77, 16)
        Me.Combo_DAY.Name = "Combo_DAY"
        Me.Combo_DAY.Size = New System.Drawing.Size(138, 20)
        Me.Combo_DAY.TabIndex = 1
        Me.Combo_DAY.ValueMember = "Value"
        '
        'Lb_S_FM
        '
        Me.Lb_S_FM.Location = New System.Drawing.Point(21, 16)
        Me.Lb_S_FM.Name = "Lb_S_FM"
        Me.Lb_S_FM.Size = New System.Drawing.Size(55, 20)
        Me.Lb_S_FM.TabIndex = 46
        Me.Lb_S_FM.Text = "診別"
        Me.Lb_S_FM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Lb_WEEK2)
        Me.TabPage2.Controls.Add(Me.Chk_AD)
        Me.TabPage2.Controls.Add(Me.Lb_Doctor)
        Me.TabPage2.Controls.Add(Me.Txt_Dr_Code)
        Me.TabPage2.Controls.Add(Me.Lb_S_Line)
        Me.TabPage2.Controls.Add(Me.Txt_Medicine_id)
        Me.TabPage2.Controls.Add(Me.Lb_ICD_Code)
        Me.TabPage2.Controls.Add(Me.Txt_ICD_CODE)
        Me.TabPage2.Controls.Add(Me.Cmb_Week)
        Me.TabPage2.Controls.Add(Me.Lb_Dx_Code)
        Me.TabPage2.Controls.Add(Me.Cmb_Type)
        Me.TabPage2.Controls.Add(Me.Lb_Use_Toilet_DAY)
        Me.TabPage2.Controls.Add(Me.NUD_Year_Range)
        Me.TabPage2.Controls.Add(Me.Lb_Enter_Time)
        Me.TabPage2.Controls.Add(Me.Combo_FM)
        Me.TabPage2.Controls.Add(Me.Lb_S_Line_Time)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(323, 217)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "改期"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Lb_WEEK2
        '
        Me.Lb_WEEK2.AutoSize = True
        Me.Lb_WEEK2.Location = New System.Drawing.Point(215, 49)
        Me.Lb_WEEK2.Name = "Lb_WEEK2"
        Me.Lb_WEEK2.Size = New System.Drawing.Size(77, 12)
        Me.Lb_WEEK2.TabIndex = 66
        Me.Lb_WEEK2.Text = "配診時間"
        Me.Lb_WEEK2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Chk_AD
        '
        Me.Chk_AD.AutoSize = True
        Me.Chk_AD.Location = New System.Drawing.Point(217, 75)
        Me.Chk_AD.Name = "Chk_AD"
        Me.Chk_AD.Size = New System.Drawing.Size(60, 16)
        Me.Chk_AD.TabIndex = 63
        Me.Chk_AD.Text = "摸擬年"
        Me.Chk_AD.UseVisualStyleBackColor = True
        '
        'Lb_Doctor
        '
        Me.Lb_Doctor.Location = New System.Drawing.Point(27, 180)
        Me.Lb_Doctor.Name = "Lb_Doctor"
        Me.Lb_Doctor.Size = New System.Drawing.Size(54, 20)
        Me.Lb_Doctor.TabIndex = 62
        Me.Lb_Doctor.Text = "科別"
        Me.Lb_Doctor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_Dr_Code
        '
        Me.Txt_Dr_Code.Location = New System.Drawing.Point(81, 179)
        Me.Txt_Dr_Code.Name = "Txt_Dr_Code"
        Me.Txt_Dr_Code.ReadOnly = True
        Me.Txt_Dr_Code.Size = New System.Drawing.Size(210, 21)
        Me.Txt_Dr_Code.TabIndex = 7
        '
        'Lb_S_Line
        '
        Me.Lb_S_Line.Location = New System.Drawing.Point(27, 153)
        Me.Lb_S_Line.Name = "Lb_S_Line"
        Me.Lb_S_Line.Size = New System.Drawing.Size(54, 20)
        Me.Lb_S_Line.TabIndex = 60
        Me.Lb_S_Line.Text = "起始月"
        Me.Lb_S_Line.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_Medicine_id
        '
        Me.Txt_Medicine_id.Location = New System.Drawing.Point(81, 152)
        Me.Txt_Medicine_id.Name = "Txt_Medicine_id"
        Me.Txt_Medicine_id.ReadOnly = True
        Me.Txt_Medicine_id.Size = New System.Drawing.Size(210, 21)
        Me.Txt_Medicine_id.TabIndex = 6
        '
        'Lb_ICD_Code
        '
        Me.Lb_ICD_Code.Location = New System.Drawing.Point(27, 126)
        Me.Lb_ICD_Code.Name = "Lb_ICD_Code"
        Me.Lb_ICD_Code.Size = New System.Drawing.Size(54, 20)
        Me.Lb_ICD_Code.TabIndex = 58
        Me.Lb_ICD_Code.Text = "ICD9"
        Me.Lb_ICD_Code.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_ICD_CODE
        '
        Me.Txt_ICD_CODE.Location = New System.Drawing.Point(81, 125)
        Me.Txt_ICD_CODE.Name = "Txt_ICD_CODE"
        Me.Txt_ICD_CODE.ReadOnly = True
        Me.Txt_ICD_CODE.Size = New System.Drawing.Size(210, 21)
        Me.Txt_ICD_CODE.TabIndex = 5
        '
        'Cmb_Week
        '
        Me.Cmb_Week.DisplayMember = "Name"
        Me.Cmb_Week.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Week.FormattingEnabled = True
        Me.Cmb_Week.Location = New System.Drawing.Point(138, 98)
        Me.Cmb_Week.Name = "Cmb_Week"
        Me.Cmb_Week.Size = New System.Drawing.Size(73, 20)
        Me.Cmb_Week.TabIndex = 4
        Me.Cmb_Week.ValueMember = "Value"
        '
        'Lb_Dx_Code
        '
        Me.Lb_Dx_Code.Location = New System.Drawing.Point(82, 98)
        Me.Lb_Dx_Code.Name = "Lb_Dx_Code"
        Me.Lb_Dx_Code.Size = New System.Drawing.Size(55, 20)
        Me.Lb_Dx_Code.TabIndex = 56
        Me.Lb_Dx_Code.Text = "診斷碼"
        Me.Lb_Dx_Code.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cmb_Type
        '
        Me.Cmb_Type.DisplayMember = "Name"
        Me.Cmb_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Type.FormattingEnabled = True
        Me.Cmb_Type.Location = New System.Drawing.Point(138, 72)
        Me.Cmb_Type.Name = "Cmb_Type"
        Me.Cmb_Type.Size = New System.Drawing.Size(73, 20)
        Me.Cmb_Type.TabIndex = 3
        Me.Cmb_Type.ValueMember = "Value"
        '
        'Lb_Use_Toilet_DAY
        '
        Me.Lb_Use_Toilet_DAY.Location = New System.Drawing.Point(82, 72)
        Me.Lb_Use_Toilet_DAY.Name = "Lb_Use_Toilet_DAY"
        Me.Lb_Use_Toilet_DAY.Size = New System.Drawing.Size(55, 20)
        Me.Lb_Use_Toilet_DAY.TabIndex = 54
        Me.Lb_Use_Toilet_DAY.Text = "慢箋天數"
        Me.Lb_Use_Toilet_DAY.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NUD_Year_Range
        '
        Me.NUD_Year_Range.Location = New System.Drawing.Point(138, 45)
        Me.NUD_Year_Range.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.NUD_Year_Range.Minimum = New Decimal(New Integer() {849, 0, 0, -2147483648})
        Me.NUD_Year_Range.Name = "NUD_Year_Range"
        Me.NUD_Year_Range.Size = New System.Drawing.Size(73, 21)
        Me.NUD_Year_Range.TabIndex = 2
        Me.NUD_Year_Range.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Lb_Enter_Time
        '
        Me.Lb_Enter_Time.Location = New System.Drawing.Point(11, 47)
        Me.Lb_Enter_Time.Name = "Lb_Enter_Time"
        Me.Lb_Enter_Time.Size = New System.Drawing.Size(126, 17)
        Me.Lb_Enter_Time.TabIndex = 51
        Me.Lb_Enter_Time.Text = "範圍時間"
        Me.Lb_Enter_Time.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Combo_FM
        '
        Me.Combo_FM.DisplayMember = "Name"
        Me.Combo_FM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_FM.FormattingEnabled = True
        Me.Combo_FM.Location = New System.Drawing.Point(138, 19)
        Me.Combo_FM.Name = "Combo_FM"
        Me.Combo_FM.Size = New System.Drawing.Size(138, 20)
        Me.Combo_FM.TabIndex = 1
        Me.Combo_FM.ValueMember = "Value"
        '
        'Lb_S_Line_Time
        '
        Me.Lb_S_Line_Time.Location = New System.Drawing.Point(82, 19)
        Me.Lb_S_Line_Time.Name = "Lb_S_Line_Time"
        Me.Lb_S_Line_Time.Size = New System.Drawing.Size(55, 20)
        Me.Lb_S_Line_Time.TabIndex = 48
        Me.Lb_S_Line_Time.Text = "跟診時間"
        Me.Lb_S_Line_Time.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Lb_Patient_Name)
        Me.TabPage3.Controls.Add(Me.Txt_B_Line_Day)
        Me.TabPage3.Controls.Add(Me.Lb_ROUNDSHEET_NO)
        Me.TabPage3.Controls.Add(Me.Txt_B_Line_Month)
        Me.TabPage3.Controls.Add(Me.Lb_Enter_Line)
        Me.TabPage3.Controls.Add(Me.Txt_ENTER_LINE)
        Me.TabPage3.Controls.Add(Me.Lb_Doctor_Name)
        Me.TabPage3.Controls.Add(Me.Txt_Roundsheet_No)
        Me.TabPage3.Controls.Add(Me.Lb_B_DT)
        Me.TabPage3.Controls.Add(Me.DTP_B_DT)
        Me.TabPage3.Controls.Add(Me.Lb_S_DT)
        Me.TabPage3.Controls.Add(Me.DTP_S_DT)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(323, 217)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "跟診單"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Lb_Patient_Name
        '
        Me.Lb_Patient_Name.Location = New System.Drawing.Point(51, 170)
        Me.Lb_Patient_Name.Name = "Lb_Patient_Name"
        Me.Lb_Patient_Name.Size = New System.Drawing.Size(54, 20)
        Me.Lb_Patient_Name.TabIndex = 66
        Me.Lb_Patient_Name.Text = "病床號"
        Me.Lb_Patient_Name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_B_Line_Day
        '
        Me.Txt_B_Line_Day.Location = New System.Drawing.Point(106, 169)
        Me.Txt_B_Line_Day.Name = "Txt_B_Line_Day"
        Me.Txt_B_Line_Day.ReadOnly = True
        Me.Txt_B_Line_Day.Size = New System.Drawing.Size(139, 21)
        Me.Txt_B_Line_Day.TabIndex = 6
        '
        'Lb_ROUNDSHEET_NO
        '
        Me.Lb_ROUNDSHEET_NO.Location = New System.Drawing.Point(34, 142)
        Me.Lb_ROUNDSHEET_NO.Name = "Lb_ROUNDSHEET_NO"
        Me.Lb_ROUNDSHEET_NO.Size = New System.Drawing.Size(72, 20)
        Me.Lb_ROUNDSHEET_NO.TabIndex = 64
        Me.Lb_ROUNDSHEET_NO.Text = "起始月份"
        Me.Lb_ROUNDSHEET_NO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_B_Line_Month
        '
        Me.Txt_B_Line_Month.Location = New System.Drawing.Point(106, 141)
        Me.Txt_B_Line_Month.Name = "Txt_B_Line_Month"
        Me.Txt_B_Line_Month.ReadOnly = True
        Me.Txt_B_Line_Month.Size = New System.Drawing.Size(139, 21)
        Me.Txt_B_Line_Month.TabIndex = 5
        '
        'Lb_Enter_Line
        '
        Me.Lb_Enter_Line.Location = New System.Drawing.Point(52, 115)
        Me.Lb_Enter_Line.Name = "Lb_Enter_Line"
        Me.Lb_Enter_Line.Size = New System.Drawing.Size(54, 20)
        Me.Lb_Enter_Line.TabIndex = 62
        Me.Lb_Enter_Line.Text = "跟診別"
        Me.Lb_Enter_Line.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_ENTER_LINE
        '
        Me.Txt_ENTER_LINE.Location = New System.Drawing.Point(106, 114)
        Me.Txt_ENTER_LINE.Name = "Txt_ENTER_LINE"
        Me.Txt_ENTER_LINE.ReadOnly = True
        Me.Txt_ENTER_LINE.Size = New System.Drawing.Size(139, 21)
        Me.Txt_ENTER_LINE.TabIndex = 4
        '
        'Lb_Doctor_Name
        '
        Me.Lb_Doctor_Name.Location = New System.Drawing.Point(52, 88)
        Me.Lb_Doctor_Name.Name = "Lb_Doctor_Name"
        Me.Lb_Doctor_Name.Size = New System.Drawing.Size(54, 20)
        Me.Lb_Doctor_Name.TabIndex = 60
        Me.Lb_Doctor_Name.Text = "號碼"
        Me.Lb_Doctor_Name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_Roundsheet_No
        '
        Me.Txt_Roundsheet_No.Location = New System.Drawing.Point(106, 87)
        Me.Txt_Roundsheet_No.Name = "Txt_Roundsheet_No"
        Me.Txt_Roundsheet_No.ReadOnly = True
        Me.Txt_Roundsheet_No.Size = New System.Drawing.Size(139, 21)
        Me.Txt_Roundsheet_No.TabIndex = 3
        '
        'Lb_B_DT
        '
        Me.Lb_B_DT.Location = New System.Drawing.Point(43, 54)
        Me.Lb_B_DT.Name = "Lb_B_DT"
        Me.Lb_B_DT.Size = New System.Drawing.Size(60, 20)
        Me.Lb_B_DT.TabIndex = 46
        Me.Lb_B_DT.Text = "回診毫秒"
        Me.Lb_B_DT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DTP_B_DT
        '
        Me.DTP_B_DT.CustomFormat = "yyyy/MM/dd HH:mm:ss"
        Me.DTP_B_DT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_B_DT.Location = New System.Drawing.Point(106, 53)
        Me.DTP_B_DT.Name = "DTP_B_DT"
        Me.DTP_B_DT.Size = New System.Drawing.Size(166, 21)
        Me.DTP_B_DT.TabIndex = 2
        '
        'Lb_S_DT
        '
        Me.Lb_S_DT.Location = New System.Drawing.Point(43, 27)
        Me.Lb_S_DT.Name = "Lb_S_DT"
        Me.Lb_S_DT.Size = New System.Drawing.Size(60, 20)
        Me.Lb_S_DT.TabIndex = 44
        Me.Lb_S_DT.Text = "回診時間"
        Me.Lb_S_DT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DTP_S_DT
        '
        Me.DTP_S_DT.CustomFormat = "yyyy/MM/dd HH:mm:ss"
        Me.DTP_S_DT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP_S_DT.Location = New System.Drawing.Point(106, 26)
        Me.DTP_S_DT.Name = "DTP_S_DT"
        Me.DTP_S_DT.Size = New System.Drawing.Size(166, 21)
        Me.DTP_S_DT.TabIndex = 1
        '
        'Cmd_Edit_Line
        '
        Me.Cmd_Edit_Line.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_Edit_Line.Location = New System.Drawing.Point(160, 258)
        Me.Cmd_Edit_Line.Name = "Cmd_Edit_Line"
        Me.Cmd_Edit_Line.Size = New System.Drawing.Size(85, 24)
        Me.Cmd_Edit_Line.TabIndex = 21
        Me.Cmd_Edit_Line.Text = "編輯"
        Me.Cmd_Edit_Line.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Cmd_Edit_Line.UseVisualStyleBackColor = True
        '
        'Lb_Bottom
        '
        Me.Lb_Bottom.AutoSize = True
        Me.Lb_Bottom.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lb_Bottom.ForeColor = System.Drawing.Color.Blue
        Me.Lb_Bottom.Location = New System.Drawing.Point(14, 264)
        Me.Lb_Bottom.Name = "Lb_Bottom"
        Me.Lb_Bottom.Size = New System.Drawing.Size(137, 12)
        Me.Lb_Bottom.TabIndex = 49
        Me.Lb_Bottom.Text = "曆法轉換說明"
        Me.Lb_Bottom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdClose
        '
        Me.CmdClose.Image = My.Resources.AppIcon_87
        Me.CmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdClose.Location = New System.Drawing.Point(250, 258)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(76, 24)
        Me.CmdClose.TabIndex = 22
        Me.CmdClose.Text = "離開"
        Me.CmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'ldranghzy
        '
        Me.ldranghzy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ldranghzy.Location = New System.Drawing.Point(102, 260)
        Me.ldranghzy.Name = "ldranghzy"
        Me.ldranghzy.Size = New System.Drawing.Size(54, 20)
        Me.ldranghzy.TabIndex = 5
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(323, 217)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "其他"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'cbxBanZi
        '
        Me.cbxBanZi.Location = New System.Drawing.Point(77, 16)
        Me.cbxBanZi.Name = "cbxBanZi"
        Me.cbxBanZi.Size = New System.Drawing.Size(100, 20)
        Me.cbxBanZi.TabIndex = 0
        '
        'cbxWeekDay
        '
        Me.cbxWeekDay.Location = New System.Drawing.Point(195, 16)
        Me.cbxWeekDay.Name = "cbxWeekDay"
        Me.cbxWeekDay.Size = New System.Drawing.Size(100, 20)
        Me.cbxWeekDay.TabIndex = 1
        '
        'lbChinese
        '
        Me.lbChinese.AutoSize = True
        Me.lbChinese.Location = New System.Drawing.Point(21, 50)
        Me.lbChinese.Name = "lbChinese"
        Me.lbChinese.Size = New System.Drawing.Size(0, 12)
        Me.lbChinese.TabIndex = 2
        '
        'lbNL_1
        '
        Me.lbNL_1.AutoSize = True
        Me.lbNL_1.Location = New System.Drawing.Point(21, 75)
        Me.lbNL_1.Name = "lbNL_1"
        Me.lbNL_1.Size = New System.Drawing.Size(0, 12)
        Me.lbNL_1.TabIndex = 3
        '
        'lbNL_2
        '
        Me.lbNL_2.AutoSize = True
        Me.lbNL_2.Location = New System.Drawing.Point(121, 75)
        Me.lbNL_2.Name = "lbNL_2"
        Me.lbNL_2.Size = New System.Drawing.Size(0, 12)
        Me.lbNL_2.TabIndex = 4
        '
        'lbNL_3
        '
        Me.lbNL_3.AutoSize = True
        Me.lbNL_3.Location = New System.Drawing.Point(221, 75)
        Me.lbNL_3.Name = "lbNL_3"
        Me.lbNL_3.Size = New System.Drawing.Size(0, 12)
        Me.lbNL_3.TabIndex = 5
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(21, 100)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(100, 20)
        Me.ComboBox1.TabIndex = 6
        '
        'txid
        '
        Me.txid.Location = New System.Drawing.Point(21, 130)
        Me.txid.Name = "txid"
        Me.txid.Size = New System.Drawing.Size(130, 21)
        Me.txid.TabIndex = 7
        '
        'outid
        '
        Me.outid.Location = New System.Drawing.Point(165, 130)
        Me.outid.Name = "outid"
        Me.outid.Size = New System.Drawing.Size(130, 21)
        Me.outid.TabIndex = 8
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(21, 165)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 9
        Me.Button6.Text = "转换"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'cmd_Main
        '
        Me.cmd_Main.Location = New System.Drawing.Point(110, 165)
        Me.cmd_Main.Name = "cmd_Main"
        Me.cmd_Main.Size = New System.Drawing.Size(75, 23)
        Me.cmd_Main.TabIndex = 10
        Me.cmd_Main.UseVisualStyleBackColor = True
        Me.cmd_Main.Visible = False
        Me.ldranghzy.Items.AddRange(New Object() {"公历", "农历"})
        Me.Controls.Add(Me.ldranghzy)
        Me.Tab1.Controls.Add(Me.TabPage4)
        Me.TabPage4.Controls.Add(Me.cbxBanZi)
        Me.TabPage4.Controls.Add(Me.cbxWeekDay)
        Me.TabPage4.Controls.Add(Me.lbChinese)
        Me.TabPage4.Controls.Add(Me.lbNL_1)
        Me.TabPage4.Controls.Add(Me.lbNL_2)
        Me.TabPage4.Controls.Add(Me.lbNL_3)
        Me.TabPage4.Controls.Add(Me.ComboBox1)
        Me.TabPage4.Controls.Add(Me.txid)
        Me.TabPage4.Controls.Add(Me.outid)
        Me.TabPage4.Controls.Add(Me.Button6)
        Me.TabPage4.Controls.Add(Me.cmd_Main)
        '
        'Frm_Calendar_Convert
        '
        Me.AcceptButton = Me.Cmd_Edit_Line
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(342, 290)
        Me.Controls.Add(Me.Lb_Bottom)
        Me.Controls.Add(Me.Cmd_Edit_Line)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.Tab1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Calendar_Convert"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "曆法轉換"
        Me.Tab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.NUD_TCD_Minute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_TCD_HOUR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_OLD_Day, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_OLD_Month, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD_OLD_YEAR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.NUD_Year_Range, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
