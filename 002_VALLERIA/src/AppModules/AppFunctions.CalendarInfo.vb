' Builds today's calendar text from the system clock and publishes it in RuntimeState fields for
' other code to read. InitTodayCalendarInfo asks HuangLi.NongCalendarInfo for an "@"-delimited
' record and copies selected fields into RuntimeState. It appends a solar-term value when
' lSolarTerm returns one, and falls back to plain Gregorian year, month and day text when the
' lookup is empty. SetMouseDownPoint keeps the latest mouse-down coordinates in module-level
' fields.
Imports VALLERIA
Imports SharedState

Namespace Global.AppModules
Partial Module AppFunctions

    ''' <summary>
    ''' Written only through SetMouseDownPoint; each call replaces the previous pair.
    ''' </summary>
    Public MouseDownX As Integer
    Public MouseDownY As Integer

    Public Sub InitTodayCalendarInfo()
        Try
            ' These start as empty strings, so the fallback branch publishes empty values to
            ' RuntimeState instead of Nothing.
            Dim tmpSolar As Object = ""
            Dim tmpSolar1 As Object = ""
            Dim tmpToday As Object = ""
            Dim tmpSolarDate As Object = ""
            Dim tmpSolarName As Object = ""
            Dim tmpDate As Object = ""
            Dim tmpTmpSolar As Object = ""
            Dim pr As Object = ""
            Dim tmpSolarNum As Object = ""

            Dim tmpThisDate As Object
            Dim tmpThisYear As Object
            Dim tmpThisMonth As Object
            Dim tmpThisDay As Object
            Dim tmpThisHour As Object
            Dim tmpThisMinute As Integer
            Dim YueLiData As Object
            Dim tmpSolarTmp() As Object
            Dim tmpSolarInfo As Object
            Dim tmpDateTime As Object
            Dim tmpYear As Integer
            Dim tmpYearText As String
            Dim tmpMonthText As String
            Dim tmpDayText As String
            Dim tmpJieQiDate As Object
            Dim tmpIsNextSolar As Boolean

            tmpThisDate = Now()
            tmpThisYear = Year(tmpThisDate)
            tmpThisMonth = Month(tmpThisDate)
            tmpThisDay = DateAndTime.Day(tmpThisDate)
            tmpThisHour = Hour(tmpThisDate)
            tmpThisMinute = Minute(tmpThisDate)

            ' The record is read by index below (fields 0, 2, 3, 6, 7, 10 and 11), so a record
            ' with fewer than twelve fields throws and lands in the Catch.
            YueLiData = GlobalDefinitions.HuangLi.NongCalendarInfo(tmpThisYear, tmpThisMonth, tmpThisDay, tmpThisHour, tmpThisMinute, RuntimeState.GanZhiCalcMethod, False)

            tmpIsNextSolar = Not IsEmptyOrDbNull(YueLiData)

            If tmpIsNextSolar Then

                tmpSolarTmp = Split(YueLiData, "@")

                tmpSolarInfo = tmpSolarTmp(3)

                '得到当前的节气

                tmpDateTime = tmpThisYear & "" & tmpThisMonth & "" & tmpThisDay & "" & tmpThisHour

                ' The key is year, month, day and hour joined without padding; for example, 2024,
                ' 3, 5 and 9 gives "2024359". A non-empty result is appended to field 3 in
                ' parentheses.
                tmpSolarNum = GlobalDefinitions.HuangLi.lSolarTerm(tmpDateTime)

                tmpIsNextSolar = Not IsEmptyOrDbNull(tmpSolarNum)

                If tmpIsNextSolar Then
                    tmpSolarInfo &= "(" & tmpSolarNum & ")"
                End If

                tmpToday = tmpSolarTmp(0)
                tmpSolar1 = tmpSolarTmp(2)
                tmpSolar = tmpSolarInfo
                tmpSolarDate = tmpSolarTmp(7)
                tmpSolarName = tmpSolarTmp(10)
                tmpDate = tmpSolarTmp(11)
                tmpTmpSolar = tmpSolarTmp(6)
                ' pr keeps field 3 without the parenthesised suffix, while tmpSolar carries the
                ' suffixed text.
                pr = tmpSolarTmp(3)
            Else

                ' This branch runs only when the lookup came back empty. Only the today text is
                ' built here; the other fields keep their empty initial values.
                tmpYear = Year(tmpThisDate)
                tmpYearText = tmpYear & "年 "

                tmpIsNextSolar = tmpYear <= 0

                If tmpIsNextSolar Then
                    tmpYearText = "还有" & -tmpYear + 1 & "天"
                End If

                tmpMonthText = Month(tmpThisDate) & "月"
                tmpDayText = DateAndTime.Day(tmpThisDate) & "日"

                tmpToday = tmpYearText & tmpMonthText & tmpDayText
            End If

            tmpToday &= Format(tmpThisDate, "")

            RuntimeState.pxkxIo05aUt = tmpSolar
            RuntimeState.wcMxIlbkSEZ = pr
            RuntimeState.yIPxI6LrBoO = tmpSolar1
            RuntimeState.PClxILN2ljO = tmpDate

            ' CurrentJieQiTime is refreshed only when field 11 is non-empty; otherwise it keeps
            ' its earlier value. Its key is year, month and day joined unpadded.
            tmpIsNextSolar = Not IsEmptyOrDbNull(RuntimeState.PClxILN2ljO)

            If tmpIsNextSolar Then
                tmpJieQiDate = tmpThisYear & "" & tmpThisMonth & "" & tmpThisDay
                RuntimeState.CurrentJieQiTime = GlobalDefinitions.HuangLi.getCurrJieQiTime(tmpJieQiDate)
            End If

            RuntimeState.oVLxIJ8t764 = tmpTmpSolar
            RuntimeState.CalendarTodayText = tmpToday
            ' Drops the last four characters. A value shorter than four gives an empty string.
            RuntimeState.kKVxI88CZGP = Mid(tmpSolarDate, 1, Math.Max(0, Len(tmpSolarDate) - 4))
            RuntimeState.hT1x3ZAJavZ = tmpSolarName

            ' Today is turned into a string and reparsed through the yyyy-MM-dd pattern before the
            ' week text is derived.
            RuntimeState.JNmxI03VYuh = GetWeekOfYearText(FormatDateByPattern(CStr(Today), "yyyy-MM-dd"))

        Catch ex As Exception
            ' Any failure, including a short record, ends here. RuntimeState fields assigned
            ' before the exception keep their new values.
            MsgBox("初始化程序错误" & ex.Message, vbExclamation, "初始化")
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites both coordinates together, so the stored pair always comes from one call.
    ''' </summary>
    Public Sub SetMouseDownPoint(xValue As Integer, yValue As Integer)
        MouseDownX = xValue
        MouseDownY = yValue
    End Sub

End Module
End Namespace
