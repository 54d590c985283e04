' Computes a month value in the range 0 to 59 for a date and time, taken modulo 60. The date may
' first move forward one day through addDate, depending on sType, isOverJieQiTime, the hour and
' bFlag. Four consecutive GetJieQi values around the month are then fetched, and the two falling
' in the month are kept. The day is compared with one of these to choose a month index from 1 to
' 12, which is combined with GetYearValue of GetLunarYear.
Imports ADODB
Partial Public Class clsHuangLi

    Private Function GetGanZhiNienYueRi(ByVal nYear As Object, ByVal nMonth As Object, _
                                         ByVal nDay As Object, ByVal nHour As Object, _
                                         ByVal nMinute As Object, ByVal sType As Object, _
                                         ByVal bFlag As Object) As Object
        Dim monthIndex As Object
        Dim isFlag As Boolean
        Dim isOverJieQi As Boolean
        Dim jieQiDay As Object
        Dim ganZhi As Object
        Dim monthDays As Object
        Dim md0 As Object, md1 As Object, md2 As Object, md3 As Object
        Dim day0 As Object, day1 As Object, day2 As Object, day3 As Object
        Dim jd0 As Object, jd1 As Object, jd2 As Object, jd3 As Object
        Dim mon0 As Object, mon1 As Object, mon2 As Object, mon3 As Object
        Dim idx0 As Object, idx1 As Object, idx2 As Object, idx3 As Object
        Dim dateStr As Object
        Dim firstChar1 As String
        Dim parts1() As String
        Dim firstChar2 As String
        Dim parts2() As String

        ' dateStr uses the "year|month|day" form that addDate takes and returns and that Split
        ' reads back.
        dateStr = nYear & "|" & nMonth & "|" & nDay
        isFlag = CBool(bFlag)
        isOverJieQi = isOverJieQiTime(nYear, nMonth, nDay, nHour, nMinute)

        ' With an empty sType, a time that isOverJieQiTime accepts before 23:00 moves the date to
        ' the next day.
        If sType = "" And isOverJieQi And nHour * 1 < 23 Then
            dateStr = addDate(dateStr, 1)
            parts1 = Split(CStr(dateStr), "|")
            firstChar1 = Left(CStr(dateStr), 1)
            If firstChar1 = "" Then
                nYear = CDbl(parts1(1)) * -1
                nMonth = parts1(2)
                nDay = parts1(3)
            Else
                nYear = parts1(0)
                nMonth = parts1(1)
                nDay = parts1(2)
            End If
        End If

        ' An hour of 23 or later also rolls the date forward one day, except when sType is empty
        ' and bFlag is true. The string is rebuilt because the step above may already have changed
        ' the date.
        If (sType = "" And nHour * 1 >= 23 And Not isFlag) Or (sType <> "" And nHour * 1 >= 23) Then
            dateStr = nYear & "|" & nMonth & "|" & nDay
            dateStr = addDate(dateStr, 1)
            parts2 = Split(CStr(dateStr), "|")
            firstChar2 = Left(CStr(dateStr), 1)
            If firstChar2 = "" Then
                nYear = CDbl(parts2(1)) * -1
                nMonth = parts2(2)
                nDay = parts2(3)
            Else
                nYear = parts2(0)
                nMonth = parts2(1)
                nDay = parts2(2)
            End If
        End If

        ' Each block reads GetMonthDay as month*100+day and adds GetDayFraction of the term value
        ' to the day. The indices run from 2m-2 to 2m+1, so month 3 gives 4, 5, 6 and 7.
        idx0 = 2 * nMonth - 2
        jd0 = GetJieQi(nYear, idx0, 1)
        md0 = GetMonthDay(nYear, Math.Floor(jd0))
        mon0 = Math.Floor(md0 / 100)
        day0 = md0 Mod 100 + GetDayFraction(jd0)

        idx1 = 2 * nMonth - 1
        jd1 = GetJieQi(nYear, idx1, 1)
        md1 = GetMonthDay(nYear, Math.Floor(jd1))
        mon1 = Math.Floor(md1 / 100)
        day1 = md1 Mod 100 + GetDayFraction(jd1)

        idx2 = 2 * nMonth
        jd2 = GetJieQi(nYear, idx2, 1)
        md2 = GetMonthDay(nYear, Math.Floor(jd2))
        mon2 = Math.Floor(md2 / 100)
        day2 = md2 Mod 100 + GetDayFraction(jd2)

        idx3 = 2 * nMonth + 1
        ' Only idx3 can pass 24: month 12 gives 25, which wraps to 1.
        If idx3 > 24 Then
            idx3 = idx3 - 24
        End If
        jd3 = GetJieQi(nYear, idx3, 1)
        md3 = GetMonthDay(nYear, Math.Floor(jd3))
        mon3 = Math.Floor(md3 / 100)
        day3 = md3 Mod 100 + GetDayFraction(jd3)

        ' A first term that lands in this month shifts the window back, and a fourth that does
        ' shifts it forward, so slots 1 and 2 hold the month's two terms.
        If mon0 = nMonth Then
            idx2 = idx1
            idx1 = idx0
            jd2 = jd1
            jd1 = jd0
            day2 = day1
            day1 = day0
        End If
        If mon3 = nMonth Then
            idx1 = idx2
            idx2 = idx3
            jd1 = jd2
            jd2 = jd3
            day1 = day2
            day2 = day3
        End If

        ' This wraps the indices into 1 to 24, so 0 becomes 24.
        idx1 = ModPositive(idx1 - 1, 24) + 1
        idx2 = ModPositive(idx2 - 1, 24) + 1

        ' The D0 difference gives the month length. A day2 past the end wraps, so 33.4 in a 31-day
        ' month becomes 2.4.
        monthDays = D0(nYear, nMonth, 31) - D0(nYear, nMonth, 0)
        If day2 > monthDays Then
            day2 = day2 - monthDays
        End If

        ' An odd idx1 compares against day1, and an even one against day2.
        If idx1 Mod 2 = 1 Then
            jieQiDay = day1
        Else
            jieQiDay = day2
        End If

        ' On or before the chosen term day the index is month-2, and after it month-1. For
        ' example, month 1 on or before that day gives -1, which becomes 11.
        If nDay * 1 <= Int(jieQiDay) Then
            monthIndex = nMonth - 2
        Else
            monthIndex = nMonth - 1
        End If
        If monthIndex <= 0 Then
            monthIndex = monthIndex + 12
        End If

        ganZhi = Math.Floor(ModPositive(12 * GetYearValue(GetLunarYear(nYear, nMonth, nDay, nHour)) + monthIndex - 10, 60))
        GetGanZhiNienYueRi = ganZhi
    End Function

End Class
