' Date helpers for the almanac class: leapMon picks a year's leap month from one of three sources
' by year range, GetEraName converts a date to a day number and picks the last threshold it
' reaches, and PeriodicTerm evaluates an angle.
Partial Public Class clsHuangLi
    ''' <summary>
    ''' leapMon indexes its table by the year minus this value, so it must be set before table years
    ''' are looked up.
    ''' </summary>
    Private LeapTableStartYear As Object

    Public Function leapMon(ByVal y As Object) As Object
        Dim monthText As String
        Dim offset As Object, tableLength As Integer
        monthText = ""
        ' Years below -1187 are computed by EarlyLeapMonths instead of the table.
        If y * 1 < -1187 Then
            monthText = CStr(EarlyLeapMonths(y))
        ElseIf y * 1 >= 1901 And y * 1 <= 2100 Then
            ' The leap-month table is blank: for the years it covers, ChineseLunisolarCalendar gives
            ' the leap month's place in the year (0 for none), one past the month it repeats.
            monthText = CStr(Math.Max(New Globalization.ChineseLunisolarCalendar().GetLeapMonth(CInt(y)) - 1, 0))
        Else
            monthText = CStr("".Chars(CInt(y - LeapTableStartYear)))
            offset = y - LeapTableStartYear
            tableLength = Len("00000002200111102102112220000001110111111100")
            ' Season words become 10, 11 or 12; other text goes unchanged to the final CInt, which
            ' throws if it is not numeric.
            Select Case monthText
                Case "Summer"
                    monthText = CStr(10)
                Case "Autumn"
                    monthText = CStr(11)
                Case "Spring"
                    monthText = CStr(12)
            End Select
        End If
        Return CInt(monthText)
    End Function

    Private Function GetEraName( _
    ByVal yearNum As Object, _
    ByVal monthNum As Object, _
    ByVal dayNum As Object _
    ) As Object
        Dim dayCount As Object, julianDay As Object, eraName As String
        ' Counts days with one leap day every fourth year, adds D0's value for the date and
        ' subtracts 2.
        dayCount = (yearNum - 1) * 365 + Math.Floor((yearNum - 1) / 4) + D0(yearNum, monthNum, dayNum) - 2
        If yearNum > 1582 Then
            ' After 1582, century leap days are dropped except every 400th; for yearNum 2001 this
            ' adds -20 + 5 + 2 = -13.
            dayCount = dayCount + (-Math.Floor((yearNum - 1) / 100) + Math.Floor((yearNum - 1) / 400) + 2)
        End If
        julianDay = dayCount + 1721425
        eraName = ""
        ' The tests run in ascending order, so the last threshold reached sets the result.
        If julianDay >= -10000 Then eraName = ""
        If julianDay >= 1137055 Then eraName = ""
        If julianDay >= 1339370 Then eraName = ""
        If julianDay >= 1457728 Then eraName = ""
        If julianDay >= 1547530 Then eraName = ""
        If julianDay >= 1628238 Then eraName = ""
        If julianDay >= 1683519 Then eraName = ""
        If julianDay >= 1724360 Then eraName = ""
        If julianDay >= 1729764 Then eraName = ""
        If julianDay >= 1807725 Then eraName = ""
        If julianDay >= 1808729 Then eraName = ""
        If julianDay >= 1973067 Then eraName = ""
        If julianDay >= 1977082 Then eraName = ""
        If julianDay >= 1999349 Then eraName = ""
        If julianDay >= 1999497 Then eraName = ""
        Return eraName
    End Function

    Private Function PeriodicTerm( _
    ByVal x As Object, _
    ByVal t As Object, _
    ByVal rate As Object, _
    ByVal c0 As Object, _
    ByVal c2 As Object, _
    ByVal c3 As Object _
    ) As Object
        ' The fractional part of rate * x is scaled by 2π, so 2.25 gives about 1.5708 before c0
        ' and the t² and t³ terms.
        PeriodicTerm = FracPart(rate * x) * 2 * Math.PI + c0 - c2 * t * t - c3 * t * t * t
    End Function
End Class
