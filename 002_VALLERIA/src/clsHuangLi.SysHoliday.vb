' Builds a one-line almanac description for a date string in "year-month-day" form, where a
' leading "0" marks a year before the common era. It parses the date, finds the solar date of that
' lunar year's new year, and uses it to choose which year's LiChun to look up and which lunar year
' to pass on. It then combines the helper results (era name, holiday with lunar month and day,
' festival, ShuJiu text) into one space-separated string.
Partial Public Class clsHuangLi

    Function getSysHoliday(ByVal tDate) As Object

        Dim liChunParts() As String
        Dim liChunDate As Object
        Dim liChunYear As String, sDay As String
        Dim festivalText As Object, holidayText As Object, lunarDateText As Object, lunarMonthText As Object
        Dim sMonth As String
        Dim newYearDate As Object, extraText As Object
        Dim newYearMonth As Integer, newYearYear As Integer
        Dim ganZhiText As Object, dayNumber As Object
        Dim newYearParts() As String
        Dim sDate As String, firstChar As String, strResult As String
        Dim lunarYear As Object
        Dim sYear As String, newYearYearText As String
        Dim signedParts() As String, dateParts() As String, newYearNums() As String
        Dim newYearSign As String
        Dim newYearDayText As String, newYearMonthText As String
        Dim apkerResult As Object

        sYear = ""
        sMonth = ""
        sDay = ""

        '取年月日,年份前带符号的为公元前
        firstChar = Left(tDate, 1)
        ' A leading "0" marks a negative year, so "0500-03-15" gives year -500, month 03 and day
        ' 15. Input needs three dash-separated fields, or the index lookups fail.
        If firstChar = "0" Then
            sYear = Right(tDate, Len(tDate) - 1)
            signedParts = Split(sYear, "-")
            sYear = signedParts(0) * -1
            sMonth = signedParts(1)
            sDay = signedParts(2)
        Else
            dateParts = Split(tDate, "-")
            sYear = dateParts(0)
            sMonth = dateParts(1)
            sDay = dateParts(2)
        End If

        sDate = ""
        liChunYear = sYear
        newYearMonth = 0
        newYearYear = 0
        lunarYear = sYear

        '求本年农历正月初一的阳历日期
        newYearDate = getSolarDateNewNongLiYear(lunarYear)
        ' When no new-year date is found for this year, the previous year's date is used instead.
        If IsNothing(newYearDate) Then
            newYearDate = getSolarDateNewNongLiYear(lunarYear - 1)
        End If

        If Not IsNothing(newYearDate) Then
            ' This split keeps the leading "0" marker, so for a negative year newYearNums(0) is
            ' like "0500", which the code then negates to -500.
            newYearNums = Split(newYearDate, "-")
            newYearSign = Mid(newYearDate, 1, 1)
            newYearMonth = newYearNums(1)
            If newYearSign = "0" Then
                newYearMonth = newYearNums(1)
                newYearYear = newYearNums(0) * -1
            Else
                newYearYear = newYearNums(0)
            End If

            ' Multiplying by 1 forces a numeric comparison instead of a string one. With sYear
            ' 2023 and a new year dated 2023-11-20, liChunYear becomes 2024.
            If newYearYear * 1 = sYear * 1 And newYearMonth * 1 > 10 Then
                liChunYear = liChunYear + 1
            End If

            '立春日期
            liChunDate = getLiChunDate(liChunYear)
            ' The sign marker is stripped before splitting, then the year is negated back.
            If Mid(liChunDate, 1, 1) = "0" Then
                sDate = Mid(liChunDate, 2, Len(liChunDate) - 1)
            Else
                sDate = liChunDate
            End If
            liChunParts = Split(sDate, "-")
            If Mid(liChunDate, 1, 1) = "0" Then
                liChunParts(0) = liChunParts(0) * -1
            End If

            If Mid(newYearDate, 1, 1) = "0" Then
                sDate = Mid(newYearDate, 2, Len(newYearDate) - 1)
            Else
                sDate = newYearDate
            End If
            newYearParts = Split(sDate, "-")
            newYearYearText = newYearParts(0)
            If Mid(newYearDate, 1, 1) = "0" Then
                newYearYearText = newYearYearText * -1
            End If
            newYearMonthText = newYearParts(1)
            newYearDayText = newYearParts(2)

            ' Only on this path does the lunar year come from lunMon. Otherwise it stays the solar
            ' year passed to GetHolidayText.
            lunarYear = lunMon(sYear, sMonth, sDay, True)
        End If

        lunarMonthText = lunMon(sYear, sMonth, sDay, False)
        apkerResult = CalcLunarDate(sYear, sMonth, sDay, 1)
        lunarDateText = lunDate(sYear, sMonth, sDay)    ' 阴历日期
        ganZhiText = GetEraName(sYear, sMonth, sDay)
        holidayText = GetHolidayText(lunarYear, lunarMonthText, lunarDateText)
        festivalText = GetFestivalText(sYear, sMonth, sDay)
        dayNumber = ShuJiuText(sYear, sMonth, sDay)

        strResult = ""
        extraText = holidayText
        ' The lunar month and date are appended only when a holiday text exists.
        If Not IsNothing(extraText) Then
            extraText &= " " & lunarMonthText & " " & lunarDateText
        End If
        ' Parts join in a fixed order with single spaces, so an empty part leaves two spaces in a
        ' row.
        strResult &= ganZhiText & " "
        strResult &= extraText & " "
        strResult &= festivalText & " "
        strResult &= dayNumber

        getSysHoliday = strResult

    End Function

End Class
