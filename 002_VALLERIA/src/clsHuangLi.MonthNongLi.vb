' Converts a date string of year, month, day and hour into calendar text for clsHuangLi; the
' string may start with a marker that negates the year. getAllNongLiInMonth walks every day of the
' given solar month and joins each day's lunar month and day names. lSolarTerm finds the two solar
' terms inside the month and returns the one that falls on the given day. Both methods parse the
' input the same way and rely on the class's lunar and solar-term helpers.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class clsHuangLi

    Public Function getAllNongLiInMonth(ByVal lDate)

        Dim sMonth As String, sDays As String, sSign As String, sResult As String, sYear As String, negParts() As String, dateParts() As String
        Dim sDay As String, sHour As String

        Dim idx As Double, lastIdx As Double

        Dim lunMonths() As Object

        Dim lunDays() As Object

        sYear = ""
        sMonth = ""
        sDay = ""
        sHour = ""

        ' If the first character matches the marker, the rest is split into four fields and the
        ' year is negated, so 100 becomes -100.
        sSign = VB.Left(lDate, 1) '//公历年或负历年

        If sSign = StringLookup.HiddenStringTable.GetHiddenText(215532) Then
            sYear = Right(lDate, Len(lDate) - 1) '//负历年
            negParts = Split(sYear, StringLookup.HiddenStringTable.GetHiddenText(215538))
            sYear = CStr(CDbl(negParts(0)) * -1)
            sMonth = negParts(1) '//月
            sDay = negParts(2) '//日
            sHour = negParts(3) '//时辰
        Else
            dateParts = Split(CType(lDate, String), StringLookup.HiddenStringTable.GetHiddenText(215544))
            sYear = dateParts(0) '//公历年
            sMonth = dateParts(1) '//月
            sDay = dateParts(2) '//日
            sHour = dateParts(3) '//时辰
        End If

        sDays = "" '//本月的总天数
        ' February has 29 days when isRunNian reports a leap year, otherwise 28; the seven long
        ' months have 31 days and all others 30.
        If sMonth = 2 Then
            If modPublic.objCalendar.isRunNian(sYear, sMonth, sDay) Then
                sDays = 29
            Else
                sDays = 28
            End If
        ElseIf sMonth * 1 = 1 Or sMonth * 1 = 3 Or sMonth * 1 = 5 Or sMonth * 1 = 7 Or sMonth * 1 = 8 Or sMonth * 1 = 10 Or sMonth * 1 = 12 Then
            sDays = 31
        Else
            sDays = 30
        End If

        ' Index idx holds day idx + 1, so a 30-day month fills indices 0 to 29.
        idx = CDbl(sDays) - 1
        ReDim lunMonths(idx)
        ReDim lunDays(idx)
        lastIdx = idx
        For idx = 0 To lastIdx
            lunMonths(idx) = lunMon(sYear, sMonth, idx + 1, False)
            lunDays(idx) = Int(lunDate(sYear, sMonth, idx + 1))
        Next

        sResult = ""
        For idx = 0 To UBound(lunDays)
            sResult &= getLunMonName(lunMonths(idx)) & StringLookup.HiddenStringTable.GetHiddenText(215550) & getLunDayName(lunDays(idx)) & StringLookup.HiddenStringTable.GetHiddenText(215556)
        Next
        ' The last character, which is the trailing separator, is removed; an empty result is left
        ' as it is.
        If Not modPublic.IsEmptyText(sResult) Then
            sResult = Left(sResult, Len(sResult) - 1)
        End If
        getAllNongLiInMonth = sResult
    End Function


    Public Function lSolarTerm(ByVal tDate)
        Dim sResult As String, sDay As String
        Dim sMonth As String
        Dim nDays, md0, md1, md2, md3, day0, day1, day2, day3
        Dim jd0, jd1, jd2, jd3, month0, month1, month2, month3
        Dim dTerm0 As Double, dTerm1 As Double, dTerm2 As Double, dTerm3 As Double
        Dim sTerm1, sTerm2
        Dim sSign As String, sYear As String
        Dim negParts() As String, dateParts() As String
        Dim sHour As String

        sYear = ""
        sMonth = ""
        sDay = ""
        sHour = ""

        sSign = Left(tDate, 1)        '//公历年或负历年
        If sSign = StringLookup.HiddenStringTable.GetHiddenText(215562) Then
            sYear = Right(tDate, Len(tDate) - 1) '//负历年
            negParts = Split(sYear, StringLookup.HiddenStringTable.GetHiddenText(215568))
            sYear = CStr(CDbl(negParts(0)) * -1)
            sMonth = negParts(1) '//月
            sDay = negParts(2) '//日
            sHour = negParts(3) '//时辰
        Else
            dateParts = Split(CType(tDate, String), StringLookup.HiddenStringTable.GetHiddenText(215574))
            sYear = dateParts(0) '//公历年
            sMonth = dateParts(1) '//月
            sDay = dateParts(2) '//日
            sHour = dateParts(3) '//时辰
        End If

        ' The month length is the difference between the day numbers of the first of next month
        ' and the first of this month.
        nDays = D0(sYear, CDbl(sMonth) + 1, 1) - D0(sYear, sMonth, 1)

        ' There are two solar terms per month, so month m has candidate indices 2m-2 to 2m+1; for
        ' March these are 4 to 7, and December's index 25 wraps to 1.
        dTerm0 = 2 * CDbl(sMonth) - 2 '//本月第一个节气索引
        jd0 = getJieQiTime(sYear, dTerm0, 1)
        ' getMonthDay packs its result as month*100+day, so 315 splits into month 3 and day 15.
        md0 = getMonthDay(sYear, Math.Floor(jd0))
        month0 = Math.Floor(md0 / 100)
        day0 = md0 Mod 100

        dTerm1 = 2 * CDbl(sMonth) - 1 '//本月第二个节气索引
        jd1 = getJieQiTime(sYear, dTerm1, 1)
        md1 = getMonthDay(sYear, Math.Floor(jd1))
        month1 = Math.Floor(md1 / 100)
        day1 = md1 Mod 100

        dTerm2 = 2 * CDbl(sMonth)
        jd2 = getJieQiTime(sYear, dTerm2, 1)
        md2 = getMonthDay(sYear, Math.Floor(jd2))
        month2 = Math.Floor(md2 / 100)
        day2 = md2 Mod 100

        dTerm3 = 2 * CDbl(sMonth) + 1
        If dTerm3 > 24 Then
            dTerm3 = dTerm3 - 24
        End If
        jd3 = getJieQiTime(sYear, dTerm3, 1)
        md3 = getMonthDay(sYear, Math.Floor(jd3))
        month3 = Math.Floor(md3 / 100)
        day3 = md3 Mod 100

        ' If the earliest candidate lands in this month, the pair shifts one term earlier; if the
        ' latest does, it shifts one term later.
        If month0 = sMonth Then
            dTerm2 = dTerm1
            dTerm1 = dTerm0
            jd2 = jd1
            jd1 = jd0
            day2 = day1
            day1 = day0
        End If

        If month3 = sMonth Then
            dTerm1 = dTerm2
            dTerm2 = dTerm3
            jd1 = jd2
            jd2 = jd3
            day1 = day2
            day2 = day3
        End If

        ' The index is shifted to zero-based, reduced with modValue by 24, then shifted back to
        ' one-based for the name lookup.
        dTerm1 = modValue(dTerm1 - 1, 24) + 1
        dTerm2 = modValue(dTerm2 - 1, 24) + 1

        If day2 > nDays Then
            day2 = day2 - nDays
        End If

        sTerm1 = getJieQiName(dTerm1) & StringLookup.HiddenStringTable.GetHiddenText(215692) & formatTime(getTimeOfDay(jd1)) & StringLookup.HiddenStringTable.GetHiddenText(215698)

        ' In October 1582, the Gregorian changeover month, the first term is cleared and the
        ' second is fixed on day 22.
        If sYear = 1582 And sMonth = 10 Then
            sTerm1 = ""
            day2 = 22
        End If

        sTerm2 = getJieQiName(dTerm2) & StringLookup.HiddenStringTable.GetHiddenText(215704) & formatTime(getTimeOfDay(jd2)) & StringLookup.HiddenStringTable.GetHiddenText(215710)

        sResult = ""
        ' The term text is returned only when the term's day equals the requested day; otherwise
        ' the result is an empty string.
        If day1 = sDay Then
            sResult = sTerm1
        ElseIf day2 = sDay Then
            sResult = sTerm2
        End If
        lSolarTerm = sResult

    End Function

End Class
