Imports System.Reflection
Imports System.Windows.Forms.DataVisualization.Charting
Imports VALLERIA

' Part "withdrawals, debts, credit cards and bank analyses": one test per job that the code can
' run, through the forms' own handlers on a database made from the schema (FreshDatabase). Message
' boxes are answered with Yes/OK and their texts recorded (Answering). The lists read the views
' vIEW계좌통합_계좌정보통합 and 其他應付款暨應收款 and the M_Sql_Table rows BankSaveAnalysis*,
' BankWithdrawAnalysis*, FamilyMemberCode of the schema.


' Two deposit accounts on one credit card and one savings card, and withdrawals from them, as the
' bank card and deposit forms and the withdrawal editor store them.
Public MustInherit Class BankPartData
    Inherits FreshDatabase

    ''' <summary>
    ''' First day of the current month as text; every deposit date and withdrawal date uses it, so
    ''' all rows fall in the period that the withdrawal analysis and the withdrawal manager open on.
    ''' </summary>
    Protected Shared ReadOnly ThisMonth As String = Format(Today, "yyyy-MM-") & "01"

    ''' <summary>
    ''' Builds one member, one 信用卡 card and one 借记卡 card, one deposit on each card, and three
    ''' withdrawals. Account 1 has 300 取出 and 100 存入, both without a transfer account. Account 2 has
    ''' 500 取出 to a transfer account. The analyses below add these up: 300 + 100 = 400 cash, 500
    ''' transfer, 900 in all.
    ''' </summary>
    Protected Sub AddBankData()
        ' Member '1' is the holder that both cards and every withdrawal point to, so joins on
        ' Member_Id find a name.
        Execute("insert into M_Sys_Family (Member_Id, Member_Name, Enable_Flag) values ('1', '张三', 1)")
        Execute("insert into M_Sys_Bank (Card_Id, Card_No, Card_Type, Bank_Name, Member_Id, Enable_Flag) values ('C1', '6225880011112222', '信用卡', '招商银行', '1', 1)")
        Execute("insert into M_Sys_Bank (Card_Id, Card_No, Card_Type, Bank_Name, Member_Id, Enable_Flag) values ('C2', '6222020200112233', '借记卡', '工商银行', '1', 1)")
        ' Only this deposit gets the credit columns here: bill day 5, repayment day 25 and limit
        ' 10000. The credit-card test then copies the dates onto the other deposit as well.
        Execute("insert into M_Bank_Save_Info (Account_Id, Account_No, Card_Id, Coin_Type, Save_Type, Principal_Amt, PMT_Amt, Year_Rate, Valid_Date, Save_Period, Enable_Flag, " &
                "CreditUseStartDate, CreditExpireDate, CreditBillDay, CreditRepaymentDay, CreditLimitBank) values " &
                "('M_Bank_Save_Info1', '6225880011112222', 'C1', '人民币', '活期', 1000, 0, 0.0035, '" & ThisMonth & "', 0, 1, '2020-01-01', '2099-12-31', 5, 25, 10000)")
        ' A fixed deposit with Save_Period 12 and principal 2000; the save-type analysis totals it
        ' separately from the 1000 current deposit.
        Execute("insert into M_Bank_Save_Info (Account_Id, Account_No, Card_Id, Coin_Type, Save_Type, Principal_Amt, PMT_Amt, Year_Rate, Valid_Date, Save_Period, Enable_Flag) values " &
                "('M_Bank_Save_Info2', '6222020200112233-01', 'C2', '人民币', '整存整取', 2000, 0, 0.0175, '" & ThisMonth & "', 12, 1)")
        ' Same account, same month, no transfer account: this 300 and the next row's 100 together
        ' make the 400 cash figure.
        Execute("insert into M_Bank_Save_Withdraw (Save_Withdraw_Id, Account_Id, Operate_Date, Operate_Type, Use_Type, Amt, Member_Id, Remark, Creator) values " &
                "('1', 'M_Bank_Save_Info1', '" & ThisMonth & "', '取出', '消费', 300, '1', '超市', 'admin')")
        Execute("insert into M_Bank_Save_Withdraw (Save_Withdraw_Id, Account_Id, Operate_Date, Operate_Type, Use_Type, Amt, Member_Id, Remark, Creator) values " &
                "('2', 'M_Bank_Save_Info1', '" & ThisMonth & "', '存入', '生活', 100, '1', '还款', 'admin')")
        ' The only row with a Transfer_Account_No, so it alone forms the transfer column and the
        ' second row of the transfer-account analysis.
        Execute("insert into M_Bank_Save_Withdraw (Save_Withdraw_Id, Account_Id, Operate_Date, Operate_Type, Use_Type, Amt, Member_Id, Transfer_Account_No, Remark, Creator) values " &
                "('3', 'M_Bank_Save_Info2', '" & ThisMonth & "', '取出', '转账', 500, '1', '6217000011', '房租', 'admin')")
    End Sub
End Class

<Collection("Database")>
Public Class BankDebtCalculatorTests
    Inherits FreshDatabase

    <Fact>
    Public Sub CalculatesEqualInstalmentsAndRefusesAnEmptyRate()
        Dim frm As New Frm_Bank_Debt_Analysis()
        ' Every UI step runs inside Answering, so any message box is answered and its text lands
        ' in Messages instead of blocking the test.
        Answering(Sub()
                      frm.Show()
                      Check(frm, "rbDebtAmtCalc")
                      Check(frm, "rbDengBenXi")
                      ' The amount box takes 50 and the result shows 500000, so this box is read
                      ' in units of ten thousand.
                      SetText(frm, "txtDebtTotalAmt", "50")
                      SetText(frm, "txtDebtRate", "0.049")
                      ' The period is entered with its unit suffix; 20 years becomes 20 × 12 = 240
                      ' months, shown as "240月".
                      SetText(frm, "txtMortgageYear", "20年")
                      Click(frm, "CmdCalculate")
                  End Sub)
        ' A valid input must raise no message at all, which separates this run from the empty-rate
        ' run below.
        Assert.Empty(Messages)
        Assert.Equal(500000.0, CDbl(Ctl(frm, "txtFactDebtAmt").Text))
        ' 3272.22 is the usual equal-instalment payment for 500000 over 240 months at 0.049 / 12
        ' per month, rounded to cents.
        Assert.Equal(3272.22, Math.Round(CDbl(Ctl(frm, "txtPerMonthPayment").Text), 2))
        Assert.Equal("240月", Ctl(frm, "txtDebtPeriod").Text)
        ' The first month's interest is the loan times the monthly rate: 500000 * 0.049 / 12.
        Assert.Equal(2041.67, Math.Round(CDbl(Ctl(frm, "txtPerMonthPaymentInterest").Text), 2))

        ' The same form is reused: only the rate is cleared, so the refusal comes from the empty
        ' rate alone.
        Answering(Sub()
                      SetText(frm, "txtDebtRate", "")
                      Click(frm, "CmdCalculate")
                  End Sub)
        Assert.Contains("请输入利率", Messages)

        ' The purchase costs: a turnover of 100 pays 0.3% brokerage, 0.3.
        Answering(Sub()
                      ' The purchase-cost fields sit on another tab page; that page is selected
                      ' before its boxes are filled and its button is clicked.
                      CType(Ctl(frm, "tpDebtCalc"), TabControl).SelectedTab = CType(Ctl(frm, "tpTaxCalc"), TabPage)
                      SetText(frm, "txtUnit", "1")
                      SetText(frm, "txtHouseSqare_1", "100")
                      Click(frm, "CmdCalc_3")
                  End Sub)
        Assert.Equal(0.3, CDbl(Ctl(frm, "txtGongZhengFee").Text))
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class BankCreditCardUseTests
    Inherits BankPartData

    <Fact>
    Public Sub ListsEachCreditCardWithItsUseAndTheTotal()
        AddBankData()
        ' The deposit editor stores the credit dates and days of every deposit, those on the 借记卡 too.
        Execute("update M_Bank_Save_Info set CreditUseStartDate = '2020-01-01', CreditExpireDate = '2099-12-31', CreditBillDay = 5, CreditRepaymentDay = 25")
        ' Opened as the home page's link opens it (a dialog), closed with its 離開 button.
        Dim frm As Frm_Bank_CreditCardUseInfo = DefaultForm(Of Frm_Bank_CreditCardUseInfo)()
        ' The form is opened as a modal dialog, so this callback, keyed by the form's name, clicks
        ' its close button once it is shown and lets Show_Form_Popup return.
        WhenShown(frm.Name) = Sub(f) Click(f, "CmdClose")
        Answering(Sub() PIFunc.Show_Form_Popup(frm))
        Assert.Empty(Messages)
        Dim dv As DataGridView = Grid(frm, "DataView")
        ' Both deposits now carry credit dates, yet only one card row plus the 合計 row appear, so
        ' only the 信用卡 card is listed.
        Assert.Equal(2, dv.RowCount)
        Assert.Equal("6225880011112222", dv.Rows(0).Cells(1).Value)
        Assert.Equal("张三", dv.Rows(0).Cells(6).Value)
        ' Column 11 holds the card's 存入 amount (100) and column 12 its 取出 amount (300).
        Assert.Equal(100.0, CDbl(dv.Rows(0).Cells(11).Value))
        Assert.Equal(300.0, CDbl(dv.Rows(0).Cells(12).Value))
        Assert.Equal("合計", dv.Rows(1).Cells(1).Value)
        Assert.Equal(300.0, CDbl(dv.Rows(1).Cells(12).Value))
        ' Column 13 of the total row is 300 − 100 = 200, what is left out after the repayment.
        Assert.Equal(200.0, CDbl(dv.Rows(1).Cells(13).Value))
    End Sub
End Class

<Collection("Database")>
Public Class BankSaveAnalysisTests
    Inherits BankPartData

    <Fact>
    Public Sub TotalsDepositsBySaveTypeAndRefusesAReversedPeriod()
        AddBankData()
        Dim frm As New Frm_Bank_Save_Analysis()
        Answering(Sub()
                      frm.Show()
                      Check(frm, "rbSaveTypeAnalysis")
                      Click(frm, "CmdAnalysis")
                  End Sub)
        Dim dv As DataGridView = Grid(frm, "DataView")
        ' One row per save type: 活期 with 1000 and 整存整取 with 2000. The row order is not fixed, so
        ' the values are read through a dictionary.
        Assert.Equal(2, dv.RowCount)
        Dim totals As New Dictionary(Of String, Double)
        For Each r As DataGridViewRow In dv.Rows
            totals(CStr(r.Cells(0).Value)) = CDbl(r.Cells(1).Value)
        Next
        Assert.Equal(1000.0, totals("活期"))
        Assert.Equal(2000.0, totals("整存整取"))
        Dim chart As Chart = CType(Ctl(frm, "DataPivotChart"), Chart)
        ' The chart has one point per save type, matching the two grid rows.
        Assert.Equal(2, chart.Series(0).Points.Count)

        Answering(Sub()
                      ' The start year and month are set a year after the end year and month, so
                      ' the period is reversed and the analysis must refuse it.
                      CType(Ctl(frm, "dtpStartYear"), DateTimePicker).Value = Today
                      CType(Ctl(frm, "dtpStartMonth"), DateTimePicker).Value = Today
                      CType(Ctl(frm, "dtpEndYear"), DateTimePicker).Value = Today.AddYears(-1)
                      CType(Ctl(frm, "dtpEndMonth"), DateTimePicker).Value = Today.AddYears(-1)
                      Click(frm, "CmdAnalysis")
                  End Sub)
        Assert.Contains("搜索起始日期不能晚于搜索截止日期！", Messages)
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class BankWithdrawAnalysisTests
    Inherits BankPartData

    <Fact>
    Public Sub TotalsCashAndTransferWithdrawalsByMonth()
        AddBankData()
        Dim frm As New Frm_Bank_Withdraw_Analysis()
        Answering(Sub()
                      frm.Show()
                      Check(frm, "rbDateAnalysis")
                      Click(frm, "CmdAnalysis")
                  End Sub)
        Dim dv As DataGridView = Grid(frm, "DataView")
        ' One month and the total row: 300 + 100 without a transfer account, 500 with one.
        Assert.Equal(2, dv.RowCount)
        ' The month cell holds the month number without a leading zero, as CStr(Today.Month) gives
        ' it.
        Assert.Equal(CStr(Today.Month), CStr(dv.Rows(0).Cells(0).Value))
        Assert.Equal(400.0, CDbl(dv.Rows(0).Cells(1).Value))
        Assert.Equal(500.0, CDbl(dv.Rows(0).Cells(2).Value))
        Assert.Equal("合计", dv.Rows(1).Cells(0).Value)
        Dim chart As Chart = CType(Ctl(frm, "DataPivotChart"), Chart)
        ' Three series are drawn; series 0 carries the cash figure, 400.
        Assert.Equal(3, chart.Series.Count)
        Assert.Equal(400.0, chart.Series(0).Points(0).YValues(0))

        ' The detail opens the withdrawal manager on the same period.
        Answering(Sub() Click(frm, "CmdViewDetail"))
        ' The detail button opens the manager's default instance, so the test reaches that same
        ' form through DefaultForm.
        Dim mgr As Form = DefaultForm(Of Frm_Bank_Withdraw_Mgr)()
        ' The manager's start picker is set to the first day of the analysed month.
        Assert.Equal(New Date(Today.Year, Today.Month, 1), CType(Ctl(mgr, "tstapTime"), DateTimePicker).Value.Date)
        Assert.Equal(3, Grid(mgr, "dgvList").RowCount)
        mgr.Close()

        ' By operate type two rows have cash, 300 (取出) and 100 (存入): the 合计 is their sum.
        Answering(Sub()
                      Check(frm, "rbOperateTypeAnalysis")
                      Click(frm, "CmdAnalysis")
                  End Sub)
        ' Two operate-type rows, 取出 and 存入, plus the 合计 row.
        Assert.Equal(3, dv.RowCount)
        Assert.Equal("合计", dv.Rows(2).Cells(0).Value)
        Assert.Equal(400.0, CDbl(dv.Rows(2).Cells(1).Value))

        ' By transfer account: 400 without one and 500 to 6217000011, and the 合计 of the amounts.
        Answering(Sub()
                      Check(frm, "rbTransferAccountNoAnalysis")
                      Click(frm, "CmdAnalysis")
                  End Sub)
        Assert.Equal(3, dv.RowCount)
        Assert.Equal("合计", dv.Rows(2).Cells(0).Value)
        ' 400 + 500 = 900: the total counts both the rows without a transfer account and the row
        ' with one.
        Assert.Equal(900.0, CDbl(dv.Rows(2).Cells(1).Value))
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class BankWithdrawManagerTests
    Inherits BankPartData

    <Fact>
    Public Sub ListsTheWithdrawalsOfThePeriodAndRefusesAReversedPeriod()
        AddBankData()
        Dim frm As New Frm_Bank_Withdraw_Mgr()
        ' Showing the manager loads the current period at once, before any query click, so all
        ' three withdrawals are listed.
        Answering(Sub() frm.Show())
        Dim dv As DataGridView = Grid(frm, "dgvList")
        Assert.Equal(3, dv.RowCount)
        Dim amounts As New List(Of Double)
        For Each r As DataGridViewRow In dv.Rows
            ' Column 16 is the amount; the row order is not fixed, so the amounts are sorted
            ' before the comparison.
            amounts.Add(CDbl(r.Cells(16).Value))
        Next
        amounts.Sort()
        Assert.Equal(New Double() {100, 300, 500}, amounts.ToArray())

        Answering(Sub()
                      ' The end date is ten days before the start date, so the query must refuse
                      ' it with its message.
                      CType(Ctl(frm, "tstapTime"), DateTimePicker).Value = Today
                      CType(Ctl(frm, "dtpBillTime"), DateTimePicker).Value = Today.AddDays(-10)
                      Click(frm, "btnQuery")
                  End Sub)
        Assert.Contains("개시일이 종료일보다 큽니다.", Messages)
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class CreditCardRepaymentTipTests
    Inherits FreshDatabase

    <Fact>
    Public Sub ShowsTheReminderAndStoresTheAcknowledgement()
        Dim frm As New Frm_CreditCardHuanKuan_Tip()
        ' The reminder text is set before Show, so the form must copy it into its text box while
        ' loading.
        frm.strMsgForCreditCardHuanKuan = "招商银行 6225880011112222 应还 200"
        Answering(Sub()
                      frm.Show()
                      Assert.Equal(frm.strMsgForCreditCardHuanKuan, frm.rtbDataView.Text)
                      ' Checking the box and then closing the form is what stores the
                      ' acknowledgement.
                      frm.cbIKnowForCreditCardHuanKuan.Checked = True
                      frm.Close()
                  End Sub)
        Assert.Equal("cbIKnowForCreditCardHuanKuan", CStr(Scalar("select Field_Name from M_Sys_Info where Field_Name = 'cbIKnowForCreditCardHuanKuan'")))
        ' The stored value must parse as a date, and the setting row is keyed by the checkbox's
        ' name.
        Assert.True(IsDate(Scalar("select Filed_Value from M_Sys_Info where Field_Name = 'cbIKnowForCreditCardHuanKuan'")))
    End Sub
End Class
