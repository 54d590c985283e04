' Manages the cash account's record in the bank table. isValidCreditCard looks up a card number
' and checks its start and end dates against today. addBankSaveInCashAccount creates a bank row
' for the "压岁钱" account, valued at the current cash amount from the finance analysis, and then
' writes a matching log entry. getCurrCashAccLiveSavePM follows that log entry back to a bank row
' and reads one field from it. Every path shares the inherited rs recordset, closes it when it has
' one, and ends with DbDisconnect.
Partial Public Class clsBankSaveInfo
    Inherits clsDatabaseLink

    ''' <summary>
    ''' Starts as True, so an empty number or a card with no matching row counts as valid. Only a
    ''' date check can turn the result False.
    ''' </summary>
    Function isValidCreditCard(ByVal SaveNo) As Boolean
        Dim dblMonthDiff, dblDayDiff As Integer
        Dim dtEndDate As Date
        Dim strSQL As Object
        Dim dtCreditCardDate As Date
        isValidCreditCard = True
        If IsEmptyValue(SaveNo) Then
            Exit Function
        End If
        ' SaveNo & "" turns Nothing into an empty string. Doubling single quotes keeps the value
        ' inside the SQL literal.
        strSQL = "Select * from " & tblBank & " where " & tblBank_CardNo & "='" & Replace(SaveNo & "", "'", "''") & "'"
        rs = gdbLink.QueryExt(CStr(strSQL))
        If Not rs.EOF Then
            dtCreditCardDate = CDate(rs.Fields(tblBank_CardDate).Value)
            ' This is negative when the card date is after today. For example, a card dated
            ' tomorrow gives -1 and is rejected.
            dblDayDiff = DateDiff(DateInterval.Day, dtCreditCardDate, Today)
            If dblDayDiff < 0 Then
                isValidCreditCard = False
                ' Skips the end-date check but still reaches the cleanup below.
                GoTo Stop_Validate_CreditCardNo
            End If
            dtEndDate = CDate(rs.Fields(tblBank_EndDate).Value)
            ' Counted in days despite the variable name. An end date of yesterday gives -1, which
            ' is invalid. An end date of today gives 0, which stays valid.
            dblMonthDiff = DateDiff(DateInterval.Day, Today, dtEndDate)
            If dblMonthDiff < 0 Then
                isValidCreditCard = False
            End If
        End If
Stop_Validate_CreditCardNo:

        ' Shared cleanup for both outcomes once the query has run.
        rs.Close()
        rs = Nothing
        DbDisconnect()
    End Function

    Sub addBankSaveInCashAccount()
        Dim strBankName, strCardNo, strEachBankAccName, strInsertSql, strLogNo, hGoldAccSql, strLogSql As String
        Dim dblOriAmt As Double
        Dim strSaveNo, strInfoDesc, strPresented As String
        Dim oFinanceState As clsFinanceStateAnalysis
        With Me
            strCardNo = ""
            strEachBankAccName = ""
            strBankName = "现金账户"
            hGoldAccSql = "Select " & tblBank_CardNo & ", " & tblBank_BankAcc & " from " & tblBank & _
                " where " & tblBank_BankName & "='现金账户' and " & tblBank_BankAcc & "='压岁钱'"
            ' Needs an existing row with the cash bank name and the "压岁钱" account. Without it,
            ' nothing is created.
            rs = QueryExt(hGoldAccSql)
            If rs.EOF Then
                rs.Close()
                rs = Nothing
                DbDisconnect()
                Exit Sub
            End If
            strCardNo = CStr(rs.Fields(tblBank_CardNo).Value)
            strEachBankAccName = CStr(rs.Fields(tblBank_BankAcc).Value)
            rs.Close()
            rs = Nothing
            ' Stops when this card number is already recorded as a live-in card, so repeated calls
            ' add no duplicate row.
            If .Existed_Live_In_Card_No(strCardNo) Then
                DbDisconnect()
                Exit Sub
            End If
            dblOriAmt = 0.0#
            oFinanceState = gdbconn
            strInfoDesc = ""
            strPresented = ""
            ' Fills oCashAmt, which is read next as the opening amount.
            oFinanceState.Get_Finance_Analysis_Asset_Debt_Data(strInfoDesc, strPresented, 0)
            dblOriAmt = CDbl(oFinanceState.oCashAmt)
            oFinanceState = Nothing

            strSaveNo = .Get_New_Id()
            ' Builds the value list piece by piece, with "', '" between fields. Each bare "', '"
            ' leaves a blank field.
            strInsertSql = strSaveNo & "', '"
            strInsertSql = strInsertSql & strBankName & "', '"
            ' The stored account name is the account followed by the bank name.
            strInsertSql = strInsertSql & strEachBankAccName & strBankName & "', '"
            strInsertSql = strInsertSql & strCardNo & "', '"
            strInsertSql &= "', '"
            strInsertSql &= "压岁钱', '"
            strInsertSql = strInsertSql & dblOriAmt & "', '"
            strInsertSql &= "', '"
            strInsertSql &= "', '"
            strInsertSql = strInsertSql & FormatDateStr(CStr(Today), "yyyy-MM-dd") & "', '"
            strInsertSql &= "', '"
            strInsertSql &= "', '"
            strInsertSql &= "', '"
            strInsertSql &= "', '"
            strInsertSql &= "', '"
            strInsertSql &= "', '"
            strInsertSql = strInsertSql & modMain.gstrPresentMember & "', '"
            strInsertSql = strInsertSql & FormatDateTimeStr(Now) & "', '"
            strInsertSql = strInsertSql & modMain.gstrPresentMember & "', '"
            strInsertSql = strInsertSql & FormatDateTimeStr(Now) & "', '"
            strInsertSql = strInsertSql & FormatDateStr(CStr(Today), "yyyy-MM-dd") & "', '"
            ' The end date is set 60 months, or five years, after today.
            strInsertSql = strInsertSql & FormatDateStr(CStr(DateAdd(DateInterval.Month, 60, Today)), "yyyy-MM-dd") & "', '"
            strInsertSql = strInsertSql & 10 & "', '"
            strInsertSql = strInsertSql & 10 & "', '"
            strInsertSql = strInsertSql & 0 & "', '"
            strInsertSql &= ""

            Save_Data(tblBank,
                tblBank_SaveNo,
                tblBank_CardNo,
                strInsertSql, strSaveNo, "现金账户", "现金账户到期自动计算结值", False)

            ' The log key is a fixed string, so each call writes a log row with the same key.
            strLogNo = "现金账户自动结值 CWXDJ"
            strLogSql = strLogNo & "', '"
            modMain.gdbLogLink.Save_Data(tblLiveAcc,
                tblLiveAcc_SaveNo,
                tblLiveAcc_Support,
                strLogSql, strLogNo, "现金账户", "压岁钱", False)
        End With
    End Sub

    ''' <summary>
    ''' Returns 0 when no "压岁钱" log row exists or its card is not a recorded live-in card.
    ''' </summary>
    Function getCurrCashAccLiveSavePM() As Double
        Dim strAccId, strLiveInDipoType As String
        Dim lstrLiveAcc() As String
        Dim strLiveInCardNo, strLiveIncNo As String
        Dim strAccName, strLiveAccsql, strSaveNO As String
        strLiveInCardNo = ""
        strLiveIncNo = ""

        strLiveInDipoType = "压岁钱"
        strLiveAccsql = "Select * from " & tblLiveAcc & " where " & tblLiveAcc_Type & " ='压岁钱'"
        rs = QueryExt(strLiveAccsql)
        With Me
            If rs.EOF Then
                rs.Close()
                rs = Nothing
                DbDisconnect()
                getCurrCashAccLiveSavePM = 0.0#
                Exit Function
            End If
            ' Only the first matching row is used.
            strLiveInCardNo = CStr(rs.Fields(tblLiveAcc_Support).Value)
            strLiveIncNo = CStr(rs.Fields(tblLiveAcc_SaveNo).Value)
            rs.Close()
            rs = Nothing
            If Not .Existed_Live_In_Card_No(strLiveInCardNo) Then
                DbDisconnect()
                getCurrCashAccLiveSavePM = 0.0#
                Exit Function
            End If
            ' Rebuilds the account name from the log key plus the type to look up the account id.
            strAccName = strLiveIncNo & strLiveInDipoType
            strAccId = CStr(.Get_Account_Id(strAccName))
            strSaveNO = .GetInfo(tblBank, tblBank_CardNo,
                                 tblBank_SaveNo,
                                 strAccId)
            DbDisconnect()
            ' The bank record comes back as ';'-separated fields. Index 6 is the seventh field, so
            ' the record needs at least seven fields, and that field must be numeric.
            lstrLiveAcc = Split(strSaveNO, ";")
            getCurrCashAccLiveSavePM = CDbl(lstrLiveAcc(6))
        End With
    End Function

End Class
