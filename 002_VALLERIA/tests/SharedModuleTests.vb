' The shared modules' own routines: the hour period and star sign of Public_Main, a routine of
' Modules.CommonFunctions, the amount in capital figures and the identity card check character.
Public Class SharedModuleTests
    <Fact>
    Public Sub GetShiChenGivesTheTwoHourPeriodOfAnHour()
        Assert.Equal("子时", VALLERIA.Public_Main.GetShiChen(0))
        Assert.Equal("午时", VALLERIA.Public_Main.GetShiChen(12))
        Assert.Equal("子时", VALLERIA.Public_Main.GetShiChen(23))
        Assert.Equal("", VALLERIA.Public_Main.GetShiChen("x"))
    End Sub

    <Fact>
    Public Sub GetZodiacGivesTheStarSignOfADate()
        Assert.Equal("射手座", VALLERIA.Public_Main.GetZodiac("2024-12-21"))
        Assert.Equal("摩羯座", VALLERIA.Public_Main.GetZodiac("2024-12-22"))
        Assert.Equal("", VALLERIA.Public_Main.GetZodiac("not a date"))
    End Sub

    <Fact>
    Public Sub RollOutFormHidesTheFormJustBelowTheScreen()
        Using frm As New Form
            frm.Show()
            Modules.CommonFunctions.RollOutForm(frm, 50)
            Assert.False(frm.Visible)
            Assert.Equal(New Drawing.Point(50, Screen.PrimaryScreen.Bounds.Height + 1), frm.Location)
        End Using
    End Sub

    <Fact>
    Public Sub AmountsAreWrittenInCapitalFigures()
        Assert.Equal("壹仟贰佰叁拾肆圆伍角陆分", SystemRoutines.AppRoutines.AmountToChineseCapitals(1234.56))
        Assert.Equal("负伍圆伍角", SystemRoutines.AppRoutines.AmountToChineseCapitals(-5.5))
        Assert.Equal("", SystemRoutines.AppRoutines.AmountToChineseCapitals("abc"))
    End Sub

    <Fact>
    Public Sub IdentityCardCheckCharacterFollowsTheWeightedSum()
        Assert.Equal("X", SystemRoutines.AppRoutines.GetIdCardCheckCode("11010519491231002X"))
        Assert.Equal("X", SystemRoutines.AppRoutines.GetIdCardCheckCode("110105491231002"))
        Assert.Equal("", SystemRoutines.AppRoutines.GetIdCardCheckCode(""))
        ' Weighted sums that leave 0 and 1 (mod 11) give the check characters 1 and 0.
        Assert.Equal("1", CStr(AppModules.winApp.Get_One_SfzYhmCode("11010519491231001")))
        Assert.Equal("0", CStr(AppModules.winApp.Get_One_SfzYhmCode("11010519491231007")))
    End Sub

    ' The week of the year on the home page's date line is a whole number.
    <Fact>
    Public Sub WeekOfTheYearIsAWholeNumber()
        Assert.Equal("年1周", CStr(AppModules.AppFunctions.GetWeekOfYearText("2024-1-1")))
        Assert.Equal("年10周", CStr(AppModules.AppFunctions.GetWeekOfYearText("2024-3-5")))
    End Sub
End Class

' The shared routines that read the database: the list colouring of the payout, income and
' withdrawal managers, the export to Excel, a combo's list and today's calendar details.
<Collection("Database")>
Public Class SharedDataRoutineTests
    Inherits FreshDatabase

    ' A list's rows take the options' table colour; those the query names take the selection colour,
    ' today's the input colour (M_Sys_Option Sel_Color, Curr_Input_Color, Table_Back_Color).
    <Fact>
    Public Sub ListRowsTakeTheColoursOfTheOptions()
        Using grid As New DataGridView With {.AllowUserToAddRows = False, .ColumnCount = 2}
            grid.Rows.Add("ZC1", "2024-01-05")
            grid.Rows.Add("ZC2", Today.ToString("yyyy-MM-dd"))
            grid.Rows.Add("ZC3", "2024-01-07")
            Answering(Sub() AppModules.AppFunctions.ColorGridRows(grid, "select 'ZC3'"))
            Assert.Empty(Messages)
            Assert.Equal(Drawing.ColorTranslator.FromWin32(16777215).ToArgb(), grid.Rows(0).Cells(0).Style.BackColor.ToArgb())
            Assert.Equal(Drawing.ColorTranslator.FromWin32(9639167).ToArgb(), grid.Rows(1).Cells(0).Style.BackColor.ToArgb())
            Assert.Equal(Drawing.ColorTranslator.FromWin32(16711680).ToArgb(), grid.Rows(2).Cells(0).Style.BackColor.ToArgb())
        End Using
    End Sub

    ' A combo's list from the SQL stored under a name (DbFunctions.FillComboBox): one item per row.
    <Fact>
    Public Sub ComboListHasOneItemPerRow()
        Execute("insert into M_Sys_Family (Member_Id, Member_Name, Member_Relation, Sex_Name, Birthday_Date, Enable_Flag) values ('1', '爸爸', '本人', '男', '1980-05-01', 1)")
        Execute("insert into M_Sys_Family (Member_Id, Member_Name, Member_Relation, Sex_Name, Birthday_Date, Enable_Flag) values ('2', '妈妈', '配偶', '女', '1982-08-15', 1)")
        Using combo As New ComboBox
            Answering(Sub() AppModules.DbFunctions.FillComboBox(combo, "M_Sql_Table where Sql_Name='FamilyMember'"))
            Assert.Empty(Messages)
            Assert.Equal({"爸爸", "妈妈"}, CType(combo.DataSource, String()))
        End Using
    End Sub

    ' Today's calendar details (AppFunctions.InitTodayCalendarInfo) take the week of the year.
    <Fact>
    Public Sub TodaysCalendarDetailsTakeTheWeekOfTheYear()
        SharedState.RuntimeState.JNmxI03VYuh = Nothing
        Answering(Sub() AppModules.AppFunctions.InitTodayCalendarInfo())
        Assert.Equal(AppModules.AppFunctions.GetWeekOfYearText(Today.ToString("yyyy-MM-dd")), SharedState.RuntimeState.JNmxI03VYuh)
    End Sub

    ' The export of a list (the managers' 导出): the rows go to the file and the end is reported.
    <Fact>
    Public Sub ExportWritesTheListToTheFileAndReportsTheEnd()
        Dim file As String = IO.Path.Combine(DbFolder, "export-test.xls")
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Using view As New Form, grid As New DataGridView With {.AllowUserToAddRows = False, .ColumnCount = 2}, bar As New ProgressBar, info As New Label
            view.Controls.Add(grid)
            grid.Columns(0).HeaderText = "编号"
            grid.Columns(1).HeaderText = "名称"
            grid.Rows.Add("1", "张三")
            grid.Rows.Add("2", "李四")
            Dim result As Integer
            Answering(Sub() result = SystemRoutines.AppRoutines.ExportGridToExcel(file, grid, bar, info, view))
            Assert.Equal(-1, result)
            Assert.Equal({"数据导出完成！"}, Messages)
        End Using
        Assert.Contains("李四", IO.File.ReadAllText(file))
    End Sub
End Class
