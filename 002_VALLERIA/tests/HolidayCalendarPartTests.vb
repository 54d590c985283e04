Imports System.Reflection
Imports VALLERIA

' Part "holidays, calendar conversion and the almanac": one test per job the code can run, through
' the forms' own handlers and methods on a database made from the schema (FreshDatabase). Message
' boxes are answered with Yes/OK and their texts recorded (Answering). The holiday manager lists
' the schema's view 公共假日类型维护 over M_Sys_Holiday.


<Collection("Database")>
Public Class HolidayTests
    Inherits FreshDatabase

    Private Shared Sub AddHoliday(ByVal id As String, ByVal dateText As String, ByVal name As String)
        Execute("insert into M_Sys_Holiday (Holiday_Id, Holiday_Date_Txt, Holiday_Name, Holiday_Type, Holiday_Category, Start_Year, Important_Flag, Pesonality_Music_Path, Remark, Enable_Flag, AdvanceDayForHoliday) values ('" & id & "', '" & dateText & "', '" & name & "', '公历', '法定节假日', 2000, 'True', '', '', 1, 3)")
    End Sub

    <Fact>
    Public Sub ManagerListsAndDeletesTheStoredHolidays()
        AddHoliday("H1", "5月1日", "劳动节")
        AddHoliday("H2", "10月1日", "国庆节")
        Dim frm As New Frm_Holiday_Setting_Mgr()
        Try
            Answering(Sub()
                          frm.Show()
                          Application.DoEvents()
                      End Sub)
            Dim dv As DataGridView = Grid(frm, "dgv_main")
            Assert.Equal(2, dv.RowCount)
            Assert.Equal("劳动节", CStr(dv.Rows(0).Cells(3).Value))
            Assert.Equal("10月1日", CStr(dv.Rows(1).Cells(2).Value))
            Assert.Equal("是", CStr(dv.Rows(1).Cells(10).Value))
            dv.Rows(0).Selected = True
            Answering(Sub() frm.DeleteRecord())
            Assert.Equal("国庆节", Scalar("select group_concat(Holiday_Name) from M_Sys_Holiday"))
            Assert.Equal(1, dv.RowCount)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EditorShowsAStoredHoliday()
        AddHoliday("H1", "5月1日", "劳动节")
        Dim frm As New Frm_Holiday_Edit()
        frm.Holiday_Id = "H1"
        Answering(Sub() frm.Show())
        Assert.Equal("劳动节", CType(Ctl(frm, "txtHolidayName"), TextBox).Text)
        Assert.Equal(5D, CType(Ctl(frm, "NumericUpDownMonth"), NumericUpDown).Value)
        Assert.Equal(1D, CType(Ctl(frm, "NumericUpDownDay"), NumericUpDown).Value)
        Assert.Equal("公历", CType(Ctl(frm, "txtHolidayType"), ComboBox).Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub EditorRefusesAHolidayWithoutAName()
        Dim frm As New Frm_Holiday_Edit()
        frm.Holiday_Id = ""
        Answering(Sub()
                      frm.Show()
                      CType(Ctl(frm, "txtHolidayName"), TextBox).Text = ""
                      Click(frm, "CmdSaveContinue")
                  End Sub)
        Assert.Single(Messages)
        Assert.Equal(0, CInt(Scalar("select count(*) from M_Sys_Holiday")))
        frm.Close()
    End Sub

    <Fact>
    Public Sub EditorPlaysAndStopsTheReminderSound()
        Dim sound As String = IO.Path.Combine(DbFolder, "remind.wav")
        IO.File.WriteAllBytes(sound, New Byte() {0})
        Dim frm As New Frm_Holiday_Edit()
        frm.Holiday_Id = ""
        Answering(Sub() frm.Show())
        Dim player As AxWMPLib.AxWindowsMediaPlayer = CType(Ctl(frm, "BackgroundSound"), AxWMPLib.AxWindowsMediaPlayer)
        CType(Ctl(frm, "txtBgSoundPath"), TextBox).Text = sound
        Click(frm, "CmdListen1")
        Assert.Equal(sound, player.URL)
        Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, player.playState)
        Assert.Equal("停止", CType(Ctl(frm, "CmdListen1"), Button).Text)
        Click(frm, "CmdListen1")
        Assert.Equal(WMPLib.WMPPlayState.wmppsStopped, player.playState)
        Assert.Equal("试听", CType(Ctl(frm, "CmdListen1"), Button).Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub WarningRemembersThatTheHolidaysAreKnown()
        Dim frm As New Frm_Holiday_Warning()
        Answering(Sub()
                      frm.Show()
                      CType(Ctl(frm, "cbIKnowHoliday"), CheckBox).Checked = True
                      frm.Close()
                  End Sub)
        Assert.Equal(Format(Today, "yyyy-MM-dd"), CStr(Scalar("select Filed_Value from M_Sys_Info where Field_Name = 'cbIKnowHoliday'")))
    End Sub

    <Fact>
    Public Sub TodaysWarningRemembersThatTheHolidayIsKnown()
        Dim frm As New Frm_Today_Holiday_Warning()
        Answering(Sub()
                      frm.Show()
                      CType(Ctl(frm, "cbIKnowTodayHoliday"), CheckBox).Checked = True
                      frm.Close()
                  End Sub)
        Assert.Equal(Format(Today, "yyyy-MM-dd"), CStr(Scalar("select Filed_Value from M_Sys_Info where Field_Name = 'cbIKnowTodayHoliday'")))
    End Sub
End Class

Public Class CalendarTests
    ' The converter opens only for a registered product (its Load closes it otherwise), so the
    ' date steps are run on the window's own handlers without showing it.
    <Fact>
    Public Sub ConverterStepsTheDateOverMonthEnds()
        Dim frm As New Frm_Calendar_Convert()
        Dim y As NumericUpDown = CType(Ctl(frm, "nudYear"), NumericUpDown)
        Dim m As NumericUpDown = CType(Ctl(frm, "nudMonth"), NumericUpDown)
        Dim d As NumericUpDown = CType(Ctl(frm, "nudDay"), NumericUpDown)
        y.Value = 2024 : m.Value = 2 : d.Value = 28
        Run(frm, "Cmd_DateInc_Click", frm, EventArgs.Empty)
        Assert.Equal("2024-2-29", y.Value & "-" & m.Value & "-" & d.Value)
        Run(frm, "Cmd_DateInc_Click", frm, EventArgs.Empty)
        Assert.Equal("2024-3-1", y.Value & "-" & m.Value & "-" & d.Value)
        y.Value = 2023 : m.Value = 3 : d.Value = 1
        Run(frm, "cmd_DateDec_Click", frm, EventArgs.Empty)
        Assert.Equal("2023-2-28", y.Value & "-" & m.Value & "-" & d.Value)
        y.Value = 2023 : m.Value = 1 : d.Value = 1
        Run(frm, "cmd_DateDec_Click", frm, EventArgs.Empty)
        Assert.Equal("2022-12-31", y.Value & "-" & m.Value & "-" & d.Value)
        ' The form's setup selects today's weekday in the weekday list (一 Monday … 日 Sunday).
        Run(frm, "InitFormData")
        Assert.Equal(Mid("一二三四五六日", Weekday(Today, FirstDayOfWeek.Monday), 1), CType(Ctl(frm, "cbxWeekDay"), ComboBox).Text)
        frm.Dispose()
    End Sub

    ' The almanac's day of the lunar month and weekday for known dates: 2024-02-10 and
    ' 2023-01-22 are 正月初一 (a Saturday and a Sunday), 2024-02-24 正月十五.
    <Fact>
    Public Sub AlmanacGivesTheLunarDayAndWeekdayOfKnownDates()
        Dim hl As New clsHuangLi()
        Assert.Equal(1, CInt(hl.lunDate(2024, 2, 10)))
        Assert.Equal(15, CInt(hl.lunDate(2024, 2, 24)))
        Assert.Equal(30, CInt(hl.lunDate(2018, 11, 7)))
        ' The lunar month (a leap month negative) and, asked for, the lunar year.
        Assert.Equal(-2, CInt(hl.lunMon(2023, 4, 15)))
        Assert.Equal(8, CInt(hl.lunMon(2023, 9, 15)))
        Assert.Equal(2002, CInt(hl.lunMon(2003, 1, 15, True)))
        Assert.Equal("2024-2-10", hl.getSolarDateNewNongLiYear(2024))
        Assert.Equal("2025-1-29", hl.getSolarDateNewNongLiYear(2025))
        Assert.Equal(6, CInt(hl.gWeek(2024, 2, 10)))
        Assert.Equal("白羊座", hl.szodStr(hl.sZod(3, 25)))
        ' A month's last day from the diary's Y-M-D date.
        Assert.Equal(29, CInt(hl.getCurrMonthLastDay("2024-02-10")))
    End Sub
End Class
