' Converts a Gregorian date into a Chinese lunar month, given as minus the month it repeats for a
' leap month, or into the lunar year when returnYear is True. Dates in 1901–2100 that the .NET
' ChineseLunisolarCalendar supports are answered directly and return early. Other dates are turned
' into a day number by dayCount and then into a running month count. That count is wrapped into
' twelve months and corrected using leapMon for several years and the solar-term index from
' jqIndex. Different formulas serve years -1187 to 2301 and years outside that span.
Imports System.Math

Partial Public Class clsHuangLi

    ''' <summary>
    ''' The parameters are untyped and are forced to integers below, and the result is an Object
    ''' holding either the month or the year.
    ''' </summary>
    Public Function lunMon(ByVal y, ByVal m, ByVal d, Optional ByRef returnYear = False)
        Dim offsetDays As Integer, leapDays As Integer, leapFlag As Integer
        Dim leapCheck As Object, leapM As Object
        Dim leapTop As Integer
        Dim dayNum As Object, lunM As Object
        Dim lunY As Integer
        Dim offsetVal As Object
        Dim leapAdd As Integer, baseDay As Integer
        Dim termIdx As Object, monNum As Object, lunYLeap As Object, thisYearLeap As Object, lastYearLeap As Object
        Dim leapTwelve As Integer
        Dim prevM As Object, monCount As Object, curLeap As Object, prevLeap As Object
        Dim monCopy As Object

        offsetDays = 0
        lunY = 0
        y = CInt(y) : m = CInt(m) : d = CInt(d)

        ' The leap-month count table (leapNum) is blank: for the dates it covers,
        ' ChineseLunisolarCalendar gives the lunar year and month (a leap month as minus the month
        ' it repeats).
        Dim cal As New Globalization.ChineseLunisolarCalendar()
        ' VB gives And and AndAlso equal precedence, so DateSerial is only built once the year
        ' test has passed.
        If y >= 1901 And y <= 2100 AndAlso DateSerial(y, m, d) >= cal.MinSupportedDateTime Then
            lunY = cal.GetYear(DateSerial(y, m, d))
            lunM = cal.GetMonth(DateSerial(y, m, d))
            leapM = cal.GetLeapMonth(lunY)
            ' In a leap year GetMonth counts 13 months. For example, with leapM = 5, month 5 is
            ' the repeat of 4 and becomes -4, and months 6 to 13 shift down to 5 to 12.
            If leapM > 0 And lunM = leapM Then
                lunM = (lunM - 1) * -1
            ElseIf leapM > 0 And lunM > leapM Then
                lunM = lunM - 1
            End If
            If returnYear = True Then Return lunY
            Return lunM
        End If

        ' offsetDays stays 0 inside the supported span and is only used by the outer-span formula
        ' further down.
        If y >= 2302 Or y < -1187 Then
            offsetVal = yearOffset(y - 1, 24)
            offsetDays = offsetVal
        End If

        dayNum = dayCount(y, m, d, 5)
        leapM = leapMon(y)
        leapTop = 0
        ' Below year -1187 only a leap month of 12 sets leapFlag, and leapFlag then takes one day
        ' off monCount.
        If leapM = 12 Then leapTop = 12
        leapCheck = leapMon(y)
        If y < -1187 Then leapCheck = leapTop
        leapDays = 0
        leapFlag = 0
        If leapCheck > 0 Then leapFlag = 1

        If y >= -1187 And y < 2302 Then
            leapDays = leapNum(y)
            baseDay = -54147
            ' The fixed thresholds that follow nudge the month count for particular day-number
            ' ranges, and each later check narrows the range further back.
            monNum = dayNum - baseDay - leapDays
            If dayNum >= -14076 And dayNum < -14071 Then monNum = monNum + 2
            If dayNum < -14830 Then monNum = monNum + 2
            If dayNum < -14966 Then monNum = monNum - 2
            If dayNum < -20531 Then monNum = monNum + 1
            If dayNum < -20565 Then monNum = monNum - 1
            If dayNum < -23205 Then monNum = monNum + 1
            If dayNum < -23388 Then monNum = monNum - 1
            If dayNum < -24771 Then monNum = monNum + 3
            If dayNum < -32417 Then monNum = monNum + 1
            If dayNum < -36425 Then monNum = monNum - 1
            If dayNum < -43276 Then monNum = monNum - 1

            leapAdd = 0
            If leapMon(y) > 0 Then leapAdd = 1
            termIdx = jqIndex(y, m, d)
            ' When year y has a leap month, leapAdd moves the year boundary one month earlier. The
            ' next line drops that shift for dates after February whose term index is below 7.
            lunY = CInt(Math.Floor((monNum + 9 + leapAdd) / 12) - 1188)
            If termIdx < 7 And m > 2 Then lunY = CInt(Math.Floor((monNum + 9) / 12) - 1188)

            lunM = Math.Floor(posMod(monNum - 3, 12) + 1)
            monCopy = Math.Floor(posMod(monNum - 3, 12) + 1)
            thisYearLeap = leapMon(y)
            lastYearLeap = leapMon(y - 1)
            lunYLeap = leapMon(lunY)

            ' The leap month of the computed lunar year is returned negated, and months after it
            ' are shifted down by one.
            If termIdx < 7 And lunYLeap > 0 And lunM = lunYLeap + 1 And m > 9 And lunM < 5 Then
                lunM = (lunM - 1) * -1
            ElseIf termIdx < 7 And lunYLeap > 0 And lunM < lunYLeap And m >= 9 And lunM < 5 Then
                ' This leaves the value unchanged, but it stops the later branches from adjusting
                ' it.
                lunM = lunM
            ElseIf termIdx < 7 And lunYLeap > 0 And lunM > lunYLeap And m >= 9 And lunM < 5 Then
                lunM = lunM - 1
            ElseIf (lunYLeap > 0 And lunM = lunYLeap And m - lunM < 5 And m - lunM > -2) Or (y > -150 And termIdx = 7 And lastYearLeap > 10 And lunM = lastYearLeap And m < 5) Or (termIdx < 7 And lunYLeap = 12 And lunM = lunYLeap And m > 8) Or (y < -150 And termIdx < 7 And lunYLeap = 12 And lunM = lunYLeap And m < 3) Then
                lunM = lunM * -1
            ElseIf (m < 5 And lunM > 9 And thisYearLeap) Or lunM < lunYLeap Then
                lunM = lunM + 1
                ' Only non-negative values are wrapped, so a month of 13 returns to 1 and a
                ' negated leap month is kept.
                If lunM >= 0 Then lunM = Math.Floor(posMod(lunM - 1, 12) + 1)
            End If
        Else
            prevLeap = leapMon(y - 1)
            curLeap = leapMon(y)
            If y < -1187 And leapM >= 12 Then leapFlag = 1
            leapTwelve = 0
            If y < -1187 And leapM >= 12 Then leapTwelve = 12

            ' leapFlag takes one day off the count when the year carries a qualifying leap month.
            monCount = dayNum - offsetDays + 37 - leapFlag
            If (y >= -1598 And y < -1187) Or (y = -1599 And m >= 2) Then monCount = monCount + 1
            If y = -2267 And m >= 1 Then monCount = monCount + 1

            lunM = Math.Floor(posMod(monCount - 3, 12) + 1)
            ' prevM is used only to decide whether an early-year date still belongs to the
            ' previous lunar year.
            prevM = Math.Floor(posMod(lunM - 1 + leapFlag, 12) + 1)
            If prevLeap = 11 And m <= 3 Then prevM = Math.Floor(posMod(lunM - 2, 12) + 1)
            If (curLeap = 12 Or (y < -1187 And leapTwelve = 12)) And y <> -2267 And y <> -3983 Then prevM = Math.Floor(posMod(lunM - 1, 12) + 1)

            lunY = CInt(y)
            ' For example, a date in February whose prevM is 11 is reported in lunar year y - 1.
            If m <= 3 And prevM >= 10 Then lunY = CInt(y - 1)

            If (prevLeap >= 11 Or (curLeap = 12 And m < 3)) And y > 2300 Then lunM = lunM + 1
            If y = -3984 Then lunM = lunM + 1

            ' The test on curLeap = 10 means this branch fires only when the leap month is 10.
            If m = 1 And d = 1 And lunM = curLeap And curLeap > 0 And curLeap < 11 And curLeap = 10 Then
                lunM = lunM + 1
            ElseIf m <= 3 And lunM = 12 And prevLeap = 11 Then
                lunM = -11
            ElseIf (lunM = curLeap And curLeap > 0 And curLeap < 11) Or (m <= 3 And lunM >= 10 And m < lunM And lunM = curLeap And curLeap > 0 And curLeap < 11) Or (curLeap = 11 And m >= 11 And lunM = 11) Then
                lunM = lunM * -1
            ElseIf (lunM < curLeap And curLeap > 0 And curLeap < 12) Or (m <= 3 And lunM >= 10 And m < lunM And curLeap And curLeap > 0 And curLeap < 12) Then
                lunM = lunM + 1
            ElseIf (curLeap = 12 And m <= 2 And lunM = curLeap And lunM > 2) Or (y < -1187 And leapTwelve = 12 And m <= 4 And lunM = leapTwelve And lunM > 3) Then
                lunM = lunM * -1
            ElseIf (curLeap = 12 And m <= 2 And lunM < curLeap And lunM > 2) Or (y < -1187 And leapTwelve = 12 And m <= 4 And lunM < leapTwelve And lunM > 3) Then
                lunM = lunM + 1
            ElseIf prevLeap = 11 And lunM >= 0 Then
                lunM = lunM - 1
            End If

            ' Final wrap into twelve months, which again leaves a negative leap-month value alone.
            If lunM >= 0 Then lunM = Math.Floor(posMod(lunM - 1, 12) + 1)
        End If

        ' Assigning to lunMon sets the function's return value.
        If returnYear = True Then
            lunMon = lunY
        Else
            lunMon = lunM
        End If
    End Function

End Class
