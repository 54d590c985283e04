Option Strict Off
Option Explicit On

Public Class clsShouZhiPlanInfo
   Inherits clsDatabaseLink

    Private mSaveFailed As Boolean

    Public Function Get_New_Id() As String
        Dim max_Id As String

        Dim tmp_Max_Id As Integer

        Dim Eof_No_Record As Boolean

        Dim SQL As String

        'main Code
        SQL = "SELECT * from SCH_ID"
        SQL &= " Where ID_TYPE_NAME = 'SHOUZHIPLAN'"

        DBRec = QueryExt(SQL)
        Eof_No_Record = DBRec.EOF 'No record
        If Eof_No_Record = False Then 'Exist
            tmp_Max_Id = DBRec.Fields(0).Value + 1
        Else
            tmp_Max_Id = 1
        End If
        max_Id = "SZ" & CStr(tmp_Max_Id)
        DBRec.Close()
        DBRec = Nothing
        'main Code
        DbDisconnect()

        Get_New_Id = max_Id

    End Function

    Public Function o_In_Db(ByVal Tmp_Table_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Id As String) As Boolean
        Dim Sql As String
        Dim Tmp_SqlStr(6) As String
        Dim Eof_No_Record As Boolean
        Tmp_SqlStr(0) = "SELECT * from "
        Tmp_SqlStr(1) = Tmp_Table_Name
        Tmp_SqlStr(2) = " Where  "
        Tmp_SqlStr(3) = Tmp_FieldId_Name
        Tmp_SqlStr(4) = " = '"
        Tmp_SqlStr(5) = Replace(Tmp_Id, "'", "''")
        Tmp_SqlStr(6) = "'"

        Sql = String.Concat(Tmp_SqlStr)
        DBRec = QueryExt(Sql)

        Eof_No_Record = DBRec.EOF
        If Eof_No_Record = True Then 'No record
            o_In_Db = False
        Else
            o_In_Db = True
        End If
        DBRec.Close()
        DBRec = Nothing
        DbDisconnect()

    End Function

    Public Sub o_Insert(ByVal Tmp_Table_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_Field_Value As String)

        Dim Tmp_Field_Name_List() As Object
        Dim Tmp_Field_Value_List() As Object

        Dim Tmp_Date As Object
        Dim SQL As String
        Dim i As Integer

        mSaveFailed = False
        Try
            Tmp_Date = "#" & FormatDateString(CStr(Today), "yyyy-MM-dd") & "#"

            SQL = "SELECT * from " & Tmp_Table_Name & " Where CurrentDate = " & Tmp_Date

            DBRec = QueryExt(SQL)

            DBRec.AddNew()
            Tmp_Field_Name_List = Split(Tmp_Field_Name, "|")
            Tmp_Field_Value_List = Split(Tmp_Field_Value, "|")
            For i = 1 To Tmp_Field_Name_List.Length
                'Donot update to field: CurrentDate and CurrentTime
                If DBRec.Fields(Tmp_Field_Name_List(i - 1)).Name <> "CurrentDate" And DBRec.Fields(Tmp_Field_Name_List(i - 1)).Name <> "CurrentTime" Then
                    DBRec.Fields(Tmp_Field_Name_List(i - 1)).Value = Tmp_Field_Value_List(i - 1)
                End If
            Next
            DBRec.Update()
            DBRec.Requery()

            DBRec.Close()
            DBRec = Nothing
        Catch ex As Exception
            mSaveFailed = True
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Public Sub o_Update(ByVal Tmp_Table_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_Field_Value As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Id As String)

        Dim Tmp_Field_Name_List() As Object
        Dim Tmp_Field_Value_List() As Object

        Dim SQL As String
        Dim i As Integer
        Dim Eof_No_Record As Boolean

        mSaveFailed = False
        Try
            Dim Tmp_SqlStr(6) As String

            'Main code
            Tmp_SqlStr(0) = "SELECT * from "
            Tmp_SqlStr(1) = Tmp_Table_Name
            Tmp_SqlStr(2) = " Where  "
            Tmp_SqlStr(3) = Tmp_FieldId_Name
            Tmp_SqlStr(4) = " = '"
            Tmp_SqlStr(5) = Replace(Tmp_Id, "'", "''")
            Tmp_SqlStr(6) = "'"

            SQL = String.Concat(Tmp_SqlStr)

            DBRec = QueryExt(SQL)
            Eof_No_Record = DBRec.EOF
            If Eof_No_Record Then
                mSaveFailed = True
                DBRec.Close()
                DBRec = Nothing
                DbDisconnect()
                Exit Sub
            End If

            Tmp_Field_Name_List = Split(Tmp_Field_Name, "|")

            Tmp_Field_Value_List = Split(Tmp_Field_Value, "|")
            For i = 1 To Tmp_Field_Name_List.Length
                'Donot update to field: CurrentDate and CurrentTime
                If DBRec.Fields(Tmp_Field_Name_List(i - 1)).Name <> "CurrentDate" And DBRec.Fields(Tmp_Field_Name_List(i - 1)).Name <> "CurrentTime" Then
                    DBRec.Fields(Tmp_Field_Name_List(i - 1)).Value = Tmp_Field_Value_List(i - 1)
                End If
            Next
            DBRec.Update()
            DBRec.Requery()
            DBRec.Close()

            DBRec = Nothing
        Catch ex As Exception
            mSaveFailed = True
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Public Sub o_Delete(ByVal Tmp_Table_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Id As String)

        Dim SQL As String
        Dim Tmp_SqlStr(6) As String

        Tmp_SqlStr(0) = "DELETE from "
        Tmp_SqlStr(1) = Tmp_Table_Name
        Tmp_SqlStr(2) = " Where  "
        Tmp_SqlStr(3) = Tmp_FieldId_Name
        Tmp_SqlStr(4) = " = '"
        Tmp_SqlStr(5) = Replace(Tmp_Id, "'", "''")
        Tmp_SqlStr(6) = "'"

        SQL = String.Concat(Tmp_SqlStr)
        SqlExt(SQL)

        StdDb.Insert(GetTableDescription(Tmp_Table_Name), "Delete")
    End Sub

    Public Sub BuiltShouZhiPlanTable()

        'Declare variable

        Dim strSqlstr As Object

        Dim SQL As Object

        Dim tmpCount As Object

        DbApi.DbApiDisconnect()

        strSqlstr = "SELECT COUNT(*) AS TableCount FROM MSysObjects WHERE Name = 'ShouZhiPlan'"

        DBRec = QueryExt(strSqlstr)
        tmpCount = DBRec.Fields("TableCount").Value
        DBRec.Close()
        DBRec = Nothing

        If tmpCount * 1 > 0 Then
            Exit Sub
        End If

        SQL = "CREATE TABLE ShouZhiPlan (" & _
            "PlanId TEXT(50), StartDate DATETIME, EndDate DATETIME, Remark TEXT(255), Cycle TEXT(20), " & _
            "Subject TEXT(100), Item TEXT(100), Amount DOUBLE, Quantity DOUBLE, Payer TEXT(100), " & _
            "Payee TEXT(100), Purpose TEXT(255), BankAccountNo TEXT(50))"
        SqlExt(SQL)
    End Sub

    Public Sub Save_Data(ByVal Tmp_Table_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_Field_Value As String, ByVal Tmp_Tmp_Id As String, ByVal MsgInfo As String, ByVal Title As String)

        Dim Is_New As Boolean

        Is_New = Not o_In_Db(Tmp_Table_Name, Tmp_FieldId_Name, Tmp_Tmp_Id)
        If Is_New = True Then
            o_Insert(Tmp_Table_Name, Tmp_Field_Name, Tmp_Field_Value)
            If mSaveFailed Then
                Exit Sub
            End If
            MsgInfo = "Data saved successfully."
            MsgBox(MsgInfo, MsgBoxStyle.Exclamation, Title)
            StdDb.Insert(GetTableDescription(Tmp_Table_Name), "Add")
        Else
            o_Update(Tmp_Table_Name, Tmp_Field_Name, Tmp_Field_Value, Tmp_FieldId_Name, Tmp_Tmp_Id)
            If mSaveFailed Then
                Exit Sub
            End If
            MsgInfo = "Data updated successfully."
            MsgBox(MsgInfo, MsgBoxStyle.Exclamation, Title)
            StdDb.Insert(GetTableDescription(Tmp_Table_Name), "Modify")
        End If

    End Sub

    Public Function IsExist_In_Db(ByVal Tmp_Name As String) As Boolean
        Dim strSql As String
        Dim Eof_No_Record As Boolean
        strSql = "SELECT * FROM ShouZhiPlan Where Remark = '" & Replace(Tmp_Name, "'", "''") & "'"
        DBRec = QueryExt(strSql)
        Eof_No_Record = DBRec.EOF
        If Eof_No_Record = True Then 'No record
            IsExist_In_Db = False
        Else
            IsExist_In_Db = True
        End If
        DBRec.Close()
        DBRec = Nothing
        DbDisconnect()
    End Function

    Public Sub executePlan()
        Dim rowsTotal As Object
        Dim columnsTotal As Object
        Dim bankCode As Object
        Dim addNewFlag As Boolean
        Dim SQL As String
        Dim array(,) As Object
        Dim bankNo As Object
        Dim rowsCount As Object
        Dim columns As Object
        Dim idx As Object  '用于循环各值
        Dim isChecked As Boolean
        Dim id As Object
        Dim xDate As DateTime
        Dim idxDateField As Object
        Dim idxField As Object
        Dim loopCount As Integer
        Dim cycleNum As Double
        Dim sStyleType As String
        Dim receiveItem As String
        Dim bankDesc As String
        Dim receivableId As String
        Dim bankInfo() As Object
        Dim HasCheck As Boolean
        Dim rs As ADODB.Recordset
        Dim recordset As ADODB.Recordset
        Dim BankWithdrawClass As clsBankWithdrawInfo
        Dim bankSaveClass As clsBankSaveInfo
        Dim EndNeedMinus As Double
        Dim resultNow As String
        Dim mark As String
        Dim remainAmount As Double  '余额
        Dim tmpTotalIncome As Double

        Try
            resultNow = ""
            remainAmount = 0
            tmpTotalIncome = 0
            EndNeedMinus = 0
            mark = ""
            addNewFlag = False

            SQL = "DELETE FROM ShouZhiPlanTemp WHERE CreateDate < #" & FormatDateString(CStr(Today), "yyyy-MM-dd") & "#"
            SqlExt(SQL)

            Dim Tmp_SqlStr(4) As String
            Tmp_SqlStr(0) = "SELECT * FROM ShouZhiPlan WHERE StartDate <= #"
            Tmp_SqlStr(1) = FormatDateString(CStr(Today), "yyyy-MM-dd")
            Tmp_SqlStr(2) = "# AND EndDate >= #"
            Tmp_SqlStr(3) = FormatDateString(CStr(Today), "yyyy-MM-dd")
            Tmp_SqlStr(4) = "#"
            SQL = String.Concat(Tmp_SqlStr)

            DBRec = QueryExt(SQL)
            rs = DBRec
            If rs.RecordCount <= 0 Then
                Exit Sub
            End If

            rowsTotal = rs.RecordCount - 1
            columnsTotal = rs.Fields.Count - 1
            ReDim array(rowsTotal, columnsTotal)
            For rowsCount = 0 To rowsTotal
                For columns = 0 To columnsTotal
                    array(rowsCount, columns) = rs.Fields(columns).Value
                Next
                rs.MoveNext()
            Next
            rs = Nothing
            DBRec.Close()
            DBRec = Nothing
            DbDisconnect()

            For idx = 0 To rowsTotal
                sStyleType = Mid(CStr(array(idx, 6)), 1, 2)
                cycleNum = CDbl(Mid(CStr(array(idx, 4)), 1, Len(array(idx, 4)) - 1))
                loopCount = 0
                isChecked = True
                receiveItem = "存入"
                bankDesc = ""
                receivableId = ""
                If Not IsDate(array(idx, 1)) Or Not IsDate(array(idx, 2)) Then
                    Exit Sub
                End If

                '根据设置的周期和分段来计算收支资金
                If InStr(CStr(array(idx, 4)), "M") > 0 Then
                    xDate = DateAdd(DateInterval.Month, cycleNum * loopCount, CDate(array(idx, 1)))
                Else
                    xDate = DateAdd(DateInterval.Day, cycleNum * loopCount, CDate(array(idx, 1)))
                End If

                Do While isChecked
                    isChecked = DateDiff(DateInterval.Day, xDate, CDate(array(idx, 2))) >= 0 And DateDiff(DateInterval.Day, xDate, Today) >= 0
                    If Not isChecked Then
                        Exit Do
                    End If

                    If sStyleType = "支出" Then
                        SQL = "SELECT * FROM ZhiChu WHERE Subject = '" & SqlText(array(idx, 5)) & "' AND Item = '" & SqlText(array(idx, 6)) & "' AND PayDate = #" & FormatDateString(CStr(xDate), "yyyy-MM-dd") & "# AND Remark = '" & SqlText(array(idx, 3)) & "'"
                        idxField = "ZhiChuId"
                        idxDateField = "PayDate"
                        receiveItem = "支取"
                        bankDesc = "支出"
                        receivableId = CStr(array(idx, 5))
                        id = gZhiChuInfo.Get_New_Id()
                    Else
                        SQL = "SELECT * FROM ShouRu WHERE Subject = '" & SqlText(array(idx, 5)) & "' AND Item = '" & SqlText(array(idx, 6)) & "' AND ReceiveDate = #" & FormatDateString(CStr(xDate), "yyyy-MM-dd") & "# AND Remark = '" & SqlText(array(idx, 3)) & "'"
                        idxField = "ShouRuId"
                        idxDateField = "ReceiveDate"
                        id = gShouRuInfo.Get_New_Id()
                    End If

                    DBRec = QueryExt(SQL)
                    recordset = DBRec
                    If Not recordset.EOF Then
                        recordset = Nothing
                        DBRec.Close()
                        DBRec = Nothing
                        DbDisconnect()
                        GoTo NextPeriod
                    End If

                    addNewFlag = True
                    recordset.AddNew()
                    DBRec.Fields(idxField).Value = id
                    DBRec.Fields(idxDateField).Value = FormatDateString(CStr(xDate), "yyyy-MM-dd")
                    DBRec.Fields("Subject").Value = array(idx, 5)
                    DBRec.Fields("Item").Value = array(idx, 6)
                    DBRec.Fields("Amount").Value = array(idx, 7)
                    DBRec.Fields("Quantity").Value = array(idx, 8)
                    DBRec.Fields("Payer").Value = array(idx, 9)
                    DBRec.Fields("Payee").Value = array(idx, 10)
                    DBRec.Fields("Purpose").Value = array(idx, 11)
                    DBRec.Fields("Remark").Value = array(idx, 3)
                    DBRec.Fields("IsPlan").Value = True
                    DBRec.Fields("Operator").Value = gCurrentUserName
                    DBRec.Fields("InputTime").Value = Now
                    DBRec.Update()
                    DBRec.Requery()
                    recordset = Nothing
                    DBRec.Close()
                    DBRec = Nothing
                    DbDisconnect()

                    SQL = "SELECT * FROM BankWithdraw WHERE BankAccountNo = '" & SqlText(array(idx, 12)) & _
                        "' AND Direction = '" & SqlText(receiveItem) & _
                        "' AND WithdrawDate = #" & FormatDateString(CStr(xDate), "yyyy-MM-dd") & _
                        "# AND Payee = '" & SqlText(bankDesc) & _
                        "' AND Subject = '" & SqlText(receivableId) & _
                        "' AND Amount = " & array(idx, 7) * array(idx, 8) & _
                        " AND Purpose = '" & SqlText(array(idx, 11)) & _
                        "' AND Remark = '" & SqlText(array(idx, 3)) & "'"
                    DBRec = QueryExt(SQL)
                    HasCheck = DBRec.EOF
                    DBRec.Close()
                    DBRec = Nothing
                    DbDisconnect()
                    If Not HasCheck Then
                        GoTo NextPeriod
                    End If

                    bankCode = 0
                    If Not gBankSaveInfo.In_Db("BankAccount", "AccountNo", array(idx, 12)) Then
                        GoTo NextPeriod
                    End If

                    bankInfo = Split(gBankSaveInfo.Get_Bank_Account_No_Info(array(idx, 12)), "|")
                    bankCode = bankInfo(3)
                    remainAmount = bankCode * 1
                    If sStyleType = "支出" Then
                        remainAmount = remainAmount - array(idx, 7) * array(idx, 8)
                    Else
                        remainAmount = remainAmount + array(idx, 7) * array(idx, 8)
                    End If
                    If remainAmount <= 0 Then
                        GoTo NextPeriod
                    End If

                    BankWithdrawClass = gBankWithdrawInfo
                    bankNo = BankWithdrawClass.Get_New_Id()
                    resultNow = bankNo & "|"
                    resultNow &= array(idx, 12) & "|"
                    resultNow &= FormatDateString(CStr(xDate), "yyyy-MM-dd") & "|"
                    resultNow &= receiveItem & "|"
                    resultNow &= bankDesc & "|"
                    resultNow &= "|"
                    resultNow &= receivableId & "|"
                    resultNow &= "|"
                    resultNow &= "|"
                    resultNow &= "|"
                    resultNow &= array(idx, 7) * array(idx, 8) & "|"
                    resultNow &= array(idx, 11) & "|"
                    resultNow &= array(idx, 3) & "|"
                    resultNow &= gCurrentUserName & "|"
                    resultNow &= FormatTimeString(Now) & "|"
                    resultNow &= gCurrentUserName & "|"
                    resultNow &= FormatTimeString(Now) & "|"
                    resultNow &= ""
                    BankWithdrawClass.Save_Data_No_Msg("BankWithdraw", "WithdrawId", _
                        "WithdrawId,BankAccountNo,WithdrawDate,Direction,Payee,Payer,Subject,Handler,Auditor,Voucher,Amount,Purpose,Remark,Operator,InputTime,Modifier,ModifyTime", _
                        resultNow, bankNo)
                    BankWithdrawClass = Nothing

                    bankSaveClass = gBankSaveInfo
                    bankSaveClass.Update_Custom("BankAccount", "AccountNo", array(idx, 12), "Balance", remainAmount)
                    bankSaveClass = Nothing

NextPeriod:
                    'next period
                    loopCount += 1
                    If InStr(CStr(array(idx, 4)), "M") > 0 Then
                        xDate = DateAdd(DateInterval.Month, cycleNum * loopCount, CDate(array(idx, 1)))
                    Else
                        xDate = DateAdd(DateInterval.Day, cycleNum * loopCount, CDate(array(idx, 1)))
                    End If
                Loop
            Next

            If addNewFlag Then
                MsgBox("Plan executed. New income and expense records were created.", MsgBoxStyle.Exclamation, "Information")
            End If
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Private Function SqlText(ByVal value As Object) As String
        Return Replace("" & value, "'", "''")
    End Function

End Class
