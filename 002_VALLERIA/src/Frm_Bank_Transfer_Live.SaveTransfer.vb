' Deposits a transfer amount into a bank-save account and records it as an income entry.
' Save_Transfer_Data reads the form's text boxes, takes the account key from the chosen period
' text, and asks for confirmation before any write. After a Yes, it raises the account's
' Principal_Amt, saves a pipe-delimited income record through IncomeInfo, and clears two flags for
' the account in m_AccountId. It then refreshes Frm_Bank_Save_Mgr and closes this form and
' Frm_Bank_Save_Edit.
Partial Public Class Frm_Bank_Transfer_Live
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The two update statements near the end use this account key, not the one parsed from the
    ''' period selection.
    ''' </summary>
    Private m_AccountId As String

    Private Sub Save_Transfer_Data()
        Dim Money_Data As Double = 0.0
        ' Holds nine display values that are later concatenated into the income memo.
        Dim TableCol(8) As Object               '20120710
        Try
            Dim Year_Month, Date_Data_Ori, SavePeriod, Date_Data, Get_No, Get_Type, Pay_Money As Object _
            , Total_Pay As Double, Period_Lst(), Account_Info() As Object, Account_In_Id, Balance_Money, Txr_Dollar_Unit As Object _
            , Check_Flg As Boolean, Bank_Save_Info As clsBankSaveInfo, Income_Info As clsIncomeInfo, Bank_Save_Mgr As Frm_Bank_Save_Mgr _
            , Income_Id, Remark_Data, Split_Str, Save_Type As String, Memo_Data, sSQL As Object

            With Me
                Year_Month = .txtCardNoLive.Text
                Date_Data_Ori = .dtpValidDate.Value
                SavePeriod = .txtSavePeriod.Text
                SavePeriod = SharedState.GlobalDefinitions.BankSaveInfo.Get_Bank_Save_Period(SavePeriod)
                Date_Data = .txtPrincipalAmt.Text
                Get_No = .txtSaveType.Text
                Get_Type = .txtPmtAmt.Text
                ' CDbl throws on empty or non-numeric text, which jumps straight to the Catch
                ' before anything is written.
                Money_Data = CDbl(.txtCurrRealFVLive.Text)

                Pay_Money = .txtLossOfInterest.Text

                Total_Pay = CDbl(.txtCurrRealInterestLive.Text)                                     '20120710

                TableCol(0) = .txtAccountNo.Text
                TableCol(1) = .txtPerson.Text
                TableCol(2) = .txtBankName.Text
                TableCol(3) = .txtSaveType.Text

                TableCol(4) = .txtSavePeriod.Text
                TableCol(5) = .txtPrincipalAmt.Text
                TableCol(6) = .txtYearRate.Text
                TableCol(7) = .txtCurrentFV.Text

                TableCol(8) = .txtCoinType.Text
            End With

            ' Without a period selection there is no account key, so the method refocuses the
            ' list, opens its dropdown and leaves.
            Check_Flg = AppModules.AppFunctions.IsEmptyOrDbNull(Year_Month)
            If Check_Flg Then
                MsgBox("請選擇期間", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "輸入警告")
                txtCardNoLive.Focus()
                txtCardNoLive.DroppedDown = True
                Exit Sub
            End If

            ' The third dash-separated part is the account key, e.g. "A-B-C" gives "C"; fewer than
            ' three parts raise an index error caught below.
            Period_Lst = Split(CStr(Year_Month), "-")

            Account_In_Id = Period_Lst(2)

            Account_In_Id = SharedState.GlobalDefinitions.BankSaveInfo.Get_Account_Id(Account_In_Id)

            ' The account info comes back pipe-delimited, and index 3 is read as the current
            ' balance.
            Account_Info = Split(CStr(SharedState.GlobalDefinitions.BankSaveInfo.Get_Bank_Account_No_Info(Account_In_Id)), "|")

            Balance_Money = Account_Info(3)

            ' Builds "$" plus both amounts rounded to 4 places, with nothing between them; this
            ' text is also the start of the memo.
            Txr_Dollar_Unit = "$" & AppModules.AppFunctions.RoundAndFormatNum(Money_Data, 4)
            Txr_Dollar_Unit = Txr_Dollar_Unit & ("" & AppModules.AppFunctions.RoundAndFormatNum(Pay_Money, 4) & "")

            ' Answering No exits before any database write.
            Check_Flg = MsgBox(Txr_Dollar_Unit & "匯款金額有異動將加入差異!!" & vbCrLf _
                                   & "是否繼續存入帳戶? ", vbCritical + vbYesNo + vbQuestion, "匯款金額") _
                            = MsgBoxResult.No

            If Check_Flg = True Then
                Exit Sub
            End If

            ' Balance_Money is split text held as Object, so this late-bound addition converts it
            ' to a number, e.g. "1000" + 250.5 gives 1250.5.
            Balance_Money = Balance_Money + Money_Data

            Bank_Save_Info = SharedState.GlobalDefinitions.BankSaveInfo
            Bank_Save_Info.Update_Custom(TableBankSave, KeyBankSave, CStr(Account_In_Id), "Principal_Amt", CStr(Balance_Money))
            Bank_Save_Info = Nothing

            Income_Info = SharedState.GlobalDefinitions.IncomeInfo

            ' The same new id is both the key passed to Save_Data and the first field of the
            ' record.
            Income_Id = Income_Info.Get_New_Id()                                        '20120710 add-ID

            Remark_Data = ""
            Save_Type = ""

            ' Split_Str is empty, so the values run together with no separator; the coin type is
            ' placed after the bank name.
            Memo_Data = Txr_Dollar_Unit
            Split_Str = ""
            Memo_Data = Memo_Data & ("" & Split_Str)
            Memo_Data = Memo_Data & ("" & TableCol(0) & Split_Str)
            Memo_Data = Memo_Data & ("" & TableCol(1) & Split_Str)
            Memo_Data = Memo_Data & ("" & TableCol(2) & Split_Str)
            Memo_Data = Memo_Data & ("" & TableCol(8) & Split_Str)
            Memo_Data = Memo_Data & ("" & TableCol(3) & Split_Str)
            Memo_Data = Memo_Data & ("" & TableCol(4) & Split_Str)
            Memo_Data = Memo_Data & ("" & TableCol(5) & Split_Str)
            Memo_Data = Memo_Data & ("" & TableCol(6) & Split_Str)
            Memo_Data = Memo_Data & ("" & TableCol(7) & Split_Str)

            ' Fields are positional: id, today's date, two blanks, Total_Pay, "1", three blanks,
            ' memo, "True", login name and timestamp twice. Each empty segment keeps later values
            ' in their slots.
            Remark_Data = Remark_Data & Income_Id & "|"
            Remark_Data = Remark_Data & AppModules.AppFunctions.FormatDateByPattern(CStr(Today), "yyyy-MM-dd") + "|"
            Remark_Data &= "|"
            Remark_Data &= "|"
            Remark_Data = Remark_Data & CStr(Total_Pay) & "|"
            Remark_Data &= "1|"
            Remark_Data &= "|"
            Remark_Data &= "|"
            Remark_Data &= "|"
            Remark_Data = Remark_Data & (Memo_Data & "|")
            Remark_Data &= "True|"
            Remark_Data = Remark_Data & SharedState.GlobalDefinitions.LoginName & "|"
            Remark_Data = Remark_Data & AppModules.AppFunctions.FormatDateTimeValue(Now) & "|"
            Remark_Data = Remark_Data & SharedState.GlobalDefinitions.LoginName & "|"
            Remark_Data = Remark_Data & AppModules.AppFunctions.FormatDateTimeValue(Now) & "|"
            Remark_Data &= ""

            Income_Info.Save_Data(TableIncome, KeyIncome, FieldsIncome, Remark_Data, Income_Id, Save_Type, "", True)          '20120710

            Income_Info = Nothing                                                        '20120710

            Label1.Text = ""

            MsgBox("", MsgBoxStyle.Exclamation, "")

            ' The Enable_Flag and Is_Auto_Transfer_Save updates run as two separate statements,
            ' one after the other.
            sSQL = "update M_Bank_Save_Info set Enable_Flag = False where Account_Id = '" & m_AccountId & "'"

            SharedState.GlobalDefinitions.DatabaseLink.SqlExt(CStr(sSQL))        '20120710

            sSQL = "update M_Bank_Save_Info set Is_Auto_Transfer_Save = False where Account_Id = '" & m_AccountId & "'"

            SharedState.GlobalDefinitions.DatabaseLink.SqlExt(CStr(sSQL))

            ' Reloads the manager form's data so its view shows the new balance.
            Bank_Save_Mgr = My.Forms.Frm_Bank_Save_Mgr
            Bank_Save_Mgr.GetDataFromDb()
            Bank_Save_Mgr.DataViewTable()
            Bank_Save_Mgr = Nothing

            Close()
            My.Forms.Frm_Bank_Save_Edit.Close()

        Catch ex As Exception
            ' Any exception above lands here, and steps already completed before the failure are
            ' not undone by this handler.
            MsgBox("記錄添加失敗.." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "出現錯誤..")
        End Try
    End Sub
End Class
