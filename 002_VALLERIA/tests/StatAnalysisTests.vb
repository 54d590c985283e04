Imports System.Reflection

' Part "payout and income analyses and statistics": one test per job through the forms' own
' handlers, on a database made from the schema (FreshDatabase) holding payouts and incomes of two
' subjects. Message boxes are answered and their texts recorded (Answering).
Public MustInherit Class StatFormTest
    Inherits FreshDatabase

    ''' <summary>
    ''' The first day of this month and of the month before, fixed once when the class is first used
    ''' and shared by every test.
    ''' </summary>
    Protected Shared ReadOnly ThisMonth As Date = DateSerial(Year(Today), Month(Today), 1)
    Protected Shared ReadOnly LastMonth As Date = ThisMonth.AddMonths(-1)

    ''' <summary>
    ''' Runs after the FreshDatabase constructor and seeds the payout subjects 餐饮 (with child 早餐)
    ''' and 交通 under ZC, and the income subjects 工资 and 利息 under SR.
    ''' </summary>
    Protected Sub New()
        Execute("insert into M_Sys_Item (Item_Id, Item_Name, Parent_Item_Id, Item_Type_Id, Sort_Height, Enable_Flag) values ('ZC_01', '餐饮', 'ZC', 'ZC', 1, 1)")
        Execute("insert into M_Sys_Item (Item_Id, Item_Name, Parent_Item_Id, Item_Type_Id, Sort_Height, Enable_Flag) values ('ZC_0101', '早餐', 'ZC_01', 'ZC', 1, 1)")
        Execute("insert into M_Sys_Item (Item_Id, Item_Name, Parent_Item_Id, Item_Type_Id, Sort_Height, Enable_Flag) values ('ZC_02', '交通', 'ZC', 'ZC', 2, 1)")
        Execute("insert into M_Sys_Item (Item_Id, Item_Name, Parent_Item_Id, Item_Type_Id, Sort_Height, Enable_Flag) values ('SR_01', '工资', 'SR', 'SR', 1, 1)")
        Execute("insert into M_Sys_Item (Item_Id, Item_Name, Parent_Item_Id, Item_Type_Id, Sort_Height, Enable_Flag) values ('SR_02', '利息', 'SR', 'SR', 2, 1)")
    End Sub

    Protected Shared Sub AddPayout(ByVal id As String, ByVal day As Date, ByVal item As String, ByVal amt As Double, ByVal amount As Double, ByVal project As String, ByVal source As String)
        ' Values are joined straight into the SQL text, with the member fixed at '1' and Is_Auto
        ' at 0; the tests take Amt times Amount as the payout's value, so 10 x 2 = 20.
        Execute("insert into M_Payout (Payout_Id, Payout_Date, Item_Id, Amt, Amount, Project, Occur_Source, Member_Id, Is_Auto) values ('" & id & "', '" & Format(day, "yyyy-MM-dd") & "', '" & item & "', " & amt & ", " & amount & ", '" & project & "', '" & source & "', '1', 0)")
    End Sub

    Protected Shared Sub AddIncome(ByVal id As String, ByVal day As Date, ByVal item As String, ByVal amt As Double, ByVal source As String)
        ' Incomes always get Amount 1 and an empty project, so an income's value is its Amt.
        Execute("insert into M_Income (Income_Id, Income_Date, Item_Id, Amt, Amount, Project, Occur_Source, Member_Id, Is_Auto) values ('" & id & "', '" & Format(day, "yyyy-MM-dd") & "', '" & item & "', " & amt & ", 1, '', '" & source & "', '1', 0)")
    End Sub

    ' Sets a start after the end and runs the query; the refusal box is recorded in Messages.
    Protected Sub QueryWithTheStartAfterTheEnd(ByVal frm As Form, ByVal daysBefore As Integer)
        ' Cleared first, so the count the caller checks holds only the refusal.
        Messages.Clear()
        CType(Ctl(frm, "dtpStartDate"), DateTimePicker).Value = Today
        ' The end is set daysBefore days before the start, so for any positive count the start
        ' lies after the end.
        CType(Ctl(frm, "dtpEndDate"), DateTimePicker).Value = Today.AddDays(-daysBefore)
        Click(frm, "CmdQuery")
    End Sub

    Protected Shared Function Number(ByVal text As String) As Double
        ' Strips thousands separators, so "1,900.00" reads as 1900; text that is not a number
        ' raises InvalidCastException.
        Return CDbl(text.Replace(",", ""))
    End Function
End Class

''' <summary>
''' Tests in the Database collection share one database, and xUnit runs them one after another
''' rather than in parallel.
''' </summary>
<Collection("Database")>
Public Class SubjectStatTests
    Inherits StatFormTest

    <Fact>
    Public Sub PayoutSubjectStatTotalsEachMonthBySubject()
        ' P1 gives 10 x 2 = 20 under 早餐, which the stat counts under its parent 餐饮; P2 and P3 give
        ' 5 + 7 = 12 this month.
        AddPayout("P1", LastMonth.AddDays(2), "ZC_0101", 10, 2, "午饭", "现金")
        AddPayout("P2", ThisMonth, "ZC_02", 5, 1, "", "现金")
        AddPayout("P3", ThisMonth, "ZC_01", 7, 1, "晚饭", "银行卡")
        Dim frm As New Frm_Payout_Subject_Stat()
        Answering(Sub() frm.Show())
        Dim t As List(Of String()) = Cells(frm, "DataView")
        ' Header row: two blank leading cells, then one column per top-level subject.
        Assert.Equal({"", "", "餐饮", "交通"}, t(0))
        ' Commas and ".00" are stripped so the cells compare as whole numbers.
        Assert.Equal({Format(LastMonth, "yyyy-MM"), "20", "20", "0"}, t(1).Select(Function(x) x.Replace(",", "").Replace(".00", "")).ToArray())
        Assert.Equal(12.0, Number(t(2)(1)))
        ' The last row holds the grand total, 20 + 12 = 32.
        Assert.Equal(32.0, Number(t(t.Count - 1)(1)))
        ' The source condition keeps the cash payouts only.
        Answering(Sub()
                      ' With 银行卡 as the source, only P3 (7 x 1) remains, so the total row shows 7.
                      CType(Ctl(frm, "txtOccurSource"), ComboBox).Text = "银行卡"
                      Click(frm, "CmdQuery")
                  End Sub)
        t = Cells(frm, "DataView")
        Assert.Equal(7.0, Number(t(t.Count - 1)(1)))
        frm.Close()
    End Sub

    <Fact>
    Public Sub PayoutSubjectStatRefusesAStartAfterTheEnd()
        Dim frm As New Frm_Payout_Subject_Stat()
        Answering(Sub()
                      frm.Show()
                      QueryWithTheStartAfterTheEnd(frm, 40)
                  End Sub)
        ' Exactly one refusal box is expected, and the start goes back to twelve months before
        ' today.
        Assert.Equal(1, Messages.Count)
        Assert.Equal(Today.AddMonths(-12), CType(Ctl(frm, "dtpStartDate"), DateTimePicker).Value.Date)
        frm.Close()
    End Sub

    <Fact>
    Public Sub IncomeSubjectStatTotalsEachMonthBySubject()
        ' This month's row adds both subjects: 5000 + 12.5 = 5012.5.
        AddIncome("I1", ThisMonth, "SR_01", 5000, "公司")
        AddIncome("I2", ThisMonth, "SR_02", 12.5, "银行")
        Dim frm As New Frm_Income_Subject_Stat()
        Answering(Sub() frm.Show())
        Dim t As List(Of String()) = Cells(frm, "DataView")
        Assert.Equal({"", "", "工资", "利息"}, t(0))
        Assert.Equal(Format(ThisMonth, "yyyy-MM"), t(1)(0))
        Assert.Equal(5012.5, Number(t(1)(1)))
        frm.Close()
    End Sub

    <Fact>
    Public Sub PayoutUseTypeStatTotalsEachMonthByProject()
        ' By project, 午饭 gets 10 x 2 + 7 = 27 and 上班 gets 5, for a total of 32; the columns come
        ' as 上班, then 午饭.
        AddPayout("P1", ThisMonth, "ZC_0101", 10, 2, "午饭", "现金")
        AddPayout("P2", ThisMonth, "ZC_02", 5, 1, "上班", "现金")
        AddPayout("P3", ThisMonth, "ZC_01", 7, 1, "午饭", "现金")
        Dim frm As New Frm_Payout_UseType_Stat()
        Answering(Sub() frm.Show())
        Dim t As List(Of String()) = Cells(frm, "DataView")
        Assert.Equal({"", "", "上班", "午饭"}, t(0))
        Assert.Equal({"32", "5", "27"}, t(1).Skip(1).Select(Function(x) x.Replace(",", "").Replace(".00", "")).ToArray())
        ' The subject condition with the subjects under it.
        Answering(Sub()
                      ' ZC_01 with its children keeps P1 (under ZC_0101) and P3, giving 20 + 7 =
                      ' 27, and leaves out P2 under ZC_02.
                      CType(Ctl(frm, "txtSubjectId"), TextBox).Text = "ZC_01"
                      CType(Ctl(frm, "cbUnderInclude"), CheckBox).Checked = True
                      Click(frm, "CmdQuery")
                  End Sub)
        t = Cells(frm, "DataView")
        Assert.Equal(27.0, Number(t(1)(1)))
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class PeriodStatTests
    Inherits StatFormTest

    <Fact>
    Public Sub YearStatReportsIncomesPayoutsAndTheBalance()
        AddPayout("P1", ThisMonth, "ZC_0101", 10, 2, "", "现金")
        AddIncome("I1", ThisMonth, "SR_01", 5000, "公司")
        Dim frm As New Frm_PI_Year_Stat()
        Answering(Sub() frm.Show())
        Dim text As String = CType(Ctl(frm, "rtbDataView"), RichTextBox).Text
        Assert.Contains("工资", text)
        Assert.Contains("餐饮", text)
        ' The year's balance is 5000 of income less 10 x 2 = 20 of payout, which gives 4980.
        Assert.Contains("4980", text.Replace(",", ""))
        ' A subject named by a number: its name adds nothing to its row's total.
        Execute("insert into M_Sys_Item (Item_Id, Item_Name, Parent_Item_Id, Item_Type_Id, Sort_Height, Enable_Flag) values ('SR_03', '300', 'SR', 'SR', 3, 1)")
        AddIncome("I2", ThisMonth, "SR_03", 50, "银行")
        ' Switching to month grouping runs the query again over the same data, now including the
        ' subject named 300.
        Answering(Sub()
                      Check(frm, "rbMonthGroup")
                      Click(frm, "CmdQuery")
                  End Sub)
        text = CType(Ctl(frm, "rtbDataView"), RichTextBox).Text
        ' The row of subject 300 is split on spaces and its last field is taken as the total: 50,
        ' not 350.
        Dim row As String() = text.Split(CChar(vbLf)).First(Function(l) l.Trim().StartsWith("300")).Trim().Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal("50", row.Last().Replace(",", "").Replace(".00", ""))
        ' An income without an amount has no share of the year.
        Execute("insert into M_Income (Income_Id, Income_Date, Item_Id, Amt, Amount, Member_Id, Is_Auto) values ('I3', '" & Format(ThisMonth, "yyyy-MM-dd") & "', 'SR_02', null, 1, '1', 0)")
        Messages.Clear()
        Answering(Sub()
                      Check(frm, "rbYearGroup")
                      Click(frm, "CmdQuery")
                  End Sub)
        Assert.Empty(Messages)
        frm.Close()
    End Sub

    <Fact>
    Public Sub DayStatReportsTheChosenRange()
        AddPayout("P1", ThisMonth, "ZC_02", 5, 1, "", "现金")
        ' Payouts P1 and P2 make 5 + 5 = 10 against the income of 30; the check looks for 20,
        ' their difference.
        AddPayout("P2", ThisMonth.AddDays(1), "ZC_02", 5, 1, "", "现金")
        AddIncome("I1", ThisMonth, "SR_02", 30, "银行")
        ' A payout and an income without an amount have no share.
        Execute("insert into M_Payout (Payout_Id, Payout_Date, Item_Id, Amt, Amount, Member_Id, Is_Auto) values ('P3', '" & Format(ThisMonth, "yyyy-MM-dd") & "', 'ZC_01', null, 1, '1', 0)")
        Execute("insert into M_Income (Income_Id, Income_Date, Item_Id, Amt, Amount, Member_Id, Is_Auto) values ('I2', '" & Format(ThisMonth, "yyyy-MM-dd") & "', 'SR_01', null, 1, '1', 0)")
        Dim frm As New Frm_PI_Day_Stat()
        Answering(Sub() frm.Show())
        Assert.Empty(Messages)
        Dim text As String = CType(Ctl(frm, "rtbDataView"), RichTextBox).Text
        Assert.Contains("交通", text)
        Assert.Contains("利息", text)
        Assert.Contains("20", text)
        ' A start after the end is refused with a message and the range is reset.
        Answering(Sub() QueryWithTheStartAfterTheEnd(frm, 3))
        Assert.Equal(1, Messages.Count)
        ' After the refusal, the end goes back to today.
        Assert.Equal(Today, CType(Ctl(frm, "dtpEndDate"), DateTimePicker).Value.Date)
        frm.Close()
    End Sub

    <Fact>
    Public Sub PayoutPeriodCompareSetsEachMonthAgainstTheMonthBefore()
        AddPayout("P1", LastMonth, "ZC_02", 50, 1, "", "现金")
        AddPayout("P2", ThisMonth, "ZC_02", 60, 1, "", "现金")
        AddPayout("P3", ThisMonth.AddYears(-1), "ZC_02", 100, 1, "", "现金")
        Dim frm As New Frm_Payout_Period_Compare_Stat()
        Answering(Sub() frm.Show())
        Dim t As List(Of String()) = Cells(frm, "DataView")
        ' Month rows are keyed yyyyMM: 60 this month, set against 50 last month and against 100 in
        ' the same month a year ago.
        Dim row As String() = t.First(Function(r) r(0) = Format(ThisMonth, "yyyyMM"))
        Assert.Equal(60.0, Number(row(1)))
        Assert.Equal(50.0, Number(row(2)))
        ' The change is (60 - 50) / 50 = 0.2; a value shown with a percent sign is divided by 100
        ' first, so either form compares.
        Assert.Equal(0.2, Math.Round(Number(row(3).Replace("%", "")) / If(row(3).Contains("%"), 100, 1), 4))
        ' The same month of last year, and the change against it.
        Assert.Equal(100.0, Number(row(4)))
        ' Against last year the change is (60 - 100) / 100 = -0.4.
        Assert.Equal(-0.4, Math.Round(Number(row(5).Replace("%", "")) / If(row(5).Contains("%"), 100, 1), 4))
        ' The year mode sets this year's total against last year's.
        Answering(Sub()
                      Check(frm, "rbYearReport")
                      Click(frm, "CmdQuery")
                  End Sub)
        Assert.Empty(Messages)
        row = Cells(frm, "DataView").First(Function(r) r(0) = CStr(ThisMonth.Year))
        ' When this month is January, last month's 50 falls in last year, so this year totals 60
        ' and last year 150; otherwise the totals are 110 and 100.
        Assert.Equal(60.0 + If(LastMonth.Year = ThisMonth.Year, 50, 0), Number(row(1)))
        Assert.Equal(100.0 + If(LastMonth.Year < ThisMonth.Year, 50, 0), Number(row(2)))
        frm.Close()
    End Sub

    <Fact>
    Public Sub IncomePeriodCompareSetsEachYearAgainstTheYearBefore()
        AddIncome("I1", ThisMonth.AddYears(-1), "SR_01", 100, "公司")
        AddIncome("I2", ThisMonth, "SR_01", 150, "公司")
        Dim frm As New Frm_Income_Period_Compare_Stat()
        Answering(Sub()
                      frm.Show()
                      ' The start moves back a year so that last year's income falls inside the
                      ' range.
                      CType(Ctl(frm, "dtpStartDate"), DateTimePicker).Value = ThisMonth.AddYears(-1)
                      CType(Ctl(frm, "rbYearReport"), RadioButton).Checked = True
                      Click(frm, "CmdQuery")
                  End Sub)
        Dim t As List(Of String()) = Cells(frm, "DataView")
        Dim row As String() = t.First(Function(r) r(0) = CStr(Year(ThisMonth)))
        ' This year's 150 sits beside last year's 100 in the same row.
        Assert.Equal(150.0, Number(row(1)))
        Assert.Equal(100.0, Number(row(2)))
        frm.Close()
    End Sub

    <Fact>
    Public Sub IncomeAgainstPayoutCompareRefusesAStartAfterTheEnd()
        ' The menu opens this window only for a registered product; the test starts behind that gate.
        Dim frm As New Frm_PI_Compare_Stat()
        Answering(Sub()
                      frm.Show()
                      QueryWithTheStartAfterTheEnd(frm, 3)
                  End Sub)
        Assert.Equal(1, Messages.Count)
        ' The refusal resets the start to twelve months before today.
        Assert.Equal(Today.AddMonths(-12), CType(Ctl(frm, "dtpStartDate"), DateTimePicker).Value.Date)
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class AnalysisTests
    Inherits StatFormTest

    <Fact>
    Public Sub BalanceAnalysisTotalsIncomesAndPayoutsOfEachYear()
        AddPayout("P1", ThisMonth, "ZC_02", 40, 1, "", "现金")
        AddIncome("I1", ThisMonth, "SR_01", 100, "公司")
        AddIncome("I2", ThisMonth.AddYears(-1), "SR_01", 80, "公司")
        Dim frm As New Frm_I_P_Balance_Analysis()
        Answering(Sub()
                      frm.Show()
                      Click(frm, "CmdAnalysis")
                  End Sub)
        Dim t As List(Of String()) = Cells(frm, "DataView")
        ' This year's row holds income 100, payout 40 and balance 100 - 40 = 60; last year's 80
        ' lies in another row.
        Dim row As String() = t.First(Function(r) r(0).StartsWith(CStr(Year(ThisMonth))))
        Assert.Equal({100.0, 40.0, 60.0}, row.Skip(1).Take(3).Select(Function(x) Number(x)).ToArray())
        Dim chart As DataVisualization.Charting.Chart = CType(Ctl(frm, "DataPivotChart"), DataVisualization.Charting.Chart)
        ' The chart carries three series, and the first point of the first series is 100.
        Assert.Equal(3, chart.Series.Count)
        Assert.Equal(100.0, chart.Series(0).Points(0).YValues(0))
        frm.Close()
    End Sub

    <Fact>
    Public Sub IncomeAnalysisTotalsBySubject()
        AddIncome("I1", ThisMonth, "SR_01", 5000, "公司")
        AddIncome("I2", ThisMonth, "SR_02", 20, "银行")
        AddIncome("I3", ThisMonth, "SR_02", 10, "银行")
        Dim frm As New Frm_Income_Analysis()
        Answering(Sub()
                      frm.Show()
                      Click(frm, "CmdAnalysis")
                  End Sub)
        Dim t As List(Of String()) = Cells(frm, "DataView")
        ' Three rows are expected, with 利息 at index 1 adding 20 + 10 = 30.
        Assert.Equal(3, t.Count)
        Assert.Equal("利息", t(1)(0))
        Assert.Equal(30.0, Number(t(1)(1)))
        Dim chart As DataVisualization.Charting.Chart = CType(Ctl(frm, "DataPivotChart"), DataVisualization.Charting.Chart)
        ' In the chart, the second point of the first series is 工资's 5000.
        Assert.Equal(5000.0, chart.Series(0).Points(1).YValues(0))
        frm.Close()
    End Sub

    <Fact>
    Public Sub PayoutAnalysisRefusesAStartMonthAfterTheEndMonth()
        Dim frm As New Frm_Payout_Analysis()
        Answering(Sub()
                      frm.Show()
                      Messages.Clear()
                      CType(Ctl(frm, "dtpStartYear"), DateTimePicker).Value = Today
                      CType(Ctl(frm, "dtpStartMonth"), DateTimePicker).Value = Today
                      ' The start is this year and month and the end a year earlier, in both the
                      ' year and the month pickers, so one refusal is expected.
                      CType(Ctl(frm, "dtpEndYear"), DateTimePicker).Value = Today.AddYears(-1)
                      CType(Ctl(frm, "dtpEndMonth"), DateTimePicker).Value = Today.AddYears(-1)
                      Click(frm, "CmdAnalysis")
                  End Sub)
        Assert.Equal(1, Messages.Count)
        frm.Close()
    End Sub
End Class
