Partial Public Class clsHuangLi
    '--------------------------计算当月节气---------------------------------
    Public Function getCurrJieQiTime(ByVal tDate As Object) As Object
        Dim yearStr As String
        Dim monthStr As String
        Dim dayStr As String
        Dim negParts() As String
        Dim parts() As String
        Dim monthDays As String
        Dim daysInMonth As Object
        Dim termIndex0, termIndex1, termIndex2, termIndex3 As Double
        Dim termDay0, termDay1, termDay2, termDay3 As Object
        Dim termDate0, termDate1, termDate2, termDate3 As Object
        Dim termMonth0, termMonth1, termMonth2, termMonth3 As Object
        Dim termDayOfMonth0, termDayOfMonth1, termDayOfMonth2, termDayOfMonth3 As Object
        Dim termText As Object
        Dim result As String

        yearStr = ""
        monthStr = ""
        dayStr = ""
        ' A leading "0" marks a year before the common era. For example, "0500-3-1" gives year
        ' -500.
        If Left(tDate, 1) = "0" Then
            ' Drop the leading "0" before splitting, so the year part reads as a plain positive
            ' number.
            yearStr = Right(tDate, Len(tDate) - 1)
            negParts = Split(yearStr, "-")
            yearStr = CStr(CDbl(negParts(0)) * -1)
            monthStr = negParts(1)
            dayStr = negParts(2)
        Else
            ' Any other input must hold at least three dash-separated parts (year, month, day), or
            ' the index lookups below fail.
            parts = Split(tDate, "-")
            yearStr = parts(0)
            monthStr = parts(1)
            dayStr = parts(2)
        End If
        monthDays = ""

        '得到当月的天数
        If monthStr = 2 Then
            If isRunNian(yearStr, monthStr, dayStr) Then
                monthDays = CStr(29)
            Else
                monthDays = CStr(28)
            End If
        Else
            ' Multiplying by 1 turns the month string into a number for each comparison.
            If monthStr * 1 = 1 Or monthStr * 1 = 3 Or monthStr * 1 = 5 Or monthStr * 1 = 7 Or monthStr * 1 = 8 Or monthStr * 1 = 10 Or monthStr * 1 = 12 Then
                monthDays = CStr(31)
            Else
                monthDays = CStr(30)
            End If
        End If

        ' The next month is passed as the month number plus one, so December passes 13 to D0.
        daysInMonth = D0(yearStr, CDbl(monthStr) + 1, 1) - D0(yearStr, monthStr, 1)

        '计算当月前后的各个节气
        termIndex0 = 2 * CDbl(monthStr) - 2
        ' The whole part of the returned day-of-year picks the calendar date. The fractional part
        ' is later passed to getTimeFraction for the time of day.
        termDay0 = getTermDayOfYear(yearStr, termIndex0, 1)
        termDate0 = getMonthDayByDayOfYear(yearStr, Math.Floor(termDay0))
        ' The value is read as month*100+day. For example, 1221 gives month 12, day 21.
        termMonth0 = Math.Floor(termDate0 / 100)
        termDayOfMonth0 = termDate0 Mod 100

        termIndex1 = 2 * CDbl(monthStr) - 1
        termDay1 = getTermDayOfYear(yearStr, termIndex1, 1)
        termDate1 = getMonthDayByDayOfYear(yearStr, Math.Floor(termDay1))
        termMonth1 = Math.Floor(termDate1 / 100)
        termDayOfMonth1 = termDate1 Mod 100

        termIndex2 = 2 * CDbl(monthStr)
        termDay2 = getTermDayOfYear(yearStr, termIndex2, 1)
        termDate2 = getMonthDayByDayOfYear(yearStr, Math.Floor(termDay2))
        termMonth2 = Math.Floor(termDate2 / 100)
        termDayOfMonth2 = termDate2 Mod 100

        termIndex3 = 2 * CDbl(monthStr) + 1
        ' Only this index can pass 24. For example, December gives 25, which wraps to 1. Index 0
        ' from January is left until the modulo step below.
        If termIndex3 > 24 Then termIndex3 -= 24
        termDay3 = getTermDayOfYear(yearStr, termIndex3, 1)
        termDate3 = getMonthDayByDayOfYear(yearStr, Math.Floor(termDay3))
        termMonth3 = Math.Floor(termDate3 / 100)
        termDayOfMonth3 = termDate3 Mod 100

        '节气落在前一个位置时前移
        If termMonth0 = monthStr Then
            termIndex2 = termIndex1
            termIndex1 = termIndex0
            termDay2 = termDay1
            termDay1 = termDay0
            termDayOfMonth2 = termDayOfMonth1
            termDayOfMonth1 = termDayOfMonth0
        End If

        '节气落在后一个位置时后移
        If termMonth3 = monthStr Then
            termIndex1 = termIndex2
            termIndex2 = termIndex3
            termDay1 = termDay2
            termDay2 = termDay3
            termDayOfMonth1 = termDayOfMonth2
            termDayOfMonth2 = termDayOfMonth3
        End If

        ' Bring indices back into 1..24. For example, 0 becomes 24 and 25 becomes 1.
        termIndex1 = getModulo(termIndex1 - 1, 24) + 1
        termIndex2 = getModulo(termIndex2 - 1, 24) + 1

        ' A day beyond the month's length carries over into the next month's numbering.
        If termDayOfMonth2 > daysInMonth Then
            termDayOfMonth2 = termDayOfMonth2 - daysInMonth
        End If

        ' The text joins the first slot's term name, its formatted time and its day of month.
        termText = getTermName(termIndex1) & "" & formatTime(getTimeFraction(termDay1)) & "" & termDayOfMonth1

        ' October 1582 is the Gregorian changeover month, so the computed day is replaced with
        ' a fixed 22.
        If yearStr = 1582 And monthStr = 10 Then
            termText = ""
            termDayOfMonth2 = 22
        End If

        result = ""
        ' If both days match, the second term's time wins; if neither matches, an empty string
        ' is returned.
        If dayStr = termDayOfMonth1 Then
            result = formatTime(getTimeFraction(termDay1))
        End If
        If dayStr = termDayOfMonth2 Then
            result = formatTime(getTimeFraction(termDay2))
        End If

        ' The return value is a formatted time string, or empty when the day matches no term.
        getCurrJieQiTime = result
    End Function

End Class
