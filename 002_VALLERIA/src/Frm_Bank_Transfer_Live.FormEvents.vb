' Computes what a bank deposit is worth today and shows the interest, the tax, the net figures and
' the gap against interest already paid, each rounded to four places. Main reads the inputs from
' the form, uses the maturity date to pick a calculation through BankSaveInfo, and then derives
' every output from the one future value. OPEN_BANK_DEP parses the account combo text and fills in
' the saved value from a stored record. On load the form logs its opening and runs Init_Form
' before Main; on close it logs the closing and then calls DestroyObject.
Partial Public Class Frm_Bank_Transfer_Live
    Inherits System.Windows.Forms.Form

    Private Sub Main()
        ' Undeclared types make these Object, so the arithmetic below converts the text box
        ' strings at run time; non-numeric input raises an error, which the Catch reports.
        Dim Fineshdate, days_diff, Interest, Net_Total, Net_Interest, Interest_Tax, Difference, Year_Rate, PV, interval, Live_Rate, Paid_Interest, todayDays, StartingDate
        Dim Account_Text
        Dim FV As Double = 0

        Try
            With Me
                Account_Text = .CmbAccount.Text
                '开始日期
                StartingDate = .DtpStartDate.Value
                interval = .CmbPeriod.Text
                interval = BankSaveInfo.Get_Bank_Save_Period(interval)
                '现值
                PV = .TxtPrincipal.Text
                Live_Rate = SystemRoutines.AppRoutines.currentBankSavingRate
                Year_Rate = .TxtYearRate.Text
                Fineshdate = .TxtFinishDate.Text
                Paid_Interest = .TxtPaidInterest.Text
            End With

            ' Positive when today is past the finish date; for example, finishing on the 10th and
            ' checking on the 13th gives 3.
            todayDays = DateDiff(DateInterval.Day, CDate(Fineshdate), Today)
            ' This is a date, not a count: demand interest starts the day after maturity.
            days_diff = DateAdd(DateInterval.Day, 1, CDate(Fineshdate))

            With BankSaveInfo
                If todayDays > 0 Then
                    FV = .Get_Current_FV(Year_Rate, StartingDate, interval, PV, "", Save_Mode)
                    ' Adds demand-rate growth on the matured amount, from the day after maturity
                    ' up to today.
                    FV = .Get_Custom_Date_FV(Live_Rate, days_diff, Today, FV, "", "活期")
                ElseIf todayDays = 0 Then
                    FV = .Get_Current_FV(Year_Rate, StartingDate, interval, PV, "", Save_Mode)
                Else
                    ' Before maturity, the whole span from the start date earns only the demand
                    ' rate.
                    FV = .Get_Custom_Date_FV(Live_Rate, StartingDate, Today, PV, "", "活期")
                End If
            End With

            ' For example, PV 1000, FV 1030 and a tax rate of 0.2 give tax 6, net interest 24 and
            ' net total 1024; a paid interest of 20 gives a difference of -4.
            Interest = FV - PV
            Interest_Tax = Interest * Interest_Tax_Rate
            Net_Interest = Interest - Interest_Tax
            Net_Total = FV - Interest_Tax
            Difference = Paid_Interest - Net_Interest

            TxtInterest.Text = Round_Num(Interest, 4)
            TxtTotal.Text = Round_Num(FV, 4)
            txtInterestTaxLive.Text = Round_Num(Interest_Tax, 4)
            TxtNetInterest.Text = Round_Num(Net_Interest, 4)
            TxtNetTotal.Text = Round_Num(Net_Total, 4)

            With TxtDifference
                .Text = Round_Num(Difference, 4)
                .ForeColor = Color.Red
                .BackColor = Color.White
                .ReadOnly = True
            End With
        Catch ex As Exception
            MsgBox("Error performing calculation: " & ex.Message, MsgBoxStyle.Exclamation, "Calculation")
            Exit Sub
        End Try
    End Sub

    Private Sub OPEN_BANK_DEP()
        Dim Accountid
        Dim all_balance()
        Dim Account_Name
        Dim All_Info As String
        Dim all()
        Dim balance As Object = CmbAccount.Text

        Try
            ' Purely numeric combo text skips the lookup.
            If Str_Is_Number(balance) Then
                Exit Sub
            End If

            ' The account name is the third field; fewer than three fields throw an error, which
            ' the Catch reports.
            all = Split(balance, "[共振字典]")
            Account_Name = all(2)
            Accountid = BankSaveInfo.Get_Account_Id(Account_Name)

            If Not BankSaveInfo.In_Db("Savefiles", "File_Name", Accountid) Then
                Exit Sub
            End If

            All_Info = BankSaveInfo.GetInfo("Savefiles", "description", "File_Name", Accountid)
            all_balance = Split(All_Info, "账号分割//")
            ' The saved value is the seventh field of the stored description.
            TxtSavedValue.Text = Round_Num(all_balance(6), 4)
        Catch ex As Exception
            MsgBox("Error getting account information: " & ex.Message, MsgBoxStyle.Exclamation, "Account Error")
            Exit Sub
        End Try
    End Sub

    Private Sub BtnStatistic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Main_Compute()
    End Sub

    Private Sub Frm_Bank_Transfer_Live_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Operate_Log.Insert(Operate_Log.Get_module_name(Name), "模块->|储蓄|<-被打开")
        Init_Form()
        Main()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Close()
    End Sub

    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OPEN_BANK_DEP()
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TxtSavedValue.Text = "[自动更新]"
    End Sub

    Private Sub Frm_Bank_Transfer_Live_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Operate_Log.Insert(Operate_Log.Get_module_name(Name), "模块->|储蓄|<-被关闭")
        DestroyObject(Me)
    End Sub
End Class
