' Derives lunar-month facts from solar dates. calcLunMon moves 29 days forward (or back when
' IsPreMonth is set) with addDate, then asks lunDate for the lunar day there: day 1 means a 29-day
' month, otherwise 30. lundsMon calls calcLunMon only when the given date is a lunar first day,
' and returns 闰 when that month has 30 days. calcDateValue turns a day number into a month and a
' day, moving out-of-range months into the neighbouring year before it calls getDateInfo.
Partial Public Class clsHuangLi

    Private Function calcDateValue(ByVal d, ByVal e)
        Dim dayNum, monDay, mon, realMon, dayPart, dayVal As Double
        Dim t, s
        dayNum = calcDayNum(d, e, 1)
        monDay = dayNumToMonDay(d, Math.Floor(dayNum))
        mon = Math.Floor(monDay / 100)
        realMon = mon
        ' A month above 12 or below 1 wraps into the next or previous year, and the later
        ' getDateInfo calls shift d to match.
        If mon < 1 Then realMon = mon + 12
        If mon > 12 Then realMon = mon - 12
        dayPart = monDay Mod 100
        dayVal = dayPart
        ' Example: monDay -150 gives mon -2 and dayVal 200 - 150 = 50.
        If mon < 0 Then dayVal = 100 * Math.Abs(mon) + monDay
        t = getDateInfo(d, realMon, dayVal, 5)
        If mon > 12 Then t = getDateInfo(d + 1, realMon, dayVal, 5)
        If mon < 1 Then t = getDateInfo(d - 1, realMon, dayVal, 5)
        s = t
        calcDateValue = s
    End Function

    '计算农历月
    Public Function calcLunMon(ByVal y, ByVal m, ByVal d, Optional ByVal IsPreMonth = False)
        Dim currentLunDate, juqi2Star, firstDay
        Dim lunY, lunM, lunD As String
        Dim arrDate() As String
        Dim firstChar As String
        Dim monDays As Integer

        currentLunDate = y & "-" & m & "-" & d
        juqi2Star = addDate(currentLunDate, 29)
        If IsPreMonth = True Then juqi2Star = addDate(currentLunDate, -29)

        arrDate = Split(juqi2Star, "-")
        firstChar = Mid(juqi2Star, 1, 1)
        lunY = arrDate(0)
        lunM = arrDate(1)
        lunD = arrDate(2)
        monDays = 30
        ' A negative year string starts with "-", so Split leaves an empty first field and every
        ' part moves one place along.
        If firstChar = "-" Then
            lunY = arrDate(1) * -1
            lunM = arrDate(2)
            lunD = arrDate(3)
        End If

        firstDay = Int(lunDate(lunY, lunM, lunD))
        If Int(firstDay) = 1 Then monDays = 29

        calcLunMon = monDays
    End Function

    '闰计数
    Public Function lundsMon(ByVal y, ByVal m, ByVal d)
        Dim myMon As String
        Dim d_y, md_y
        d_y = Int(lunDate(y, m, d))
        myMon = ""
        If Int(d_y) = 1 Then
            md_y = calcLunMon(y, m, d, False)
            If md_y = 30 Then
                myMon = "闰"
            Else
                myMon = ""
            End If
        End If
        lundsMon = myMon
    End Function

    '获取今天的公历
    Public Function getTodayGongli()
        getTodayGongli = Format(Today, "yyyy-MM-dd")
    End Function

End Class
