' Builds the reminder tip shown for the current day and leaves its results in shared state:
' SolarTermText holds the nearest solar term and how far off it is, ReminderText holds the day's
' events, the next date with events and memos due today, and TipHeight grows by LineHeight for
' each line added. Events come from GlobalModule.EventList, and memos come from a query run
' through GlobalModule.Db. The recordset is read into a local array and the connection is closed
' before any memo is checked. Any exception ends the build with a message box, keeping whatever
' text was already built.
Imports VALLERIA
Imports SharedState
Imports StringLookup
Imports AppModules

Namespace Global.FormManagement
    Partial Module ReminderModule
        ''' <summary>
        ''' Takes no arguments and returns nothing, so callers read SolarTermText, ReminderText and
        ''' TipHeight once it finishes.
        ''' </summary>
        Private Sub BuildTodayReminders()
            Dim cycle As Object
            Dim cycleText As Object
            Dim records(,) As Object
            Dim currentTime As Object
            Dim daysSince As Object
            Dim daysUntil As Object
            Dim remainder As Object
            Dim separator As Object
            Dim v As Object
            Dim todayList As Object
            Dim lunarText As Object
            Dim lastIndex As Object
            Dim memoText As Object
            Dim sql As Object
            Dim todayValue As Object
            Dim tableName As Object
            Dim fieldValue As Object
            Dim termDayText As Object
            Dim parts() As Object
            Dim todayText As Object
            Dim minutePart As Integer
            Dim daysLeft As Integer
            Dim findNext As Boolean
            Dim nextDate As String
            Dim nextList As String
            Dim events(,) As Object
            Dim termDate As Object
            Dim dayPart As Object
            Dim todayDayNumber As Object
            Dim hourPart As Object
            Dim monthPart As Object
            Dim dateText As Object
            Dim jieQiParts() As String
            Dim jieQi As Object
            Dim yearPart As Object
            Dim daysAhead As Long
            Dim holiday As String
            Dim eventDate As String
            Dim eventType As String
            Dim line As String
            Dim eventTitle As Object
            Dim nextHoliday As String
            Dim nextEventDate As String
            Dim nextEventType As String
            Dim nextLine As String
            Dim nextTitle As Object
            Dim nextDay As Date
            Dim title As Object
            Dim startDay As Integer
            Dim currentDay As Integer
            Dim lastDay As Object
            Dim dayNumber As Object

            Try
                ' The shared text is reset on every call so a rebuild does not append to earlier
                ' output, and TipHeight starts at two lines before any content line is counted.
                SolarTermText = ""
                ReminderText = ""
                TipHeight = LineHeight * 2
                separator = StringTable.GetString(802066)
                termDayText = ""
                ' todayValue is today's date in a fixed format, and it supplies the year and month
                ' for the term date built below.
                todayValue = CommonFunctions.ConvertDate(CStr(Today), StringTable.GetString(802074))
                jieQi = GlobalModule.Calendar.twoMonthJieQi(todayValue)
                jieQiParts = Split(CStr(jieQi), StringTable.GetString(802098))
                todayDayNumber = DateAndTime.Day(CDate(todayValue))
                dayNumber = todayDayNumber
                ' jieQi yields three name/day pairs, with names in 0, 2 and 4 and days in 1, 3 and
                ' 5. The first day on or after today picks the term.
                If dayNumber <= jieQiParts(1) * 1 Then
                    termDate = DateSerial(Year(CDate(todayValue)), Month(CDate(todayValue)), CInt(jieQiParts(1)))
                    SolarTermText = jieQiParts(0)
                ElseIf dayNumber <= jieQiParts(3) * 1 Then
                    termDate = DateSerial(Year(CDate(todayValue)), Month(CDate(todayValue)), CInt(jieQiParts(3)))
                    SolarTermText = jieQiParts(2)
                Else
                    ' Today is past both earlier days, so the third term is placed one month
                    ' ahead. For example, with days 6 and 21 and today the 25th, the 5 at index 5
                    ' becomes the 5th of next month.
                    termDate = DateSerial(Year(CDate(todayValue)), Month(CDate(todayValue)), CInt(jieQiParts(5)))
                    termDate = DateAdd(DateInterval.Month, 1, CDate(termDate))
                    SolarTermText = jieQiParts(4)
                End If
                ' A gap of 0, 1 or 2 days selects a fixed phrase, and any other gap shows the term
                ' date in a set format.
                daysLeft = CInt(DateDiff(DateInterval.Day, Today, CDate(termDate)))
                Select Case daysLeft
                    Case 0
                        termDayText = StringTable.GetString(802104)
                    Case 1
                        termDayText = StringTable.GetString(802112)
                    Case 2
                        termDayText = StringTable.GetString(802120)
                    Case Else
                        termDayText = Format(termDate, StringTable.GetString(802128))
                End Select
                SolarTermText = termDayText & StringTable.GetString(802162) & SolarTermText & StringTable.GetString(802168)

                ' Now is read once so the year, month, day, hour and minute all come from the same
                ' moment.
                currentTime = Now
                todayText = Format(currentTime, StringTable.GetString(802176))
                yearPart = Year(CDate(currentTime))
                monthPart = Month(CDate(currentTime))
                dayPart = DateAndTime.Day(CDate(currentTime))
                hourPart = Hour(CDate(currentTime))
                minutePart = Minute(CDate(currentTime))
                dateText = yearPart & StringTable.GetString(802196) & monthPart & StringTable.GetString(802202) & dayPart & StringTable.GetString(802208) & hourPart
                ' The date and hour go in as one string, and the minute goes in as a separate
                ' argument.
                lunarText = GlobalModule.Calendar.getNongliFromDate(dateText, minutePart, GlobalModule.LunarSetting, False)
                lunarText = Mid(CStr(lunarText), 1, InStr(CStr(lunarText), StringTable.GetString(802214)) - 1)

                events = GlobalModule.EventList
                nextDate = ""
                findNext = True
                todayList = ""
                nextList = ""
                ' Each EventList row keeps its date in column 2, its title in column 4, its type
                ' in column 6 and a value for the holiday call in column 7. Rows whose date does
                ' not parse are skipped.
                For v = 0 To UBound(events, 1)
                    eventDate = CStr(events(v, 2))
                    eventType = CStr(events(v, 6))
                    If Not IsDate(eventDate) Then Continue For
                    eventDate = Format(CDate(eventDate), StringTable.GetString(802220))
                    ' An event belongs to today only when the two formatted strings match exactly,
                    ' so both format strings must give the same shape.
                    If todayText = eventDate Then
                        eventTitle = events(v, 4)
                        ' A title that contains the marker may use up to 20 characters and is cut
                        ' to 18 plus a suffix. Any other title is cut at 12 to 10 plus a suffix.
                        ' For example, a 15-character title without the marker keeps its first 10
                        ' characters.
                        If InStr(CStr(eventTitle), StringTable.GetString(802240)) > 0 Then
                            If Len(eventTitle) > 20 Then
                                eventTitle = Mid(CStr(eventTitle), 1, 18) & StringTable.GetString(802252)
                            End If
                        Else
                            If Len(eventTitle) > 12 Then
                                eventTitle = Mid(CStr(eventTitle), 1, 10) & StringTable.GetString(802260)
                            End If
                        End If
                        line = StringTable.GetString(802268) & eventTitle
                        holiday = CStr(GlobalModule.Holidays.getHowMuchHoliday(todayText, eventType, events(v, 7)))
                        If Not CommonFunctions.IsBlank(holiday) Then
                            line = line & StringTable.GetString(802274) & holiday & StringTable.GetString(802280)
                        End If
                        line &= StringTable.GetString(802286)
                        todayList &= line & separator & StringTable.GetString(802292)
                        ' Each line added to the list raises the tip by one line height.
                        TipHeight = TipHeight + LineHeight
                    End If
                    ' This check runs for every row, not only the rows dated today. The first row
                    ' in list order with a later date sets nextDate, and findNext then blocks any
                    ' further change. That row is the nearest date only if EventList is sorted by
                    ' date.
                    daysAhead = DateDiff(DateInterval.Day, CDate(todayText), CDate(eventDate))
                    If daysAhead > 0 And findNext Then
                        nextDate = CStr(events(v, 2))
                        nextDate = Format(CDate(nextDate), StringTable.GetString(802302))
                        findNext = False
                    End If
                Next

                ' The second pass runs only if a later date was found, and it collects every event
                ' on that date with the same title cut and holiday suffix.
                If IsDate(nextDate) Then
                    For v = 0 To UBound(events, 1)
                        nextEventDate = CStr(events(v, 2))
                        nextEventType = CStr(events(v, 6))
                        If Not IsDate(nextEventDate) Then Continue For
                        nextEventDate = Format(CDate(nextEventDate), StringTable.GetString(802322))
                        If nextDate = nextEventDate Then
                            nextTitle = events(v, 4)
                            If InStr(CStr(nextTitle), StringTable.GetString(802342)) > 0 Then
                                If Len(nextTitle) > 20 Then
                                    nextTitle = Mid(CStr(nextTitle), 1, 18) & StringTable.GetString(802354)
                                End If
                            Else
                                If Len(nextTitle) > 12 Then
                                    nextTitle = Mid(CStr(nextTitle), 1, 10) & StringTable.GetString(802362)
                                End If
                            End If
                            nextLine = StringTable.GetString(802370) & nextTitle
                            nextHoliday = CStr(GlobalModule.Holidays.getHowMuchHoliday(todayText, nextEventType, events(v, 7)))
                            If Not CommonFunctions.IsBlank(nextHoliday) Then
                                nextLine = nextLine & StringTable.GetString(802376) & nextHoliday & StringTable.GetString(802382)
                            End If
                            nextLine &= StringTable.GetString(802388)
                            nextList &= nextLine & separator & StringTable.GetString(802394)
                            TipHeight = TipHeight + LineHeight
                        End If
                    Next
                End If

                ' RTrim strips trailing spaces from the joined lines before the block is appended
                ' after its heading.
                If Not CommonFunctions.IsBlank(todayList) Then
                    todayList = RTrim(CStr(todayList))
                    ReminderText &= StringTable.GetString(802404) & separator & StringTable.GetString(802418) & todayList
                End If

                If Not CommonFunctions.IsBlank(nextList) Then
                    ' An extra line height is added for the heading line of the next-date block.
                    TipHeight = TipHeight + LineHeight
                    nextList = RTrim(nextList)
                    nextDay = CDate(nextDate)
                    daysLeft = CInt(DateDiff(DateInterval.Day, Today, nextDay))
                    ' Counted from Today, a gap of 1 or 2 days becomes a fixed phrase, and any
                    ' other gap shows the date in a set format.
                    Select Case daysLeft * 1
                        Case 0
                            nextDate = StringTable.GetString(802428)
                        Case 1
                            nextDate = StringTable.GetString(802436)
                        Case 2
                            nextDate = StringTable.GetString(802444)
                        Case Else
                            nextDate = Format(nextDay, StringTable.GetString(802452))
                    End Select
                    ReminderText &= StringTable.GetString(802484) & nextDate & StringTable.GetString(802498) & separator & StringTable.GetString(802506) & nextList
                End If

                tableName = StringTable.GetString(802516)
                sql = StringTable.GetString(802560) & tableName & StringTable.GetString(802660)
                ' The recordset is kept in the shared GlobalModule.Rs and stays there until the
                ' Finally block below clears it.
                GlobalModule.Rs = GlobalModule.Db.QueryExt(CStr(sql))
                Try
                ' The array is sized from RecordCount before any row is read. With no rows the
                ' upper bound is -1, so the first dimension is empty and the memo loop does not
                ' run.
                lastIndex = GlobalModule.Rs.RecordCount - 1
                ReDim records(CInt(lastIndex), 6)
                v = 0
                Do While Not GlobalModule.Rs.EOF
                    fieldValue = GlobalModule.Rs.Fields(1).Value
                    ' Column 0 is the text between the first marker and the next marker that
                    ' follows it in field 1.
                    records(v, 0) = Right(CStr(fieldValue), Len(fieldValue) - InStr(CStr(fieldValue), StringTable.GetString(802668)))
                    records(v, 0) = Left(CStr(records(v, 0)), InStr(CStr(records(v, 0)), StringTable.GetString(802674)) - 1)
                    ' The last 17 characters of field 1 hold two 8-digit dates. Characters 1 to 8
                    ' give the start and characters 10 to 17 give the end, each split into a
                    ' 4-digit year, a 2-digit month and a 2-digit day.
                    records(v, 1) = Right(CStr(fieldValue), 17)
                    records(v, 1) = Left(CStr(records(v, 1)), 8)
                    records(v, 1) = DateSerial(CInt(Left(CStr(records(v, 1)), 4)), CInt(Mid(CStr(records(v, 1)), 5, 2)), CInt(Right(CStr(records(v, 1)), 2)))
                    records(v, 2) = Right(CStr(fieldValue), 17)
                    records(v, 2) = Right(CStr(records(v, 2)), 8)
                    records(v, 2) = DateSerial(CInt(Left(CStr(records(v, 2)), 4)), CInt(Mid(CStr(records(v, 2)), 5, 2)), CInt(Right(CStr(records(v, 2)), 2)))
                    fieldValue = GlobalModule.Rs.Fields(2).Value
                    ' Field 2 must split into at least four parts: a cycle code in column 3, a
                    ' value in column 4, and two more values kept in columns 5 and 6. Fewer parts
                    ' raise an index error, which the outer Catch reports.
                    parts = Split(CStr(fieldValue), StringTable.GetString(802680))
                    records(v, 3) = parts(0)
                    records(v, 4) = parts(1)
                    records(v, 5) = parts(2)
                    records(v, 6) = parts(3)
                    v = v + 1
                    GlobalModule.Rs.MoveNext()
                Loop
                Finally
                ' This cleanup runs even if parsing throws, so the recordset is closed and the
                ' connection dropped before the error reaches the outer Catch.
                GlobalModule.Rs.Close()
                GlobalModule.Rs = Nothing
                GlobalModule.Db.DbDisconnect()
                End Try

                v = 0
                memoText = StringTable.GetString(802686)
                For v = 0 To UBound(records, 1)
                    ' A memo is considered only when today lies between its start and end dates,
                    ' inclusive, so both differences must be zero or more.
                    daysSince = DateDiff(DateInterval.Day, CDate(records(v, 1)), CDate(todayText))
                    daysUntil = DateDiff(DateInterval.Day, CDate(todayText), CDate(records(v, 2)))
                    ' The code in column 3 chooses a cycle text whose last character is a unit
                    ' mark and whose remaining text is the count, since both branches below strip
                    ' that last character. One case builds the count from column 4 without its own
                    ' last character.
                    Select Case records(v, 3)
                        Case StringTable.GetString(802700)
                            cycleText = StringTable.GetString(802708)
                        Case StringTable.GetString(802716)
                            cycleText = StringTable.GetString(802724)
                        Case StringTable.GetString(802732)
                            cycleText = StringTable.GetString(802744)
                        Case StringTable.GetString(802754)
                            cycleText = StringTable.GetString(802764)
                        Case StringTable.GetString(802774)
                            cycleText = StringTable.GetString(802784)
                        Case StringTable.GetString(802794)
                            cycleText = StringTable.GetString(802802)
                        Case StringTable.GetString(802810)
                            cycleText = StringTable.GetString(802820)
                        Case StringTable.GetString(802828)
                            cycleText = StringTable.GetString(802838)
                        Case StringTable.GetString(802846)
                            cycleText = StringTable.GetString(802856)
                        Case StringTable.GetString(802864)
                            cycleText = StringTable.GetString(802872)
                        Case StringTable.GetString(802882)
                            cycleText = StringTable.GetString(802892)
                        Case StringTable.GetString(802902)
                            cycleText = StringTable.GetString(802912)
                        Case StringTable.GetString(802922)
                            cycleText = StringTable.GetString(802932)
                        Case StringTable.GetString(802942)
                            cycleText = StringTable.GetString(802952)
                        Case StringTable.GetString(802962)
                            cycleText = StringTable.GetString(802972)
                        Case StringTable.GetString(802982)
                            cycleText = StringTable.GetString(802994)
                        Case StringTable.GetString(803006)
                            cycleText = Mid(CStr(records(v, 4)), 1, Len(records(v, 4)) - 1) & StringTable.GetString(803020)
                        Case StringTable.GetString(803026)
                            cycleText = StringTable.GetString(803036)
                        Case Else
                            cycleText = StringTable.GetString(803044)
                    End Select
                    cycle = 0
                    If daysUntil * 1 >= 0 And daysSince * 1 >= 0 Then
                        ' A cycle text that contains the marker counts whole units from the start
                        ' with copyDatedif. It fires only when today's day of the month equals the
                        ' start day, or when today is the month's last day and the start day is at
                        ' least as large. For example, a start on the 31st fires on the 30th of a
                        ' 30-day month. On any other day, remainder is forced to 1 so the memo is
                        ' skipped.
                        If InStr(CStr(cycleText), StringTable.GetString(803052)) > 0 Then
                            cycle = Mid(CStr(cycleText), 1, Len(cycleText) - 1)
                            remainder = GlobalModule.Calendar.copyDatedif(CDate(records(v, 1)), CDate(todayText), StringTable.GetString(803058))
                            startDay = DateAndTime.Day(CDate(records(v, 1)))
                            currentDay = DateAndTime.Day(CDate(todayText))
                            lastDay = GlobalModule.Calendar.getCurrMonthLastDay(todayText)
                            If startDay = currentDay Or (currentDay = lastDay And startDay >= currentDay) Then
                                remainder = remainder Mod cycle
                            Else
                                remainder = 1
                            End If
                        Else
                            ' Otherwise the cycle is counted in days. With a cycle of 7, a start
                            ' 14 days ago gives 14 Mod 7 = 0 and the memo is listed, while 15 days
                            ' gives 1 and it is not.
                            cycle = Mid(CStr(cycleText), 1, Len(cycleText) - 1)
                            remainder = DateDiff(DateInterval.Day, CDate(records(v, 1)), CDate(todayText))
                            remainder = remainder Mod cycle
                        End If
                        title = records(v, 0)
                        ' Memo titles over 20 characters are cut to 18 plus a suffix.
                        If Len(title) > 20 Then
                            title = Mid(CStr(title), 1, 18) & StringTable.GetString(803064)
                        End If
                        ' A remainder of zero means the cycle lands on today, so the memo adds one
                        ' line to the text and one line height to the tip.
                        If remainder * 1 = 0 Then
                            memoText &= StringTable.GetString(803072) & title & StringTable.GetString(803078) & separator & StringTable.GetString(803084)
                            TipHeight = TipHeight + LineHeight
                        End If
                    End If
                Next

                ' The memo block is appended only when memoText differs from this fixed string.
                ' Before appending, every occurrence of one marker is replaced with text wrapped
                ' around the separator, and one more line height is added.
                If memoText <> StringTable.GetString(803094) Then
                    memoText = Replace(CStr(memoText), StringTable.GetString(803108), CStr(StringTable.GetString(803122) & separator & StringTable.GetString(803136)), 1, -1, CompareMethod.Binary)
                    ReminderText &= memoText & separator
                    TipHeight = TipHeight + LineHeight
                End If
            Catch ex As Exception
                ' The message shows the exception text, and the shared text keeps whatever was
                ' built before the failure.
                MsgBox(StringTable.GetString(803146) & ex.Message, MsgBoxStyle.Exclamation, StringTable.GetString(803182))
            End Try
        End Sub
    End Module
End Namespace
