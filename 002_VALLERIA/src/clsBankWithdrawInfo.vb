Imports ADODB

''' <summary>
''' Inherits clsDatabaseLink and uses its shared Recordset1, QueryExt and DbDisconnect. Each query
''' method below closes and clears Recordset1 and calls DbDisconnect on every path that returns.
''' </summary>
Public Class clsBankWithdrawInfo
    Inherits clsDatabaseLink


    ''' <summary>
    ''' Reads the first field of the first row the query returns and adds one to it. If there are no
    ''' rows, the count starts at 1. For example, a field value of 41 gives 42, and the result is
    ''' the msgnew(25058) text followed by "42".
    ''' </summary>
    Function Get_New_Id() As String
        Dim I_count As Integer
        Dim Utemp As String
        Dim EOrc As Boolean

        Utemp = msgnew(24726)
        Utemp = Utemp & msgnew(24940)
        Recordset1 = QueryExt(Utemp)
        EOrc = Recordset1.EOF
        If EOrc Then
            I_count = 1
        Else
            I_count = Recordset1.Fields(0).Value + 1
        End If
        ' The Integer is joined onto the text by string concatenation, so no padding or fixed
        ' width is applied.
        Get_New_Id = msgnew(25058) & I_count
        Recordset1.Close()
        Recordset1 = Nothing
        DbDisconnect()
    End Function

    ''' <summary>
    ''' Returns the first field of the first row for the translated query on AccountId. If no row
    ''' matches, it keeps the "" set as the default.
    ''' </summary>
    Function Get_BankSave_Account_No_Disp(sqlName As Object, AccountId As Object) As Object
        Dim sqltext As String
        Dim EOrc As Boolean
        Dim TmpStr As String = ""
        Get_BankSave_Account_No_Disp = ""
        ' AccountId is joined into the SQL text exactly as given, between two msgnew pieces.
        sqltext = SqlTranslate(CStr(sqlName)) & msgnew(25070) & AccountId & msgnew(25108)
        Recordset1 = DbLink.QueryExt(sqltext)
        EOrc = Recordset1.EOF
        If EOrc Then
            Recordset1.Close()
            Recordset1 = Nothing
            DbDisconnect()
            Exit Function
        End If
        Get_BankSave_Account_No_Disp = Recordset1.Fields(0).Value
        Recordset1.Close()
        Recordset1 = Nothing
        DbDisconnect()
    End Function

    ''' <summary>
    ''' Builds one text block of per-id totals for today, this month, this quarter and this year. A
    ''' first query supplies the ids and names. A second query is run only once, and its rows are
    ''' then narrowed with the ADO Filter property for each id and period. It returns "" if either
    ''' query yields no rows.
    ''' </summary>
    Function Get_Analysis_On_Status() As Object
        Dim DayStr As String = ""
        Dim MonthStr As String = ""
        Dim YearStr As String = ""
        Dim QuarterStr As String = ""
        Get_Analysis_On_Status = ""

        Dim ItemSep As Object = msgnew(25114)
        Dim ChartHead As Object = msgnew(25120)
        Dim GroupSep As Object = msgnew(25128)
        Dim DayLabel As Object = msgnew(25136)
        Dim MonthLabel As Object = msgnew(25146)
        Dim QuarterLabel As Object = msgnew(25156)
        Dim YearLabel As Object = msgnew(25168)

        Dim DaySum As Double = 0
        Dim MonthSum As Double = 0
        Dim YearSum As Double = 0
        Dim QuarterSum As Double = 0

        Dim RsCount As Object
        Dim i As Object
        Dim j As Object
        Dim FieldValue As Object
        Dim IdArray() As Object
        Dim NameArray() As Object
        Dim Temp As Object

        Dim QueryStr1 As Object = msgnew(25178)
        Dim QueryStr As Object = SqlTranslate(CStr(QueryStr1))
        Recordset1 = QueryExt(CStr(QueryStr))
        If Recordset1.EOF Then
            Recordset1.Close()
            Recordset1 = Nothing
            DbDisconnect()
            Exit Function
        End If

        ' RecordCount gives the number of entries. ReDim makes RsCount+1 slots, and only indexes 0
        ' to RsCount-1 are filled.
        RsCount = Recordset1.RecordCount
        ReDim NameArray(RsCount)
        ReDim IdArray(RsCount)
        For i = 1 To RsCount
            IdArray(i - 1) = Recordset1.Fields(msgnew(25290)).Value
            NameArray(i - 1) = Recordset1.Fields(msgnew(25318)).Value & msgnew(25346)
            Recordset1.MoveNext()
        Next

        Recordset1.Close()
        ' The second query is limited by text built from 1 January of the current year, so its
        ' rows can cover the day, month, quarter and year sums computed below.
        QueryStr = msgnew(25354) & FormatDateStr(CStr(DateSerial(Year(Today), 1, 1)), msgnew(25830)) & msgnew(25854)
        Recordset1 = QueryExt(CStr(QueryStr))
        If Recordset1.EOF Then
            Recordset1.Close()
            Recordset1 = Nothing
            DbDisconnect()
            Exit Function
        End If

        For j = 1 To RsCount
            DaySum = 0
            MonthSum = 0
            YearSum = 0
            QuarterSum = 0

            ' Setting Filter replaces the previous filter and moves to the first matching row.
            ' Because of this, each of the four loops starts over on the same recordset and does
            ' not need a new query.
            Recordset1.Filter = msgnew(25860) & IdArray(j - 1) & msgnew(25892) & FormatDateStr(CStr(Today), msgnew(25936)) & msgnew(25960)
            Do While Not Recordset1.EOF
                FieldValue = Recordset1.Fields(msgnew(25966)).Value
                If Not IsEmptyValue(FieldValue) Then
                    ' Empty values are skipped, so they add nothing to the total. The "* 1" makes
                    ' the field value take part in arithmetic as a number.
                    DaySum = DaySum * 1 + FieldValue * 1
                End If
                Recordset1.MoveNext()
            Loop

            Recordset1.Filter = msgnew(25976) & IdArray(j - 1) & msgnew(26008) & Year(Today) & msgnew(26034) & Month(Today)
            Do While Not Recordset1.EOF
                FieldValue = Recordset1.Fields(msgnew(26060)).Value
                If Not IsEmptyValue(FieldValue) Then
                    MonthSum = MonthSum * 1 + FieldValue * 1
                End If
                Recordset1.MoveNext()
            Loop

            Recordset1.Filter = msgnew(26070) & IdArray(j - 1) & msgnew(26102) & Year(Today) & msgnew(26128) & DatePart(DateInterval.Quarter, Today)
            Do While Not Recordset1.EOF
                FieldValue = Recordset1.Fields(msgnew(26158)).Value
                If Not IsEmptyValue(FieldValue) Then
                    QuarterSum = QuarterSum * 1 + FieldValue * 1
                End If
                Recordset1.MoveNext()
            Loop

            Recordset1.Filter = msgnew(26168) & IdArray(j - 1) & msgnew(26200) & Year(Today)
            Do While Not Recordset1.EOF
                FieldValue = Recordset1.Fields(msgnew(26226)).Value
                If Not IsEmptyValue(FieldValue) Then
                    YearSum = YearSum * 1 + FieldValue * 1
                End If
                Recordset1.MoveNext()
            Loop

            ' Each id adds its name, then its sum rounded to 2 decimals, then ItemSep. The four
            ' strings stay in the same id order.
            DayStr = DayStr & NameArray(j - 1) & FormatNumeric(DaySum, 2) & ItemSep
            MonthStr = MonthStr & NameArray(j - 1) & FormatNumeric(MonthSum, 2) & ItemSep
            QuarterStr = QuarterStr & NameArray(j - 1) & FormatNumeric(QuarterSum, 2) & ItemSep
            YearStr = YearStr & NameArray(j - 1) & FormatNumeric(YearSum, 2) & ItemSep
        Next

        ' Left with Len-1 removes exactly one trailing character, which is the end of the last
        ' ItemSep. This is always safe because the EOF checks above ensure at least one id was
        ' added.
        DayStr = Left(DayStr, Len(DayStr) - 1)
        MonthStr = Left(MonthStr, Len(MonthStr) - 1)
        QuarterStr = Left(QuarterStr, Len(QuarterStr) - 1)
        YearStr = Left(YearStr, Len(YearStr) - 1)

        ' The groups are always joined in the order day, month, quarter, year. Each is preceded by
        ' its label, and they are separated by GroupSep.
        Temp = ChartHead & msgnew(26236) & DayLabel & DayStr & GroupSep & MonthLabel & MonthStr & GroupSep & QuarterLabel & QuarterStr & GroupSep & YearLabel & YearStr & msgnew(26242)
        Get_Analysis_On_Status = Temp
        Recordset1.Close()
        Recordset1 = Nothing
        DbDisconnect()
    End Function

    ''' <summary>
    ''' Checks up to three ids in turn, and any empty id is skipped. The first check that fails
    ''' shows a warning box and returns False without running the checks after it. If every id is
    ''' empty, or every non-empty id passes, the result stays True.
    ''' </summary>
    Function Operate_Allowed(id As Object, id_1 As Object, id_2 As Object) As Boolean
        Operate_Allowed = True
        Dim QuanxianCx As Boolean
        Dim QuanxianKj As Boolean
        Dim Quanxian_Zy As Boolean
        If Not IsEmptyValue(id) Then
            QuanxianCx = QuanxianDbOperatorAllowed(msgnew(26248), msgnew(26254), msgnew(26290), id)
            If Not QuanxianCx Then
                MsgBox(msgnew(26314), MsgBoxStyle.Exclamation, msgnew(26352))
                Operate_Allowed = False
                Exit Function
            End If
        End If
        If Not IsEmptyValue(id_1) Then
            QuanxianKj = QuanxianDbOperatorAllowed(msgnew(26368), msgnew(26374), msgnew(26410), id_1)
            If Not QuanxianKj Then
                MsgBox(msgnew(26434), MsgBoxStyle.Exclamation, msgnew(26476))
                Operate_Allowed = False
                Exit Function
            End If
        End If
        If Not IsEmptyValue(id_2) Then
            Quanxian_Zy = QuanxianDbOperatorAllowed(msgnew(26492), msgnew(26498), msgnew(26526), id_2)
            If Not Quanxian_Zy Then
                ' No Exit Function is needed here because this is the last check.
                MsgBox(msgnew(26548), MsgBoxStyle.Exclamation, msgnew(26590))
                Operate_Allowed = False
            End If
        End If
    End Function

End Class
