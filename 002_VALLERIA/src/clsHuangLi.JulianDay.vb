' Converts calendar dates into day counts for the almanac: day of year, days before a year, Julian
' day numbers and weekday. ifGr picks the calendar for a date, using Gregorian rules after
' 1582-10-14 and marking the dropped days 1582-10-05 to 14 as -1. D0 uses that choice for its leap
' rule and its ten-day cut. DayToMonthDay reverses D0 by taking differences of D0 at month starts.
' JulianDay and gWeek rely on GetTotalDays for their day count.
Partial Public Class clsHuangLi
    '传入公历的年月日,返回该日为该年的第几天(1582年按10天的历法改革修正)
    Function D0(ByVal y As Object, ByVal m As Object, ByVal d As Object) As Object
        Dim h, s
        Dim n() As Integer, t() As Integer
        Dim o As Double
        h = ifGr(y, m, d, 1)
        Dim ac(12) As Integer
        ac(0) = 0
        ac(1) = 31
        ac(2) = 28
        ac(3) = 31
        ac(4) = 30
        ac(5) = 31
        ac(6) = 30
        ac(7) = 31
        ac(8) = 31
        ac(9) = 30
        ac(10) = 31
        ac(11) = 30
        ac(12) = 31
        ' n and t refer to the same array, so a leap day added through t also changes the month
        ' lengths summed below.
        n = ac
        o = 0
        If h = 1 Then
            If (y Mod 100 <> 0 And y Mod 4 = 0) Or y Mod 400 = 0 Then
                t = n
                t(2) = t(2) + 1
            End If
        Else
            If y Mod 4 = 0 Then
                t = n
                t(2) = t(2) + 1
            End If
        End If
        ' n(0) is 0, so this sums only the months before m; for 2024-03-01 that is 0+31+29, and
        ' adding d gives 61.
        For s = 0 To m - 1
            o = o + n(s)
        Next
        o = o + d * 1
        If y = 1582 Then
            ' Gregorian dates in 1582 lose the ten skipped days, so 1582-10-15 gives 288-10=278.
            If h = 1 Then o = o - 10
        End If
        D0 = o
    End Function
    '判断公历日期所用的历法
    Function ifGr(ByVal y As Object, ByVal m As Object, ByVal d As Object, ByVal opt As Object) As Object
        'opt=1:1582年10月14日以后返回1(格里历),1582年10月5日至14日返回-1,此前返回0(儒略历)
        'opt=2:返回1
        'opt=3:返回0
        ifGr = -1
        If opt = 1 Then
            If y * 1 > 1582 Or (y = 1582 And m * 1 > 10) Or (y = 1582 And m = 10 And d * 1 > 14) Then
                ifGr = 1
            ElseIf y = 1582 And m = 10 And d * 1 >= 5 And d * 1 <= 14 Then
                ifGr = -1
            Else
                ifGr = 0
            End If
        ElseIf opt = 2 Then
            ifGr = 1
        ElseIf opt = 3 Then
            ifGr = 0
        End If
    End Function
    '由年内的天数求月日,返回 月*100+日
    Private Function DayToMonthDay(ByVal yr, ByVal dayNum)
        Dim mo As Integer, i As Integer
        Dim days
        mo = 1
        For i = 1 To 12 'days=该月的天数
            days = D0(yr, i + 1, 1) - D0(yr, i, 1)
            ' December takes any remainder, so day numbers past the year end stay in month 12; day
            ' 61 of 2024 leaves 1 in March and returns 301.
            If dayNum <= days Or i = 12 Then
                mo = i
                Exit For
            End If
            dayNum = dayNum - days
        Next
        DayToMonthDay = 100 * mo + dayNum
    End Function
    '该年以前的天数
    Private Function DaysBeforeYear(ByVal yr)
        Dim days
        days = (yr - 1) * 365 + Math.Floor((yr - 1) / 4)
        ' Gregorian years drop century leap days unless the century divides by 400; yr=2000 gives
        ' 729635+499-19+4=730119.
        If yr > 1582 Then days = days + (-Math.Floor((yr - 1) / 100) + Math.Floor((yr - 1) / 400))
        DaysBeforeYear = days
    End Function
    '计算指定年月日的儒略日数
    Private Function JulianDayNumber(ByVal yr, ByVal mo, ByVal dy)
        Dim days, jd
        days = (yr - 1) * 365 + Math.Floor((yr - 1) / 4) + D0(yr, mo, dy) - 2
        If yr > 1582 Then days = days + (-Math.Floor((yr - 1) / 100) + Math.Floor((yr - 1) / 400) + 2)
        jd = days + 1721425
        JulianDayNumber = jd
    End Function
    '计算指定日期(含时间)的儒略日,tz为时区
    Private Function JulianDay(ByVal yr, ByVal mo, ByVal dy, ByVal hh, ByVal mi, ByVal ss, ByVal tz)
        Dim gr, jd, frac
        gr = ifGr(yr, mo, dy, 1)
        ' Julian days begin at noon, hence the -0.5, and subtracting tz/24 moves local time to UT.
        frac = (hh + (mi + ss / 60) / 60) / 24 - 0.5 - tz / 24
        If gr = 1 Then
            jd = GetTotalDays(yr, mo, dy) + 1721425 + frac
        Else
            jd = GetTotalDays(yr, mo, dy) + 1721425 + frac
        End If
        JulianDay = jd
    End Function
    '计算星期 
    Public Function gWeek(ByVal y As Object, ByVal m As Object, ByVal d As Object) As Object
        Dim w
        w = GetTotalDays(y, m, d) Mod 7
        ' VB Mod keeps the dividend's sign, so a negative count is shifted into 0..6.
        If w * 1 < 0 Then w = w + 7
        gWeek = w
    End Function
End Class
