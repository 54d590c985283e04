''' <summary>
''' Reads, summarises and copies payout records through the database helpers this class inherits.
''' Every query returns into the shared Pub_Recordset member. The query methods fill that recordset
''' through QueryExt, read or filter it, then close it, set it to Nothing and call DbDisconnect, so
''' one method must finish with the recordset before another query starts. Copy_Data_From_Date
''' relies on Get_New_Id to number duplicated rows and on Save_Data_Copy to store them. The two
''' status methods build multi-line summary text by reapplying Filter to a single fetched recordset,
''' while Get_Percent_Curr_Over_Prev works only on the values passed to it.
''' </summary>
Public Class clsPayoutInfo
    Inherits clsDatabaseLink

    ''' <summary>
    ''' Builds the next ID as JYHKSTR0008 followed by one more than the value in the first column of
    ''' the first returned row, or by 1 when no row comes back. For example, a first column of 41
    ''' yields JYHKSTR0008 followed by 42. It closes the recordset and disconnects, so callers must
    ''' be done with Pub_Recordset before calling it.
    ''' </summary>
    Public Function Get_New_Id() As String
        Dim New_Id As String
        Dim Max_Id As Integer
        Dim Sql As String
        Dim Pub As Boolean

        Sql = JYHKSTR0264
        Sql = Sql & JYHKSTR225018
        Pub_Recordset = QueryExt(Sql)

        ' EOF on a freshly opened recordset means the query produced no rows, which starts
        ' numbering at 1.
        Pub = Pub_Recordset.EOF
        If Pub Then
            Max_Id = 1
        Else
            Max_Id = Pub_Recordset.Fields(0).Value + 1
        End If

        New_Id = JYHKSTR0008 & Max_Id

        Pub_Recordset.Close()
        Pub_Recordset = Nothing
        DbDisconnect()

        Get_New_Id = New_Id
    End Function

    ''' <summary>
    ''' Returns the JYHKSTR0323 field of the first row returned for Payout_Id. It returns an empty
    ''' string when the ID is empty or no row comes back.
    ''' </summary>
    Public Function Get_Item_Id(Payout_Id) As Object
        Dim Sql
        Dim Pub As Boolean

        Get_Item_Id = ""
        Pub = cFun.Is_Empty(Payout_Id)

        If Pub Then
            Exit Function
        End If

        ' Single quotes in the ID are doubled so the value stays inside one quoted SQL literal.
        Sql = JYHKSTR0338 & Replace(CStr(Payout_Id), "'", "''") & JYHKSTR0345
        Pub_Recordset = QueryExt(Sql)
        ' Checking both EOF and BOF confirms that the recordset holds at least one row before a
        ' field is read.
        Pub = Not Pub_Recordset.EOF And Not Pub_Recordset.BOF
        If Pub Then
            Get_Item_Id = Pub_Recordset.Fields(JYHKSTR0323).Value
        End If

        Pub_Recordset.Close()
        Pub_Recordset = Nothing
        DbDisconnect()

    End Function

    ''' <summary>
    ''' Reports whether the query built around today's formatted date returns any row at all; the
    ''' row contents are never read.
    ''' </summary>
    Public Function Is_Payout_Input_Today() As Boolean

        Dim Sql
        Dim Pub As Boolean

        Is_Payout_Input_Today = False

        Sql = JYHKSTR0352 & cFun.Get_Format_Date(Today, JYHKSTR0360) _
        & JYHKSTR0369

        Pub_Recordset = QueryExt(Sql)

        Pub = Not Pub_Recordset.EOF

        If Pub Then
            Is_Payout_Input_Today = True
        End If

        Pub_Recordset.Close()
        Pub_Recordset = Nothing
        DbDisconnect()
    End Function

    ''' <summary>
    ''' Sums Amt times Qty for one subject over the month before today. It queries by year and
    ''' month, then narrows the rows with a recordset Filter on the subject. An empty subject
    ''' returns 0 without touching the database.
    ''' </summary>
    Public Function Get_Subject_Previous_Sum_Amt(Subject_No) As Object

        Dim Sql
        Dim Pub As Boolean
        Dim prev_year
        Dim prev_month
        Dim date_
        Dim sum_amt, Amt, Qty
        Dim Subject

        sum_amt = 0
        Subject = Subject_No
        ' Stepping back one month from today supplies both the year and the month, so in January
        ' the query asks for December of the previous year.
        date_ = DateAdd(DateInterval.Month, -1, Today)
        prev_year = Year(date_)
        prev_month = Month(date_)

        Pub = cFun.Is_Empty(Subject)
        If Pub Then
            Get_Subject_Previous_Sum_Amt = 0
            Exit Function
        End If

        Sql = JYHKSTR0381 & prev_year & JYHKSTR225444 & prev_month
        Pub_Recordset = QueryExt(Sql)

        ' The subject narrows the fetched rows on the client side through the recordset Filter,
        ' not in the SQL text.
        Pub_Recordset.Filter = JYHKSTR225496 & Subject & JYHKSTR225518

        Do While Not Pub_Recordset.EOF
            Amt = Pub_Recordset.Fields( _
            JYHKSTR0403).Value
            Qty = Pub_Recordset.Fields( _
            JYHKSTR0393).Value
            ' A non-numeric quantity counts as 0, and rows with an empty amount are skipped. For
            ' rows (2.5, 4), (10, empty string) and (empty, 3) the sum is 10 + 0 = 10.
            If Not IsNumeric(Qty) Then
                Qty = 0
            End If
            If Not cFun.Is_Empty(Amt) Then
                sum_amt = sum_amt + Amt * Qty
            End If
            Pub_Recordset.MoveNext()
        Loop

        Get_Subject_Previous_Sum_Amt = sum_amt

        Pub_Recordset.Close()
        Pub_Recordset = Nothing
        DbDisconnect()
    End Function

    ''' <summary>
    ''' Performs the same summation as the previous-month method, but for the current calendar
    ''' month, using its own query and filter strings. An empty subject returns 0.
    ''' </summary>
    Public Function Get_Subject_Current_Sum_Amt(Subject_No) As Object
        Dim Sql
        Dim Pub As Boolean
        Dim curr_year
        Dim curr_month
        Dim date_
        Dim sum_amt, Amt, Qty
        Dim Subject

        sum_amt = 0
        Subject = Subject_No
        date_ = Today
        curr_year = Year(date_)
        curr_month = Month(date_)

        Pub = cFun.Is_Empty(Subject)
        If Pub Then
            Get_Subject_Current_Sum_Amt = 0
            Exit Function
        End If

        Sql = JYHKSTR0527 & curr_year & JYHKSTR0646 & curr_month
        Pub_Recordset = QueryExt(Sql)

        Pub_Recordset.Filter = JYHKSTR225700 & Subject & JYHKSTR225722

        Do While Not Pub_Recordset.EOF
            Amt = Pub_Recordset.Fields( _
            JYHKSTR0670).Value
            Qty = Pub_Recordset.Fields( _
            JYHKSTR0659).Value
            If Not IsNumeric(Qty) Then
                Qty = 0
            End If
            If Not cFun.Is_Empty(Amt) Then
                sum_amt = sum_amt + Amt * Qty
            End If
            Pub_Recordset.MoveNext()
        Loop

        Get_Subject_Current_Sum_Amt = sum_amt

        Pub_Recordset.Close()
        Pub_Recordset = Nothing
        DbDisconnect()
    End Function

    ''' <summary>
    ''' Returns the relative change (Curr_Amt - prev_amt) / prev_amt as a fraction, not scaled to
    ''' 100. For 150 against 120 it returns 30 / 120 = 0.25, and for 90 against 120 it returns
    ''' -0.25. Empty or non-numeric inputs and a zero previous amount all return 0, so a 0 result
    ''' cannot tell "no change" from "not computable".
    ''' </summary>
    Public Function Get_Percent_Curr_Over_Prev(ByVal Curr_Amt, ByVal prev_amt) As Object

        Dim Dbl, tmp As Double
        Dim Pub As Boolean

        Pub = cFun.Is_Empty(Curr_Amt) Or cFun.Is_Empty(prev_amt)
        If Pub Then
            Get_Percent_Curr_Over_Prev = 0
            Exit Function
        End If

        Pub = Not IsNumeric(Curr_Amt) Or Not IsNumeric(prev_amt)
        If Pub Then
            Get_Percent_Curr_Over_Prev = 0
            Exit Function
        End If

        ' This guard keeps the division further down from running with a zero divisor.
        Pub = prev_amt = 0
        If Pub Then
            Get_Percent_Curr_Over_Prev = 0
            Exit Function
        End If

        Pub = IsNumeric(Curr_Amt) And IsNumeric(prev_amt)
        If Pub Then
            tmp = Curr_Amt - prev_amt
        End If

        Pub = IsNumeric(tmp) And IsNumeric(prev_amt)
        If Pub Then
            Dbl = tmp / prev_amt
        End If

        Get_Percent_Curr_Over_Prev = Dbl
    End Function

    ''' <summary>
    ''' When In_Db returns False for the table, ID field and ID, Insert is called with the field
    ''' list, the value string and JYHKSTR225754. Otherwise Update is called with the ID field and
    ''' ID. Tmp_Field_Value carries all of a row's values as one delimited string built by the
    ''' caller.
    ''' </summary>
    Public Sub Save_Data_Copy(ByVal Tmp_Table_Name As String, _
    ByVal Tmp_FieldId_Name As String, _
    ByVal Tmp_Field_Name As String, _
    ByVal Tmp_Field_Value As String, _
    ByVal Tmp_Tmp_Id As String)

        Dim Pub As Boolean

        Pub = Not In_Db(Tmp_Table_Name, _
        Tmp_FieldId_Name, Tmp_Tmp_Id)

        If Pub Then
            Insert(Tmp_Table_Name, _
            Tmp_Field_Name, Tmp_Field_Value, JYHKSTR225754)
        Else
            Update(Tmp_Table_Name, _
            Tmp_Field_Name, Tmp_Field_Value, _
            Tmp_FieldId_Name, Tmp_Tmp_Id)
        End If
    End Sub

    ''' <summary>
    ''' Duplicates every row returned by the query for sel_date into new rows, each with today's
    ''' date, a fresh ID and replaced trailing fields. It writes them through Save_Data_Copy and
    ''' then shows a completion message. An empty or non-date sel_date exits silently, and a query
    ''' with no rows shows a warning and stops.
    ''' </summary>
    Public Sub Copy_Data_From_Date(ByVal sel_date)

        Dim Sql
        Dim rec_cnt
        Dim fld_cnt
        Dim last_fld
        Dim Col_Data(,) As Object
        Dim Col_Field() As Object
        Dim Col_Id() As Object
        Dim Payout_Id
        Dim Tmp_text
        Dim ind, ind0, ind1, ind2, ind3
        Dim Pub As Boolean

        Pub = cFun.Is_Empty(sel_date) Or _
        Not IsDate(sel_date)

        If Pub Then
            Exit Sub
        End If

        Sql = JYHKSTR0787 & _
        cFun.Get_Format_Date(sel_date, JYHKSTR0798) _
        & JYHKSTR0809

        Pub_Recordset = QueryExt(Sql)
        Pub = Pub_Recordset.EOF

        If Pub Then
            MsgBox(JYHKSTR0828, MsgBoxStyle.Exclamation, _
            JYHKSTR0896)
            Pub_Recordset.Close()
            Pub_Recordset = Nothing
            DbDisconnect()
            Exit Sub
        End If

        ' The array sizes come from RecordCount, so the recordset must report its true row count
        ' at this point. last_fld marks where the final five columns begin; those columns are not
        ' copied.
        rec_cnt = Pub_Recordset.RecordCount
        fld_cnt = Pub_Recordset.Fields.Count
        last_fld = fld_cnt - 5
        ReDim Col_Data(rec_cnt - 1, fld_cnt - 1)

        ReDim Col_Field(rec_cnt - 1)
        ReDim Col_Id(rec_cnt - 1)

        For ind1 = 1 To rec_cnt
            For ind0 = 1 To fld_cnt
                ' Column index 1 is replaced with today's date in every copied row, whatever the
                ' source row held.
                If ind0 = 2 Then
                    Col_Data(ind1 - 1, ind0 - 1) = Today
                Else
                    Col_Data(ind1 - 1, ind0 - 1) = _
                        Pub_Recordset.Fields(ind0 - 1).Value
                End If
            Next
            Pub_Recordset.MoveNext()
        Next

        ' The recordset is closed before Get_New_Id runs, because that call reuses Pub_Recordset
        ' and disconnects.
        Pub_Recordset.Close()
        Pub_Recordset = Nothing
        Payout_Id = Get_New_Id()
        ' Drops the first four characters of the generated ID so the remainder can be incremented
        ' as a number. Each row's ID is then rebuilt as JYHKSTR1166 followed by that number.
        Payout_Id = Right(Payout_Id, Len(Payout_Id) - 4)

        For ind = 1 To rec_cnt

            Tmp_text = JYHKSTR1166 & Payout_Id
            Col_Id(ind - 1) = Tmp_text
            ' Col_Field entries start as Nothing, which concatenation treats as an empty string,
            ' so each row's value list begins with its new ID.
            Col_Field(ind - 1) &= Tmp_text & JYHKSTR225964

            For ind2 = 1 To fld_cnt - 1

                ' Source column 0 is replaced by the new ID and columns 1 through last_fld - 1 are
                ' copied. At last_fld, five values are appended instead: True, the user, the
                ' current date-time, the user and the date-time again. With 10 columns, last_fld
                ' is 5, columns 1 to 4 are copied, and the row still holds 1 + 4 + 5 = 10 values.
                If ind2 >= last_fld Then
                    Col_Field(ind - 1) &= True & JYHKSTR225970
                    Col_Field(ind - 1) &= Pub_User & JYHKSTR225976
                    Col_Field(ind - 1) &= cFun.Get_Date_Time(Now) & JYHKSTR225982
                    Col_Field(ind - 1) &= Pub_User & JYHKSTR225988
                    Col_Field(ind - 1) &= cFun.Get_Date_Time(Now)
                    Exit For
                End If

                Col_Field(ind - 1) &= Col_Data(ind - 1, ind2) & JYHKSTR225994
            Next

            ' Multiplying by 1 turns the string remainder into a number, so consecutive rows get
            ' consecutive IDs. A base of 42 with three rows gives 42, 43 and 44.
            Payout_Id = Payout_Id * 1 + 1
        Next

        ' Saving waits until every row's value list is built, because the recordset is already
        ' closed and Save_Data_Copy receives only the prebuilt strings.
        For ind3 = 1 To rec_cnt
            Save_Data_Copy(JYHKSTR1094, JYHKSTR1114, _
            JYHKSTR1136, Col_Field(ind3 - 1), Col_Id(ind3 - 1))
        Next

        MsgBox(JYHKSTR226358, MsgBoxStyle.Exclamation, _
        JYHKSTR226370)

    End Sub

    ''' <summary>
    ''' Builds a status summary of Amt times Qty totals for today, yesterday, the current month, the
    ''' current period and the current year. All sections come from one query that embeds the first
    ''' day of this year. Each section reapplies Filter to the same recordset, moves to the first
    ''' row and sums the visible rows, rounding totals to two places. A section whose filter finds
    ''' nothing is left out, and an empty query result or an empty year filter returns an empty
    ''' string.
    ''' </summary>
    Public Function Get_Analysis_On_Status() As Object
        Dim Sep, Line_End, Head_Str As Object
        Dim Str_Today, Str_Today_Cnt, Str_Yesterday, Str_Yesterday_Cnt As Object
        Dim Str_Month, Str_Month_Avg, Str_Month_Cnt As Object
        Dim Str_Period, Str_Year, Str_Year_Avg As Object
        Dim Table_Name, Sql As Object
        Dim Total, Amt, Qty As Object
        Dim Today_Total, Today_Cnt As Object
        Dim Yesterday_Total, Yesterday_Cnt As Object
        Dim Month_Total, Month_Avg, Month_Cnt As Object
        Dim Period_Total, Period_Cnt As Object
        Dim Year_Total, Year_Avg, Year_Cnt As Object
        Dim Today_Text, Yesterday_Text, Month_Text, Period_Text, Year_Text As String
        Dim Result_Str As String
        Dim Pub As Boolean

        Today_Text = ""
        Yesterday_Text = ""
        Month_Text = ""
        Period_Text = ""
        Year_Text = ""
        Result_Str = ""
        Sep = JYHKSTR226386
        Head_Str = ""
        Line_End = JYHKSTR226392
        Str_Today = JYHKSTR226400
        Str_Today_Cnt = JYHKSTR226414
        Str_Month = JYHKSTR226424
        Str_Month_Avg = JYHKSTR226438
        Str_Month_Cnt = JYHKSTR226452
        Str_Period = JYHKSTR226462
        Str_Year = JYHKSTR226478
        Str_Year_Avg = JYHKSTR226492
        Str_Yesterday = JYHKSTR226506
        Str_Yesterday_Cnt = JYHKSTR226520
        Get_Analysis_On_Status = ""
        Table_Name = JYHKSTR226530

        Sql = cFun.Get_Select_Sql(Table_Name) & JYHKSTR226592 & _
            cFun.Get_Format_Date(DateSerial(Year(Today), 1, 1), JYHKSTR226656) & _
            JYHKSTR226680
        Pub_Recordset = QueryExt(Sql)

        Pub = Pub_Recordset.EOF
        If Pub Then
            Pub_Recordset.Close()
            Pub_Recordset = Nothing
            DbDisconnect()
            Exit Function
        End If

        ' Assigning a new Filter replaces the previous one over the whole fetched set, so each
        ' section sees only the rows chosen by its own condition. RecordCount then gives the count
        ' of those visible rows.
        Pub_Recordset.Filter = JYHKSTR226686 & _
            cFun.Get_Format_Date(Today, JYHKSTR226716) & JYHKSTR226740
        Pub = Pub_Recordset.EOF
        If Not Pub Then
            Total = 0
            Pub_Recordset.MoveFirst()
            Today_Cnt = Pub_Recordset.RecordCount
            Do While Not Pub_Recordset.EOF
                Amt = Pub_Recordset.Fields(JYHKSTR226746).Value
                Qty = Pub_Recordset.Fields(JYHKSTR226756).Value
                Total = Total * 1 + Amt * Qty
                Pub_Recordset.MoveNext()
            Loop
            Today_Total = cFun.Get_Round(Total, 2)
            Today_Text = Str_Today & Today_Total & Sep & Str_Today_Cnt & Today_Cnt
        End If

        Pub_Recordset.Filter = JYHKSTR226772 & _
            cFun.Get_Format_Date(DateAdd(DateInterval.Day, -1, Today), JYHKSTR226802) & _
            JYHKSTR226826
        Pub = Pub_Recordset.EOF
        If Not Pub Then
            Total = 0
            Pub_Recordset.MoveFirst()
            Yesterday_Cnt = Pub_Recordset.RecordCount
            Do While Not Pub_Recordset.EOF
                Amt = Pub_Recordset.Fields(JYHKSTR226832).Value
                Qty = Pub_Recordset.Fields(JYHKSTR226842).Value
                Total = Total * 1 + Amt * Qty
                Pub_Recordset.MoveNext()
            Loop
            Yesterday_Total = cFun.Get_Round(Total, 2)
            Yesterday_Text = Str_Yesterday & Yesterday_Total & Sep & Str_Yesterday_Cnt & Yesterday_Cnt
        End If

        Pub_Recordset.Filter = JYHKSTR226858 & Month(Today) & _
            JYHKSTR226874 & Year(Today)
        Pub = Pub_Recordset.EOF
        If Not Pub Then
            Total = 0
            Pub_Recordset.MoveFirst()
            Month_Cnt = Pub_Recordset.RecordCount
            Do While Not Pub_Recordset.EOF
                Amt = Pub_Recordset.Fields(JYHKSTR226898).Value
                Qty = Pub_Recordset.Fields(JYHKSTR226908).Value
                Total = Total * 1 + Amt * Qty
                Pub_Recordset.MoveNext()
            Loop
            Month_Total = cFun.Get_Round(Total, 2)
            ' The monthly average always divides by 30 whatever the month's length, so a total of
            ' 900 gives 30 per day in February and in August alike.
            Month_Avg = cFun.Get_Round(Total / 30, 2)
            Month_Text = Str_Month & Month_Total & Sep & Str_Month_Avg & Month_Avg & _
                Sep & Str_Month_Cnt & Month_Cnt
        End If

        ' DatePart with the JYHKSTR226944 interval supplies today's period number, which the
        ' filter combines with the current year.
        Pub_Recordset.Filter = JYHKSTR226924 & DatePart(JYHKSTR226944, Today) & _
            JYHKSTR226950 & Year(Today)
        Pub = Pub_Recordset.EOF
        If Not Pub Then
            Total = 0
            Pub_Recordset.MoveFirst()
            Period_Cnt = Pub_Recordset.RecordCount
            Do While Not Pub_Recordset.EOF
                Amt = Pub_Recordset.Fields(JYHKSTR226974).Value
                Qty = Pub_Recordset.Fields(JYHKSTR226984).Value
                Total = Total * 1 + Amt * Qty
                Pub_Recordset.MoveNext()
            Loop
            Period_Total = cFun.Get_Round(Total, 2)
            Period_Text = Str_Period & Period_Total
        End If

        ' Unlike the earlier sections, an empty year filter ends the function and discards any
        ' sections already built, so it returns an empty string.
        Pub_Recordset.Filter = JYHKSTR227000 & Year(Today)
        Pub = Pub_Recordset.EOF
        If Pub Then
            Pub_Recordset.Close()
            Pub_Recordset = Nothing
            DbDisconnect()
            Exit Function
        End If

        Total = 0
        Pub_Recordset.MoveFirst()
        Year_Cnt = Pub_Recordset.RecordCount
        Do While Not Pub_Recordset.EOF
            Amt = Pub_Recordset.Fields(JYHKSTR227014).Value
            Qty = Pub_Recordset.Fields(JYHKSTR227024).Value
            Total = Total * 1 + Amt * Qty
            Pub_Recordset.MoveNext()
        Loop
        Year_Total = cFun.Get_Round(Total, 2)
        ' The yearly average divides by 12 regardless of how many months have passed, so 6,000
        ' accumulated by mid-year averages 500.
        Year_Avg = cFun.Get_Round(Total / 12, 2)
        Year_Text = Str_Year & Year_Total & Sep & Str_Year_Avg & Year_Avg

        Pub = Not cFun.Is_Empty(Today_Text)
        If Pub Then
            Result_Str = Today_Text & Line_End
        End If

        Pub = Not cFun.Is_Empty(Yesterday_Text)
        If Pub Then
            Result_Str = Result_Str & Yesterday_Text & Line_End
        End If

        Pub = Not cFun.Is_Empty(Month_Text)
        If Pub Then
            Result_Str = Result_Str & Month_Text & Line_End
        End If

        Pub = Not cFun.Is_Empty(Period_Text)
        If Pub Then
            Result_Str = Result_Str & Period_Text & Line_End
        End If

        Pub = Not cFun.Is_Empty(Year_Text)
        If Pub Then
            Result_Str = Result_Str & Year_Text & Line_End
        End If

        Pub = Not cFun.Is_Empty(Result_Str)
        If Pub Then
            ' Removes the last character of the joined text, which follows the final section
            ' appended.
            Result_Str = Left(Result_Str, Len(Result_Str) - 1)
        End If

        ' Head_Str is empty here, so the result is JYHKSTR227040 followed by the sections.
        Get_Analysis_On_Status = Head_Str & JYHKSTR227040 & Result_Str

        Pub_Recordset.Close()
        Pub_Recordset = Nothing
        DbDisconnect()
    End Function

    ''' <summary>
    ''' Builds a two-part summary of Amt times Qty totals. The first part covers the current month,
    ''' previous month, current quarter and previous quarter; the second covers the current and
    ''' previous year. One query embeds the first day of the previous year, the earliest date any
    ''' later range asks for. Each range is applied as a Filter from a start date to the date one
    ''' month, quarter or year later. Sections with no rows are omitted, and an empty query result
    ''' returns an empty string.
    ''' </summary>
    Public Function Get_Analysis_On_Status_In_Payout_Analysis() As Object

        Dim Sep, Line_End, Head_Str, Tail_Str As Object
        Dim Str_Month, Str_Month_Avg As Object
        Dim Str_Last_Month, Str_Last_Month_Avg As Object
        Dim Str_Quarter, Str_Last_Quarter As Object
        Dim Str_Year, Str_Year_Month_Avg, Str_Year_Day_Avg As Object
        Dim Str_Last_Year, Str_Last_Year_Month_Avg, Str_Last_Year_Day_Avg As Object
        Dim Sql, Date_From, Date_To, Quarter_Num As Object
        ' Total, Amt and Qty are Double here, so field values convert to numbers on assignment and
        ' += is plain numeric addition.
        Dim Total, Amt, Qty As Double
        Dim Month_Total, Month_Avg As Object
        Dim Last_Month_Total, Last_Month_Avg As Object
        Dim Quarter_Total, Last_Quarter_Total As Object
        Dim Year_Total, Year_Month_Avg, Year_Day_Avg As Object
        Dim Last_Year_Total, Last_Year_Month_Avg, Last_Year_Day_Avg As Object
        Dim Month_Text, Last_Month_Text, Quarter_Text, Last_Quarter_Text As String
        Dim Year_Text, Last_Year_Text As String
        Dim Month_Str, Year_Str, Result_Str As String
        Dim Pub As Boolean

        Last_Year_Text = ""
        Month_Str = ""
        Year_Str = ""
        Result_Str = ""
        Quarter_Text = ""
        Year_Text = ""
        Last_Quarter_Text = ""
        Month_Text = ""
        Last_Month_Text = ""
        Sep = JYHKSTR227046
        Head_Str = JYHKSTR227052
        Line_End = JYHKSTR227060
        Str_Month = JYHKSTR227068
        Str_Month_Avg = JYHKSTR227082
        Str_Last_Month = JYHKSTR227096
        Str_Last_Month_Avg = JYHKSTR227110
        Str_Quarter = JYHKSTR227124
        Str_Last_Quarter = JYHKSTR227140
        Str_Year = JYHKSTR227156
        Str_Year_Month_Avg = JYHKSTR227170
        Str_Year_Day_Avg = JYHKSTR227184
        Str_Last_Year = JYHKSTR227198
        Str_Last_Year_Month_Avg = JYHKSTR227212
        Str_Last_Year_Day_Avg = JYHKSTR227226
        Tail_Str = JYHKSTR227240
        Get_Analysis_On_Status_In_Payout_Analysis = ""

        Sql = JYHKSTR227248 & _
            cFun.Get_Format_Date(DateSerial(Year(Today) - 1, 1, 1), JYHKSTR227338) & _
            JYHKSTR227362
        Pub_Recordset = QueryExt(Sql)

        Pub = Pub_Recordset.EOF
        If Pub Then
            Pub_Recordset.Close()
            Pub_Recordset = Nothing
            DbDisconnect()
            Exit Function
        End If

        Date_From = DateSerial(Year(Today), Month(Today), 1)
        Date_To = DateAdd(DateInterval.Month, 1, Date_From)
        Pub_Recordset.Filter = JYHKSTR227368 & cFun.Get_Format_Date(Date_From, JYHKSTR227400) & _
            JYHKSTR227424 & cFun.Get_Format_Date(Date_To, JYHKSTR227466) & JYHKSTR227490
        Pub = Pub_Recordset.EOF
        If Not Pub Then
            Total = 0
            Pub_Recordset.MoveFirst()
            Do While Not Pub_Recordset.EOF
                Amt = Pub_Recordset.Fields(JYHKSTR227496).Value
                Qty = Pub_Recordset.Fields(JYHKSTR227506).Value
                Total += Amt * Qty
                Pub_Recordset.MoveNext()
            Loop
            Month_Total = cFun.Get_Round(Total, 2)
            ' Like the other monthly averages here, this one divides by a fixed 30.
            Month_Avg = cFun.Get_Round(Total / 30, 2)
            Month_Text = Str_Month & Month_Total & Sep & Str_Month_Avg & Month_Avg
        End If

        Date_From = DateSerial(Year(Today), Month(Today), 1)
        ' Stepping back one month from the first of this month gives the previous month's range,
        ' which crosses into last year when the current month is January.
        Date_From = DateAdd(DateInterval.Month, -1, Date_From)
        Date_To = DateAdd(DateInterval.Month, 1, Date_From)
        Pub_Recordset.Filter = JYHKSTR227522 & cFun.Get_Format_Date(Date_From, JYHKSTR227554) & _
            JYHKSTR227578 & cFun.Get_Format_Date(Date_To, JYHKSTR227620) & JYHKSTR227644
        Pub = Pub_Recordset.EOF
        If Not Pub Then
            Total = 0
            Pub_Recordset.MoveFirst()
            Do While Not Pub_Recordset.EOF
                Amt = Pub_Recordset.Fields(JYHKSTR227650).Value
                Qty = Pub_Recordset.Fields(JYHKSTR227660).Value
                Total += Amt * Qty
                Pub_Recordset.MoveNext()
            Loop
            Last_Month_Total = cFun.Get_Round(Total, 2)
            Last_Month_Avg = cFun.Get_Round(Total / 30, 2)
            Last_Month_Text = Str_Last_Month & Last_Month_Total & Sep & Str_Last_Month_Avg & Last_Month_Avg
        End If

        Date_From = DateSerial(Year(Today), 1, 1)
        ' Quarter_Num becomes the zero-based quarter of today's month. Month 5 gives Int(5 / 3) =
        ' 1 and stays 1. Month 6 gives 2 and, being an exact multiple of 3, drops to 1. So April
        ' through June all map to quarter 1, and the range runs from the first of April to the
        ' first of July.
        Quarter_Num = Int(Month(Today) / 3)
        Pub = Quarter_Num = Month(Today) / 3
        If Pub Then
            Quarter_Num = Quarter_Num - 1
        End If
        Date_From = DateAdd(DateInterval.Quarter, Quarter_Num, Date_From)
        Date_To = DateAdd(DateInterval.Quarter, 1, Date_From)
        Pub_Recordset.Filter = JYHKSTR227676 & cFun.Get_Format_Date(Date_From, JYHKSTR227708) & _
            JYHKSTR227732 & cFun.Get_Format_Date(Date_To, JYHKSTR227774) & JYHKSTR227798
        Pub = Pub_Recordset.EOF
        If Not Pub Then
            Total = 0
            Pub_Recordset.MoveFirst()
            Do While Not Pub_Recordset.EOF
                Amt = Pub_Recordset.Fields(JYHKSTR227804).Value
                Qty = Pub_Recordset.Fields(JYHKSTR227814).Value
                Total += Amt * Qty
                Pub_Recordset.MoveNext()
            Loop
            Quarter_Total = cFun.Get_Round(Total, 2)
            Quarter_Text = Str_Quarter & Quarter_Total
        End If

        Date_From = DateSerial(Year(Today), 1, 1)
        Quarter_Num = Int(Month(Today) / 3)
        Pub = Quarter_Num = Month(Today) / 3
        If Pub Then
            Quarter_Num = Quarter_Num - 1
        End If
        Date_From = DateAdd(DateInterval.Quarter, Quarter_Num, Date_From)
        ' Steps back one quarter from the current quarter's start. In the first quarter this lands
        ' on the previous year's last quarter, which still falls within the dates the query
        ' embeds.
        Date_From = DateAdd(DateInterval.Quarter, -1, Date_From)
        Date_To = DateAdd(DateInterval.Quarter, 1, Date_From)
        Pub_Recordset.Filter = JYHKSTR227830 & cFun.Get_Format_Date(Date_From, JYHKSTR227862) & _
            JYHKSTR227886 & cFun.Get_Format_Date(Date_To, JYHKSTR227928) & JYHKSTR227952
        Pub = Pub_Recordset.EOF
        If Not Pub Then
            Total = 0
            Pub_Recordset.MoveFirst()
            Do While Not Pub_Recordset.EOF
                Amt = Pub_Recordset.Fields(JYHKSTR227958).Value
                Qty = Pub_Recordset.Fields(JYHKSTR227968).Value
                Total += Amt * Qty
                Pub_Recordset.MoveNext()
            Loop
            Last_Quarter_Total = cFun.Get_Round(Total, 2)
            Last_Quarter_Text = Str_Last_Quarter & Last_Quarter_Total
        End If

        Date_From = DateSerial(Year(Today), 1, 1)
        Date_To = DateAdd(DateInterval.Year, 1, Date_From)
        Pub_Recordset.Filter = JYHKSTR227984 & cFun.Get_Format_Date(Date_From, JYHKSTR228016) & _
            JYHKSTR228040 & cFun.Get_Format_Date(Date_To, JYHKSTR228082) & JYHKSTR228106
        Pub = Pub_Recordset.EOF
        If Not Pub Then
            Total = 0
            Pub_Recordset.MoveFirst()
            Do While Not Pub_Recordset.EOF
                Amt = Pub_Recordset.Fields(JYHKSTR228112).Value
                Qty = Pub_Recordset.Fields(JYHKSTR228122).Value
                Total += Amt * Qty
                Pub_Recordset.MoveNext()
            Loop
            Year_Total = cFun.Get_Round(Total, 2)
            Year_Month_Avg = cFun.Get_Round(Total / 12, 2)
            ' Daily averages use a fixed 365 days and monthly averages a fixed 12 months, even for
            ' the current, incomplete year.
            Year_Day_Avg = cFun.Get_Round(Total / 365, 2)
            Year_Text = Str_Year & Year_Total & Sep & Str_Year_Month_Avg & Year_Month_Avg & _
                Sep & Str_Year_Day_Avg & Year_Day_Avg
        End If

        Date_From = DateSerial(Year(Today) - 1, 1, 1)
        Date_To = DateAdd(DateInterval.Year, 1, Date_From)
        Pub_Recordset.Filter = JYHKSTR228138 & cFun.Get_Format_Date(Date_From, JYHKSTR228170) & _
            JYHKSTR228194 & cFun.Get_Format_Date(Date_To, JYHKSTR228236) & JYHKSTR228260
        Pub = Pub_Recordset.EOF
        If Not Pub Then
            Total = 0
            Pub_Recordset.MoveFirst()
            Do While Not Pub_Recordset.EOF
                Amt = Pub_Recordset.Fields(JYHKSTR228266).Value
                Qty = Pub_Recordset.Fields(JYHKSTR228276).Value
                Total += Amt * Qty
                Pub_Recordset.MoveNext()
            Loop
            Last_Year_Total = cFun.Get_Round(Total, 2)
            Last_Year_Month_Avg = cFun.Get_Round(Total / 12, 2)
            Last_Year_Day_Avg = cFun.Get_Round(Total / 365, 2)
            Last_Year_Text = Str_Last_Year & Last_Year_Total & Sep & Str_Last_Year_Month_Avg & _
                Last_Year_Month_Avg & Sep & Str_Last_Year_Day_Avg & Last_Year_Day_Avg
        End If

        ' Monthly and quarterly lines collect into Month_Str and yearly lines into Year_Str, so
        ' either part can be absent while the other still appears.
        Pub = Not cFun.Is_Empty(Month_Text)
        If Pub Then
            Month_Str = Month_Text & Line_End
        End If

        Pub = Not cFun.Is_Empty(Last_Month_Text)
        If Pub Then
            Month_Str = Month_Str & Last_Month_Text & Line_End
        End If

        Pub = Not cFun.Is_Empty(Quarter_Text)
        If Pub Then
            Month_Str = Month_Str & Quarter_Text & Line_End
        End If

        Pub = Not cFun.Is_Empty(Last_Quarter_Text)
        If Pub Then
            Month_Str = Month_Str & Last_Quarter_Text & Line_End
        End If

        Pub = Not cFun.Is_Empty(Year_Text)
        If Pub Then
            Year_Str = Year_Text & Line_End
        End If

        Pub = Not cFun.Is_Empty(Last_Year_Text)
        If Pub Then
            Year_Str = Year_Str & Last_Year_Text & Line_End
        End If

        Pub = Not cFun.Is_Empty(Month_Str)
        If Pub Then
            ' The final character of each part is cut, then Head_Str and a part label are
            ' prepended. Only the monthly part gets Tail_Str appended.
            Month_Str = Left(Month_Str, Len(Month_Str) - 1)
            Month_Str = Head_Str & JYHKSTR228292 & Month_Str & Tail_Str
        End If

        Pub = Not cFun.Is_Empty(Year_Str)
        If Pub Then
            Year_Str = Left(Year_Str, Len(Year_Str) - 1)
            Year_Str = Head_Str & JYHKSTR228298 & Year_Str
        End If

        Result_Str = Month_Str & Year_Str
        Get_Analysis_On_Status_In_Payout_Analysis = Result_Str

        Pub_Recordset.Close()
        Pub_Recordset = Nothing
        DbDisconnect()
    End Function

    ''' <summary>
    ''' Runs the JYHKSTR228304 statement through SqlExt only when today is the 1st, 2nd or 3rd of
    ''' the month; on any other day it returns without touching the database. Every call within
    ''' those three days runs the statement again.
    ''' </summary>
    Public Sub Clear_Subject_Warning()
        Dim Diff1, Diff2, Diff3
        Dim Date1, Date2, Date3
        Dim Curr_Year, Curr_Month
        Dim Sql
        Dim Pub As Boolean

        Curr_Year = Year(Today)
        Curr_Month = Month(Today)
        Date1 = DateSerial(Curr_Year, Curr_Month, 1)
        Date2 = DateSerial(Curr_Year, Curr_Month, 2)
        Date3 = DateSerial(Curr_Year, Curr_Month, 3)
        Diff1 = DateDiff(DateInterval.Day, Date1, Today)
        Diff2 = DateDiff(DateInterval.Day, Date2, Today)
        Diff3 = DateDiff(DateInterval.Day, Date3, Today)

        ' A zero day difference means today equals that date, so on those days exactly one of the
        ' three differences is zero.
        Pub = Diff1 = 0 Or Diff2 = 0 Or Diff3 = 0
        If Not Pub Then
            Exit Sub
        End If

        Sql = JYHKSTR228304
        SqlExt(Sql)
    End Sub

    ''' <summary>
    ''' Returns True for an empty id and whenever cFun.Is_Field_True holds for the given id.
    ''' Otherwise it shows a warning box and returns False, so callers can stop an operation after
    ''' the user has been told.
    ''' </summary>
    Public Function Operate_Allowed(id) As Boolean
        Dim Allowed As Boolean
        Dim Pub As Boolean

        Operate_Allowed = True

        Pub = cFun.Is_Empty(id)
        If Pub Then
            Exit Function
        End If

        Allowed = cFun.Is_Field_True(JYHKSTR228434, JYHKSTR228440, JYHKSTR228468, id)
        Pub = Not Allowed
        If Pub Then
            MsgBox(JYHKSTR228490, MsgBoxStyle.Exclamation, JYHKSTR228532)
            Operate_Allowed = False
        End If
    End Function
End Class
