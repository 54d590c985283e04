Imports System.Reflection
Imports VALLERIA

' Part "bank cards, deposits, transfers, interest and currency": one test per job, through the forms'
' own handlers and methods on a database made from the schema (FreshDatabase). Message boxes are
' answered with Yes/OK and their texts recorded (Answering); a modal window the code opens is filled
' while it is shown (WhenShown). The lists read the M_Sql_Table rows BankCardQuery, BankSaveQuery,
' BankCardNoList, BankLiveAccountList and Bank_Account_No_Info.


' A family member, and two cards entered through the card editor.
Public MustInherit Class BankSavePartData
    Inherits FreshDatabase

    Protected Sub AddMember()
        Execute("insert into M_Sys_Family (Member_Id, Member_Name, Enable_Flag) values ('1', '张三', 1)")
    End Sub

    ' The program's folder (Db_Is_Ready looks for DB\HKSDB.jaltazo there) and the user admin, who holds
    ' every right.
    Protected Sub New()
        MyBase.New()
        SharedState.GlobalDefinitions.AppPath = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
        SharedState.GlobalDefinitions.LoginName = "admin"
    End Sub

    ' Enters one card through the editor, set up as Open_Add_Form sets it up (just behind its login
    ' check), and saves it with 保存并关闭.
    Protected Sub AddCard(ByVal mgr As Frm_Bank_Card_Mgr, ByVal cardNo As String, ByVal cardType As String, ByVal bank As String)
        Dim ed As New Frm_Bank_Card_Edit()
        ed.CardId = ""
        ed.MyParentForm = mgr
        ed.isOpenedFromMainMgr = True
        Answering(Sub()
                      ed.Show()
                      ed.txtCardNo.Text = cardNo
                      ed.txtCardType.Text = cardType
                      ed.txtBankName.Text = bank
                      ed.txtBankAddress.Text = bank & "营业部"
                      ed.txtCardPerson.Text = "张三"
                      ed.CmdSaveClose.PerformClick()
                  End Sub)
    End Sub

    Protected Function CardMgr() As Frm_Bank_Card_Mgr
        Dim mgr As New Frm_Bank_Card_Mgr()
        Answering(Sub() mgr.Show())
        Return mgr
    End Function
End Class

<Collection("Database")>
Public Class BankCardTests
    Inherits BankSavePartData

    <Fact>
    Public Sub AddsListsModifiesAndDeletesCardsAndRefusesAnEmptyCardNumber()
        AddMember()
        Dim mgr As Frm_Bank_Card_Mgr = CardMgr()
        mgr.cbDateInclude.Checked = False
        AddCard(mgr, "6222020200112233", "借记卡", "工商银行")
        AddCard(mgr, "6225880011112222", "信用卡", "招商银行")
        Assert.Equal(2, mgr.DataView.RowCount)
        Dim cardNos As New List(Of String)
        For Each r As DataGridViewRow In mgr.DataView.Rows
            cardNos.Add(CStr(r.Cells(4).Value))
        Next
        Assert.Contains("6222020200112233", cardNos)
        Assert.Contains("6225880011112222", cardNos)

        ' An empty card number is refused: a message, and nothing is saved.
        Messages.Clear()
        Dim bad As New Frm_Bank_Card_Edit()
        bad.CardId = ""
        bad.MyParentForm = mgr
        bad.isOpenedFromMainMgr = True
        Answering(Sub()
                      bad.Show()
                      bad.txtCardNo.Text = ""
                      bad.txtBankName.Text = "农业银行"
                      bad.CmdSaveClose.PerformClick()
                      bad.Close()
                  End Sub)
        Assert.NotEmpty(Messages)
        Assert.Equal(2L, CLng(Scalar("select count(*) from M_Sys_Bank")))

        ' Modify the first card through the editor the manager's modify opens.
        Dim id As String = CStr(mgr.DataView.Rows(0).Cells(0).Value)
        Dim ed2 As New Frm_Bank_Card_Edit()
        ed2.CardId = id
        ed2.MyParentForm = mgr
        ed2.isOpenedFromMainMgr = True
        Answering(Sub()
                      ed2.Show()
                      ed2.txtBankName.Text = "中国银行"
                      ed2.CmdSaveClose.PerformClick()
                  End Sub)
        Assert.Equal("中国银行", CStr(Scalar("select Bank_Name from M_Sys_Bank where Card_Id = '" & id & "'")))

        ' Delete the selected card.
        Answering(Sub()
                      mgr.DataView.Rows(0).Selected = True
                      mgr.DataToolDelete.PerformClick()
                  End Sub)
        Assert.Equal(1L, CLng(Scalar("select count(*) from M_Sys_Bank")))
        Assert.Equal(1, mgr.DataView.RowCount)
        mgr.Close()
    End Sub

    <Fact>
    Public Sub GivesTheCardNumberOfACardId()
        Execute("insert into M_Sys_Bank (Card_Id, Card_No, Card_Type, Bank_Name) values ('2', '6222020200112233', '借记卡', '工商银行')")
        Assert.Equal("6222020200112233", CStr(New clsBankCard().Get_Bank_Card_No_Info("2")))
    End Sub
End Class

<Collection("Database")>
Public Class BankDepositTests
    Inherits BankSavePartData

    ' Enters one deposit through the editor, opened as Open_Add_Form opens it (just behind its
    ' licence gate): the type and period fill in the rate, which is checked, not typed.
    Private Sub AddDeposit(ByVal mgr As Frm_Bank_Save_Mgr, ByVal card As String, ByVal saveType As String, ByVal period As String, ByVal amount As String, ByVal rate As String)
        Dim ed As Frm_Bank_Save_Edit = DefaultForm(Of Frm_Bank_Save_Edit)()
        ed.AccountId = ""
        ed.MyParentForm = mgr
        ed.isOpenedFromMainMgr = True
        Dim shownRate As String = Nothing
        WhenShown("Frm_Bank_Save_Edit") = Sub(f)
                                              ed.txtCardNo.Text = card
                                              ed.txtSaveType.Text = saveType
                                              ed.txtSavePeriod.Text = period
                                              ed.txtPrincipalAmt.Text = amount
                                              shownRate = ed.txtYearRate.Text
                                              ed.CmdSaveClose.PerformClick()
                                              If ed.Visible Then ed.Close()
                                          End Sub
        Answering(Sub() FormManagement.FormRoutines.ShowFormModalOrModeless(ed))
        Assert.Equal(rate, shownRate)
    End Sub

    ' Deleting a deposit runs another product's given code (the related-record check names tables
    ' this program has not): not tested.
    <Fact>
    Public Sub AddsListsModifiesAndSearchesDepositsAndRefusesAnEmptyAmount()
        AddMember()
        Dim cards As Frm_Bank_Card_Mgr = CardMgr()
        AddCard(cards, "6222020200112233", "借记卡", "工商银行")
        AddCard(cards, "6225880011112222", "借记卡", "招商银行")
        cards.Close()

        Dim mgr As New Frm_Bank_Save_Mgr()
        Answering(Sub() mgr.Show())
        mgr.cbDateInclude.Checked = False
        AddDeposit(mgr, "工商银行-借记卡-6222020200112233", "整存整取", "1年存期", "10000", "0.0175")
        AddDeposit(mgr, "招商银行-借记卡-6225880011112222", "活期", "1年存期", "2000", "0.0035")
        ' The editor's own boxes (confirm, saved) have blank texts here; an error box shows its message.
        Assert.Empty(Messages.Where(Function(m) m <> ""))
        Answering(Sub() mgr.GetDataFromDb())
        Assert.Equal(2, mgr.DataView.RowCount)
        ' Column 21 holds the value at maturity: 10000 at 1.75% for 12 months gives 10175.
        Dim fixedRow As DataGridViewRow = mgr.DataView.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(13).Value) = "整存整取")
        Assert.Equal(10175.0, Math.Round(CDbl(fixedRow.Cells(21).Value), 2))

        ' Modify, opened as the manager's Open_Modify_Form opens it: the card and account number show,
        ' and a changed principal is saved with the stored account number and card.
        Dim stored As String = CStr(Scalar("select Account_No || ':' || Card_Id from M_Bank_Save_Info where Save_Type = '整存整取'"))
        Dim shownCard As String = Nothing, shownAccount As String = Nothing
        mgr.DataView.ClearSelection()
        fixedRow.Selected = True
        WhenShown("Frm_Bank_Save_Edit") = Sub(f)
                                              Dim ed As Frm_Bank_Save_Edit = CType(f, Frm_Bank_Save_Edit)
                                              shownCard = ed.txtCardNo.Text
                                              shownAccount = ed.txtAccountNo.Text
                                              ed.txtPrincipalAmt.Text = "12000"
                                              ed.CmdSaveClose.PerformClick()
                                              If ed.Visible Then ed.Close()
                                          End Sub
        Answering(Sub() mgr.Open_Modify_Form())
        WhenShown.Remove("Frm_Bank_Save_Edit")
        Assert.Equal("工商银行-借记卡-6222020200112233", shownCard)
        Assert.Equal(stored, shownAccount & ":" & CStr(Scalar("select Card_Id from M_Sys_Bank where Card_No = '6222020200112233'")))
        Assert.Equal(stored, CStr(Scalar("select Account_No || ':' || Card_Id from M_Bank_Save_Info where Principal_Amt = 12000")))
        Assert.Empty(Messages.Where(Function(m) m <> ""))

        ' Search by deposit type.
        Answering(Sub()
                      mgr.txtSaveType.Text = "活期"
                      mgr.CmdQuery.PerformClick()
                  End Sub)
        Assert.Equal(1, mgr.DataView.RowCount)

        ' An empty amount is refused with a message and saves nothing.
        Messages.Clear()
        Dim bad As New Frm_Bank_Save_Edit()
        bad.AccountId = ""
        bad.MyParentForm = mgr
        bad.isOpenedFromMainMgr = True
        Answering(Sub()
                      bad.Show()
                      bad.txtCardNo.Text = "工商银行-借记卡-6222020200112233"
                      bad.txtSaveType.Text = "整存整取"
                      bad.txtSavePeriod.Text = "1年存期"
                      bad.txtPrincipalAmt.Text = ""
                      bad.CmdSaveClose.PerformClick()
                      bad.Close()
                  End Sub)
        Assert.NotEmpty(Messages)
        Assert.Equal(2L, CLng(Scalar("select count(*) from M_Bank_Save_Info")))

        mgr.Close()
    End Sub
End Class

<Collection("Database")>
Public Class BankTransferLiveTests
    Inherits BankSavePartData

    <Fact>
    Public Sub TransfersAFixedDepositIntoTheLiveAccountOfTheCard()
        AddMember()
        Dim cards As Frm_Bank_Card_Mgr = CardMgr()
        AddCard(cards, "6222020200112233", "借记卡", "工商银行")
        cards.Close()
        Dim cardId As String = CStr(Scalar("select Card_Id from M_Sys_Bank"))
        Execute("insert into M_Bank_Save_Info (Account_Id, Account_No, Card_Id, Coin_Type, Save_Type, Principal_Amt, PMT_Amt, Year_Rate, Valid_Date, Save_Period, Is_Auto_Transfer_Save, Enable_Flag) values " &
                "('M_Bank_Save_Info1', '62220202001122330000000001', '" & cardId & "', '人民币', '活期', 500, 0, 0.0035, '" & Format(Today.AddYears(-1), "yyyy-MM-dd") & "', 12, 0, 1)")
        Execute("insert into M_Bank_Save_Info (Account_Id, Account_No, Card_Id, Coin_Type, Save_Type, Principal_Amt, PMT_Amt, Year_Rate, Valid_Date, Save_Period, Is_Auto_Transfer_Save, Enable_Flag) values " &
                "('M_Bank_Save_Info2', '62220202001122330000000002', '" & cardId & "', '人民币', '整存整取', 10000, 0, 0.0175, '" & Format(Today.AddMonths(-6), "yyyy-MM-dd") & "', 12, 0, 1)")

        ' The deposit editor shows the fixed deposit and its figures; the transfer window gets them as
        ' Btn_Transfer_Click hands them on (just behind its login check).
        Dim ed As New Frm_Bank_Save_Edit()
        ed.AccountId = "M_Bank_Save_Info2"
        Answering(Sub() ed.Show())
        Dim tr As New Frm_Bank_Transfer_Live()
        tr.AccountId = ed.AccountId
        tr.dtpValidDate.Value = ed.dtpValidDate.Value
        For Each name As String In {"txtAccountNo", "txtCardNo", "txtCoinType", "txtCardType", "txtPerson", "txtBankName", "txtSaveType", "txtSavePeriod",
                                    "txtEndDate", "txtPrincipalAmt", "txtYearRate", "txtCurrentFV", "txtCurrentInterest", "txtCurrRealInterest"}
            SetText(tr, name, TextOf(ed, name))
        Next
        WhenShown("Frm_Bank_Transfer_Live") = Sub(f)
                                                  tr.txtCardNoLive.SelectedIndex = tr.txtCardNoLive.Items.Count - 1
                                                  tr.CmdConfirm.PerformClick()
                                                  If tr.Visible Then tr.Close()
                                              End Sub
        Answering(Sub() tr.ShowDialog())
        ' Before maturity the fixed deposit earns the live rate: the live account grows by more than
        ' the principal, the fixed deposit is closed and the interest is booked as an income.
        Assert.True(CDbl(Scalar("select Principal_Amt from M_Bank_Save_Info where Account_Id = 'M_Bank_Save_Info1'")) > 10500.0)
        Assert.False(CBool(Scalar("select Enable_Flag from M_Bank_Save_Info where Account_Id = 'M_Bank_Save_Info2'")))
        Assert.Equal(1L, CLng(Scalar("select count(*) from M_Income")))
        Answering(Sub() ed.Close())
    End Sub
End Class

<Collection("Database")>
Public Class BankForeignCurrencyTests
    Inherits FreshDatabase

    <Fact>
    Public Sub ConvertsTheAmountAtTheRateAndRefusesANegativeRate()
        Dim frm As New Frm_BankForeignCurrencyToRMB()
        frm.ForeignCurrencyAmt = "100"
        Answering(Sub()
                      frm.Show()
                      frm.txtExchangeRate.Text = "7.12345"
                  End Sub)
        Assert.Equal("100", frm.txtAmt.Text)
        Assert.Equal(712.345, CDbl(frm.txtResultAmt.Text))

        Answering(Sub() frm.txtExchangeRate.Text = "-1")
        Assert.Equal("", frm.txtResultAmt.Text)
        Assert.NotEmpty(Messages)
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class BankInterestCalculatorTests
    Inherits FreshDatabase

    <Fact>
    Public Sub CalculatesTheInterestOfAFixedDepositAndRefusesAnEmptyAmount()
        Dim frm As New Frm_Bank_Save_Interest_Calc()
        Answering(Sub()
                      frm.Show()
                      frm.txtSaveType.Text = "整存整取"
                      frm.txtSavePeriod.Text = "1年存期"
                      frm.txtAmt.Text = "10000"
                      frm.txtYearRate.Text = "0.0175"
                      frm.CmdCalculate.PerformClick()
                  End Sub)
        Assert.Equal(175.0, CDbl(frm.txtInterest.Text))

        Messages.Clear()
        Answering(Sub()
                      frm.txtAmt.Text = ""
                      frm.CmdCalculate.PerformClick()
                  End Sub)
        Assert.NotEmpty(Messages)
        Assert.Equal("", frm.txtInterest.Text)
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class BankSaveWarningTests
    Inherits FreshDatabase

    <Fact>
    Public Sub ShowsTheTipAndStoresTheDismissalOfToday()
        Dim frm As New Frm_Bank_Save_Warning()
        frm.Get_Bank_Save_Tip_Info_Str = "工商银行 6222020200112233 整存整取 10000 还有 3 天到期"
        Answering(Sub()
                      frm.Show()
                      frm.Activate()
                      Application.DoEvents()
                      Assert.Contains(frm.Get_Bank_Save_Tip_Info_Str, frm.rtbDataView.Text)
                      frm.cbIKnowBankSave.Checked = True
                      frm.Close()
                  End Sub)
        Assert.Equal(Format(Today, "yyyy-MM-dd"), Format(CDate(Scalar("select Filed_Value from M_Sys_Info where Field_Name = 'cbIKnowBankSave'")), "yyyy-MM-dd"))
    End Sub
End Class
