''' <summary>
''' Reads and writes income records, copies period entries into Tmp_Income, and builds text
''' summaries of income totals for days, months, quarters and years. Each method that queries stores
''' its recordset in the shared gobjRs and closes and releases it before returning. A method that
''' calls another querying method must therefore finish with gobjRs first, as Copy_Data_From_Date
''' does before calling Get_New_Id. The two analysis functions run one query each, then narrow that
''' recordset with successive Filter values, summing Amt times Amount for each range.
''' Operate_Allowed decides whether an id may be edited by asking Sub01.Link_DB.
''' </summary>
Public Class clsIncomeInfo
    Inherits clsDatabaseLink
    ''' <summary>
    ''' Reads the Income table, takes the first field of whichever row comes first, adds one and
    ''' prefixes "IN". A first field of 41 gives "IN42", and an empty table gives "IN1". The
    ''' connection is dropped before returning, so callers cannot rely on gobjRs afterwards.
    ''' </summary>
    Public Function Get_New_Id() As String
        Dim t_str As String
        Dim t_i As Integer
        Dim t_sql As String
        '选择表单
        t_sql = "SELECT * FROM Income"
        t_sql = t_sql & ""
        gobjRs = QueryExt(t_sql)
        If gobjRs.EOF Then
            t_i = 1
        Else
            t_i = gobjRs.Fields(0).Value + 1
        End If
        t_str = "IN" & t_i
        gobjRs.Close()
        gobjRs = Nothing
        DbDisconnect()
        Return t_str
    End Function
    ''' <summary>
    ''' Returns the ColumnName value of the Income row whose Id equals Income_Id. It returns an
    ''' empty string when the argument is blank or no row matches. The id is appended to the SQL
    ''' without quotes.
    ''' </summary>
    Public Function Get_Item_Id(ByVal Income_Id) As Object
        Dim ID As Object
        Dim SQL As Object
        ID = ""
        If Not Sub01.IsBlank(Income_Id) Then
            SQL = "select * from Income where Id=" & Income_Id & ""
            gobjRs = QueryExt(SQL)
            ' Checking both EOF and BOF keeps Fields from being read on an empty result.
            If Not gobjRs.EOF And Not gobjRs.BOF Then
                ID = gobjRs.Fields("ColumnName").Value
            End If
            gobjRs.Close()
            gobjRs = Nothing
            DbDisconnect()
        End If
        Return ID
    End Function
    ''' <summary>
    ''' Inserts or updates one row. If In_Db reports no row in Tmp_Table_Name whose Tmp_FieldId_Name
    ''' equals Tmp_Tmp_Id, it calls Insert; otherwise it calls Update on the row matched by that id.
    ''' Copy_Data_From_Date passes an empty field name and a whole comma-joined row as the value.
    ''' </summary>
    Public Sub Save_Data_Copy(ByVal Tmp_Table_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_Field_Value As String, ByVal Tmp_Tmp_Id As String)
        Dim Link As Boolean
        Link = Not In_Db(Tmp_Table_Name, Tmp_FieldId_Name, Tmp_Tmp_Id)
        If Link Then
            Insert(Tmp_Table_Name, Tmp_Field_Name, Tmp_Field_Value, "")
        Else
            Update(Tmp_Table_Name, Tmp_Field_Name, Tmp_Field_Value, Tmp_FieldId_Name, Tmp_Tmp_Id)
        End If

    End Sub

    ''' <summary>
    ''' Copies each INCOME row that has Period true and InDate on or after sel_date into Tmp_Income.
    ''' Each copy gets a fresh "IN" id, today's date in the second column and new audit values in
    ''' the last five columns. Blank or non-date input returns at once without touching the
    ''' database.
    ''' </summary>
    Public Sub Copy_Data_From_Date(ByVal sel_date)
        Dim n As String
        Dim Recordset_Count, Field_Count As Object
        Dim Fix_Start As Object
        Dim arr_org(,) As Object
        Dim arrData() As Object
        Dim i, ii, iii, f, ff As Object
        Dim t_sql As Object
        Dim tmp_data As Object
        Dim tmp_id As Object  '记录TMP主体
        n = ""
        If Sub01.IsBlank(sel_date) Or Not IsDate(sel_date) Then
            Exit Sub
        End If
        '取出所有处于期间的开支帐
        t_sql = "select * from INCOME where InDate >='" & Sub01.Format_Date(CStr(sel_date), "") & "' AND Period = TRUE"
        gobjRs = QueryExt(t_sql)

        ' An empty result shows a notice, then still closes the recordset and disconnects before
        ' leaving.
        If gobjRs.EOF Then
            MsgBox("没有季候的开支帐目,无须转入.", MsgBoxStyle.Exclamation, "转入数据")
            gobjRs.Close()
            gobjRs = Nothing
            DbDisconnect()
            Exit Sub
        End If
        ' RecordCount sizes both arrays, so the loops below depend on the recordset reporting a
        ' real count.
        Recordset_Count = gobjRs.RecordCount
        Field_Count = gobjRs.Fields.Count
        ' Fix_Start marks where the five trailing columns begin. With 12 fields it is 7, so source
        ' columns 1 through 6 are copied and columns 7 through 11 are replaced below.
        Fix_Start = Field_Count - 5
        ReDim arr_org(Recordset_Count - 1, Field_Count - 1)
        ReDim arrData(Recordset_Count - 1)

        '每行的循环
        For i = 1 To Recordset_Count
            '每列的循环
            For ii = 1 To Field_Count
                ' The column at index 1 is overwritten with Today, so each copy carries the
                ' copying date instead of the source value.
                If ii = 2 Then
                    arr_org(i - 1, ii - 1) = Today
                Else
                    arr_org(i - 1, ii - 1) = gobjRs.Fields(ii - 1).Value
                End If
            Next
            gobjRs.MoveNext()
        Next
        ' The recordset must be closed here because Get_New_Id reuses the shared gobjRs for its
        ' own query.
        gobjRs.Close()
        gobjRs = Nothing
        '添加主体
        tmp_id = Get_New_Id()
        ' Drops the first four characters of the new id and keeps the rest as the counter. For
        ' "IN12345" this leaves "345", so the rows get IN345, IN346 and so on.
        tmp_id = Right(tmp_id, Len(tmp_id) - 4)
        For iii = 1 To Recordset_Count
            tmp_data = "IN" & tmp_id
            ' Column 0 of the source row is never copied; the new id takes its place and later
            ' serves as the key in Save_Data_Copy.
            arrData(iii - 1) &= tmp_data & ","
            For f = 1 To Field_Count - 1
                ' At f = Fix_Start the loop appends True, the user name, a timestamp, the user
                ' name and a timestamp, then ends. Each row string thus holds Field_Count values:
                ' the id, Fix_Start - 1 copied columns and these five, with no trailing comma.
                If f >= Fix_Start Then
                    arrData(iii - 1) &= True & ","
                    arrData(iii - 1) &= gUser_Name & ","
                    arrData(iii - 1) &= Sub01.pub_Date(Now) & ","
                    arrData(iii - 1) &= gUser_Name & ","
                    arrData(iii - 1) &= Sub01.pub_Date(Now)
                    Exit For
                Else
                    arrData(iii - 1) &= arr_org(iii - 1, f) & ","
                End If
            Next
            ' Multiplying by 1 converts the text counter to a number, so the next row's id is one
            ' higher.
            tmp_id = tmp_id * 1 + 1
        Next
        '保存主体至Tmp_Income
        For ff = 1 To Recordset_Count
            ' The key for the insert-or-update check is the text before the first comma of the
            ' row, which is the new id.
            Save_Data_Copy("Tmp_Income", "Id", "", arrData(ff - 1), Split(arrData(ff - 1), ",")(0))
        Next
        MsgBox("", MsgBoxStyle.Exclamation, "")

    End Sub
    ''' <summary>
    ''' Builds a status line of income for today, yesterday, this month, this quarter and this year,
    ''' using M_Income rows dated from January 1 of the current year. A period with no rows is left
    ''' out of the text. The function returns an empty string when the query finds nothing.
    ''' </summary>
    Public Function Get_Analysis_On_Status() As Object
        Dim Today_Text As String
        Dim Yesterday_Text As String
        Dim Month_Text As String
        Dim Quarter_Text As String
        Dim Year_Text As String
        Dim tmp_str As String
        Dim Analysis_Head As Object
        Dim Str_Sep, Str_Line As Object
        Dim Str_Today, Str_Today_Count As Object
        Dim Str_Month, Str_Month_Avg, Str_Month_Count As Object
        Dim Str_Quarter As Object
        Dim Str_Year, Str_Year_Avg As Object
        Dim Str_Yesterday, Str_Yesterday_Count As Object
        Dim Sql_Text, SQL As Object
        Dim Pay_Total As Object '用于记录支出金额
        Dim Item_Price, Item_Count As Object
        Dim Today_Total, Today_Count As Object
        Dim Yesterday_Total, Yesterday_Count As Object
        Dim Month_Total, Month_Avg, Month_Count As Object
        Dim Quarter_Total, Quarter_Count As Object
        Dim Year_Total, Year_Avg, Year_Count As Object

        Today_Text = ""
        Yesterday_Text = ""
        Month_Text = ""
        Quarter_Text = ""
        Year_Text = ""
        tmp_str = ""
        Get_Analysis_On_Status = ""
        Str_Sep = ""
        Analysis_Head = ""
        Str_Line = ""
        Str_Today = ""
        Str_Today_Count = ""
        Str_Month = ""
        Str_Month_Avg = ""
        Str_Month_Count = ""
        Str_Quarter = ""
        Str_Year = ""
        Str_Year_Avg = ""
        Str_Yesterday = ""
        Str_Yesterday_Count = ""
        ' The derived table adds month, quarter and year columns for the filters below. The
        ' quarter is the integer division (month + 2) / 3, so May gives 7 / 3 = 2 and December
        ' gives 14 / 3 = 4.
        Sql_Text = "(select Income_Id, Income_Date, Amt, Amount, cast(strftime('%m', Income_Date) as integer) as Income_Month, (cast(strftime('%m', Income_Date) as integer) + 2) / 3 as Income_Quarter, cast(strftime('%Y', Income_Date) as integer) as Income_Year from M_Income)"
        SQL = Sub01.Build_Sql(CStr(Sql_Text)) & " where Income_Date >= #" & Sub01.Format_Date(CStr(DateSerial(Year(Today), 1, 1)), "") & "#"
        gobjRs = QueryExt(SQL)
        If gobjRs.EOF Then
            gobjRs.Close()
            gobjRs = Nothing
            DbDisconnect()
            Exit Function
        End If

        ' Filter narrows the open recordset to one date without running another query. Each later
        ' assignment replaces this filter rather than adding to it.
        gobjRs.Filter = "Income_Date = #" & Sub01.Format_Date(CStr(Today), "") & "#"
        If Not gobjRs.EOF Then
            Pay_Total = 0
            gobjRs.MoveFirst()
            ' With a Filter set, RecordCount is the number of matching rows, used as the entry
            ' count for the period.
            Today_Count = gobjRs.RecordCount
            Do While Not gobjRs.EOF
                Item_Price = gobjRs.Fields("Amt").Value
                Item_Count = gobjRs.Fields("Amount").Value
                ' Each row adds price times quantity, and the * 1 forces the Object total into
                ' numeric addition. Rows of 2.5 × 4, 10 × 1 and 1.25 × 2 give 22.5.
                Pay_Total = Pay_Total * 1 + Item_Price * Item_Count
                gobjRs.MoveNext()
            Loop
            Today_Total = Sub01.Round_Num(Pay_Total, 2)
            Today_Text = Str_Today & Today_Total & Str_Sep & Str_Today_Count & Today_Count
        End If

        ' On January 1, yesterday falls in the previous year, which the query excluded, so the
        ' yesterday text stays empty.
        gobjRs.Filter = "Income_Date = #" & Sub01.Format_Date(CStr(DateAdd(DateInterval.Day, -1, Today)), "") & "#"
        If Not gobjRs.EOF Then
            Pay_Total = 0
            gobjRs.MoveFirst()
            Yesterday_Count = gobjRs.RecordCount
            Do While Not gobjRs.EOF
                Item_Price = gobjRs.Fields("Amt").Value
                Item_Count = gobjRs.Fields("Amount").Value
                Pay_Total = Pay_Total * 1 + Item_Price * Item_Count
                gobjRs.MoveNext()
            Loop
            Yesterday_Total = Sub01.Round_Num(Pay_Total, 2)
            Yesterday_Text = Str_Yesterday & Yesterday_Total & Str_Sep & Str_Yesterday_Count & Yesterday_Count
        End If

        '月支出分析
        gobjRs.Filter = "Income_Month = " & Month(Today) & " and Income_Year = " & Year(Today)
        If Not gobjRs.EOF Then
            Pay_Total = 0
            gobjRs.MoveFirst()
            Month_Count = gobjRs.RecordCount
            Do While Not gobjRs.EOF
                Item_Price = gobjRs.Fields("Amt").Value
                Item_Count = gobjRs.Fields("Amount").Value
                Pay_Total = Pay_Total * 1 + Item_Price * Item_Count
                gobjRs.MoveNext()
            Loop
            Month_Total = Sub01.Round_Num(Pay_Total, 2)
            ' The monthly average divides by a fixed 30 whatever the month's length; 900 in any
            ' month gives 30.
            Month_Avg = Sub01.Round_Num(Pay_Total / 30, 2)
            Month_Text = Str_Month & Month_Total & Str_Sep & Str_Month_Avg & Month_Avg & Str_Sep & Str_Month_Count & Month_Count
        End If

        '季度支出分析
        gobjRs.Filter = "Income_Quarter = " & DatePart("q", Today) & " and Income_Year = " & Year(Today)
        If Not gobjRs.EOF Then
            Pay_Total = 0
            gobjRs.MoveFirst()
            Quarter_Count = gobjRs.RecordCount
            Do While Not gobjRs.EOF
                Item_Price = gobjRs.Fields("Amt").Value
                Item_Count = gobjRs.Fields("Amount").Value
                Pay_Total = Pay_Total * 1 + Item_Price * Item_Count
                gobjRs.MoveNext()
            Loop
            Quarter_Total = Sub01.Round_Num(Pay_Total, 2)
            Quarter_Text = Str_Quarter & Quarter_Total
        End If

        '年度支出分析
        gobjRs.Filter = "Income_Year = " & Year(Today)
        ' If no row has this year's Income_Year, the function returns the empty string set at the
        ' start and discards the texts built above.
        If gobjRs.EOF Then
            gobjRs.Close()
            gobjRs = Nothing
            DbDisconnect()
            Exit Function
        End If
        Pay_Total = 0
        gobjRs.MoveFirst()
        Year_Count = gobjRs.RecordCount
        Do While Not gobjRs.EOF
            Item_Price = gobjRs.Fields("Amt").Value
            Item_Count = gobjRs.Fields("Amount").Value
            Pay_Total = Pay_Total * 1 + Item_Price * Item_Count
            gobjRs.MoveNext()
        Loop
        Year_Total = Sub01.Round_Num(Pay_Total, 2)
        ' The yearly average divides the year-to-date total by 12, whatever the current month is.
        Year_Avg = Sub01.Round_Num(Pay_Total / 12, 2)
        Year_Text = Str_Year & Year_Total & Str_Sep & Str_Year_Avg & Year_Avg

        ' Each non-blank period text is appended with Str_Line after it, in the fixed order today,
        ' yesterday, month, quarter, year.
        If Not Sub01.IsBlank(Today_Text) Then
            tmp_str = Today_Text & Str_Line
        End If
        If Not Sub01.IsBlank(Yesterday_Text) Then
            tmp_str = tmp_str & Yesterday_Text & Str_Line
        End If
        If Not Sub01.IsBlank(Month_Text) Then
            tmp_str = tmp_str & Month_Text & Str_Line
        End If
        If Not Sub01.IsBlank(Quarter_Text) Then
            tmp_str = tmp_str & Quarter_Text & Str_Line
        End If
        If Not Sub01.IsBlank(Year_Text) Then
            tmp_str = tmp_str & Year_Text & Str_Line
        End If
        If Not Sub01.IsBlank(tmp_str) Then
            ' Left drops the final character, which is the trailing separator when Str_Line is one
            ' character long.
            tmp_str = Left(tmp_str, Len(tmp_str) - 1)
        End If
        Get_Analysis_On_Status = Analysis_Head & "" & tmp_str
        gobjRs.Close()
        gobjRs = Nothing
        DbDisconnect()
    End Function
    ''' <summary>
    ''' Builds a two-part summary for this and last month, this and last quarter, and this and last
    ''' year, using M_Income rows dated from January 1 of the previous year. Each period is a
    ''' half-open range, start &lt;= Income_Date &lt; end, applied as a Filter on the single
    ''' recordset. The earliest ranges, such as last quarter or last month in January, still fall
    ''' inside the query.
    ''' </summary>
    Public Function Get_Analysis_On_Status_In_Income_Analysis() As Object
        Dim Last_Year_Text As String
        Dim Month_Sum As String
        Dim Year_Sum As String
        Dim All_Text As String
        Dim Quarter_Text As String
        Dim Year_Text As String
        Dim Last_Quarter_Text As String
        Dim Month_Text As String
        Dim Last_Month_Text As String
        Dim Str_Sep, Str_Head, Str_Line, Str_Tail As Object
        Dim Str_Month, Str_Month_Avg As Object
        Dim Str_Last_Month, Str_Last_Month_Avg As Object
        Dim Str_Quarter, Str_Last_Quarter As Object
        Dim Str_Year, Str_Year_Month_Avg, Str_Year_Day_Avg As Object
        Dim Str_Last_Year, Str_Last_Year_Month_Avg, Str_Last_Year_Day_Avg As Object
        Dim SQL As Object
        Dim Start_Date, End_Date As Object
        Dim Quarter As Object '记录季度时间
        ' These totals are Double, so += adds numerically without the * 1 coercion used in
        ' Get_Analysis_On_Status.
        Dim Pay_Total As Double '用于记录支出金额
        Dim Item_Price, Item_Count As Double
        Dim Month_Total, Month_Avg As Object
        Dim Last_Month_Total, Last_Month_Avg As Object
        Dim Quarter_Total, Last_Quarter_Total As Object
        Dim Year_Total, Year_Month_Avg, Year_Day_Avg As Object
        Dim Last_Year_Total, Last_Year_Month_Avg, Last_Year_Day_Avg As Object

        Last_Year_Text = ""
        Month_Sum = ""
        Year_Sum = ""
        All_Text = ""
        Quarter_Text = ""
        Year_Text = ""
        Last_Quarter_Text = ""
        Month_Text = ""
        Last_Month_Text = ""
        Str_Sep = ""
        Str_Head = ""
        Str_Line = ""
        Str_Month = ""
        Str_Month_Avg = ""
        Str_Last_Month = ""
        Str_Last_Month_Avg = ""
        Str_Quarter = ""
        Str_Last_Quarter = ""
        Str_Year = ""
        Str_Year_Month_Avg = ""
        Str_Year_Day_Avg = ""
        Str_Last_Year = ""
        Str_Last_Year_Month_Avg = ""
        Str_Last_Year_Day_Avg = ""
        Str_Tail = ""
        Get_Analysis_On_Status_In_Income_Analysis = ""
        SQL = "select * from M_Income where Income_Date >= #" & Sub01.Format_Date(CStr(DateSerial(Year(Today) - 1, 1, 1)), "") & "#"
        gobjRs = QueryExt(SQL)
        If gobjRs.EOF Then
            gobjRs.Close()
            gobjRs = Nothing
            DbDisconnect()
            Exit Function
        End If

        '本月
        Start_Date = DateSerial(Year(Today), Month(Today), 1)
        ' End_Date is the first day of next month and is excluded by the < test, so December
        ' correctly ends before January 1.
        End_Date = DateAdd(DateInterval.Month, 1, Start_Date)
        gobjRs.Filter = "Income_Date >= #" & Sub01.Format_Date(CStr(Start_Date), "") & "# and Income_Date < #" & Sub01.Format_Date(CStr(End_Date), "") & "#"
        If Not gobjRs.EOF Then
            Pay_Total = 0
            gobjRs.MoveFirst()
            Do While Not gobjRs.EOF
                Item_Price = gobjRs.Fields("Amt").Value
                Item_Count = gobjRs.Fields("Amount").Value
                Pay_Total += Item_Price * Item_Count
                gobjRs.MoveNext()
            Loop
            Month_Total = Sub01.Round_Num(Pay_Total, 2)
            Month_Avg = Sub01.Round_Num(Pay_Total / 30, 2)
            Month_Text = Str_Month & Month_Total & Str_Sep & Str_Month_Avg & Month_Avg
        End If

        '上月
        Start_Date = DateSerial(Year(Today), Month(Today), 1)
        ' Stepping one month back from the first of this month gives the previous month; in
        ' January this is December of last year.
        Start_Date = DateAdd(DateInterval.Month, -1, Start_Date)
        End_Date = DateAdd(DateInterval.Month, 1, Start_Date)
        gobjRs.Filter = "Income_Date >= #" & Sub01.Format_Date(CStr(Start_Date), "") & "# and Income_Date < #" & Sub01.Format_Date(CStr(End_Date), "") & "#"
        If Not gobjRs.EOF Then
            Pay_Total = 0
            gobjRs.MoveFirst()
            Do While Not gobjRs.EOF
                Item_Price = gobjRs.Fields("Amt").Value
                Item_Count = gobjRs.Fields("Amount").Value
                Pay_Total += Item_Price * Item_Count
                gobjRs.MoveNext()
            Loop
            Last_Month_Total = Sub01.Round_Num(Pay_Total, 2)
            Last_Month_Avg = Sub01.Round_Num(Pay_Total / 30, 2)
            Last_Month_Text = Str_Last_Month & Last_Month_Total & Str_Sep & Str_Last_Month_Avg & Last_Month_Avg
        End If

        '季度支出分析
        Start_Date = DateSerial(Year(Today), 1, 1)
        ' Computes a zero-based quarter index: Int(month / 3), minus one when the month is a
        ' multiple of 3. May gives Int(1.67) = 1, and June gives 2, which equals 6 / 3, so 1; both
        ' start April 1. January and March give 0.
        Quarter = Int(Month(Today) / 3)
        If Quarter = Month(Today) / 3 Then
            Quarter = Quarter - 1
        End If
        Start_Date = DateAdd(DateInterval.Quarter, Quarter, Start_Date)
        ' The range ends at the first day of the next quarter, which is excluded.
        End_Date = DateAdd(DateInterval.Quarter, 1, Start_Date)
        gobjRs.Filter = "Income_Date >= #" & Sub01.Format_Date(CStr(Start_Date), "") & "# and Income_Date < #" & Sub01.Format_Date(CStr(End_Date), "") & "#"
        If Not gobjRs.EOF Then
            Pay_Total = 0
            gobjRs.MoveFirst()
            Do While Not gobjRs.EOF
                Item_Price = gobjRs.Fields("Amt").Value
                Item_Count = gobjRs.Fields("Amount").Value
                Pay_Total += Item_Price * Item_Count
                gobjRs.MoveNext()
            Loop
            Quarter_Total = Sub01.Round_Num(Pay_Total, 2)
            Quarter_Text = Str_Quarter & Quarter_Total
        End If

        '上季度
        Start_Date = DateSerial(Year(Today), 1, 1)
        Quarter = Int(Month(Today) / 3)
        If Quarter = Month(Today) / 3 Then
            Quarter = Quarter - 1
        End If
        Start_Date = DateAdd(DateInterval.Quarter, Quarter, Start_Date)
        ' Steps one quarter back from the current quarter's start; in the first quarter this is
        ' October 1 of last year.
        Start_Date = DateAdd(DateInterval.Quarter, -1, Start_Date)
        End_Date = DateAdd(DateInterval.Quarter, 1, Start_Date)
        gobjRs.Filter = "Income_Date >= #" & Sub01.Format_Date(CStr(Start_Date), "") & "# and Income_Date < #" & Sub01.Format_Date(CStr(End_Date), "") & "#"
        If Not gobjRs.EOF Then
            Pay_Total = 0
            gobjRs.MoveFirst()
            Do While Not gobjRs.EOF
                Item_Price = gobjRs.Fields("Amt").Value
                Item_Count = gobjRs.Fields("Amount").Value
                Pay_Total += Item_Price * Item_Count
                gobjRs.MoveNext()
            Loop
            Last_Quarter_Total = Sub01.Round_Num(Pay_Total, 2)
            Last_Quarter_Text = Str_Last_Quarter & Last_Quarter_Total
        End If

        '年度收益
        Start_Date = DateSerial(Year(Today), 1, 1)
        End_Date = DateAdd(DateInterval.Year, 1, Start_Date)
        gobjRs.Filter = "Income_Date >= #" & Sub01.Format_Date(CStr(Start_Date), "") & "# and Income_Date < #" & Sub01.Format_Date(CStr(End_Date), "") & "#"
        If Not gobjRs.EOF Then
            Pay_Total = 0
            gobjRs.MoveFirst()
            Do While Not gobjRs.EOF
                Item_Price = gobjRs.Fields("Amt").Value
                Item_Count = gobjRs.Fields("Amount").Value
                Pay_Total += Item_Price * Item_Count
                gobjRs.MoveNext()
            Loop
            Year_Total = Sub01.Round_Num(Pay_Total, 2)
            Year_Month_Avg = Sub01.Round_Num(Pay_Total / 12, 2)
            ' The daily average divides by a fixed 365 days.
            Year_Day_Avg = Sub01.Round_Num(Pay_Total / 365, 2)
            Year_Text = Str_Year & Year_Total & Str_Sep & Str_Year_Month_Avg & Year_Month_Avg & Str_Sep & Str_Year_Day_Avg & Year_Day_Avg
        End If

        '上年度
        Start_Date = DateSerial(Year(Today) - 1, 1, 1)
        End_Date = DateAdd(DateInterval.Year, 1, Start_Date)
        gobjRs.Filter = "Income_Date >= #" & Sub01.Format_Date(CStr(Start_Date), "") & "# and Income_Date < #" & Sub01.Format_Date(CStr(End_Date), "") & "#"
        If Not gobjRs.EOF Then
            Pay_Total = 0
            gobjRs.MoveFirst()
            Do While Not gobjRs.EOF
                Item_Price = gobjRs.Fields("Amt").Value
                Item_Count = gobjRs.Fields("Amount").Value
                Pay_Total += Item_Price * Item_Count
                gobjRs.MoveNext()
            Loop
            Last_Year_Total = Sub01.Round_Num(Pay_Total, 2)
            Last_Year_Month_Avg = Sub01.Round_Num(Pay_Total / 12, 2)
            Last_Year_Day_Avg = Sub01.Round_Num(Pay_Total / 365, 2)
            Last_Year_Text = Str_Last_Year & Last_Year_Total & Str_Sep & Str_Last_Year_Month_Avg & Last_Year_Month_Avg & Str_Sep & Str_Last_Year_Day_Avg & Last_Year_Day_Avg
        End If

        ' Monthly and quarterly texts go into Month_Sum and yearly texts into Year_Sum, so either
        ' group can be absent on its own.
        If Not Sub01.IsBlank(Month_Text) Then
            Month_Sum = Month_Text & Str_Line
        End If
        If Not Sub01.IsBlank(Last_Month_Text) Then
            Month_Sum = Month_Sum & Last_Month_Text & Str_Line
        End If
        If Not Sub01.IsBlank(Quarter_Text) Then
            Month_Sum = Month_Sum & Quarter_Text & Str_Line
        End If
        If Not Sub01.IsBlank(Last_Quarter_Text) Then
            Month_Sum = Month_Sum & Last_Quarter_Text & Str_Line
        End If
        If Not Sub01.IsBlank(Year_Text) Then
            Year_Sum = Year_Text & Str_Line
        End If
        If Not Sub01.IsBlank(Last_Year_Text) Then
            Year_Sum = Year_Sum & Last_Year_Text & Str_Line
        End If
        If Not Sub01.IsBlank(Month_Sum) Then
            ' Each group loses its last character and gets Str_Head in front. Only the month group
            ' also gets Str_Tail, which ends up between the two groups in All_Text.
            Month_Sum = Left(Month_Sum, Len(Month_Sum) - 1)
            Month_Sum = Str_Head & "" & Month_Sum & Str_Tail
        End If
        If Not Sub01.IsBlank(Year_Sum) Then
            Year_Sum = Left(Year_Sum, Len(Year_Sum) - 1)
            Year_Sum = Str_Head & "" & Year_Sum
        End If
        All_Text = Month_Sum & Year_Sum
        Get_Analysis_On_Status_In_Income_Analysis = All_Text
        gobjRs.Close()
        gobjRs = Nothing
        DbDisconnect()
    End Function
    ''' <summary>
    ''' Returns True for a blank id without checking anything. Otherwise it calls Sub01.Link_DB with
    ''' three empty strings and the id. On False it warns that the entry is already saved and cannot
    ''' be changed, then returns False.
    ''' </summary>
    Public Function Operate_Allowed(ByVal id) As Boolean
        Dim result As Boolean
        Dim tmp As Boolean
        result = True
        If Not Sub01.IsBlank(id) Then
            tmp = Sub01.Link_DB("", "", "", id)
            If Not tmp Then
                MsgBox("帐目已经保存,不能修改.", MsgBoxStyle.Exclamation, "注意,帐目已经保存.")
                result = False
            End If
        End If
        Operate_Allowed = result
    End Function

End Class
