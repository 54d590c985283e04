Partial Public Class clsBankSaveInfo
    Inherits clsDatabaseLink

    ''' <summary>
    ''' Returns True only when Card_Id names a C_Card row whose Card_No is numerically zero. An
    ''' empty id or a missing row leaves the result False.
    ''' </summary>
    Public Function Existed_Live_In_Card_No(ByVal Card_Id) As Boolean
        Dim ocn, strSQL
        Dim isEx As Boolean
        Existed_Live_In_Card_No = False

        ' An empty id exits before any query runs, so no recordset or connection is opened on that
        ' path.
        isEx = IsEmptyValue(Card_Id)
        If isEx = True Then Exit Function

        strSQL = "Select Card_No From C_Card Where Card_Id=" & Card_Id & ""
        Rs = QueryExt(strSQL)

        isEx = Rs.EOF
        If isEx = False Then
            ocn = Rs.Fields("Card_No").Value
            ' Multiplying by 1 forces the field to a number, so a stored "0" and a stored 0 both
            ' count as zero. isEx is reused here to mean a nonzero card number.
            isEx = (ocn * 1 <> 0)

            If isEx = False Then
                Existed_Live_In_Card_No = True
            End If
        End If
        ' The recordset is closed and the connection dropped whether or not a row was found. Only
        ' the empty-id path returns earlier.
        Rs.Close()
        Rs = Nothing
        DbDisconnect()
    End Function

    ''' <summary>
    ''' Returns True, after showing a warning, when the id is referenced by ScopeCode 11 rows of
    ''' KS_BusinessKind or A_DebtMain through ClassCode, or when its A_SaveMain row passes the style
    ''' and method test below.
    ''' </summary>
    Public Function Have_Data_In_Relate_Table(ByVal id) As Boolean

        Dim isEx_A, isEx_B, isEx As Boolean
        Dim strcheck, checkItem, SaveStyle, KeepMethod, SaveId As String

        Have_Data_In_Relate_Table = False

        isEx = IsEmptyValue(id)
        If isEx = True Then Exit Function

        isEx_A = Query_Record_In_Table("KS_BusinessKind", "ClassCode", "and ScopeCode=11", id)
        isEx_B = Query_Record_In_Table("A_DebtMain", "ClassCode", "and ScopeCode=11", id)
        ' A hit in either table ends the check early, before any recordset is opened here.
        isEx = isEx_A Or isEx_B

        If isEx = True Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Have_Data_In_Relate_Table = True
            Exit Function
        End If

        strcheck = " Select Count(Card_SaveId) As Times From C_Card Where C_Card_SaveId=" & id & ""
        Rs = QueryExt(strcheck)

        isEx = Not Rs.EOF

        If isEx = True Then
            checkItem = Rs.Fields("Times").Value

            strcheck = "Select A_SaveId,A_SaveStyle,A_KeepMethod From A_SaveMain Where A_SaveId=" & id & ""
            ' The count recordset is closed before Rs is reused for the A_SaveMain query.
            Rs.Close()
            Rs = QueryExt(strcheck)

            isEx = Not Rs.EOF
            If isEx = True Then
                SaveStyle = Rs.Fields("A_SaveStyle").Value
                KeepMethod = Rs.Fields("A_KeepMethod").Value
                SaveId = Rs.Fields("A_SaveId").Value

                ' Both A_SaveStyle and A_KeepMethod must equal "A", together with the prefix test
                ' on the id, for the warning to be shown.
                isEx = Left(SaveId, 18) = "" And SaveStyle = "A" And KeepMethod = "A"
                If isEx = True Then
                    MsgBox("", MsgBoxStyle.Exclamation, "")
                    Have_Data_In_Relate_Table = True
                End If
            End If
        End If
        Rs.Close()
        Rs = Nothing
        DbDisconnect()
    End Function

    ''' <summary>
    ''' Returns True unless the id is non-empty and IsRecordExisted (GetFieldBoolean) reports False.
    ''' In that case a warning is shown and False is returned. An empty id is always allowed.
    ''' </summary>
    Public Function Operate_Allowed(ByVal id As Object) As Boolean
        Dim isBlocked, queryStatus As Boolean
        Operate_Allowed = True

        isBlocked = IsEmptyValue(id)
        If isBlocked = True Then Exit Function

        queryStatus = IsRecordExisted("", "", "", id)

        isBlocked = Not queryStatus
        If isBlocked = True Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Operate_Allowed = False
        End If

    End Function

    ''' <summary>
    ''' Maps the deposit type and term in months to a tbSysSet setting name, then returns the part
    ''' after the first "|" of the stored "SetName|SetValue" text. The 活期 type returns the current
    ''' demand rate directly. For example, 整存整取 for 12 months reads BankRate03, and any other type
    ''' for 36 months reads BankRate08.
    ''' </summary>
    Public Function getBankRateInPeriod(ByVal saveType As String, ByVal savePeriod As Integer)

        Dim Rate
        Dim intPeriod, intTerm As Integer
        Dim isMatch As Boolean
        Dim strDt, rateValue
        Dim dataRow()

        getBankRateInPeriod = ""
        Rate = ""

        If saveType = "活期" Then
            Return CurrentBankRate

        ElseIf saveType = "整存整取" Then
            intPeriod = savePeriod
            If intPeriod = 3 Then
                Rate = "BankRate01"
            ElseIf intPeriod = 6 Then
                Rate = "BankRate02"
            ElseIf intPeriod = 12 Then
                Rate = "BankRate03"
            ElseIf intPeriod = 24 Then
                Rate = "BankRate04"
            ElseIf intPeriod = 36 Then
                Rate = "BankRate05"
            ElseIf intPeriod = 60 Then
                Rate = "BankRate06"
            End If

        Else
            intTerm = savePeriod
            If intTerm = 12 Then
                Rate = "BankRate07"
            ElseIf intTerm = 36 Then
                Rate = "BankRate08"
            ElseIf intTerm = 60 Then
                Rate = "BankRate09"
            End If
        End If

        strDt = SysInfo.GetInfo("tbSysSet", "SetName", "SetName|SetValue", CStr(Rate))

        isMatch = Not IsEmptyValue(strDt)
        If isMatch = True Then
            ' dataRow(1) is the SetValue part. Stored text without a "|" would make this index
            ' throw.
            dataRow = Split(CStr(strDt), "|")
            rateValue = dataRow(1)
        Else
            rateValue = ""
        End If

        getBankRateInPeriod = rateValue
    End Function

    ''' <summary>
    ''' Adds up, over every row of the query, the second numeric field minus the first. For example,
    ''' rows (100, 150) and (80, 120) give 50 + 40 = 90.
    ''' </summary>
    Public Function getCreditRepaymentTotal() As Double
        Try
            Dim originalMoney As Double, outMoney As Double
            Dim intOriginalMoney, intOutMoney As Object
            Dim strSql As String
            Dim isEx As Boolean

            originalMoney = 0.0 : outMoney = 0.0

            strSql = ""
            Rs = DbLink.QueryExt(strSql)
            Do While Not Rs.EOF
                ' Reset on each row, so a row with a non-numeric value adds 0 instead of repeating
                ' the previous row's difference.
                originalMoney = 0.0
                intOriginalMoney = Rs.Fields("").Value
                intOutMoney = Rs.Fields("").Value

                isEx = IsNumeric(intOriginalMoney) And IsNumeric(intOutMoney)
                If isEx = True Then
                    originalMoney = intOutMoney * 1 - intOriginalMoney * 1
                End If
                outMoney = outMoney + originalMoney
                Rs.MoveNext()
            Loop
            getCreditRepaymentTotal = outMoney

            Rs.Close()
            Rs = Nothing
            DbDisconnect()
        Catch excp As Exception
            ' Any failure shows the message and leaves the function returning its default of 0.
            MsgBox("" & excp.Message, MsgBoxStyle.Exclamation, "") : Exit Function
        End Try
    End Function
End Class
