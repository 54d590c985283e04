' Works out the month stem-branch text for a date given as separate year, month and day values. It
' fetches and parses the new-year date and the Li Chun dates of the given year and the year
' before; a leading marker on any of these texts makes its year negative. The date's distance from
' the new-year date decides which Li Chun date is the reference. That reference yields the year's
' stem-branch text, whose stem and branch positions are then shifted by a month offset and wrapped
' into range.
Partial Public Class clsHuangLi

    ''' <summary>
    ''' hourValue and minuteValue are used only in the year cycle lookup. The result is always one
    ''' stem character followed by one branch character.
    ''' </summary>
    Private Function MonthGanZhiText(yearValue, monthValue, dayValue, hourValue, minuteValue, secondValue, modeValue)
        Dim stemIndex, branchIndex
        Dim liChunParts() As String, prevLiChunParts() As String
        Dim liChunDate, prevLiChunDate, monthPos, prevMonthPos
        Dim yearStemPos As Integer, yearBranchPos As Integer
        Dim monthBranch, prevMonthBranch, baseYear, yearGanZhi, liChunLunDate, liChunLunMonth, prevLiChunLunMonth
        Dim yearStem As String, yearBranch As String
        Dim dayDiff
        Dim stems As String
        Dim stemChar As Char, branchChar As Char
        Dim branches As String
        Dim solarDate, lunarMonth, currentLunarMonth, result, newYearDate
        Dim newYearDay As Integer, newYearMonth As Integer, newYearYear As Integer
        Dim monthBranches As String, refDay As String, refMonth As String, refYear As String
        Dim newYearParts() As String
        Dim dateText As String
        Dim lunarYear
        Dim newYearYearText As String
        Dim monthOffset
        Dim newYearFields() As String
        Dim signChar As String
        Dim dayInfo, dateInfo, monthInfo, liChunInfo
        Dim newYearDayText As String, newYearMonthText As String
        Dim dayGanZhiInfo, refMonthPos, unusedText

        ' The sign of this value is dropped later, before the month offset is computed.
        currentLunarMonth = lunMon(yearValue, monthValue, dayValue, False)
        dayGanZhiInfo = CalcLunarDate(yearValue, monthValue, dayValue, 1)
        solarDate = lunDate(yearValue, monthValue, dayValue)
        dateText = ""
        baseYear = yearValue
        newYearMonth = 0
        newYearYear = 0
        newYearDay = 0
        lunarYear = yearValue
        unusedText = ""

        ' If no new-year date exists for lunarYear, the previous year is tried. If both lookups
        ' fail, the new-year fields stay 0, so dayDiff is measured from GetTotalDays(0, 0, 0).
        newYearDate = getSolarDateNewNongLiYear(lunarYear)
        If AppModules.AppFunctions.IsEmptyOrDbNull(newYearDate) Then
            newYearDate = getSolarDateNewNongLiYear(lunarYear - 1)
        End If
        ' Fields are space-separated. With the leading marker they shift right by one: the year is
        ' field 1 and is negated, the month is field 2 and the day is field 3. Without the marker
        ' they are year, month and day in fields 0 to 2.
        If Not AppModules.AppFunctions.IsEmptyOrDbNull(newYearDate) Then
            newYearFields = Split(newYearDate, " ")
            signChar = Mid(newYearDate, 1, 1)
            newYearMonth = newYearFields(1)
            newYearDay = newYearFields(2)
            If signChar = "" Then
                newYearMonth = newYearFields(2)
                newYearYear = newYearFields(1) * -1
                newYearDay = newYearFields(3)
            Else
                newYearYear = newYearFields(0)
            End If
        End If

        ' The marker is stripped before splitting and then applied as a minus sign on the year
        ' part, so the split parts are always year, month and day.
        liChunDate = getLiChunDate(baseYear)
        If Mid(liChunDate, 1, 1) = "" Then
            dateText = Mid(liChunDate, 2, Len(liChunDate) - 1)
        Else
            dateText = liChunDate
        End If
        liChunParts = Split(dateText, "")
        If Mid(liChunDate, 1, 1) = "" Then
            liChunParts(0) = liChunParts(0) * -1
        End If

        ' The previous year's Li Chun date becomes the reference when the date comes before the
        ' new-year date.
        prevLiChunDate = getLiChunDate(baseYear - 1)
        If Mid(prevLiChunDate, 1, 1) = "" Then
            dateText = Mid(prevLiChunDate, 2, Len(prevLiChunDate) - 1)
        Else
            dateText = prevLiChunDate
        End If
        prevLiChunParts = Split(dateText, "")
        If Mid(prevLiChunDate, 1, 1) = "" Then
            prevLiChunParts(0) = prevLiChunParts(0) * -1
        End If

        ' lunarYear is replaced here only when a new-year date was found; otherwise it keeps
        ' yearValue for the year comparison below.
        If Not AppModules.AppFunctions.IsEmptyOrDbNull(newYearDate) Then
            If Mid(newYearDate, 1, 1) = "" Then
                dateText = Mid(newYearDate, 2, Len(newYearDate) - 1)
            Else
                dateText = newYearDate
            End If
            newYearParts = Split(dateText, "")
            newYearYearText = newYearParts(0)
            If Mid(newYearDate, 1, 1) = "" Then
                newYearYearText = newYearYearText * -1
            End If
            newYearMonthText = newYearParts(1)
            newYearDayText = newYearParts(2)
            lunarYear = lunMon(yearValue, monthValue, dayValue, True)
        End If

        monthInfo = LunarMonthName(currentLunarMonth)
        dateInfo = LunarDayName(solarDate)
        liChunLunMonth = lunMon(liChunParts(0), liChunParts(1), liChunParts(2), False)
        prevLiChunLunMonth = lunMon(prevLiChunParts(0), prevLiChunParts(1), prevLiChunParts(2), False)
        liChunInfo = CalcLunarDate(liChunParts(0), liChunParts(1), liChunParts(2), 1)
        liChunLunDate = lunDate(liChunParts(0), liChunParts(1), liChunParts(2))
        monthBranch = LunarMonthName(liChunLunMonth)
        prevMonthBranch = LunarMonthName(prevLiChunLunMonth)
        monthBranches = ""
        ' IndexOf returns -1 when the name is missing, so a missing name gives position 0; a found
        ' name gives its 1-based position.
        monthPos = monthBranches.IndexOf(monthBranch) + 1
        prevMonthPos = monthBranches.IndexOf(prevMonthBranch) + 1
        dayInfo = LunarDayName(liChunLunDate)
        stems = ""
        branches = ""

        ' A negative difference means the date precedes the new-year date, which switches every
        ' reference value to the previous Li Chun.
        dayDiff = GetTotalDays(yearValue, monthValue, dayValue) - GetTotalDays(newYearYear, newYearMonth, newYearDay)
        refYear = liChunParts(0)
        refMonthPos = monthPos
        refMonth = liChunParts(1)
        refDay = liChunParts(2)
        If dayDiff * 1 < 0 Then
            refYear = prevLiChunParts(0)
            refMonthPos = prevMonthPos
            refMonth = prevLiChunParts(1)
            refDay = prevLiChunParts(2)
        End If

        yearGanZhi = gzStr(GetLiChunYearCycleIndex(refYear, refMonth, refDay, hourValue, minuteValue))
        ' The first character is the stem and the second is the branch. Their 0-based positions in
        ' stems and branches are the starting points for the shift.
        yearStem = Mid(yearGanZhi, 1, 1)
        yearBranch = Mid(yearGanZhi, 2, 1)
        yearStemPos = stems.IndexOf(yearStem)
        yearBranchPos = branches.IndexOf(yearBranch)

        lunarMonth = lunMon(yearValue, monthValue, dayValue, False)
        lunarMonth = Math.Abs(lunarMonth)

        ' Same year, refMonthPos 2, month 3 gives offset 1. Earlier year, refMonthPos 2, month 12
        ' gives 12-12-2 = -2. Same year, refMonthPos 11, month 3 gives 3+12-11-1 = 3.
        If lunarYear * 1 < refYear * 1 Then
            ' Positions 10 and above take an extra -1. An earlier lunar year also subtracts 12;
            ' otherwise a high position adds 12.
            If refMonthPos < 10 Then
                monthOffset = lunarMonth - 12 - refMonthPos
            Else
                monthOffset = lunarMonth - refMonthPos - 1
            End If
        Else
            If refMonthPos < 10 Then
                monthOffset = lunarMonth - refMonthPos
            Else
                monthOffset = lunarMonth + 12 - refMonthPos - 1
            End If
        End If

        stemIndex = yearStemPos + monthOffset
        branchIndex = yearBranchPos + monthOffset
        ' VB Mod keeps the sign of the dividend, so negative remainders are shifted back into 0–9
        ' and 0–11. Example: a stem position of 1 plus an offset of -3 gives -2, which becomes 8;
        ' a branch position of 1 gives -2, which becomes 10.
        stemIndex = stemIndex Mod 10
        branchIndex = branchIndex Mod 12
        If stemIndex * 1 < 0 Then
            stemIndex = 10 + stemIndex
        End If
        If branchIndex * 1 < 0 Then
            branchIndex = 12 + branchIndex
        End If

        stemChar = stems(stemIndex)
        branchChar = branches(branchIndex)
        result = stemChar & branchChar
        Return result
    End Function

End Class
