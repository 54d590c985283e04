' Computes calendar dates for holidays in a given year. Get_Curr_Holi_Date reads a holiday's
' stored date text and picks one of two paths. Text in month/ordinal/weekday form goes to
' Get_Date_From_YearMonthWeek, which finds the Nth weekday of that month using gWeek weekday
' numbers (1 to 7) and addDate day offsets. Any other text is simply prefixed with the target
' year. Both functions return an empty string when their input checks fail.
Partial Public Class clsHoliday
    Inherits clsDatabaseLink

    '==================================================================================================
    Public Function Get_Date_From_YearMonthWeek(ByVal yy, ByVal mm, ByVal Num, ByVal Week)
        Dim ResultDate, LastDay, LastDay_Week, Num_Idx, FirstDay, FirstWeek, FirstDay_Week
        Dim MonthDays As Integer
        Dim Week_Day
        Week_Day = 0
        Num_Idx = 0
        ' Empty string is the failure result for a non-numeric year or month, a blank ordinal or
        ' weekday, or a year below 100.
        Get_Date_From_YearMonthWeek = ""
        If Not IsNumeric(yy) Or Not IsNumeric(mm) Then
            Exit Function
        End If
        If IsEmptyValue(Num) Or IsEmptyValue(Week) Then
            Exit Function
        End If
        If yy * 1 < 100 Then
            Exit Function
        End If
        FirstDay = yy * 1 & "/" & mm * 1 & "/1"
        FirstDay_Week = gWeek(yy, mm, 1)
        ' FirstWeek is the start of the calendar week holding day 1: if day 1 is weekday 3, it is
        ' two days earlier.
        FirstWeek = addDate(FirstDay, 1 - FirstDay_Week)
        MonthDays = 30
        If mm = 1 Or mm = 3 Or mm = 5 Or mm = 7 Or mm = 8 Or mm = 10 Or mm = 12 Then '一三五七八十及十二月31天
            MonthDays = 31
        ElseIf mm = 2 Then '二月
            ' isRunNian decides February's length; months not listed keep 30 days.
            If isRunNian(yy, mm, 1) = True Then
                MonthDays = 29
            Else
                MonthDays = 28
            End If
        End If
        LastDay = addDate(FirstDay, MonthDays - 1)
        LastDay_Week = gWeek(yy, mm, MonthDays)
        Select Case Num
            Case ""
                Num_Idx = 1
            Case ""
                Num_Idx = 2
            Case ""
                Num_Idx = 3
            Case ""
                Num_Idx = 4
            Case ""
                Num_Idx = 5
        End Select
        Select Case Week
            Case ""
                Week_Day = 1
            Case ""
                Week_Day = 2
            Case ""
                Week_Day = 3
            Case ""
                Week_Day = 4
            Case ""
                Week_Day = 5
            Case ""
                Week_Day = 6
            Case ""
                Week_Day = 7
        End Select
        ' Ordinal 5 means the last such weekday, stepped back from the month's last day: if the
        ' last day is weekday 3 and the target is 5, the offset is 5-3-7 = -5.
        If Num_Idx = 5 Then
            If Week_Day * 1 > LastDay_Week * 1 Then
                ResultDate = addDate(LastDay, Week_Day - LastDay_Week - 7)
            Else
                ResultDate = addDate(LastDay, Week_Day - LastDay_Week)
            End If
        ElseIf Num_Idx = 1 Then
            ' A target weekday earlier than day 1's weekday falls in the following week, hence +7.
            If Week_Day * 1 < FirstDay_Week * 1 Then
                ResultDate = addDate(FirstDay, Week_Day - FirstDay_Week + 7)
            Else
                ResultDate = addDate(FirstDay, Week_Day - FirstDay_Week)
            End If
        Else
            ' Ordinals 2 to 4 find the first occurrence, then add whole weeks: day 1 on weekday 3,
            ' target 2, ordinal 3 gives day 7, plus 14 gives day 21.
            If Week_Day * 1 >= FirstDay_Week * 1 Then
                ResultDate = addDate(FirstWeek, Week_Day - 1)
            Else
                ResultDate = addDate(FirstDay, Week_Day - FirstDay_Week + 7)
            End If
            ResultDate = addDate(ResultDate, (Num_Idx - 1) * 7)
        End If
        Get_Date_From_YearMonthWeek = ResultDate
    End Function
    '==================================================================================================
    Public Function Get_Curr_Holi_Date(ByVal Holiday_Date_Txt As Object, Optional ByVal AddYear As Object = 0)
        Dim Holi_date_Month_Str, Holi_date_Num_Str, TmpDate_Str, Holi_Date_Week_Str, Holi_date_Year_Str
        Get_Curr_Holi_Date = ""
        If IsEmptyValue(Holiday_Date_Txt) Then
            Exit Function
        End If
        If Not IsNumeric(AddYear) Then
            Exit Function
        End If
        ' Month is the text before the slash, the ordinal sits between the two markers, and the
        ' weekday is the last three characters.
        If InStr(Holiday_Date_Txt, "") > 0 Then
            Holi_date_Month_Str = Left(Holiday_Date_Txt, InStr(Holiday_Date_Txt, "/") - 1)
            Holi_date_Num_Str = Mid(Holiday_Date_Txt, InStr(Holiday_Date_Txt, "") + 1, InStr(Holiday_Date_Txt, "") - InStr(Holiday_Date_Txt, "") - 1)
            Holi_Date_Week_Str = Right(Holiday_Date_Txt, 3)
            ' AddYear shifts the target year from the current year, e.g. 1 for next year.
            Holi_date_Year_Str = Year(Today) + AddYear
            Get_Curr_Holi_Date = Get_Date_From_YearMonthWeek(Holi_date_Year_Str, Holi_date_Month_Str, Holi_date_Num_Str, Holi_Date_Week_Str)
        Else
            ' Other text is treated as a month/day suffix, so the result is year-prefixed text
            ' rather than a computed date.
            TmpDate_Str = Year(Today) + AddYear & "/" & Holiday_Date_Txt
            If InStr(TmpDate_Str, "ND") > 0 Then
                TmpDate_Str = Replace(TmpDate_Str, "MM", "")
            End If
            Get_Curr_Holi_Date = TmpDate_Str
        End If
    End Function
    '==================================================================================================
End Class
