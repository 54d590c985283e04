' Works out, for a year, a month-day-time string for a selected solar term, and turns that date
' into a year-cycle index. getLiChunDate steps month i from 1 to 12, gathers four neighbouring
' term indices, shifts that window by where the outer terms fall, and jumps back to NextLunar
' until one of the cases picks a term. GetLiChunYearCycleIndex parses the returned
' "year-month-day" string and compares day totals. isOverJieQiTime separately compares an hour and
' minute against the "###"-split text from getCurrJieQiTime.
Partial Public Class clsHuangLi

    Public Function getLiChunDate(ByVal tYear) As Object

        Dim tmpYear, termDayDiff As Object
        Dim time0, date0, month0, day0 As Object
        Dim time1, date1, month1, day1 As Object
        Dim time2, date2, month2, day2 As Object
        Dim time3, date3, month3, day3 As Object
        Dim termName1, termName2, lunar1, lunar2 As Object
        Dim i, dayIndex, idx0, idx1, idx2, idx3 As Integer
        Dim resultText As String

        tmpYear = tYear
        i = 1
        dayIndex = 1
NextLunar:
        ' termDayDiff is used only at the day2 check further down, where it reduces day2 when day2
        ' is larger than it.
        termDayDiff = D0(tmpYear, i + 1, 1) - D0(tmpYear, i, 1)

        ' The four indices are 2i-2 to 2i+1: for i = 1 they are 0, 1, 2, 3, and for i = 12 idx3 is
        ' 25, which is wrapped to 1 before its lookup.
        idx0 = 2 * i - 2
        time0 = SolarTermDayOfYear(tmpYear, idx0, 1)
        date0 = DayToMonthDay(tmpYear, Math.Floor(time0))
        month0 = Math.Floor(date0 / 100)
        day0 = date0 Mod 100

        idx1 = 2 * i - 1
        time1 = SolarTermDayOfYear(tmpYear, idx1, 1)
        date1 = DayToMonthDay(tmpYear, Math.Floor(time1))
        month1 = Math.Floor(date1 / 100)
        day1 = date1 Mod 100

        idx2 = 2 * i
        time2 = SolarTermDayOfYear(tmpYear, idx2, 1)
        date2 = DayToMonthDay(tmpYear, Math.Floor(time2))
        month2 = Math.Floor(date2 / 100)
        day2 = date2 Mod 100

        idx3 = 2 * i + 1
        If idx3 > 24 Then
            idx3 = idx3 - 24
        End If
        time3 = SolarTermDayOfYear(tmpYear, idx3, 1)
        date3 = DayToMonthDay(tmpYear, Math.Floor(time3))
        month3 = Math.Floor(date3 / 100)
        day3 = date3 Mod 100

        ' Both shifts can run on the same pass: the window first moves back one term if term 0
        ' lands in month i, then moves forward one term if term 3 does.
        If month0 = i Then
            idx2 = idx1
            idx1 = idx0
            time2 = time1
            time1 = time0
            day2 = day1
            day1 = day0
        End If
        If month3 = i Then
            idx1 = idx2
            idx2 = idx3
            time1 = time2
            time2 = time3
            day1 = day2
            day2 = day3
        End If

        idx1 = RealMod(idx1 - 1, 24) + 1
        idx2 = RealMod(idx2 - 1, 24) + 1
        If day2 > termDayDiff Then
            day2 = day2 - termDayDiff
        End If

        termName1 = PairText(idx1)
        termName2 = PairText(idx2)
        resultText = ""
        If termName1 = "" Then
            lunar1 = DayFractionToTime(FracPart(time1))
            lunar1 = Mid(lunar1, 1, InStr(lunar1, "") - 1)
            resultText = i & "-" & day1 & "-" & lunar1
        ElseIf termName2 = "" Then
            lunar2 = DayFractionToTime(FracPart(time2))
            lunar2 = Mid(lunar2, 1, InStr(lunar2, "") - 1)
            resultText = i & "-" & day2 & "-" & lunar2
        ElseIf i * 1 < 12 Then
            i = i + 1
            GoTo NextLunar
        End If

        Return tYear & "-" & resultText

    End Function

    Public Function isOverJieQiTime(y, m, d, h, min) As Boolean
        Dim tmp

        Dim tmpCnF1() As String

        Dim overJieQiFlag As Boolean
        Dim tmpDateStr
        Dim day0, time0 As Integer

        tmpDateStr = y & "年" & m & "月" & d
        overJieQiFlag = False

        tmp = getCurrJieQiTime(tmpDateStr)
        ' These defaults make the check need an hour above 24, so for hours 0 to 23 the flag stays
        ' False when no text is returned.
        day0 = 24
        time0 = 60
        If Not IsNothing(tmp) Then
            tmpCnF1 = Split(tmp, "###")
            day0 = tmpCnF1(0)
            time0 = tmpCnF1(1)
        End If
        ' The check is strict: with "10###30", 10:31 gives True but 10:30 gives False.
        If (h * 1 > day0) Or (h * 1 = day0 And min * 1 > time0) Then
            overJieQiFlag = True
        End If
        isOverJieQiTime = overJieQiFlag
    End Function

    Private Function GetLiChunYearCycleIndex(ByVal pYear, ByVal pMonth, ByVal pDay, ByVal pHour, ByVal pMinute) As Object

        Dim liChunYear, liChunMonth, liChunDay, JieQiTimeS() As String
        Dim JieQiTime, NextFirstDayStr, dayDiff As Object

        JieQiTime = getLiChunDate(pYear)
        NextFirstDayStr = JieQiTime
        ' A leading "-" is removed before splitting and then makes the year negative.
        If Mid(JieQiTime, 1, 1) = "-" Then
            NextFirstDayStr = Mid(JieQiTime, 2, Len(JieQiTime) - 1)
        End If

        JieQiTimeS = Split(NextFirstDayStr, "-")
        liChunYear = JieQiTimeS(0)
        If Mid(JieQiTime, 1, 1) = "-" Then
            liChunYear = CDbl(liChunYear) * -1
        End If
        liChunMonth = JieQiTimeS(1)
        liChunDay = JieQiTimeS(2)

        ' A negative difference puts the date before that year's returned date, so the previous
        ' year's cycle is used.
        dayDiff = GetTotalDays(pYear, pMonth, pDay) - GetTotalDays(liChunYear, liChunMonth, liChunDay)

        If dayDiff * 1 < 0 Then
            pYear = pYear - 1
        End If

        ' For example, 2024 gives (2024 - 3) mod 60 = 41, and a 2024 date that comes first gives
        ' 2020 mod 60 = 40.
        Return Math.Floor(RealMod(pYear - 3, 60))
    End Function
End Class
