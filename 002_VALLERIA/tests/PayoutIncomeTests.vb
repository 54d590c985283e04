Imports System.Reflection
Imports VALLERIA

' Part "payout and income entry, subjects and their warnings": one test per job, through the
' forms' own handlers on a database made from the schema (FreshDatabase). Message boxes are
' answered with Yes/OK and their texts recorded (Answering).


<Collection("Database")>
Public Class IncomeEntryTests
    Inherits FreshDatabase

    ''' <summary>
    ''' Fills every field the income save reads with fixed values. Only the subject id and the
    ''' amount vary, so an empty subject id drives the refusal.
    ''' </summary>
    Private Sub FillIncome(ByVal frm As Frm_Income_Edit, ByVal subjectId As String, ByVal amount As String)
        CType(Ctl(frm, "dtpIncomeDate"), DateTimePicker).Value = DateSerial(2024, 3, 5)
        SetText(frm, "cmb_Object", "工资")
        SetText(frm, "txt_ID", subjectId)
        SetText(frm, "txt_SID", "工资收入")
        SetText(frm, "txtAmt", amount)
        SetText(frm, "txt_managerR", "1")
        SetText(frm, "cmb_wayRemark", "元")
        SetText(frm, "cmb_Project_type", "公司")
        Dim member As ComboBox = CType(Ctl(frm, "cmb_ProjectCenter"), ComboBox)
        ' The member list's data source is cleared first, since the Items of a bound ComboBox
        ' cannot be changed. The single added item then makes SelectedIndex 0 pick it, whatever
        ' the form loaded.
        member.DataSource = Nothing
        member.Items.Clear()
        member.Items.Add("张三")
        member.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub AddsAnIncomeAndRefusesOneWithoutSubject()
        Execute("insert into M_Sys_Family (Member_Id, Member_Name, Enable_Flag) values ('1', '张三', 1)")
        Dim frm As New Frm_Income_Edit()
        frm.IncomeId = ""
        Answering(Sub()
                      frm.Show()
                      ' With no subject id the save is refused, so no income row is written.
                      FillIncome(frm, "", "120")
                      Click(frm, "cmd_OK")
                  End Sub)
        Assert.Equal(0, CInt(Scalar("select count(*) from M_Income")))
        Answering(Sub()
                      ' Two saves on the same open editor, 120 then 80, each add a row for subject
                      ' SR_01 and for the member inserted above with Member_Id 1.
                      FillIncome(frm, "SR_01", "120")
                      Click(frm, "cmd_OK")
                      FillIncome(frm, "SR_01", "80")
                      Click(frm, "cmd_OK")
                  End Sub)
        frm.Close()
        Assert.Equal(2, CInt(Scalar("select count(*) from M_Income where Item_Id='SR_01' and Member_Id='1'")))
        ' Summing Amt*Amount over both rows gives 200 here, which is 120 + 80.
        Assert.Equal(200.0, CDbl(Scalar("select sum(Amt*Amount) from M_Income")))
    End Sub
End Class

<Collection("Database")>
Public Class IncomeManagerTests
    Inherits FreshDatabase

    <Fact>
    Public Sub ListsThePeriodAndDeletesTheSelectedIncome()
        ' Both incomes are dated today, so the manager's opening period lists them, as the two-row
        ' check needs.
        Execute("insert into M_Income (Income_Id, Income_Date, Project, Item_Id, Amt, Amount, Member_Id, Is_Auto) values ('IN1', '" & Format(Today, "yyyy-MM-dd") & "', '工资', 'SR_01', 100, 1, '', 0)")
        Execute("insert into M_Income (Income_Id, Income_Date, Project, Item_Id, Amt, Amount, Member_Id, Is_Auto) values ('IN2', '" & Format(Today, "yyyy-MM-dd") & "', '奖金', 'SR_02', 50, 2, '', 0)")
        Dim frm As New Frm_Income_Mgr()
        Dim grid As DataGridView = Nothing
        Try
            ' A user without the delete right (Frm_Income_Mgr.ToolStripButton1) is refused.
            SharedState.LoginName = "guest"
            Answering(Sub()
                          frm.Show()
                          grid = CType(Ctl(frm, "dgData"), DataGridView)
                          Assert.Equal(2, grid.RowCount)
                          grid.ClearSelection()
                          grid.Rows(1).Selected = True
                          ' Clicked inside Answering, so the refusal's message box is answered and
                          ' its text kept for the check after the block.
                          Click(frm, "ToolStripButton1")
                      End Sub)
            Assert.Contains("没有权限操作", Messages)
            Assert.Equal(2, CInt(Scalar("select count(*) from M_Income")))
            ' The same open window is reused; switching the login is enough for the next delete to
            ' be allowed.
            SharedState.LoginName = SharedState.AdminAccount
            Answering(Sub()
                          ' The id is read before the delete, so the later check looks for exactly
                          ' the removed row.
                          Dim id As String = CStr(grid.Rows(1).Cells(0).Value)
                          grid.ClearSelection()
                          grid.Rows(1).Selected = True
                          Click(frm, "ToolStripButton1")
                          ' The grid drops the deleted row at once, without the window being
                          ' reopened.
                          Assert.Equal(1, grid.RowCount)
                          Assert.Equal(0, CInt(Scalar("select count(*) from M_Income where Income_Id='" & id & "'")))
                      End Sub)
            Assert.Equal(1, CInt(Scalar("select count(*) from M_Income")))
        Finally
            ' LoginName is shared state, so Finally clears it whatever the outcome, which keeps
            ' later tests from running as guest or admin.
            SharedState.LoginName = ""
            frm.Close()
        End Try
    End Sub
End Class

<Collection("Database")>
Public Class PayoutManagerTests
    Inherits FreshDatabase

    ' The search button stops on the status line's hidden texts (clsPayoutInfo), so the filter is
    ' run as the search runs it: 金额 100 - 500 lists the payouts between the two.
    <Fact>
    Public Sub FiltersThePayoutsByTheAmountRange()
        ' Four payouts of 50, 150, 300 and 900 get ids built from their amounts. 50 lies below 100
        ' and 900 lies above 500, so P150 and P300 remain.
        For Each amt As String In New String() {"50", "150", "300", "900"}
            Execute("insert into M_Payout (Payout_Id, Payout_Date, Project, Item_Id, Amt, Amount, Member_Id, Is_Auto) values ('P" & amt & "', '" & Format(Today, "yyyy-MM-dd") & "', '伙食', 'ZC_01', " & amt & ", 1, '', 0)")
        Next
        Dim frm As New Frm_Payout_Mgr()
        Answering(Sub()
                      frm.Show()
                      CType(Ctl(frm, "chkToDate"), CheckBox).Checked = False
                      SetText(frm, "txtTypeFrom", "100")
                      SetText(frm, "txtTypeTo", "500")
                      Run(frm, "GetQueryResult", Run(frm, "Build_Filter_String"))
                  End Sub)
        ' The first entry that Cells returns is skipped, and the first field of each other entry
        ' gives the id. The join's order must match the expected text, with P150 before P300.
        Dim ids As String = String.Join(",", Cells(frm, "dgvPayout").Skip(1).Select(Function(r) r(0)))
        frm.Close()
        Assert.Equal("P150,P300", ids)
    End Sub
End Class

<Collection("Database")>
Public Class SubjectTests
    Inherits FreshDatabase

    <Fact>
    Public Sub AddsASubjectUnderItsTypeAndRefusesAnEmptyName()
        Dim frm As New Frm_Subject_Edit()
        ' An empty ItemId opens the editor for a new subject, as the count rising by one shows.
        frm.ItemId = ""
        Answering(Sub()
                      frm.Show()
                      ' The parent is set to the payout root ZC in both fields, and the stored
                      ' Parent_Item_Id checked at the end comes from here.
                      SetText(frm, "txtParentSubjectId", "ZC")
                      SetText(frm, "txtParentSubject", "支出")
                      SetText(frm, "txtSubject", "")
                      Click(frm, "CmdSaveContinue")
                  End Sub)
        Assert.Contains("科目名称必须填写!", Messages)
        ' Counted after the refusal and before the good save, so the check needs only a rise by
        ' one, whatever rows the schema holds.
        Dim before As Integer = CInt(Scalar("select count(*) from M_Sys_Item"))
        Answering(Sub()
                      SetText(frm, "txtSubject", "伙食费")
                      SetText(frm, "txtSortHeight", "1")
                      SetText(frm, "txtMaxValue", "500")
                      Click(frm, "CmdSaveContinue")
                  End Sub)
        frm.Close()
        Assert.Equal(before + 1, CInt(Scalar("select count(*) from M_Sys_Item")))
        Assert.Equal("ZC", Scalar("select Parent_Item_Id from M_Sys_Item where Item_Name='伙食费'"))
    End Sub

    <Fact>
    Public Sub SubjectWarningAcknowledgedTurnsTheWarningOff()
        ' A payout subject marked as warned with Warned_Flag 1, the state the acknowledgement must
        ' clear.
        Execute("insert into M_Sys_Item (Item_Id, Item_Name, Parent_Item_Id, Item_Type_Id, Max_Value, Sort_Height, Warned_Flag, Enable_Flag) values ('ZC_99', '测试', 'ZC', 'ZC', 0, 1, 1, 0)")
        Dim frm As New Frm_Subject_Warning()
        ' Shown without Answering, so this confirm path is expected to raise no message box.
        frm.Show()
        ' The subject id is typed after Show, so the confirm reads it from the box at click time.
        SetText(frm, "txtSubjectId", "ZC_99")
        CType(Ctl(frm, "cbIKnow"), CheckBox).Checked = True
        Click(frm, "CmdConfirm")
        Assert.False(CBool(Scalar("select Warned_Flag from M_Sys_Item where Item_Id='ZC_99'")))
    End Sub

    <Fact>
    Public Sub BudgetWarningAcknowledgedTurnsTheBudgetWarningOff()
        ' Budget B1 on ZC_99 runs over March 2024 and is marked warned.
        Execute("insert into M_Budget_Info (Budget_Id, Budget_Name, Item_Id, Amt, Period, Start_Date, End_Date, Warned_Flag, Enable_Flag) values ('B1', '伙食', 'ZC_99', 100, '月', '2024-03-01', '2024-03-31', 1, 1)")
        Dim frm As New Frm_Budget_Warning()
        frm.Show()
        SetText(frm, "txtSubjectId", "ZC_99")
        ' gConn gets 5 March 2024, a day inside B1's range from Start_Date to End_Date.
        frm.gConn = DateSerial(2024, 3, 5)
        CType(Ctl(frm, "cbIKnow"), CheckBox).Checked = True
        Click(frm, "CmdConfirm")
        Assert.False(CBool(Scalar("select Warned_Flag from M_Budget_Info where Budget_Id='B1'")))
    End Sub
End Class

<Collection("Database")>
Public Class SubjectManagerTests
    Inherits FreshDatabase

    <Fact>
    Public Sub ListsFiltersAndDeletesSubjects()
        ' One income subject, SR_01, and one payout subject, ZC_01, are inserted. The grid's four
        ' rows include two not inserted here, and every count below is against that list.
        Execute("insert into M_Sys_Item (Item_Id, Item_Name, Parent_Item_Id, Item_Remark, Item_Type_Id, Max_Value, Sort_Height, Warned_Flag, Enable_Flag) values ('SR_01', '工资', 'SR', '', 'SR', 0, 1, 0, 1)")
        Execute("insert into M_Sys_Item (Item_Id, Item_Name, Parent_Item_Id, Item_Remark, Item_Type_Id, Max_Value, Sort_Height, Warned_Flag, Enable_Flag) values ('ZC_01', '伙食费', 'ZC', '', 'ZC', 500, 1, 0, 1)")
        Dim frm As New Frm_Subject()
        Try
            SharedState.LoginName = SharedState.AdminAccount
            Answering(Sub()
                          frm.Show()
                          Dim grid As DataGridView = CType(Ctl(frm, "ResultGrid"), DataGridView)
                          Assert.Equal(4, grid.RowCount)
                          Assert.Equal("科目编号", CStr(grid.Columns(0).HeaderCell.Value))
                          ' The type filter: only the payout subjects.
                          CType(Ctl(frm, "ComboBox1"), ComboBox).Text = "支出"
                          ' Button3 runs the search on the type chosen in ComboBox1, which leaves
                          ' the two payout rows.
                          Click(frm, "Button3")
                          Assert.Equal(2, grid.RowCount)
                          ' Clearing the conditions lists all again; the search finds a name.
                          Click(frm, "Button1")
                          Assert.Equal(4, grid.RowCount)
                          SetText(frm, "TextBox2", "伙食")
                          ' The name search matches part of a name: 伙食 finds 伙食费 and nothing else.
                          Click(frm, "Button3")
                          Assert.Equal(1, grid.RowCount)
                          Assert.Equal("ZC_01", CStr(grid.Rows(0).Cells(0).Value))
                          grid.ClearSelection()
                          grid.Rows(0).Selected = True
                          ' ToolButton3 deletes the selected subject; the checks after the block
                          ' show that only ZC_01 was removed.
                          Click(frm, "ToolButton3")
                      End Sub)
            Assert.Equal(0, CInt(Scalar("select count(*) from M_Sys_Item where Item_Id='ZC_01'")))
            Assert.Equal(1, CInt(Scalar("select count(*) from M_Sys_Item where Item_Id='SR_01'")))
        Finally
            SharedState.LoginName = ""
            frm.Close()
        End Try
    End Sub
End Class

<Collection("Database")>
Public Class DataTipTests
    Inherits FreshDatabase

    <Fact>
    Public Sub ShowsTheIncomesOfThePeriod()
        ' IN1 is today with Amt 100 and Amount 2, IN2 is in 2001, and IN3 is four days back. The
        ' 200 asserted later is IN1's 100 × 2.
        Execute("insert into M_Income (Income_Id, Income_Date, Project, Item_Id, Amt, Amount, Is_Auto) values ('IN1', '" & Format(Today, "yyyy-MM-dd") & "', '工资', 'SR_01', 100, 2, 0)")
        Execute("insert into M_Income (Income_Id, Income_Date, Project, Item_Id, Amt, Amount, Is_Auto) values ('IN2', '2001-01-01', '旧账', 'SR_01', 9, 1, 0)")
        Execute("insert into M_Income (Income_Id, Income_Date, Project, Item_Id, Amt, Amount, Is_Auto) values ('IN3', '" & Format(Today.AddDays(-4), "yyyy-MM-dd") & "', '四天前', 'SR_01', 7, 1, 0)")
        Dim frm As New Frm_Data_Tip()
        frm.Open_Tip_Parent_From_Name = "Frm_Income_Mgr"
        ' Shown without Answering. The text at opening covers the default period, which holds
        ' today's IN1 but not the 2001 row.
        frm.Show()
        Application.DoEvents()
        Dim text As String = CType(Ctl(frm, "rtbDataView"), RichTextBox).Text
        ' 上周 goes back seven days. (Mono raises no TextChanged for a drop-down list's choice: the
        ' handler the change runs is called.)
        CType(Ctl(frm, "txtInputPeriod"), ComboBox).SelectedItem = "上周"
        Run(frm, "txtfillData", frm, EventArgs.Empty)
        Dim lastWeek As String = CType(Ctl(frm, "rtbDataView"), RichTextBox).Text
        frm.Close()
        ' IN3, four days back, lies within the seven days that 上周 covers.
        Assert.Contains("四天前", lastWeek)
        Assert.Contains("工资", text)
        Assert.Contains("200", text)
        Assert.DoesNotContain("旧账", text)
    End Sub
End Class

<Collection("Database")>
Public Class PayoutInputTipTests
    Inherits FreshDatabase

    <Fact>
    Public Sub RemembersThatTheUserKnows()
        Dim frm As New Frm_Payout_Input_Tip()
        frm.Show()
        CType(Ctl(frm, "cbIKnow"), CheckBox).Checked = True
        Click(frm, "CmdConfirm")
        ' The stored value is "cbIKnow=" with today's date in CStr's culture form and a closing
        ' semicolon, unlike the yyyy-MM-dd date the holiday warnings store.
        Assert.Equal("cbIKnow=" & CStr(Today) & ";", CStr(Scalar("select Filed_Value from M_Sys_Info where Field_Name='cbIKnow'")))
    End Sub
End Class
