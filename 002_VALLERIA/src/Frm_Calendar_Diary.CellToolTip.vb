' Builds the tooltip text for one cell of the calendar grid and assigns it to that cell.
' ShowCellToolTip turns the row and column into a solar date using the form's SelYear and
' SelMonth, then asks objNongLi for the lunar record of that date. One holiday query is loaded
' into the shared Rs recordset and re-filtered by solar key, lunar key, month-end key and weekday
' rule, with objHoliday deciding which matches count. It then reads two per-date lists and the
' reminder rows, disconnects objDb, and joins every non-blank piece into the tooltip, one piece
' per line. Any exception is shown in a message box and leaves the tooltip unchanged.
Partial Public Class Frm_Calendar_Diary
    Inherits Form

    Private Sub ShowCellToolTip(ByVal rowIndex As Object, ByVal colIndex As Object)
        Dim cycleDays, cycleText As Object
        Dim remindArr(,) As Object
        Dim info6Val, info2, curDate, headLine, cellValue As Object
        Dim dayDiff, remindDiff, dayTag, hField5, hDate, hField3, list2, cellText, isOut, info11, holidays, weekMonth As Object
        Dim lunarDayName, lunarText, lunarMonthName, weekNo, list1, lastIndex, dayNum, reminders, monthNum, sql, lunarPart As Object
        Dim firstOffset, yearNum, tip, nextLunar, holidayDays, weekDate, daysAgo, sqlPart, lunarDay, buf As Object
        Dim parts() As Object
        Dim hField4, hName, solarKey, lunarKey, weekRule, weekDayPart, weekYear As Object
        Dim info7, info6 As String
        Dim dateParts() As Object
        Dim weekIdx, cDay As Object
        Dim daysFrom1000 As Long
        Dim info0 As String
        Dim cHour, cMonth As Object
        Dim info1, info5, info10, extraInfo, info17 As String
        Dim monthLunarDays() As String
        Dim dateStr, jieQi, solarDate, nongInfo, cYear As Object
        Dim jieQiParts() As String
        Dim info4 As String
        Dim infoParts() As String
        Dim day1, mon1 As Double
        Dim leapMonth As Object
        Dim day2, mon2 As Double
        Dim startPos, lenPos, lenPos2 As Integer
        Dim lunarMonthKey As String
        Dim nextDay, nextHour, nextMonth, nextDate, nextYear As Object
        Dim monthKey1 As String
        Dim day3, mon3 As Double
        Dim leapMonth2, leapMonthCur As Object
        Dim monthKey2 As String
        Dim day4, mon4 As Double
        Dim remindName As Object
        Dim startDay, curDay As Integer
        Dim monthLastDay As Object
        Dim grid As DataGridView
        Dim i As Object

        ' Lookup tables for lunar day and month names: a name's position in the array becomes the
        ' number used in lunarKey, so dayNames covers 0–30 and monthNames 0–12, and reordering
        ' entries would change every key built from them.
        Dim dayNames(30) As Object
        Dim monthNames(12) As Object
        ' Indexed by weekIdx when the headline is built, so gWeek must return 0–6; any other value
        ' raises an index error that the Catch block reports.
        Dim weekNames() As String = {"", "", "", "", "", "", ""}
        Dim nl As Object = Environment.NewLine
        dayNames(0) = "" : dayNames(1) = "" : dayNames(2) = "" : dayNames(3) = "" : dayNames(4) = "" : dayNames(5) = "" : dayNames(6) = "" : dayNames(7) = ""
        dayNames(8) = "" : dayNames(9) = "" : dayNames(10) = "" : dayNames(11) = "" : dayNames(12) = "" : dayNames(13) = "" : dayNames(14) = "" : dayNames(15) = ""
        dayNames(16) = "" : dayNames(17) = "" : dayNames(18) = "" : dayNames(19) = "" : dayNames(20) = "" : dayNames(21) = "" : dayNames(22) = "" : dayNames(23) = ""
        dayNames(24) = "" : dayNames(25) = "" : dayNames(26) = "" : dayNames(27) = "" : dayNames(28) = "" : dayNames(29) = "" : dayNames(30) = ""
        monthNames(0) = "" : monthNames(1) = "" : monthNames(2) = "" : monthNames(3) = "" : monthNames(4) = "" : monthNames(5) = "" : monthNames(6) = ""
        monthNames(7) = "" : monthNames(8) = "" : monthNames(9) = "" : monthNames(10) = "" : monthNames(11) = "" : monthNames(12) = ""

        Try
            dayTag = 0
            cellText = "" : lunarKey = "" : lunarText = "" : info2 = "" : info11 = "" : solarKey = "" : list2 = "" : list1 = ""
            ' The cell value is only a gate here; the date itself is derived from the grid
            ' position and the form's selected year and month.
            grid = GetCalendarGrid()
            cellValue = grid.Rows(rowIndex).Cells(colIndex).Value
            If IsNullOrBlank(cellValue) Then Exit Sub
            yearNum = SelYear
            monthNum = SelMonth
            If IsNullOrBlank(yearNum) Or IsNullOrBlank(monthNum) Then Exit Sub

            ' Adding 35, a multiple of 7, leaves the remainder unchanged but keeps the dividend
            ' positive, so Mod yields 0–6 for any weekday value above -35. If the first of the
            ' month has weekday 3, firstOffset is 38 Mod 7 = 3.
            firstOffset = (35 + objNongLi.gWeek(yearNum, monthNum, 1)) Mod 7
            ' With firstOffset 3, row 0 column 3 gives |0 - 3 + 3 + 1| = 1 and row 1 column 0
            ' gives 7 - 3 + 0 + 1 = 5. Math.Abs keeps leading cells before the first from
            ' producing negative days.
            dayNum = Math.Abs(rowIndex * 7 - firstOffset + colIndex + 1)
            ' October 1582 skips ten days in the Gregorian calendar, so grid day 5 onward maps to
            ' day 15 onward; day 5 becomes 15.
            If yearNum = 1582 And monthNum = 10 And dayNum * 1 > 4 Then
                dayNum = dayNum + 10
            End If
            weekIdx = objNongLi.gWeek(yearNum, monthNum, dayNum)
            ' Multiplying each part by 1 forces numeric conversion, so the parts are written
            ' without leading zeros.
            solarDate = yearNum * 1 & "" & monthNum * 1 & "" & dayNum * 1 & ""
            ' Negative years are split as positive numbers, and the first part then gets a prefix
            ' so the sign is not lost.
            If yearNum * 1 < 0 Then
                dateParts = Split(yearNum * -1 & "" & monthNum & "" & dayNum & "", "")
                dateParts(0) = "" & dateParts(0)
            Else
                dateParts = Split(solarDate, "")
            End If
            buf = objNongLi.getAllNongLiInMonth(solarDate)
            monthLunarDays = Split(buf, "")
            jieQi = objNongLi.twoMonthJieQi(solarDate)
            jieQiParts = Split(jieQi, "")
            curDate = dateParts(0) & "" & dateParts(1) & "" & dateParts(2)
            cYear = dateParts(0)
            cMonth = dateParts(1)
            cDay = dateParts(2)
            ' Four elements are read from dateParts; if the split yields fewer, the index error is
            ' caught and reported by the Catch block.
            cHour = dateParts(3)
            info4 = "" : info7 = "" : info0 = "" : info10 = "" : info6 = "" : extraInfo = "" : info17 = "" : info5 = "" : info1 = ""
            ' The returned record is split into fields and indices 0 through 17 are read, so a
            ' non-blank result needs at least 18 fields or the read fails.
            nongInfo = objNongLi.NongCalendarInfo(cYear, cMonth, cDay, cHour, 60, NongLiOption, False)
            If Not IsNullOrBlank(nongInfo) Then
                infoParts = Split(nongInfo, "")
                lunarText = infoParts(3)
                info2 = infoParts(2)
                info11 = infoParts(11)
                info4 = infoParts(4)
                info7 = infoParts(7)
                ' Drops the last four characters of field 7; a value shorter than four characters
                ' makes Mid raise an exception.
                info7 = Mid(info7, 1, Len(info7) - 4)
                info0 = infoParts(0)
                info10 = infoParts(10)
                info6 = infoParts(6)
                info17 = infoParts(17)
                info5 = infoParts(5)
                info1 = infoParts(1)
                ' Fields 13–16 are appended in order, each only when non-blank, so empty fields
                ' leave no gap.
                If Not IsNullOrBlank(infoParts(13)) Then extraInfo = "" & infoParts(13) & ""
                If Not IsNullOrBlank(infoParts(14)) Then extraInfo = extraInfo & "" & infoParts(14) & ""
                If Not IsNullOrBlank(infoParts(15)) Then extraInfo = extraInfo & "" & infoParts(15) & ""
                If Not IsNullOrBlank(infoParts(16)) Then extraInfo = extraInfo & "" & infoParts(16) & ""
                If Not IsNullOrBlank(extraInfo) Then
                    ' Removes the final character of the joined text before the prefix is added;
                    ' this only runs when something was appended.
                    extraInfo = Strings.Left(extraInfo, Len(extraInfo) - 1)
                    extraInfo = "" & extraInfo
                End If
            End If

            solarKey = monthNum & "" & dayNum
            holidays = ""
            solarKey = dateParts(1) & "" & dateParts(2)
            ' The holiday rows are queried once; every holiday pass below narrows this same
            ' recordset through Rs.Filter instead of querying again, so it must come before all of
            ' them.
            sql = GetSqlText("")
            Rs = objDb.QueryExt(sql)
            ' The solar pass matches rows on month and day only, so a fixed-date holiday applies
            ' every year unless isOutHolidayDate excludes it.
            Rs.Filter = "" & solarKey & ""
            Do While Not Rs.EOF
                hName = Rs.Fields(1).Value
                ' Names over 10 characters keep their first 8 characters plus a suffix; a
                ' 12-character name becomes 8 characters plus the suffix.
                If Len(hName) > 10 Then hName = Mid(hName, 1, 8) & ""
                hDate = curDate
                hField4 = Rs.Fields(4).Value
                hField3 = Rs.Fields(3).Value
                hField5 = Rs.Fields(5).Value
                ' A row is added only when isOutHolidayDate returns False for this date given
                ' fields 5 and 4; getHowMuchHoliday may add a day count from fields 3 and 4.
                isOut = objHoliday.isOutHolidayDate(curDate, hField5, hField4)
                If isOut = False Then
                    holidayDays = objHoliday.getHowMuchHoliday(hDate, hField3, hField4)
                    If Not IsNullOrBlank(holidayDays) Then hName &= "" & holidayDays & ""
                    holidays &= "" & hName & ""
                End If
                Rs.MoveNext()
            Loop

            If Not IsNullOrBlank(lunarText) Then
                ' Takes four characters beginning one position before the marker in the lunar
                ' text: the first is the month name and the last two are the day name.
                lunarPart = Mid(lunarText, InStr(lunarText, "") - 1, 4)
                lunarMonthName = Strings.Left(lunarPart, 1)
                lunarDayName = Strings.Right(lunarPart, 2)
                ' Each name is matched by equality; its array position becomes the number, so an
                ' unmatched name adds nothing and leaves lunarKey incomplete.
                For i = 0 To UBound(monthNames)
                    If monthNames(i) = lunarMonthName Then
                        ' lunarKey is the month index, a separator, then the day index; later code
                        ' splits it back into month and day at that separator.
                        lunarKey &= i & ""
                        Exit For
                    End If
                Next
                For i = 0 To UBound(dayNames)
                    If dayNames(i) = lunarDayName Then
                        lunarKey &= i
                        Exit For
                    End If
                Next

                ' With the marker present, rows for lunarKey are added directly; without it, the
                ' Else branch applies leap-month checks before adding.
                If InStr(lunarText, "") > 0 Then
                    Rs.Filter = "" & lunarKey & ""
                    Do While Not Rs.EOF
                        hName = Rs.Fields(1).Value
                        If Len(hName) > 10 Then hName = Mid(hName, 1, 8) & ""
                        hDate = curDate
                        hField4 = Rs.Fields(4).Value
                        hField3 = Rs.Fields(3).Value
                        hField5 = Rs.Fields(5).Value
                        isOut = objHoliday.isOutHolidayDate(curDate, hField5, hField4)
                        If isOut = False Then
                            holidayDays = objHoliday.getHowMuchHoliday(hDate, hField3, hField4)
                            If Not IsNullOrBlank(holidayDays) Then hName = hName & "" & holidayDays & ""
                            holidays &= "" & hName & ""
                        End If
                        Rs.MoveNext()
                    Loop
                    ' Parses the month back from before the separator and up to two digits of day
                    ' after it; a key without the separator makes these conversions fail.
                    mon1 = CDbl(Mid(lunarKey, 1, InStr(lunarKey, "") - 1)) * 1
                    day1 = CDbl(Mid(lunarKey, InStr(lunarKey, "") + 1, 2)) * 1
                    ' Lunar month 12, day 23 or 30 gets an extra filtered pass, so holidays keyed
                    ' this way are also collected on those days.
                    If InStr(lunarText, "") > 0 And mon1 = 12 And (day1 = 23 Or day1 = 30) Then
                        Rs.Filter = "" & lunarKey & ""
                        Do While Not Rs.EOF
                            hName = Rs.Fields(1).Value
                            If Len(hName) > 10 Then hName = Mid(hName, 1, 8) & ""
                            hDate = curDate
                            hField4 = Rs.Fields(4).Value
                            hField3 = Rs.Fields(3).Value
                            hField5 = Rs.Fields(5).Value
                            isOut = objHoliday.isOutHolidayDate(curDate, hField5, hField4)
                            If isOut = False Then
                                holidayDays = objHoliday.getHowMuchHoliday(hDate, hField3, hField4)
                                If Not IsNullOrBlank(holidayDays) Then hName = hName & "" & holidayDays & ""
                                holidays &= "" & hName & ""
                            End If
                            Rs.MoveNext()
                        Loop
                    End If
                Else
                    ' Math.Abs is applied to the leap-month value below, so a negative return is
                    ' compared by its size only.
                    leapMonth = objNongLi.leapMon(yearNum)
                    Rs.Filter = "" & lunarKey & ""
                    Do While Not Rs.EOF
                        mon2 = CDbl(Mid(lunarKey, 1, InStr(lunarKey, "") - 1)) * 1
                        day2 = CDbl(Mid(lunarKey, InStr(lunarKey, "") + 1, 2)) * 1
                        ' Rows are skipped when the key is month 12 day 23 or 30 and the year's
                        ' leap month is 12; every other row is checked with isOutHolidayDate as
                        ' usual.
                        If (mon2 = 12 And (day2 = 23 Or day2 = 30) And Math.Abs(leapMonth) * 1 = 12) = False Then
                            hName = Rs.Fields(1).Value
                            If Len(hName) > 10 Then hName = Mid(hName, 1, 8) & ""
                            hDate = curDate
                            hField4 = Rs.Fields(4).Value
                            hField3 = Rs.Fields(3).Value
                            hField5 = Rs.Fields(5).Value
                            isOut = objHoliday.isOutHolidayDate(curDate, hField5, hField4)
                            If isOut = False Then
                                holidayDays = objHoliday.getHowMuchHoliday(hDate, hField3, hField4)
                                If Not IsNullOrBlank(holidayDays) Then hName = hName & "" & holidayDays & ""
                                holidays &= "" & hName & ""
                            End If
                        End If
                        Rs.MoveNext()
                    Loop
                    ' A second pass runs only when the leap month differs from the key's month;
                    ' with leap month 4 and key month 8 it runs, with both 8 it does not.
                    If Math.Abs(leapMonth) * 1 <> CDbl(Mid(lunarKey, 1, InStr(lunarKey, "") - 1)) * 1 Then
                        Rs.Filter = "" & lunarKey & ""
                        Do While Not Rs.EOF
                            hName = Rs.Fields(1).Value
                            If Len(hName) > 10 Then hName = Mid(hName, 1, 8) & ""
                            hDate = curDate
                            hField4 = Rs.Fields(4).Value
                            hField3 = Rs.Fields(3).Value
                            hField5 = Rs.Fields(5).Value
                            isOut = objHoliday.isOutHolidayDate(curDate, hField5, hField4)
                            If isOut = False Then
                                holidayDays = objHoliday.getHowMuchHoliday(hDate, hField3, hField4)
                                If Not IsNullOrBlank(holidayDays) Then hName = hName & "" & holidayDays & ""
                                holidays &= "" & hName & ""
                            End If
                            Rs.MoveNext()
                        Loop
                    End If
                End If

                ' The day number is the text after the separator; when it is 29, the next solar
                ' day is checked to see whether day 29 ends the lunar month.
                lunarDay = Strings.Right(lunarKey, Len(lunarKey) - InStr(lunarKey, ""))
                If lunarDay = 29 Then
                    nextYear = dateParts(0)
                    nextMonth = dateParts(1)
                    nextDay = dateParts(2)
                    nextHour = dateParts(3)
                    ' December 31 or later rolls to January 1 of the next year; any other December
                    ' day just adds one day.
                    If dateParts(1) * 1 >= 12 Then
                        If dateParts(2) * 1 >= 31 Then
                            nextYear = dateParts(0) + 1
                            nextMonth = 1
                            nextDay = 1
                        Else
                            nextDay = dateParts(2) + 1
                        End If
                    ElseIf dateParts(2) * 1 >= UBound(monthLunarDays) + 1 Then
                        nextMonth = dateParts(1) + 1
                        nextDay = 1
                    Else
                        nextDay = dateParts(2) + 1
                    End If
                    nextDate = nextYear & "" & nextMonth & "" & nextDay & "" & nextHour
                    ' Converts the next day to its lunar text, then slices it down to the day-name
                    ' portion using positions of the markers found in it.
                    nextLunar = objNongLi.getNongliFromDate(nextDate, 60, NongLiOption, False)
                    nextLunar = Mid(nextLunar, 1, InStr(nextLunar, "") - 1)
                    startPos = InStr(nextLunar, "") + 1
                    lenPos = InStr(nextLunar, "") - InStr(nextLunar, "") + 2
                    lenPos2 = InStr(nextLunar, "") - InStr(nextLunar, "") - 1
                    lunarMonthKey = Strings.Left(lunarKey, InStr(lunarKey, "") - 1)
                    nextLunar = Mid(nextLunar, startPos, lenPos)
                    nextLunar = Mid(nextLunar, InStr(nextLunar, "") + 1, 2)
                    ' When the next day's extracted text equals the value tested here, the
                    ' month-end rules apply, using a key built from the lunar month alone.
                    If nextLunar = "" Then
                        If InStr(lunarText, "") > 0 Then
                            Rs.Filter = "" & lunarMonthKey & ""
                            Do While Not Rs.EOF
                                hName = Rs.Fields(1).Value
                                If Len(hName) > 10 Then hName = Mid(hName, 1, 8) & ""
                                hDate = curDate
                                hField4 = Rs.Fields(4).Value
                                hField3 = Rs.Fields(3).Value
                                hField5 = Rs.Fields(5).Value
                                isOut = objHoliday.isOutHolidayDate(curDate, hField5, hField4)
                                If isOut = False Then
                                    holidayDays = objHoliday.getHowMuchHoliday(hDate, hField3, hField4)
                                    If Not IsNullOrBlank(holidayDays) Then hName = hName & "" & holidayDays & ""
                                    holidays &= "" & hName & ""
                                End If
                                Rs.MoveNext()
                            Loop
                            ' The month-only key gets a suffix so its month and day parse like
                            ' lunarKey; the extra pass runs only for month 12 day 30.
                            monthKey1 = lunarMonthKey & ""
                            mon3 = CDbl(Mid(monthKey1, 1, InStr(monthKey1, "") - 1)) * 1
                            day3 = CDbl(Mid(monthKey1, InStr(monthKey1, "") + 1, 2)) * 1
                            If InStr(lunarText, "") > 0 And mon3 = 12 And day3 = 30 Then
                                Rs.Filter = "" & lunarMonthKey & ""
                                Do While Not Rs.EOF
                                    hName = Rs.Fields(1).Value
                                    If Len(hName) > 10 Then hName = Mid(hName, 1, 8) & ""
                                    hDate = curDate
                                    hField4 = Rs.Fields(4).Value
                                    hField3 = Rs.Fields(3).Value
                                    hField5 = Rs.Fields(5).Value
                                    isOut = objHoliday.isOutHolidayDate(curDate, hField5, hField4)
                                    If isOut = False Then
                                        holidayDays = objHoliday.getHowMuchHoliday(hDate, hField3, hField4)
                                        If Not IsNullOrBlank(holidayDays) Then hName = hName & "" & holidayDays & ""
                                        holidays &= "" & hName & ""
                                    End If
                                    Rs.MoveNext()
                                Loop
                            End If
                        Else
                            ' Same leap-month handling as the earlier Else branch, applied to the
                            ' month-end key: month 12 day 30 is skipped when the leap month is 12.
                            leapMonth2 = objNongLi.leapMon(yearNum)
                            Rs.Filter = "" & lunarMonthKey & ""
                            Do While Not Rs.EOF
                                monthKey2 = lunarMonthKey & ""
                                mon4 = CDbl(Mid(monthKey2, 1, InStr(monthKey2, "") - 1)) * 1
                                day4 = CDbl(Mid(monthKey2, InStr(monthKey2, "") + 1, 2)) * 1
                                leapMonthCur = objNongLi.leapMon(dateParts(0))
                                If (mon4 = 12 And day4 = 30 And Math.Abs(leapMonth2) * 1 = 12) = False Then
                                    hName = Rs.Fields(1).Value
                                    If Len(hName) > 10 Then hName = Mid(hName, 1, 8) & ""
                                    hDate = curDate
                                    hField4 = Rs.Fields(4).Value
                                    hField3 = Rs.Fields(3).Value
                                    hField5 = Rs.Fields(5).Value
                                    isOut = objHoliday.isOutHolidayDate(curDate, hField5, hField4)
                                    If isOut = False Then
                                        holidayDays = objHoliday.getHowMuchHoliday(hDate, hField3, hField4)
                                        If Not IsNullOrBlank(holidayDays) Then hName = hName & "" & holidayDays & ""
                                        holidays &= "" & hName & ""
                                    End If
                                End If
                                Rs.MoveNext()
                            Loop
                            ' The month-only key converts to a number directly because it holds no
                            ' separator.
                            If Math.Abs(leapMonth2) * 1 <> CDbl(lunarMonthKey) * 1 Then
                                Rs.Filter = "" & lunarMonthKey & ""
                                Do While Not Rs.EOF
                                    hName = Rs.Fields(1).Value
                                    If Len(hName) > 10 Then hName = Mid(hName, 1, 8) & ""
                                    hDate = curDate
                                    hField4 = Rs.Fields(4).Value
                                    hField3 = Rs.Fields(3).Value
                                    hField5 = Rs.Fields(5).Value
                                    isOut = objHoliday.isOutHolidayDate(curDate, hField5, hField4)
                                    If isOut = False Then
                                        holidayDays = objHoliday.getHowMuchHoliday(hDate, hField3, hField4)
                                        If Not IsNullOrBlank(holidayDays) Then hName = hName & "" & holidayDays & ""
                                        holidays &= "" & hName & ""
                                    End If
                                    Rs.MoveNext()
                                Loop
                            End If
                        End If
                    End If
                End If
            End If

            ' Week-based holidays: field 0 of each row is a rule giving a month, a week number and
            ' a three-character weekday part.
            Rs.Filter = ""
            Do While Not Rs.EOF
                weekRule = Rs.Fields(0).Value
                weekMonth = Strings.Left(weekRule, InStr(weekRule, "") - 1)
                weekNo = Mid(weekRule, InStr(weekRule, "") + 1, InStr(weekRule, "") - InStr(weekRule, "") - 1)
                weekDayPart = Strings.Right(weekRule, 3)
                weekYear = cYear
                ' The rule is resolved against the cell's year; only when both dates parse and
                ' their day difference is 0 is the holiday on this cell.
                weekDate = objHoliday.Get_Date_From_YearMonthWeek(weekYear, weekMonth, weekNo, weekDayPart)
                If IsDate(weekDate) And IsDate(curDate) Then
                    dayDiff = DateDiff(DateInterval.Day, curDate, weekDate)
                    If dayDiff * 1 = 0 Then
                        hName = Rs.Fields(1).Value
                        If Len(hName) > 10 Then hName = Mid(hName, 1, 8) & ""
                        hDate = curDate
                        hField4 = Rs.Fields(4).Value
                        hField3 = Rs.Fields(3).Value
                        hField5 = Rs.Fields(5).Value
                        isOut = objHoliday.isOutHolidayDate(curDate, hField5, hField4)
                        If isOut = False Then
                            holidayDays = objHoliday.getHowMuchHoliday(hDate, hField3, hField4)
                            If Not IsNullOrBlank(holidayDays) Then hName = hName & "" & holidayDays & ""
                            holidays &= "" & hName & ""
                        End If
                    End If
                End If
                Rs.MoveNext()
            Loop
            If Not IsNullOrBlank(holidays) Then
                ' Trims a trailing separator left by the last appended holiday before the prefix
                ' is added.
                If Strings.Right(holidays, 1) = "" Then holidays = Strings.Left(holidays, Len(holidays) - 1)
                holidays = "" & holidays
            End If

            If IsDate(curDate) Then
                curDate = CDate(curDate)
                ' Only dates from 1 January of year 1000 onward query the two per-date lists;
                ' earlier dates leave list1 and list2 empty.
                daysFrom1000 = DateDiff(DateInterval.Day, DateSerial(1000, 1, 1), curDate)
                If daysFrom1000 * 1 >= 0 Then
                    sql = "" & DateToStr(curDate, "") & ""
                    Rs = objDb.QueryExt(sql)
                    list1 = ""
                    ' Only field 1 of the first returned row is used; an empty result leaves the
                    ' list blank, and it is left out of the tooltip.
                    If Not Rs.EOF Then list1 &= Format(Rs.Fields(1).Value, "")
                    If Not IsNullOrBlank(list1) Then list1 = "" & list1
                    sql = "" & DateToStr(curDate, "") & ""
                    Rs = objDb.QueryExt(sql)
                    list2 = ""
                    If Not Rs.EOF Then list2 &= Format(Rs.Fields(1).Value, "")
                    If Not IsNullOrBlank(list2) Then list2 = "" & list2
                End If
            End If

            info6Val = info6
            If Not IsNullOrBlank(info6Val) Then info6Val = "" & info6Val
            ' D0 gets the date parts and its result is wrapped to become the last piece of the
            ' headline.
            dayTag = objNongLi.D0(dateParts(0), dateParts(1), dateParts(2))
            dayTag = "" & dayTag & ""
            dateStr = dateParts(0) & "" & dateParts(1) & "" & dateParts(2)
            headLine = "" & info0 & "" & weekNames(weekIdx) & "" & DateTag(dateStr) & "" & dayTag
            ' The relative-day suffix is only considered when the cell's year is within one year
            ' of today's; daysAgo 2 means the cell is two days before today, -2 two days after.
            If Year(Today) = dateParts(0) Or Year(Today) + 1 = dateParts(0) Or Year(Today) - 1 = dateParts(0) Then
                daysAgo = DateDiff(DateInterval.Day, DateSerial(dateParts(0), dateParts(1), dateParts(2)), Today)
                If daysAgo = 2 Then headLine &= ""
                If daysAgo = 1 Then headLine &= ""
                If daysAgo = 0 Then headLine &= ""
                If daysAgo = -1 Then headLine &= ""
                If daysAgo = -2 Then headLine &= ""
            End If
            If Not IsNullOrBlank(lunarText) Then lunarText = "" & lunarText
            If Not IsNullOrBlank(info2) Then info2 = "" & info2
            If Not IsNullOrBlank(info4) Then info4 = "" & info4
            If Not IsNullOrBlank(info10) Then info10 = "" & info10
            If Not IsNullOrBlank(info7) Then info7 = "" & info7
            If Not IsNullOrBlank(info11) Then info11 = "" & info11

            ' The cell text is read again and replaced by one of two fixed texts, chosen by
            ' whether it contains the marker.
            cellText = grid.Rows(rowIndex).Cells(colIndex).Value
            If InStr(cellText, "") > 0 Then
                cellText = ""
            Else
                cellText = ""
            End If

            sqlPart = ""
            sql = "" & sqlPart & ""
            Rs = objDb.QueryExt(sql)
            ' The array is sized from RecordCount; with no rows, lastIndex is -1, the first
            ' dimension is empty, and the reminder loop below does not run.
            lastIndex = Rs.RecordCount - 1
            ReDim remindArr(lastIndex, 6)
            i = 0
            Do While Not Rs.EOF
                buf = Rs.Fields(1).Value
                ' The name is the text after the first separator, up to the next separator in what
                ' remains.
                remindArr(i, 0) = Strings.Right(buf, Len(buf) - InStr(buf, ""))
                remindArr(i, 0) = Strings.Left(remindArr(i, 0), InStr(remindArr(i, 0), "") - 1)
                ' The last 17 characters hold two yyyymmdd dates with one character between them:
                ' the first 8 are the start date and the last 8 the end date.
                remindArr(i, 1) = Strings.Right(buf, 17)
                remindArr(i, 1) = Strings.Left(remindArr(i, 1), 8)
                remindArr(i, 1) = DateSerial(Strings.Left(remindArr(i, 1), 4), Mid(remindArr(i, 1), 5, 2), Strings.Right(remindArr(i, 1), 2))
                remindArr(i, 2) = Strings.Right(buf, 17)
                remindArr(i, 2) = Strings.Right(remindArr(i, 2), 8)
                remindArr(i, 2) = DateSerial(Strings.Left(remindArr(i, 2), 4), Mid(remindArr(i, 2), 5, 2), Strings.Right(remindArr(i, 2), 2))
                buf = Rs.Fields(2).Value
                ' Field 2 must split into at least four parts: the cycle code, its value and two
                ' more; fewer parts raise an index error.
                parts = Split(buf, "")
                remindArr(i, 3) = parts(0)
                remindArr(i, 4) = parts(1)
                remindArr(i, 5) = parts(2)
                remindArr(i, 6) = parts(3)
                i = i + 1
                Rs.MoveNext()
            Loop
            Rs.Close()
            Rs = Nothing
            ' The recordset is closed and the connection dropped here, so no query may follow in
            ' this method.
            objDb.DbDisconnect()

            i = 0
            reminders = ""
            For i = 0 To UBound(remindArr)
                ' Maps the cycle code to cycleText; one case builds it from the reminder's value
                ' without its final character.
                Select Case remindArr(i, 3)
                    Case ""
                        cycleText = ""
                    Case ""
                        cycleText = ""
                    Case ""
                        cycleText = ""
                    Case ""
                        cycleText = ""
                    Case ""
                        cycleText = ""
                    Case ""
                        cycleText = ""
                    Case ""
                        cycleText = ""
                    Case ""
                        cycleText = ""
                    Case ""
                        cycleText = ""
                    Case ""
                        cycleText = ""
                    Case ""
                        cycleText = ""
                    Case ""
                        cycleText = ""
                    Case ""
                        cycleText = ""
                    Case ""
                        cycleText = ""
                    Case ""
                        cycleText = ""
                    Case ""
                        cycleText = ""
                    Case ""
                        cycleText = Mid(remindArr(i, 4), 1, Len(remindArr(i, 4)) - 1) & ""
                    Case ""
                        cycleText = ""
                    Case Else
                        cycleText = ""
                End Select
                cycleDays = 0
                ' A reminder is considered only when the cell date falls between its start date
                ' (column 1) and end date (column 2), inclusive, compared by year, then month,
                ' then day.
                If (dateParts(0) < Year(remindArr(i, 2)) Or (dateParts(0) = Year(remindArr(i, 2)) And dateParts(1) < Month(remindArr(i, 2))) Or (dateParts(0) = Year(remindArr(i, 2)) And dateParts(1) = Month(remindArr(i, 2)) And dateParts(2) <= DateAndTime.Day(remindArr(i, 2)))) And _
                   (dateParts(0) > Year(remindArr(i, 1)) Or (dateParts(0) = Year(remindArr(i, 1)) And dateParts(1) > Month(remindArr(i, 1))) Or (dateParts(0) = Year(remindArr(i, 1)) And dateParts(1) = Month(remindArr(i, 1)) And dateParts(2) >= DateAndTime.Day(remindArr(i, 1)))) Then
                    ' Month-style cycles: the count between dates comes from copyDatedif, but only
                    ' counts when the start day equals today's day, or today is the month's last
                    ' day and the start day is at least as late; a start on the 31st fires on the
                    ' 30th of a 30-day month.
                    If InStr(cycleText, "") > 0 Then
                        cycleDays = Mid(cycleText, 1, Len(cycleText) - 1)
                        remindDiff = objNongLi.copyDatedif(remindArr(i, 1), DateToStr(curDate, ""), "")
                        startDay = DateAndTime.Day(remindArr(i, 1))
                        curDay = DateAndTime.Day(curDate)
                        monthLastDay = objNongLi.getCurrMonthLastDay(DateToStr(curDate, ""))
                        If startDay = curDay Or (curDay = monthLastDay And startDay >= curDay) Then
                            remindDiff = remindDiff Mod cycleDays
                        Else
                            ' Setting 1 guarantees a nonzero remainder, so the reminder is not
                            ' shown on any other day.
                            remindDiff = 1
                        End If
                    Else
                        cycleDays = Mid(cycleText, 1, Len(cycleText) - 1)
                        ' Day cycles use the plain day difference: a start 10 days before the cell
                        ' with a 5-day cycle gives 10 Mod 5 = 0, so the reminder shows.
                        remindDiff = DateDiff(DateInterval.Day, remindArr(i, 1), curDate)
                        remindDiff = remindDiff Mod cycleDays
                    End If
                    remindName = remindArr(i, 0)
                    If Len(remindName) > 10 Then remindName = Mid(remindName, 1, 8) & ""
                    ' Only a zero remainder adds the reminder, with long names shortened the same
                    ' way as holiday names.
                    If remindDiff * 1 = 0 Then reminders &= "" & remindName & ""
                End If
            Next

            ' The tooltip order is fixed: info6 first, then the headline, the lunar fields,
            ' holidays, extra info, the two lists, the cell text and reminders, each on its own
            ' line and only when non-blank.
            tip = ""
            If Not IsNullOrBlank(info6Val) Then tip &= info6Val
            If Not IsNullOrBlank(info1) Then headLine &= "" & info1 & ""
            If Not IsNullOrBlank(headLine) Then tip &= nl & headLine
            If Not IsNullOrBlank(lunarText) Then tip &= nl & lunarText
            If Not IsNullOrBlank(info7) Then tip &= nl & info7
            If Not IsNullOrBlank(info4) Then tip &= nl & info4
            If Not IsNullOrBlank(info10) Then tip &= nl & info10
            If Not IsNullOrBlank(info2) Then tip &= nl & info2
            If Not IsNullOrBlank(info11) Then tip &= nl & info11
            If Not IsNullOrBlank(info5) Then tip &= nl & info5
            If Not IsNullOrBlank(holidays) Then tip &= nl & holidays
            If Not IsNullOrBlank(extraInfo) Then tip &= nl & extraInfo
            If Not IsNullOrBlank(list2) Then tip &= nl & list2
            If Not IsNullOrBlank(list1) Then tip &= nl & list1
            If Not IsNullOrBlank(cellText) Then tip &= nl & cellText
            If reminders <> "" Then
                ' Drops the trailing separator left by the last reminder before the list is
                ' appended.
                reminders = Strings.Left(reminders, Len(reminders) - 1)
                tip &= nl & reminders
            End If
            grid.Rows(rowIndex).Cells(colIndex).ToolTipText = tip
            grid = Nothing
        Catch ex As Exception
            ' Any failure in the steps above is shown as a warning, and the cell keeps its
            ' previous tooltip.
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

End Class
