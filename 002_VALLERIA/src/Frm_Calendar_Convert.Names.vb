''' <summary>
''' The names the pieces of Frm_Calendar_Convert use for its controls (declared in
''' Frm_Calendar_Convert.vb) and for the program's objects and routines; each hands on to the
''' declared control or to the routine that does the job.
''' </summary>
Partial Public Class Frm_Calendar_Convert

#Region "公历 (Frm_Calendar_Convert.InitData.vb, .ConvertDate.vb, .DateDifference.vb, .LoadAndInputs.vb, .PrevNextDay.vb)"
    ''' <summary>
    ''' nudYearAD, numYear, nud_Year, ysxz and ngj_y all return the one nudYear control, so the
    ''' -3999 to 10000 range that InitFormData sets through nudYearAD also bounds the values the
    ''' step buttons write through nud_Year.
    ''' </summary>
    Private ReadOnly Property nudYearAD() As System.Windows.Forms.NumericUpDown
        Get
            Return nudYear
        End Get
    End Property
    Private ReadOnly Property numYear() As System.Windows.Forms.NumericUpDown
        Get
            Return nudYear
        End Get
    End Property
    Private ReadOnly Property nud_Year() As System.Windows.Forms.NumericUpDown
        Get
            Return nudYear
        End Get
    End Property
    Private ReadOnly Property ysxz() As System.Windows.Forms.NumericUpDown
        Get
            Return nudYear
        End Get
    End Property
    Private ReadOnly Property ngj_y() As System.Windows.Forms.NumericUpDown
        Get
            Return nudYear
        End Get
    End Property
    ''' <summary>
    ''' nudMonthAD, numMonth, nud_Month, msxz and ngj_m all reach nudMonth, whose ValueChanged runs
    ''' Update_DayRange before ngj_HaveChanged.
    ''' </summary>
    Private ReadOnly Property nudMonthAD() As System.Windows.Forms.NumericUpDown
        Get
            Return nudMonth
        End Get
    End Property
    Private ReadOnly Property numMonth() As System.Windows.Forms.NumericUpDown
        Get
            Return nudMonth
        End Get
    End Property
    Private ReadOnly Property nud_Month() As System.Windows.Forms.NumericUpDown
        Get
            Return nudMonth
        End Get
    End Property
    Private ReadOnly Property msxz() As System.Windows.Forms.NumericUpDown
        Get
            Return nudMonth
        End Get
    End Property
    Private ReadOnly Property ngj_m() As System.Windows.Forms.NumericUpDown
        Get
            Return nudMonth
        End Get
    End Property
    ''' <summary>
    ''' nudDayAD, numDay, nud_Date, nud_Day, dsxz and ngj_r all reach nudDay. A write through
    ''' nud_Date in the step buttons therefore raises nudDay.ValueChanged, which runs
    ''' nud_Day_ValueChanged and its ConvertDate call, if the value changes.
    ''' </summary>
    Private ReadOnly Property nudDayAD() As System.Windows.Forms.NumericUpDown
        Get
            Return nudDay
        End Get
    End Property
    Private ReadOnly Property numDay() As System.Windows.Forms.NumericUpDown
        Get
            Return nudDay
        End Get
    End Property
    Private ReadOnly Property nud_Date() As System.Windows.Forms.NumericUpDown
        Get
            Return nudDay
        End Get
    End Property
    Private ReadOnly Property nud_Day() As System.Windows.Forms.NumericUpDown
        Get
            Return nudDay
        End Get
    End Property
    Private ReadOnly Property dsxz() As System.Windows.Forms.NumericUpDown
        Get
            Return nudDay
        End Get
    End Property
    Private ReadOnly Property ngj_r() As System.Windows.Forms.NumericUpDown
        Get
            Return nudDay
        End Get
    End Property
    ''' <summary>
    ''' numHour and ngj_hever reach nudHour. Its ValueChanged, like nudMinute's, goes to
    ''' ngj_hever_ValueChanged.
    ''' </summary>
    Private ReadOnly Property numHour() As System.Windows.Forms.NumericUpDown
        Get
            Return nudHour
        End Get
    End Property
    Private ReadOnly Property ngj_hever() As System.Windows.Forms.NumericUpDown
        Get
            Return nudHour
        End Get
    End Property
    ''' <summary>
    ''' numZone and ngj_minuter both reach nudMinute. Btn_Day_Again_Now_Click resets it to 0, and
    ''' UseRY_goDetail passes it on as cunrMin.
    ''' </summary>
    Private ReadOnly Property numZone() As System.Windows.Forms.NumericUpDown
        Get
            Return nudMinute
        End Get
    End Property
    Private ReadOnly Property ngj_minuter() As System.Windows.Forms.NumericUpDown
        Get
            Return nudMinute
        End Get
    End Property
    Private ReadOnly Property cboType() As System.Windows.Forms.ComboBox
        Get
            Return txtGanZiCalc
        End Get
    End Property
    ''' <summary>
    ''' chkLeap and chk_BanZiShi both return cbBanZiShi, the half-zi-hour checkbox; the leap-month
    ''' box is cbIsRunYue, reached through CB_leap_month and chk_RunYue.
    ''' </summary>
    Private ReadOnly Property chkLeap() As System.Windows.Forms.CheckBox
        Get
            Return cbBanZiShi
        End Get
    End Property
    Private ReadOnly Property chk_BanZiShi() As System.Windows.Forms.CheckBox
        Get
            Return cbBanZiShi
        End Get
    End Property
    ''' <summary>
    ''' R_Day and txtLunarDay reach txtNongli, which InitFormData empties at load.
    ''' </summary>
    Private ReadOnly Property R_Day() As System.Windows.Forms.TextBox
        Get
            Return txtNongli
        End Get
    End Property
    Private ReadOnly Property txtLunarDay() As System.Windows.Forms.TextBox
        Get
            Return txtNongli
        End Get
    End Property
    ''' <summary>
    ''' R_Time and lbl_GL_GZ reach the same TextBox. UseRY_goDetail reads its text as the solar
    ''' ganzhi when ldranghzy index 0 is chosen.
    ''' </summary>
    Private ReadOnly Property R_Time() As System.Windows.Forms.TextBox
        Get
            Return txtGanZi
        End Get
    End Property
    Private ReadOnly Property lbl_GL_GZ() As System.Windows.Forms.TextBox
        Get
            Return txtGanZi
        End Get
    End Property
    ''' <summary>
    ''' Button4 is cmdNextDay, whose Click runs Cmd_DateInc_Click.
    ''' </summary>
    Private ReadOnly Property Button4() As System.Windows.Forms.Button
        Get
            Return cmdNextDay
        End Get
    End Property
#End Region

#Region "农历 (Frm_Calendar_Convert.InitData.vb, .ToGongli.vb, .LoadAndInputs.vb)"
    ''' <summary>
    ''' nudYearNL, ngj_NL_y and Combo_year1 reach nudYear_1, given the same -3999 to 10000 range at
    ''' load; UseRY_goDetail takes the lunar year from it.
    ''' </summary>
    Private ReadOnly Property nudYearNL() As System.Windows.Forms.NumericUpDown
        Get
            Return nudYear_1
        End Get
    End Property
    Private ReadOnly Property ngj_NL_y() As System.Windows.Forms.NumericUpDown
        Get
            Return nudYear_1
        End Get
    End Property
    Private ReadOnly Property Combo_year1() As System.Windows.Forms.NumericUpDown
        Get
            Return nudYear_1
        End Get
    End Property
    ''' <summary>
    ''' cmb_NL_Month and Text_month reach txtMonth_1, whose SelectedIndexChanged runs NL_HaveChanged
    ''' and so Convert_ToGongli.
    ''' </summary>
    Private ReadOnly Property cmb_NL_Month() As System.Windows.Forms.ComboBox
        Get
            Return txtMonth_1
        End Get
    End Property
    Private ReadOnly Property Text_month() As System.Windows.Forms.ComboBox
        Get
            Return txtMonth_1
        End Get
    End Property
    ''' <summary>
    ''' cmb_NL_Day, Text_day and cbxLunar all reach txtDay_1. comboAddSource binds the thirty day
    ''' names through cbxLunar, and UseRY_goDetail reads the chosen text through cmb_NL_Day.
    ''' </summary>
    Private ReadOnly Property cmb_NL_Day() As System.Windows.Forms.ComboBox
        Get
            Return txtDay_1
        End Get
    End Property
    Private ReadOnly Property Text_day() As System.Windows.Forms.ComboBox
        Get
            Return txtDay_1
        End Get
    End Property
    Private ReadOnly Property cbxLunar() As System.Windows.Forms.ComboBox
        Get
            Return txtDay_1
        End Get
    End Property
    ''' <summary>
    ''' Combo_year2 and cbxAD reach txtGanZi_1, which comboAddSource fills with the ten stems;
    ''' InitFormData then sets its text to 甲.
    ''' </summary>
    Private ReadOnly Property Combo_year2() As System.Windows.Forms.ComboBox
        Get
            Return txtGanZi_1
        End Get
    End Property
    Private ReadOnly Property cbxAD() As System.Windows.Forms.ComboBox
        Get
            Return txtGanZi_1
        End Get
    End Property
    ''' <summary>
    ''' CB_leap_month and chk_RunYue reach cbIsRunYue. UseRY_goDetail hands its Checked state on as
    ''' a string through CStr.
    ''' </summary>
    Private ReadOnly Property CB_leap_month() As System.Windows.Forms.CheckBox
        Get
            Return cbIsRunYue
        End Get
    End Property
    Private ReadOnly Property chk_RunYue() As System.Windows.Forms.CheckBox
        Get
            Return cbIsRunYue
        End Get
    End Property
    ''' <summary>
    ''' mingdan_date and txtResultAD reach txtGongli_1, which is emptied at load.
    ''' </summary>
    Private ReadOnly Property mingdan_date() As System.Windows.Forms.TextBox
        Get
            Return txtGongli_1
        End Get
    End Property
    Private ReadOnly Property txtResultAD() As System.Windows.Forms.TextBox
        Get
            Return txtGongli_1
        End Get
    End Property
    ''' <summary>
    ''' Text_solarterm and txtResultNL reach txtNongli_1.
    ''' </summary>
    Private ReadOnly Property Text_solarterm() As System.Windows.Forms.TextBox
        Get
            Return txtNongli_1
        End Get
    End Property
    Private ReadOnly Property txtResultNL() As System.Windows.Forms.TextBox
        Get
            Return txtNongli_1
        End Get
    End Property
    ''' <summary>
    ''' T_year_pillar, txtResultGZ and lbl_NL_GZ reach txtGanZi_2. The load clears it through
    ''' txtResultGZ, and UseRY_goDetail reads it through lbl_NL_GZ for ldranghzy index 1.
    ''' </summary>
    Private ReadOnly Property T_year_pillar() As System.Windows.Forms.TextBox
        Get
            Return txtGanZi_2
        End Get
    End Property
    Private ReadOnly Property txtResultGZ() As System.Windows.Forms.TextBox
        Get
            Return txtGanZi_2
        End Get
    End Property
    Private ReadOnly Property lbl_NL_GZ() As System.Windows.Forms.TextBox
        Get
            Return txtGanZi_2
        End Get
    End Property
#End Region

#Region "日期间隔 (Frm_Calendar_Convert.InitData.vb, .DateDifference.vb)"
    ''' <summary>
    ''' dtpDayAD and date1_time reach dtpStartDate, set at load to one month before today.
    ''' </summary>
    Private ReadOnly Property dtpDayAD() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property
    Private ReadOnly Property date1_time() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpStartDate
        End Get
    End Property
    ''' <summary>
    ''' dtpDay and Date2_time reach dtpEndDate, set at load to today.
    ''' </summary>
    Private ReadOnly Property dtpDay() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property
    Private ReadOnly Property Date2_time() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property
    ''' <summary>
    ''' ttcsx1, ttcsx2, ttcsx and ttcsx3 reach the four gap result boxes, in that order day, week,
    ''' month and real week.
    ''' </summary>
    Private ReadOnly Property ttcsx1() As System.Windows.Forms.TextBox
        Get
            Return txtGapDay
        End Get
    End Property
    Private ReadOnly Property ttcsx2() As System.Windows.Forms.TextBox
        Get
            Return txtGapWeek
        End Get
    End Property
    Private ReadOnly Property ttcsx() As System.Windows.Forms.TextBox
        Get
            Return txtGapMonth
        End Get
    End Property
    Private ReadOnly Property ttcsx3() As System.Windows.Forms.TextBox
        Get
            Return txtRealWeek
        End Get
    End Property
    ''' <summary>
    ''' txtResultWeek is also txtRealWeek, so clearing it at load clears what ttcsx3 shows.
    ''' </summary>
    Private ReadOnly Property txtResultWeek() As System.Windows.Forms.TextBox
        Get
            Return txtRealWeek
        End Get
    End Property
#End Region

    ''' <summary>
    ''' objLunar, cls_iChing and valleria2010.valleriaBase all return the same HuangLi object, so
    ''' isRunNian in the step buttons and the date helpers below share it.
    ''' </summary>
    Private ReadOnly Property objLunar() As clsHuangLi
        Get
            Return HuangLi
        End Get
    End Property
    Private ReadOnly Property cls_iChing() As clsHuangLi
        Get
            Return HuangLi
        End Get
    End Property

    Private Class valleria2010
        Public Shared ReadOnly Property valleriaBase() As clsHuangLi
            Get
                Return HuangLi
            End Get
        End Property
    End Class

    ''' <summary>
    ''' file_log returns SystemLogRecord and file_dongle returns ProductRegInfo. The Load handler
    ''' closes the form when Product_Is_Registration returns False.
    ''' </summary>
    Private Class file_module
        Public Shared ReadOnly Property file_log() As clsSystemLogRecord
            Get
                Return SystemLogRecord
            End Get
        End Property
        Public Shared ReadOnly Property file_dongle() As clsProductRegInfo
            Get
                Return ProductRegInfo
            End Get
        End Property
    End Class

    Private Class moudleSource
        Public Class Common
            ''' <summary>
            ''' Runs from FormClosed after the closing log entry, and passes the form to
            ''' Dispose_Form_Controls.
            ''' </summary>
            Public Shared Sub FormClose(ByVal frm As Form)
                Dispose_Form_Controls(frm)
            End Sub

            ''' <summary>
            ''' UseRY_goDetail sets every field of the default detail form before passing it here.
            ''' </summary>
            Public Shared Sub ShowChildForm(ByVal frm As Form)
                Public_Main.ShowChildForm(frm)
            End Sub
        End Class
    End Class

    ''' <summary>
    ''' Both helpers pass their arguments to HuangLi unchanged; ageDatedif supplies 岁 when no unit
    ''' text is given.
    ''' </summary>
    Private Function copyDatedif(ByVal date1 As Date, ByVal date2 As Date, ByVal interval As String) As Long
        Return HuangLi.copyDatedif(date1, date2, interval)
    End Function

    Private Function ageDatedif(ByVal date1 As Date, ByVal date2 As Date, Optional ByVal txtYear As String = "岁") As String
        Return HuangLi.ageDatedif(date1, date2, txtYear)
    End Function

    ''' <summary>
    ''' The festivals and notes of a solar date.
    ''' </summary>
    Private Function GetDateNote(ByVal tDate As Object) As Object
        ' The date goes through as Object, so any type check is left to getSysHoliday.
        Return HuangLi.getSysHoliday(tDate)
    End Function

    '------- 公历、农历的重算 -------
    Private Sub ngj_HaveChanged()
        Call ConvertDate()
    End Sub

    Private Sub SETAD()
        Call ConvertDate()
    End Sub

    Private Sub Refresh_module_site()
        Call ConvertDate()
    End Sub

    ''' <summary>
    ''' Lunar month or day selection goes the other way, to Convert_ToGongli.
    ''' </summary>
    Private Sub NL_HaveChanged()
        Call Convert_ToGongli()
    End Sub

    ''' <summary>
    ''' Update_DayRange and SetDayRange both run UpdateDayMaximum. Month changes, the Leave events
    ''' and the Load handler all reach it.
    ''' </summary>
    Private Sub Update_DayRange()
        Call UpdateDayMaximum()
    End Sub

    Private Sub SetDayRange()
        Call UpdateDayMaximum()
    End Sub

    ''' <summary>
    ''' ShowFace and SHC_Year both run UpdateStepButtons.
    ''' </summary>
    Private Sub ShowFace()
        Call UpdateStepButtons()
    End Sub

    Private Sub SHC_Year()
        Call UpdateStepButtons()
    End Sub

    ''' <summary>
    ''' Called once at the end of InitFormData to fill the date-gap results.
    ''' </summary>
    Private Sub SHC_DispAD()
        Call CalculateDateDifference()
    End Sub

    ''' <summary>
    ''' The step buttons call this twice per step, once with isReady False and once after the new
    ''' values are written.
    ''' </summary>
    Private Sub SwitchInput()
        Call UpdateConvertButton()
    End Sub

    ''' <summary>
    ''' Passes Me and EventArgs.Empty; Btn_Day_Again_Now_Click uses neither.
    ''' </summary>
    Private Sub SetNowDay()
        Call Btn_Day_Again_Now_Click(Me, EventArgs.Empty)
    End Sub

End Class
