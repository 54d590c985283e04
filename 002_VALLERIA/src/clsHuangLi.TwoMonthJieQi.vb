' Works out the solar terms (jieqi) in the month of a "year-month-day" string and in the month
' after it, and returns their texts joined together. A leading minus on the string marks a year
' before the common era. For each month the same block runs: four consecutive term indices around
' the month go through TermDays and DayToMonthDay, and the two that land in the month are kept.
' Each kept term becomes its TermName, FormatTime of the fractional part of its TermDays value,
' and its day number. The second block reuses the first block's variables, so it must run after
' text1 and text2 are built.
Partial Public Class clsHuangLi

    Function twoMonthJieQi(ByVal tDate)
        Dim sYear$, sMonth$, sDay$, sDays$, firstChar$
        Dim negParts() As String, dateParts() As String
        Dim monthDays
        Dim md1, md2, md3, md4
        Dim mon1, mon2, mon3, mon4
        Dim day1, day2, day3, day4
        Dim jd1, jd2, jd3, jd4
        Dim idx1, idx2, idx3, idx4 As Double
        Dim text1, text2, text3, text4
        Dim result

        sYear = ""
        sMonth = ""
        sDay = ""
        firstChar = Left(tDate, 1)
        ' Stripping the minus first keeps Split from giving an empty leading element; "-100-3-5"
        ' yields year "-100", month "3", day "5".
        If firstChar = "-" Then
            '公元前的年份
            sYear = Right(tDate, Len(tDate) - 1)
            negParts = Split(sYear, "-")
            sYear = negParts(0) * -1
            sMonth = negParts(1)
            sDay = negParts(2)
        Else
            dateParts = Split(tDate, "-")
            sYear = dateParts(0)
            sMonth = dateParts(1)
            sDay = dateParts(2)
        End If

        sDays = ""
        If sMonth = 2 Then
            If gCalendar.isRunNian(sYear, sMonth, sDay) Then
                sDays = 29
            Else
                sDays = 28
            End If
        ElseIf sMonth * 1 = 1 Or sMonth * 1 = 3 Or sMonth * 1 = 5 Or sMonth * 1 = 7 Or sMonth * 1 = 8 Or sMonth * 1 = 10 Or sMonth * 1 = 12 Then
            sDays = 31
        Else
            sDays = 30
        End If

        '本月的节气
        monthDays = D0(sYear, sMonth + 1, 1) - D0(sYear, sMonth, 1)
        ' The candidate term indices run from 2M-2 to 2M+1; for March that is 4, 5, 6 and 7, and
        ' idx2 and idx3 are the default pair.
        idx1 = 2 * sMonth - 2
        jd1 = TermDays(sYear, idx1, 1)
        md1 = DayToMonthDay(sYear, Math.Floor(jd1))
        ' DayToMonthDay packs the date as month*100 + day, so 315 splits into month 3 and day 15.
        mon1 = Math.Floor(md1 / 100)
        day1 = md1 Mod 100
        idx2 = 2 * sMonth - 1
        jd2 = TermDays(sYear, idx2, 1)
        md2 = DayToMonthDay(sYear, Math.Floor(jd2))
        mon2 = Math.Floor(md2 / 100)
        day2 = md2 Mod 100
        idx3 = 2 * sMonth
        jd3 = TermDays(sYear, idx3, 1)
        md3 = DayToMonthDay(sYear, Math.Floor(jd3))
        mon3 = Math.Floor(md3 / 100)
        day3 = md3 Mod 100
        idx4 = 2 * sMonth + 1
        ' Only December can exceed 24 here: 2*12+1 = 25 wraps to 1.
        If idx4 > 24 Then
            idx4 = idx4 - 24
        End If
        jd4 = TermDays(sYear, idx4, 1)
        md4 = DayToMonthDay(sYear, Math.Floor(jd4))
        mon4 = Math.Floor(md4 / 100)
        day4 = md4 Mod 100
        ' If the earliest candidate already falls in this month, the kept pair slides one index
        ' earlier.
        If mon1 = sMonth Then
            idx3 = idx2
            idx2 = idx1
            jd3 = jd2
            jd2 = jd1
            day3 = day2
            day2 = day1
        End If
        ' If the latest candidate falls in this month, the pair slides one index later; this check
        ' runs after the earlier one, so both shifts can apply.
        If mon4 = sMonth Then
            idx2 = idx3
            idx3 = idx4
            jd2 = jd3
            jd3 = jd4
            day2 = day3
            day3 = day4
        End If
        ' The shifts and January's idx1 of 0 can leave indices off the cycle, so Remainder(i - 1,
        ' 24) + 1 folds them back before TermName uses them.
        idx2 = Remainder(idx2 - 1, 24) + 1
        idx3 = Remainder(idx3 - 1, 24) + 1
        ' A term day past the month length is brought back into range by subtracting monthDays.
        If day3 > monthDays Then
            day3 = day3 - monthDays
        End If
        text1 = TermName(idx2) & "" & FormatTime(FractionPart(jd2)) & "" & day2
        ' October 1582 is the Gregorian changeover month; its first term text is dropped and the
        ' second day is fixed at 22.
        If sYear = 1582 And sMonth = 10 Then
            text1 = ""
            day3 = 22
        End If
        text2 = TermName(idx3) & "" & FormatTime(FractionPart(jd3)) & "" & day3

        '下一个月的节气
        If sMonth * 1 = 12 Then
            sYear = sYear + 1
            sMonth = 1
        Else
            sMonth = sMonth + 1
        End If
        sDay = 1
        monthDays = D0(sYear, sMonth + 1, 1) - D0(sYear, sMonth, 1)
        idx1 = 2 * sMonth - 2
        jd1 = TermDays(sYear, idx1, 1)
        md1 = DayToMonthDay(sYear, Math.Floor(jd1))
        mon1 = Math.Floor(md1 / 100)
        day1 = md1 Mod 100
        idx2 = 2 * sMonth - 1
        jd2 = TermDays(sYear, idx2, 1)
        md2 = DayToMonthDay(sYear, Math.Floor(jd2))
        mon2 = Math.Floor(md2 / 100)
        day2 = md2 Mod 100
        idx3 = 2 * sMonth
        jd3 = TermDays(sYear, idx3, 1)
        md3 = DayToMonthDay(sYear, Math.Floor(jd3))
        mon3 = Math.Floor(md3 / 100)
        day3 = md3 Mod 100
        idx4 = 2 * sMonth + 1
        If idx4 > 24 Then
            idx4 = idx4 - 24
        End If
        jd4 = TermDays(sYear, idx4, 1)
        md4 = DayToMonthDay(sYear, Math.Floor(jd4))
        mon4 = Math.Floor(md4 / 100)
        day4 = md4 Mod 100
        If mon1 = sMonth Then
            idx3 = idx2
            idx2 = idx1
            jd3 = jd2
            jd2 = jd1
            day3 = day2
            day2 = day1
        End If
        If mon4 = sMonth Then
            idx2 = idx3
            idx3 = idx4
            jd2 = jd3
            jd3 = jd4
            day2 = day3
            day3 = day4
        End If
        idx2 = Remainder(idx2 - 1, 24) + 1
        idx3 = Remainder(idx3 - 1, 24) + 1
        If day3 > monthDays Then
            day3 = day3 - monthDays
        End If
        text3 = TermName(idx2) & "" & FormatTime(FractionPart(jd2)) & "" & day2
        If sYear = 1582 And sMonth = 10 Then
            text3 = ""
            day3 = 22
        End If
        text4 = TermName(idx3) & "" & FormatTime(FractionPart(jd3)) & "" & day3

        ' The four texts are joined with no separator: two for the given month, then two for the
        ' next.
        result = text1 & "" & text2 & "" & text3 & "" & text4
        Return result
    End Function


End Class
