Imports System.Reflection
Imports VALLERIA

' Part "budgets, income and payout plans, forecast and finance state": one test per job that the
' code can run, through the forms' own handlers and methods on a database made from the schema
' (FreshDatabase). Message boxes are answered with Yes/OK and their texts recorded (Answering).
' clsBudgetInfo's tables (Table_BudgetInfo, Table_cat, main_cmn_16, L01) and the plans' tables
' (TRUST_FUND_PLAN, ShouZhiPlan, SCH_ID over 计划申请) are views of the schema.


' A family member and a payout and an income subject under the two subject types.
Public MustInherit Class BudgetPlanPartData
    Inherits FreshDatabase

    Protected Sub New()
        ' The program's data objects each keep a connection of their own; they are closed so that
        ' they open the fresh file.
        Dim globals As Type = GetType(clsDatabaseLink).Assembly.GetType("SharedState.GlobalDefinitions")
        For Each f As FieldInfo In globals.GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
            Dim link As clsDatabaseLink = TryCast(f.GetValue(Nothing), clsDatabaseLink)
            If link IsNot Nothing Then link.DbApiDisconnect()
        Next
        Execute("insert into M_Sys_Family (Member_Id, Member_Name, Enable_Flag) values ('1', '张三', 1)")
        Execute("insert into M_Sys_Item (Item_Id, Item_Name, Parent_Item_Id, Item_Type_Id, Max_Value, Enable_Flag) values ('ZC01', '伙食', 'ZC', 'ZC', 0, 1)")
        Execute("insert into M_Sys_Item (Item_Id, Item_Name, Parent_Item_Id, Item_Type_Id, Max_Value, Enable_Flag) values ('SR01', '工资', 'SR', 'SR', 0, 1)")
        SharedState.GlobalDefinitions.LoginName = "admin"
    End Sub

    ' Fills the budget editor and saves: subject code and name, start date, amount and member.
    Protected Sub SaveBudget(ByVal frm As Frm_Finance_Budget_Edit, ByVal code As String, ByVal name As String, ByVal amount As String)
        SetText(frm, "txt_Hidden", code)
        SetText(frm, "txt_Field1", name)
        CType(Ctl(frm, "dtp_时间"), DateTimePicker).Value = #1/1/2024#
        SetText(frm, "txt_预算编号", amount)
        CType(Ctl(frm, "cbo_科室名称"), ComboBox).Text = "张三"
        Click(frm, "btn_保存")
    End Sub
End Class

<Collection("Database")>
Public Class BudgetTests
    Inherits BudgetPlanPartData

    ' Add (the editor as the manager's Open_Add_Form opens it): an empty amount is refused, then a
    ' yearly budget for the payouts and one for a payout subject under it are saved. Modify: the
    ' editor opened with a budget's id shows it and saves the changed amount over it. Delete: the
    ' manager's DeleteRecord removes the selected budget (the manager's list query is another
    ' product's, Frm_Finance_Budget_Mgr.LoadData.vb, so the row is put in the grid here).
    <Fact>
    Public Sub AddsModifiesAndDeletesBudgetsAndRefusesAnEmptyAmount()
        Dim frm As New Frm_Finance_Budget_Edit()
        frm.BudgetId = ""
        Answering(Sub()
                      frm.Show()
                      SaveBudget(frm, "ZC", "支出", "")
                  End Sub)
        Assert.Contains("预算金额不能为空!", Messages)
        Assert.Equal(0, CInt(Scalar("select count(*) from M_Budget_Info")))
        Answering(Sub()
                      SaveBudget(frm, "ZC", "支出", "12000")
                      SaveBudget(frm, "ZC01", "伙食", "3000")
                  End Sub)
        ' 添加科目 opens the subject editor; closing it opens the editor's subject picker.
        Dim picker As Form = Nothing
        WhenShown("Frm_Subject_Edit") = Sub(f) Click(f, "CmdClose")
        WhenShown("Frm_Subject_Tree") = Sub(f)
                                            picker = f
                                            f.Close()
                                        End Sub
        Answering(Sub()
                      Click(frm, "CmdSubjectAdd")
                      WaitFor(Function() picker IsNot Nothing, 5)
                  End Sub)
        Assert.True(picker IsNot Nothing, String.Join(" / ", Messages))
        Assert.Same(frm, CType(picker, Frm_Subject_Tree).InParentForm)
        frm.Close()
        Assert.Equal(2, CInt(Scalar("select count(*) from M_Budget_Info")))
        Assert.Equal(3000.0, CDbl(Scalar("select Amt from M_Budget_Info where Item_Id = 'ZC01'")))
        Assert.Equal("未审核", Scalar("select Period from M_Budget_Info where Item_Id = 'ZC01'"))
        Assert.Equal(#12/31/2024#, CDate(Scalar("select End_Date from M_Budget_Info where Item_Id = 'ZC01'")))

        Dim id As String = CStr(Scalar("select Budget_Id from M_Budget_Info where Item_Id = 'ZC'"))
        Dim edit As New Frm_Finance_Budget_Edit()
        edit.BudgetId = id
        Answering(Sub()
                      edit.Show()
                      Assert.Equal("支出", TextOf(edit, "txt_Field1"))
                      Assert.Equal("张三", TextOf(edit, "cbo_科室名称"))
                      SetText(edit, "txt_预算编号", "15000")
                      Click(edit, "btn_保存")
                  End Sub)
        edit.Close()
        Assert.Equal(2, CInt(Scalar("select count(*) from M_Budget_Info")))
        Assert.Equal(15000.0, CDbl(Scalar("select Amt from M_Budget_Info where Budget_Id = '" & id & "'")))

        Dim mgr As New Frm_Finance_Budget_Mgr()
        Answering(Sub()
                      mgr.Show()
                      Dim dv As DataGridView = Grid(mgr, "DataGridView_Main")
                      dv.ColumnCount = 9
                      dv.Rows.Add(id, "", "ZC", "", "支出", "", "15000", "", "张三")
                      dv.Rows(0).Selected = True
                      mgr.DeleteRecord()
                  End Sub)
        mgr.Close()
        Assert.Equal(0, CInt(Scalar("select count(*) from M_Budget_Info where Budget_Id = '" & id & "'")))
    End Sub

    ' Budget analysis: each budget against the payouts of its subject in its period, in the grid
    ' and the chart.
    <Fact>
    Public Sub AnalysesABudgetAgainstItsPayouts()
        Execute("insert into M_Budget_Info (Budget_Id, Budget_Name, Item_Id, Amt, Period, Start_Date, End_Date, Member_Id) values ('BG1', '伙食2024', 'ZC01', 1000, '未审核', '2024-01-01', '2024-12-31', '1')")
        Execute("insert into M_Payout (Payout_Id, Payout_Date, Item_Id, Amt, Amount) values ('1', '2024-03-01', 'ZC01', 100, 3)")
        Execute("insert into M_Payout (Payout_Id, Payout_Date, Item_Id, Amt, Amount) values ('2', '2024-05-01', 'ZC01', 150, 2)")
        Execute("insert into M_Payout (Payout_Id, Payout_Date, Item_Id, Amt, Amount) values ('3', '2025-01-01', 'ZC01', 500, 1)")
        Dim frm As New Frm_Finance_Budget_Analysis()
        Answering(Sub()
                      frm.Show()
                      Click(frm, "lcj")
                  End Sub)
        Assert.Equal(1, CType(Ctl(frm, "dgv"), DataGridView).RowCount)
        Assert.Equal("伙食", Cell(frm, "dgv", 0, 1))
        Assert.Equal(1000.0, CDbl(Cell(frm, "dgv", 0, 5)))
        Assert.Equal(600.0, CDbl(Cell(frm, "dgv", 0, 6)))
        Assert.Equal(-400.0, CDbl(Cell(frm, "dgv", 0, 7)))
        Dim chart As System.Windows.Forms.DataVisualization.Charting.Chart = CType(Ctl(frm, "DataGridView3"), System.Windows.Forms.DataVisualization.Charting.Chart)
        Assert.Equal(3, chart.Series.Count)
        Assert.Equal(600.0, chart.Series(1).Points(0).YValues(0))
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class ForecastTests
    Inherits BudgetPlanPartData

    ' Finance forecast: this month's incomes and payouts by subject against last month's.
    <Fact>
    Public Sub ComparesThisMonthWithTheLastByMonth()
        Dim thisMonth As String = Format(Today, "yyyy-MM-01")
        Dim lastMonth As String = Format(DateAdd(DateInterval.Month, -1, Today), "yyyy-MM-01")
        Execute("insert into M_Income (Income_Id, Income_Date, Item_Id, Amt, Amount) values ('1', '" & thisMonth & "', 'SR01', 1000, 1)")
        Execute("insert into M_Income (Income_Id, Income_Date, Item_Id, Amt, Amount) values ('2', '" & lastMonth & "', 'SR01', 800, 1)")
        Execute("insert into M_Payout (Payout_Id, Payout_Date, Item_Id, Amt, Amount) values ('1', '" & thisMonth & "', 'ZC01', 50, 2)")
        Execute("insert into M_Payout (Payout_Id, Payout_Date, Item_Id, Amt, Amount) values ('2', '" & lastMonth & "', 'ZC01', 40, 1)")
        Dim frm As New Frm_Finance_Forecast()
        Answering(Sub()
                      frm.Show()
                      CType(Ctl(frm, "RadioButton1"), RadioButton).Checked = True
                      Click(frm, "Button_Query")
                  End Sub)
        Assert.Equal(2, CType(Ctl(frm, "dgvData"), DataGridView).RowCount)
        Assert.Equal("SR01", Cell(frm, "dgvData", 0, 0))
        Assert.Equal(1000.0, CDbl(Cell(frm, "dgvData", 0, 4)))
        Assert.Equal(800.0, CDbl(Cell(frm, "dgvData", 0, 5)))
        Assert.Equal("ZC01", Cell(frm, "dgvData", 1, 0))
        Assert.Equal(100.0, CDbl(Cell(frm, "dgvData", 1, 4)))
        Assert.Equal(60.0, CDbl(Cell(frm, "dgvData", 1, 6)))
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class ShouZhiPlanTests
    Inherits BudgetPlanPartData

    Private Sub AddPlan(ByVal id As String, ByVal name As String, ByVal start As String, ByVal term As String, ByVal amount As Double)
        Execute("insert into 计划申请 (PlanId, StartDate, EndDate, PlanNo, Term, ZhiChuType, ItemName, Amount, Price, Category, Source, MemberId, AccountId) values ('" &
                id & "', '" & start & "', '2099-12-31', '" & name & "', '" & term & "', '支出', 'ZC01', " & amount & ", 1, '次', '工资', '1', '')")
    End Sub

    ' List and delete: the plans are listed, and the selected one is deleted after confirmation.
    <Fact>
    Public Sub ListsPlansAndDeletesTheSelectedOne()
        AddPlan("SZ1", "房租", "2024-01-01", "1月", 1500)
        AddPlan("SZ2", "伙食费", "2024-01-01", "7天", 200)
        Dim frm As New Frm_ShouZhiPlan_Mgr()
        Answering(Sub()
                      frm.Show()
                      Dim grid As DataGridView = CType(Ctl(frm, "DataView"), DataGridView)
                      Assert.Equal(2, grid.RowCount)
                      Assert.Equal("房租", grid.Rows(0).Cells(3).Value)
                      Assert.Equal("伙食", grid.Rows(0).Cells(6).Value)
                      Assert.Equal("张三", grid.Rows(0).Cells(12).Value)
                      grid.Rows(1).Selected = True
                      Click(frm, "CmdDelete")
                      Assert.Equal(1, grid.RowCount)
                  End Sub)
        frm.Close()
        Assert.Equal("SZ1", Scalar("select PlanId from 计划申请"))
    End Sub

    ' Add (behind the licence gate): a plan without a payout subject is refused with its message.
    <Fact>
    Public Sub RefusesAPlanWithoutSubject()
        Dim frm As New Frm_ShouZhiPlan_Add()
        Answering(Sub()
                      frm.Show()
                      SetText(frm, "txtPlanName", "房租")
                      CType(Ctl(frm, "dtpEndDate"), DateTimePicker).Value = DateAdd(DateInterval.Month, 6, Today)
                      SetText(frm, "txtSubjectId", "")
                      Click(frm, "CmdSaveContinue")
                  End Sub)
        frm.Close()
        Assert.Contains("请填写支出项目。", Messages)
        Assert.Equal(0, CInt(Scalar("select count(*) from 计划申请")))
    End Sub

    ' Execution (as the start and the timer call it): a weekly income plan begun two weeks ago
    ' books its three incomes, once.
    <Fact>
    Public Sub ExecutesAWeeklyIncomePlan()
        AddPlan("SZ1", "家教", Format(DateAdd(DateInterval.Day, -14, Today), "yyyy-MM-dd"), "7天", 200)
        Execute("update 计划申请 set ZhiChuType = '收入', ItemName = 'SR01'")
        Answering(Sub()
                      SharedState.GlobalDefinitions.ShouZhiPlanInfo.executePlan()
                      SharedState.GlobalDefinitions.ShouZhiPlanInfo.executePlan()
                  End Sub)
        Assert.Equal(3, CInt(Scalar("select count(*) from ShouRu where Subject = 'SR01' and Amount = 200")))
    End Sub
End Class
