Imports VALLERIA

' One test per data class, through the class's own methods and the program's ADODB link, on a
' database made from the schema (FreshDatabase). The tests share that file, so they run one after
' another (collection "Database").

<Collection("Database")>
Public Class DatabaseLinkTests
    Inherits FreshDatabase

    <Fact>
    Public Sub SavesReadsBackUpdatesAndDeletesASettingAndLogsEachStep()
        Dim link As New clsDatabaseLink
        Const Fields As String = "Field_Name|Filed_Value|Remark"
        Answering(Sub() link.Save_Data("M_Sys_Info", "Field_Name", Fields, "cbDisplaySuspendWindow|True||", "cbDisplaySuspendWindow", "已保存", "提示"))
        Assert.Equal("cbDisplaySuspendWindow|True||", link.GetInfo("M_Sys_Info", "Field_Name", Fields, "cbDisplaySuspendWindow"))
        Answering(Sub() link.Save_Data("M_Sys_Info", "Field_Name", Fields, "cbDisplaySuspendWindow|False||", "cbDisplaySuspendWindow", "已保存", "提示"))
        Assert.Equal("cbDisplaySuspendWindow|False||", link.GetInfo("M_Sys_Info", "Field_Name", Fields, "cbDisplaySuspendWindow"))
        Assert.Equal(1, CInt(Scalar("select count(*) from M_Sys_Info where Field_Name='cbDisplaySuspendWindow'")))
        link.Delete("M_Sys_Info", "Field_Name", "cbDisplaySuspendWindow")
        Assert.False(link.In_Db("M_Sys_Info", "Field_Name", "cbDisplaySuspendWindow"))
        Assert.Equal({"已保存", "已保存"}, Messages)
        Assert.Equal(3, CInt(Scalar("select count(*) from SystemLog where SystemLog_Module='M_Sys_Info'")))
    End Sub

    <Fact>
    Public Sub UniqueCheckRefusesAStoredValueAndPassesAnEmptyOne()
        Dim link As New clsDatabaseLink
        Dim unique As Boolean = True
        Answering(Sub() unique = link.Check_Field_Value_Is_Unique("M_Sys_User", "User_Account", "admin", "账号已存在", "提示"))
        Assert.False(unique)
        Assert.Equal({"账号已存在"}, Messages)
        Assert.True(link.Check_Field_Value_Is_Unique("M_Sys_User", "User_Account", "", "账号已存在", "提示"))
        Assert.True(link.Check_Field_Value_Is_Unique("M_Sys_User", "User_Account", "guest", "账号已存在", "提示"))
    End Sub

    <Fact>
    Public Sub AddsEachMissingColumnOnceAndSkipsTheEmptyPlaceholders()
        Execute("DROP TABLE Save")
        Execute("CREATE TABLE Save (x TEXT(50))")
        Execute("DROP TABLE Vouchers")
        Execute("CREATE TABLE Vouchers (x TEXT(50))")
        Answering(Sub()
                      SharedState.GlobalDefinitions.DatabaseLink.Add_Column_In_Table_Save()
                      SharedState.GlobalDefinitions.DatabaseLink.Add_Column_In_Table_Vouchers()
                  End Sub)
        Assert.Empty(Messages)
        Assert.Equal(3, CInt(Scalar("select count(*) from SystemLog where SystemLog_Module='Save'")))
        Assert.Equal(1, CInt(Scalar("select count(*) from SystemLog where SystemLog_Module='Vouchers'")))
        Assert.Equal(0, CInt(Scalar("select count(*) from Save where Meal_Name='' or Meal_Standard='' or Status=''")))
        Assert.Equal(0, CInt(Scalar("select count(*) from Vouchers where Status=''")))
    End Sub
End Class

<Collection("Database")>
Public Class SystemInfoTests
    Inherits FreshDatabase

    <Fact>
    Public Sub SavesASettingOnceAndUpdatesItInPlace()
        Dim info As New clsSystemInfo
        Const Fields As String = "Field_Name|Filed_Value|Remark"
        info.Save_Data("M_Sys_Info", "Field_Name", Fields, "Play_BS_Startup|True||", "Play_BS_Startup", "", "")
        info.Save_Data("M_Sys_Info", "Field_Name", Fields, "Play_BS_Startup|False||", "Play_BS_Startup", "", "")
        Assert.Equal("Play_BS_Startup|False||", info.GetInfo("M_Sys_Info", "Field_Name", Fields, "Play_BS_Startup"))
        Assert.Equal(1, CInt(Scalar("select count(*) from M_Sys_Info where Field_Name='Play_BS_Startup'")))
        Assert.False(info.Always_Display_Welcome_Flag("Welcome"))
    End Sub
End Class

<Collection("Database")>
Public Class SystemLogRecordTests
    Inherits FreshDatabase

    <Fact>
    Public Sub RecordsOperationsAndDeletesThoseBeforeADate()
        Dim log As New clsSystemLogRecord
        Execute("insert into SystemLog_module_Info (Win_name, module_name) values ('Frm_Payout_Mgr', '支出管理')")
        Assert.Equal("支出管理", log.Get_module_name("Frm_Payout_Mgr"))
        log.Insert(log.Get_module_name("Frm_Payout_Mgr"), "打开")
        Execute("insert into SystemLog (SystemLog_Time, SystemLog_User, SystemLog_Module, SystemLog_Operation, SystemLog_Source) values ('2020-03-01 08:00:00', '', '支出管理', '关闭', '')")
        Assert.Equal(2, CInt(Scalar("select count(*) from SystemLog")))
        log.Delete(DateSerial(2021, 1, 1))
        Assert.Equal(1, CInt(Scalar("select count(*) from SystemLog")))
        Assert.Equal("打开", Scalar("select SystemLog_Operation from SystemLog"))
    End Sub
End Class

<Collection("Database")>
Public Class SystemSettingTests
    Inherits FreshDatabase

    <Fact>
    Public Sub SeedsTheDepositRatesOnlyWhenTheyAreMissing()
        Dim setting As New clsSystemSetting
        Execute("delete from tbSysSet")
        Answering(Sub() setting.saveBankRateOnSysNo())
        Assert.Equal(9, CInt(Scalar("select count(*) from tbSysSet")))
        Assert.Equal("0.0225", Scalar("select SetValue from tbSysSet where SetName='BankRate04'"))
        Answering(Sub() setting.saveBankRateOnSysNo())
        Assert.Equal(9, CInt(Scalar("select count(*) from tbSysSet")))
    End Sub
End Class

<Collection("Database")>
Public Class BankSaveInfoTests
    Inherits FreshDatabase

    <Fact>
    Public Sub SavesADepositAndReadsItBackByAccountCardAndSerial()
        Dim save As New clsBankSaveInfo
        Execute("insert into M_Sys_Family (Member_Id, Member_Name) values (1, '张三')")
        Execute("insert into M_Sys_Bank (Card_Id, Card_No, Bank_Name, Member_Id) values ('BC2', '6222', '工商银行', '1')")
        save.Save_Data("M_Bank_Save_Info", "Account_Id", "Account_Id|Account_Serial|Account_No|Card_Id|Coin_Type|Save_Type|Principal_Amt|PMT_Amt|Year_Rate|Valid_Date|Save_Period|CreditUseStartDate|CreditExpireDate",
                       "M_Bank_Save_Info1|0000000001|6222-01|BC2|人民币|整存整取|10000||0.0275|2024-01-05|12|2024-01-01|2099-12-31", "M_Bank_Save_Info1", "", "", False)
        Assert.Equal("M_Bank_Save_Info2", save.Get_New_Id())
        Assert.Equal("M_Bank_Save_Info1", save.Get_Account_Id("6222-01"))
        Assert.Equal("6222-01", save.Get_Account_No("M_Bank_Save_Info1"))
        Assert.Equal("BC2", save.Get_Card_Id("M_Bank_Save_Info1"))
        Assert.Equal("0000000002", save.Get_New_Account_Serial("BC2"))
        Assert.Equal("0000000001", save.Get_New_Account_Serial("BC9"))
        ' number, bank, holder, principal, payment, rate, period, start date, type (Get_Current_FV takes 5, 7, 6, 3, 4, 8)
        Assert.Equal("6222-01|工商银行|张三|10000||0.0275|12|" & CStr(#1/5/2024#) & "|整存整取", save.Get_Bank_Account_No_Info("M_Bank_Save_Info1"))
        save.Update_Custom("M_Bank_Save_Info", "Account_Id", "M_Bank_Save_Info1", "Principal_Amt", "12000")
        Assert.Equal(12000.0, CDbl(Scalar("select Principal_Amt from M_Bank_Save_Info")))
        Assert.True(save.isValidCreditCard("BC2"))
        Assert.Equal(10275.0, CDbl(save.Get_FV(0.0275, 12, 10000, 0, clsBankSaveInfo.COMPOUND_SIMPLE)), 6)
    End Sub
End Class

<Collection("Database")>
Public Class BankWithdrawInfoTests
    Inherits FreshDatabase

    <Fact>
    Public Sub SavesAWithdrawalReadsItBackAndDeletesIt()
        Dim withdraw As New clsBankWithdrawInfo
        Const Fields As String = "Save_Withdraw_Id|Account_Id|Operate_Date|Operate_Type|Use_Type|Amt"
        withdraw.Save_Data("M_Bank_Save_Withdraw", "Save_Withdraw_Id", Fields, "W1|M_Bank_Save_Info1|2024-02-03|取出|生活|500", "W1", "", "", False)
        Assert.Equal("W1|M_Bank_Save_Info1|" & CStr(#2/3/2024#) & "|取出|生活|500|", withdraw.GetInfo("M_Bank_Save_Withdraw", "Save_Withdraw_Id", Fields, "W1"))
        withdraw.Delete("M_Bank_Save_Withdraw", "Save_Withdraw_Id", "W1")
        Assert.False(withdraw.In_Db("M_Bank_Save_Withdraw", "Save_Withdraw_Id", "W1"))
    End Sub
End Class

<Collection("Database")>
Public Class BudgetInfoTests
    Inherits FreshDatabase

    <Fact>
    Public Sub SumsThePayoutsOfTheBudgetPeriodUpToTheDateAndRefusesADuplicateName()
        Dim budget As New clsBudgetInfo
        Execute("insert into M_Budget_Info (Budget_Id, Budget_Name, Item_Id, Amt, Period, Start_Date, End_Date, Warned_Flag) values ('BG2', '一月伙食', 'ZC_01', 1000, '月', '2024-01-01', '2024-01-31', 0)")
        Execute("insert into M_Payout (Payout_Id, Payout_Date, Item_Id, Amt, Amount) values ('P1', '2024-01-05', 'ZC_01', 300, 1)")
        Execute("insert into M_Payout (Payout_Id, Payout_Date, Item_Id, Amt, Amount) values ('P2', '2024-01-15', 'ZC_01', 500, 1)")
        Execute("insert into M_Payout (Payout_Id, Payout_Date, Item_Id, Amt, Amount) values ('P3', '2024-01-25', 'ZC_01', 400, 1)")
        Execute("insert into M_Payout (Payout_Id, Payout_Date, Item_Id, Amt, Amount) values ('P4', '2024-02-01', 'ZC_01', 900, 1)")
        budget.Check_Input_Amt_bugdet("ZC_01", "M_Payout", "Payout_Date", "2024-01-20")
        Assert.Equal(800.0, CDbl(budget.Curr_Sub_Accu_amt))
        Assert.Equal(-200.0, CDbl(budget.Curr_Sub_Over_Budget_amt))
        Assert.Equal("BG3", budget.Get_New_Id())
        Dim overlap As Boolean
        Answering(Sub() overlap = budget.Check_Record_Is_Overlap("一月伙食"))
        Assert.True(overlap)
        Assert.Equal({"重名的预算项目"}, Messages)
        Assert.False(budget.Check_Record_Is_Overlap(""))
    End Sub

    <Fact>
    Public Sub SumsAnOpenEndedBudgetUpToTheDate()
        Dim budget As New clsBudgetInfo
        Execute("insert into M_Budget_Info (Budget_Id, Budget_Name, Item_Id, Amt, Period, Start_Date, Warned_Flag) values ('BG2', '伙食', 'ZC_01', 1000, '月', '2024-01-01', 0)")
        Execute("insert into M_Payout (Payout_Id, Payout_Date, Item_Id, Amt, Amount) values ('P1', '2024-01-05', 'ZC_01', 300, 1)")
        Execute("insert into M_Payout (Payout_Id, Payout_Date, Item_Id, Amt, Amount) values ('P2', '2024-01-25', 'ZC_01', 400, 1)")
        budget.Check_Input_Amt_bugdet("ZC_01", "M_Payout", "Payout_Date", "2024-01-20")
        Assert.Equal(300.0, CDbl(budget.Curr_Sub_Accu_amt))
    End Sub
End Class

<Collection("Database")>
Public Class IncomeInfoTests
    Inherits FreshDatabase

    <Fact>
    Public Sub NumbersIncomesSumsThoseOfTodayAndReportsADayWithNothingToCopy()
        Dim income As New clsIncomeInfo
        Assert.Equal("IN1", income.Get_New_Id())
        Answering(Sub() income.Copy_Data_From_Date("2024-02-01"))
        Assert.Equal({"没有季候的开支帐目,无须转入."}, Messages)
        Assert.Equal("", income.Get_Analysis_On_Status())
        Execute("insert into M_Income (Income_Id, Income_Date, Item_Id, Amt, Amount) values ('IN1', '" & Today.ToString("yyyy-MM-dd") & "', 'SR_01', 100, 2)")
        Execute("insert into M_Income (Income_Id, Income_Date, Item_Id, Amt, Amount, Project) values ('IN2', '" & Today.AddYears(-2).ToString("yyyy-MM-dd") & "', 'SR_01', 900, 1, '工资')")
        Assert.StartsWith("2001", income.Get_Analysis_On_Status())
        ' The highest number so far plus one (the Income view numbers M_Income's ids).
        Assert.Equal("IN3", income.Get_New_Id())
        Assert.Equal("工资", income.Get_Item_Id(2))
    End Sub
End Class

<Collection("Database")>
Public Class PayoutInfoTests
    Inherits FreshDatabase

    <Fact>
    Public Sub SavesAPayoutReadsItBackAndComparesTwoPeriods()
        Dim payout As New clsPayoutInfo
        Const Fields As String = "Payout_Id|Payout_Date|Project|Item_Id|Amt|Amount"
        payout.Save_Data("M_Payout", "Payout_Id", Fields, "ZC1|2024-01-05|午饭|ZC_01|25.5|2", "ZC1", "", "", False)
        Assert.Equal("ZC1|" & CStr(#1/5/2024#) & "|午饭|ZC_01|25.5|2|", payout.GetInfo("M_Payout", "Payout_Id", Fields, "ZC1"))
        Assert.Equal(0.25, CDbl(payout.Get_Percent_Curr_Over_Prev(150, 120)), 6)
        Assert.Equal(0.0, CDbl(payout.Get_Percent_Curr_Over_Prev(150, 0)))
        payout.Delete("M_Payout", "Payout_Id", "ZC1")
        Assert.False(payout.In_Db("M_Payout", "Payout_Id", "ZC1"))
    End Sub
End Class

<Collection("Database")>
Public Class FamilyMemberTests
    Inherits FreshDatabase

    <Fact>
    Public Sub NumbersMembersFindsThemAndRefusesADisabledOrReferencedOne()
        Dim member As New clsFamilyMember
        Assert.Equal("1", member.Get_New_Id())
        member.Save_Data("M_Sys_Family", "Member_Id", "Member_Id|Member_Name|Enable_Flag", "1|张三|True", "1", "", "", False)
        member.Save_Data("M_Sys_Family", "Member_Id", "Member_Id|Member_Name|Enable_Flag", "2|李四|False", "2", "", "", False)
        Assert.Equal("3", member.Get_New_Id())
        Assert.Equal(1, CInt(member.Get_Member_Id("张三")))
        Assert.Equal("李四", member.Get_Member_Name("2"))
        Dim combo As New ComboBox
        Assert.True(member.isFamilyMemberEnabled(combo, "张三", "家庭成员"))
        Dim enabled As Boolean = True
        Answering(Sub() enabled = member.isFamilyMemberEnabled(combo, "李四", "家庭成员"))
        Assert.False(enabled)
        Assert.Single(Messages)
        Assert.False(member.Have_Data_In_Relate_Table("1"))
        Execute("insert into Relative_Info (Main_Id, employer_id) values ('R1', '1')")
        Dim related As Boolean
        Answering(Sub() related = member.Have_Data_In_Relate_Table("1"))
        Assert.True(related)
    End Sub

    <Fact>
    Public Sub RefusesAMemberNamedOnlyAsARelativesFamilyMember()
        Dim member As New clsFamilyMember
        Execute("insert into Relative_Info (Main_Id, family_member_id) values ('R1', '2')")
        Dim related As Boolean
        Answering(Sub() related = member.Have_Data_In_Relate_Table("2"))
        Assert.True(related)
    End Sub
End Class

<Collection("Database")>
Public Class FixedAssetsInfoTests
    Inherits FreshDatabase

    <Fact>
    Public Sub NumbersAssetsByDateAndCategoryAndReckonsDepreciation()
        Dim assets As New clsFixedAssetsInfo
        Assert.Equal("20240305031", assets.Get_New_No(3, "2024-03-05"))
        Execute("insert into M_Fixed_Assets (Category_Id, Fixed_Id, Fixed_Name, Fixed_Acquire_Date, Amt) values (3, '20240305031', '电视', '2024-03-05', 3000)")
        Assert.Equal("20240305032", assets.Get_New_No(3, "2024-03-05"))
        Assert.Equal("", assets.Get_New_No(3, "不是日期"))
        Assert.Equal(300.0, CDbl(assets.A_D_Sel_From_Custom_Date(1200, 0, 12, "2024-01-01", "2024-04-01", "", "平均年限法")), 6)
        Assert.Equal("已超过报废年限！", assets.Get_Fixed_Situation(12, "2020-01-01", ""))
    End Sub
End Class

<Collection("Database")>
Public Class FixedCategoryTests
    Inherits FreshDatabase

    <Fact>
    Public Sub NumbersCategoriesNamesThemAndRefusesOneInUse()
        Dim category As New clsFixedCategory
        Assert.Equal("1", category.Get_New_Id())
        category.Save_Data("M_Sys_Fixed_Category", "Category_Id", "Category_Id|Category_Name|Salvage_Rate|Use_Period", "1|家电|0.05|60", "1", "", "", False)
        Assert.Equal("2", category.Get_New_Id())
        Assert.Equal("家电", category.Get_Category_Name(1))
        Assert.False(category.Have_Data_In_Relate_Table(1))
        Execute("insert into M_Fixed_Assets (Category_Id, Fixed_Id, Fixed_Name) values (1, '20240305011', '电视')")
        Dim inUse As Boolean
        Answering(Sub() inUse = category.Have_Data_In_Relate_Table(1))
        Assert.True(inUse)
    End Sub
End Class

<Collection("Database")>
Public Class HouseInfoTests
    Inherits FreshDatabase

    <Fact>
    Public Sub NumbersHousesNamesThemAndRefusesTheSameName()
        Dim house As New clsHouseInfo
        Assert.Equal("1", house.Get_New_Id())
        Execute("insert into M_Sys_House (House_Id, House_Name, House_Type) values (1, '东城小区3号', '自有房')")
        Assert.Equal("2", house.Get_New_Id())
        Assert.Equal("东城小区3号", house.Get_House_Name(1))
        Dim overlap As Boolean
        Answering(Sub() overlap = house.Check_Record_Is_Overlap("租赁房", "东城小区3号"))
        Assert.True(overlap)
        Assert.False(house.Check_Record_Is_Overlap("租赁房", "西城小区5号"))
        Assert.False(house.Check_Record_Is_Overlap("租赁房", ""))
    End Sub
End Class

<Collection("Database")>
Public Class MeterInfoTests
    Inherits FreshDatabase

    <Fact>
    Public Sub FindsTheReadingsBeforeAndAfterAMeterReading()
        Dim meter As New clsMeterInfo
        Assert.Equal("M1", meter.Get_New_Id())
        Execute("insert into M_Meter (Meter_Id, Meter_Type, House_Id) values ('M7', '电表', '1')")
        Assert.Equal("M8", meter.Get_New_Id())
        Execute("insert into meter_data (meter_data_id, house_no, meter_type, meter_no, read_date, read_value) values (1, 'H1', '电表', 'E1', '2024-01-01', 100)")
        Execute("insert into meter_data (meter_data_id, house_no, meter_type, meter_no, read_date, read_value) values (2, 'H1', '电表', 'E1', '2024-02-01', 180)")
        Execute("insert into meter_data (meter_data_id, house_no, meter_type, meter_no, read_date, read_value) values (3, 'H1', '电表', 'E1', '2024-03-01', 260)")
        Assert.Equal(#3/1/2024#, CDate(meter.Get_Previous_Date("H1", "电表", "")))
        Assert.Equal(#2/1/2024#, CDate(meter.Get_Previous_Date("H1", "电表", "E1")))
        Assert.Equal(2, CInt(meter.Get_Previous_Record("H1", "电表", "E1")))
        Assert.Equal(#2/1/2024#, CDate(meter.Get_Next_Date("H1", "电表", "E1")))
        Assert.Equal("", meter.Get_Next_Date("H1", "", "E1"))
        ' A second meter read between E1's readings; E9 has no readings.
        Execute("insert into meter_data (meter_data_id, house_no, meter_type, meter_no, read_date, read_value) values (4, 'H1', '电表', 'E2', '2024-02-15', 50)")
        Assert.Equal(2, CInt(meter.Get_Previous_Record("H1", "电表", "E1")))
        Assert.Equal("", meter.Get_Previous_Date("H1", "电表", "E9"))
        Assert.Equal("", meter.Get_Previous_Record("H1", "电表", "E9"))
        Assert.Equal("", meter.Get_Next_Date("H1", "电表", "E9"))
    End Sub

    ' The meter list (Frm_Meter_Record_Mgr, Frm_Meter_Record_Analysis): the readings the editor saves
    ' in M_Meter, with the days, the use and the cost worked out.
    <Fact>
    Public Sub ListsTheReadingsWithDaysUseAndCost()
        Dim meter As New clsMeterInfo
        Execute("insert into M_Sys_House (House_Id, House_Name) values (1, '老房')")
        Execute("insert into M_Meter (Meter_Id, Meter_Type, Meter_Start_Date, Meter_End_Date, Meter_UnitPrice, Meter_Previous_Record, Meter_Current_Record, House_Id) values ('M1', '电表', '2024-01-01', '2024-02-01', 0.5, 100, 180, '1')")
        Execute("insert into M_Meter (Meter_Id, Meter_Type, Meter_Start_Date, Meter_End_Date, Meter_UnitPrice, Meter_Previous_Record, Meter_Current_Record, House_Id) values ('M2', '水表', '2024-01-01', '2024-01-11', 3, 10, 14, '1')")
        Dim table As Object() = CType(meter.getOilTableArray(""), Object())
        Dim data As Object(,) = CType(table(1), Object(,))
        Assert.Equal("meter_id", CType(table(0), Object())(0))
        Assert.Equal(2, data.GetLength(0))
        Assert.Equal("M2", data(0, 0))
        Assert.Equal("老房", data(0, 2))
        Assert.Equal(10, CInt(data(0, 8)))
        Assert.Equal(4.0, CDbl(data(0, 12)))
        Assert.Equal(12.0, CDbl(data(0, 13)))
        Assert.Equal(31, CInt(data(1, 8)))
        Assert.Equal(40.0, CDbl(data(1, 13)))
        Execute("update M_Meter set Meter_UnitPrice = null where Meter_Id = 'M2'")
        data = CType(CType(meter.getOilTableArray(""), Object())(1), Object(,))
        Assert.Null(data(0, 13))
    End Sub
End Class

<Collection("Database")>
Public Class NoteAffairInfoTests
    Inherits FreshDatabase

    <Fact>
    Public Sub FindsUpdatesAndDeletesTheNoteOfADayAndBuildsTheNoteTree()
        Dim notes As New clsNoteAffairInfo
        Execute("insert into M_NoteAffair (naDate, naTxtContent) values ('2024-05-01', '劳动节')")
        Assert.True(notes.na_In_Db("M_NoteAffair", "naDate", "2024-05-01"))
        Assert.False(notes.na_In_Db("M_NoteAffair", "naDate", "2024-05-02"))
        notes.na_Update("M_NoteAffair", "naTxtContent", "去公园", "naDate", "2024-05-01")
        Assert.Equal("去公园", Scalar("select naTxtContent from M_NoteAffair"))
        notes.na_Delete("M_NoteAffair", "naDate", "2024-05-01")
        Assert.False(notes.na_In_Db("M_NoteAffair", "naDate", "2024-05-01"))
        Execute("insert into Notes (ID, Title, type_id) values ('01', '工作', '00000')")
        Execute("insert into Notes (ID, Title, type_id) values ('0101', '会议', '01')")
        Dim tree As New TreeView
        notes.NoteCMakeNode(tree)
        Assert.Equal(1, tree.Nodes.Count)
        Assert.Equal("会议", tree.Nodes(0).Nodes(0).Text)
    End Sub

    <Fact>
    Public Sub InsertsARowThroughNaInsert()
        Dim notes As New clsNoteAffairInfo
        Answering(Sub() notes.na_Insert("Notes", "ID,Title,type_id", "01,工作,00000"))
        Assert.Empty(Messages)
        Assert.Equal("工作", Scalar("select Title from Notes where ID = '01'"))
    End Sub
End Class

<Collection("Database")>
Public Class ShouZhiPlanInfoTests
    Inherits FreshDatabase

    <Fact>
    Public Sub BooksTheDueIncomeOfAPlanOnceAndNumbersPlans()
        Dim plan As New clsShouZhiPlanInfo
        Assert.Equal("SZ1", plan.Get_New_Id())
        Dim start As Date = Today.AddMonths(-2)
        Execute("insert into 计划申请 (PlanId, StartDate, EndDate, PlanNo, Term, ItemName, ZhiChuType, Amount, Price, Source, MemberId, Category, AccountId) values ('SZ1', '" &
                start.ToString("yyyy-MM-dd") & "', '" & Today.AddMonths(1).ToString("yyyy-MM-dd") & "', '出租收入', '1月', 'SR_02', '收入房租', 1500, 1, '租客', '', '', '')")
        Assert.Equal("SZ2", plan.Get_New_Id())
        Assert.True(plan.IsExist_In_Db("出租收入"))
        Assert.False(plan.IsExist_In_Db("工资"))
        Answering(Sub() plan.executePlan())
        Assert.Equal(3, CInt(Scalar("select count(*) from ShouRu where Subject='SR_02'")))
        Answering(Sub() plan.executePlan())
        Assert.Equal(3, CInt(Scalar("select count(*) from ShouRu where Subject='SR_02'")))
        Assert.Equal(start, CDate(Scalar("select min(ReceiveDate) from ShouRu")))
    End Sub

    ' The plan editor's save (Frm_ShouZhiPlan_Add): the fields joined by "|", keyed by 申请添加.
    <Fact>
    Public Sub SavesAPlanAsThePlanEditorDoes()
        Dim plan As New clsShouZhiPlanInfo
        Answering(Sub() plan.Save_Data("计划申请", "申请添加", "PlanId|StartDate|EndDate|PlanNo|Term|ZhiChuType|ItemName|Amount|Price|Category|Source|MemberId|AccountId|Inputer|InputDate|Modifier|ModifyDate",
                                       "SZ1|2024-01-01|2024-12-31|房租|1月|支出|ZC_01|1500|1|||1||admin|2024-01-01|admin|2024-01-01", "SZ1", "", ""))
        Assert.Equal({"Data saved successfully."}, Messages)
        Assert.Equal("房租", Scalar("select PlanNo from 计划申请 where PlanId = 'SZ1'"))
        Assert.Equal("1M", Scalar("select Cycle from ShouZhiPlan"))
        Assert.Equal("SZ2", plan.Get_New_Id())
        ' A save that fails (a field the table lacks) reports no success.
        Answering(Sub() plan.Save_Data("计划申请", "申请添加", "PlanId|NoSuchField", "SZ2|x", "SZ2", "", ""))
        Assert.Single(Messages, "Data saved successfully.")
    End Sub

    ' ShouZhiPlan as BuiltShouZhiPlanTable creates it (where there is no view of that name).
    <Fact>
    Public Sub FindsAPlanNoInTheShouZhiPlanTableItBuilds()
        Dim plan As New clsShouZhiPlanInfo
        Execute("DROP VIEW ShouZhiPlan")
        plan.BuiltShouZhiPlanTable()
        Execute("insert into ShouZhiPlan (PlanId, Remark) values ('SZ1', '房租')")
        Dim found As Boolean
        Answering(Sub() found = plan.IsExist_In_Db("房租"))
        Assert.True(found)
    End Sub
End Class

<Collection("Database")>
Public Class HolidayInfoTests
    Inherits FreshDatabase

    <Fact>
    Public Sub NumbersHolidaysNamesThemAndRefusesTheSameHolidayTwice()
        Dim holiday As New clsHoliday
        Assert.Equal("H1", holiday.Get_New_Id())
        Execute("insert into holiday_m (Holiday_Id, Holiday_Name, Holiday_Date, Holiday_Type) values (5, '国庆节', '10月1日', '公历')")
        Assert.Equal("H6", holiday.Get_New_Id())
        Assert.Equal("国庆节", holiday.Get_Holiday_Name(5))
        Dim unique As Boolean = True
        Answering(Sub() unique = holiday.Check_Holiday_Is_Unique("holiday_m", "Holiday_Name", "国庆节", "Holiday_Date", "10月1日", "Holiday_Type", "公历", "节日已存在", "提示"))
        Assert.False(unique)
        Assert.Equal({"节日已存在"}, Messages)
        Assert.True(holiday.Check_Holiday_Is_Unique("holiday_m", "Holiday_Name", "", "Holiday_Date", "10月1日", "Holiday_Type", "公历", "节日已存在", "提示"))
        Assert.Equal("5月3日", holiday.Get_Standard_Holiday_Date_Txt("5月3日", "公历"))
        ' A first field of 100 or less is no year, so the start year does not mark it passed.
        Assert.False(holiday.isOutHolidayDate("5,1,3", "", 2000))
        Assert.True(holiday.isOutHolidayDate("1999,3,4", "", 2000))
    End Sub
End Class

<Collection("Database")>
Public Class TreeTests
    Inherits FreshDatabase

    <Fact>
    Public Sub RefusesToBuildATreeWithoutItsTableAndColumns()
        Dim tree As New clsTree
        Assert.False(tree.cTestTblInfo())
        tree.TableName = "M_Sys_Item"
        tree.ColID = "Item_Id"
        tree.ColName = "Item_Name"
        Assert.False(tree.cTestTblInfo())
        tree.ColParentId = "Parent_Item_Id"
        Assert.True(tree.cTestTblInfo())
        Assert.Equal("", tree.GetSubjectViewText(""))
    End Sub
End Class

<Collection("Database")>
Public Class ItemTableTests
    Inherits FreshDatabase

    Private Shared Sub AddSubject(ByVal items As clsmyClsItemTable, ByVal id As String, ByVal name As String, ByVal parent As String, ByVal maxValue As String)
        items.Save_Data("M_Sys_Item", "Item_Id", "Item_Id|Item_Name|Parent_Item_Id|Item_Type_Id|Max_Value|Sort_Height|Enable_Flag",
                        id & "|" & name & "|" & parent & "|" & Left(id, 2) & "|" & maxValue & "|" & items.Get_Sort_Height_Max_No(parent) & "|True", id, "", "", False)
    End Sub

    <Fact>
    Public Sub NumbersSubjectsUnderTheirParentAndDeletesASubjectWithThoseBelowIt()
        Dim items As New clsmyClsItemTable
        Assert.Equal("ZC_01", items.Get_New_Id("ZC", "ZC"))
        AddSubject(items, "ZC_01", "餐饮", "ZC", "500")
        Assert.Equal("ZC_02", items.Get_New_Id("ZC", "ZC"))
        Assert.Equal("ZC_0101", items.Get_New_Id("ZC", "ZC_01"))
        AddSubject(items, "ZC_0101", "早餐", "ZC_01", "0")
        Assert.Equal("ZC_0102", items.Get_New_Id("ZC", "ZC_01"))
        Assert.Equal(0, items.Get_Sort_Height_Max_No(""))
        Assert.Equal("餐饮", items.Get_Item_Name("ZC_01"))
        Assert.Equal("支出", items.Get_Item_Type_Name("ZC"))
        Assert.True(items.Is_Over_Max_Value(600, "ZC_01"))
        Assert.False(items.Is_Over_Max_Value(400, "ZC_01"))
        Dim overlap As Boolean
        Answering(Sub() overlap = items.Check_Record_Is_Overlap("早餐", "ZC_01", "该笔记录已存在"))
        Assert.True(overlap)
        Assert.Equal({"该笔记录已存在"}, Messages)
        items.Update_EnableFlag_Under(False, "ZC_01")
        Assert.Equal(2, CInt(Scalar("select count(*) from M_Sys_Item where Enable_Flag = 0")))
        items.Delete_Under("ZC_01")
        Assert.Equal(0, CInt(Scalar("select count(*) from M_Sys_Item where Item_Id like 'ZC_01%'")))
        Assert.Equal("支出", items.Get_Item_Name("ZC"))
    End Sub
End Class

<Collection("Database")>
Public Class DataGridViewSettingTests
    Inherits FreshDatabase

    <Fact>
    Public Sub FillsAGridWithTheFieldNamesAndRowsOfARecordset()
        Dim setting As New clsDataGridViewSetting
        Dim grid As New DataGridView With {.AllowUserToAddRows = False}
        setting.GetDataFromRecordset(grid, setting.QueryExt("select Item_Id, Item_Name from M_Sys_Item order by Sort_Height"))
        Assert.Equal(3, grid.RowCount)
        Assert.Equal("Item_Name", grid.Rows(0).Cells(2).Value)
        Assert.Equal("收入", grid.Rows(1).Cells(2).Value)
        Assert.Equal("ZC", grid.Rows(2).Cells(1).Value)
    End Sub
End Class

<Collection("Database")>
Public Class FilePathMgrTests
    Inherits FreshDatabase

    <Fact>
    Public Sub CreatesTheFilePathTableOnlyWhenItIsMissing()
        Dim files As New clsFilePathMgr
        files.BuiltFilePathMgrTable()
        Execute("drop table FilePathMgr")
        Assert.Equal(0, CInt(Scalar("select count(*) from MSysObjects where Name='FilePathMgr'")))
        files.BuiltFilePathMgrTable()
        Assert.Equal(1, CInt(Scalar("select count(*) from MSysObjects where Name='FilePathMgr'")))
    End Sub
End Class

<Collection("Database")>
Public Class SubjectTreeTests
    Inherits FreshDatabase

    ' The subject picker of the payout and income editors: the subjects of one type as a tree; the
    ' chosen one's code and name path go into the editor's two boxes.
    <Fact>
    Public Sub ListsTheSubjectsOfATypeAndFillsBothBoxes()
        Execute("insert into M_Sys_Item (Item_Id, Item_Name, Parent_Item_Id, Item_Type_Id, Sort_Height) values ('ZC_01', '餐饮', 'ZC', 'ZC', 1)")
        Execute("insert into M_Sys_Item (Item_Id, Item_Name, Parent_Item_Id, Item_Type_Id, Sort_Height) values ('ZC_0101', '早餐', 'ZC_01', 'ZC', 1)")
        Execute("insert into M_Sys_Item (Item_Id, Item_Name, Parent_Item_Id, Item_Type_Id, Sort_Height) values ('SR_01', '工资', 'SR', 'SR', 1)")
        Using editor As New Form, idBox As New TextBox, nameBox As New TextBox
            editor.Controls.Add(idBox)
            editor.Controls.Add(nameBox)
            editor.Show()
            Dim picker As New Frm_Subject_Tree With {.InParentForm = editor, .IdTextControl = idBox, .ValueTextControl = nameBox, .strFilterItemType = "ZC"}
            Answering(Sub() picker.Show())
            Assert.Empty(Messages)
            Assert.Equal(1, picker.TreeViewSubject.Nodes.Count)
            Assert.Equal("支出", picker.TreeViewSubject.Nodes(0).Text)
            picker.TreeViewSubject.SelectedNode = picker.TreeViewSubject.Nodes.Find("ZC_0101", True)(0)
            picker.CmdConfirm.PerformClick()
            Assert.Equal("ZC_0101", idBox.Text)
            Assert.Equal("支出\餐饮\早餐", nameBox.Text)
        End Using
    End Sub
End Class
