' Builds a calendar tooltip text and stores it in pieces in RuntimeState.CalendarTipParts.
' BuildCalendarTip first calls BuildRiseCaption, which queries yesterday's and today's rows
' through the shared DatabaseLink and GlobalDefinitions.Rs, compares their second field and leaves
' a caption or a fallback in RiseCaptionText. BuildCalendarTip then joins RuntimeState values,
' module fields and lookup-table text into CalendarTipText and splits it on a lookup-table
' separator. The shared recordset is closed, dropped and disconnected at the end of each
' BuildRiseCaption call.
Imports VALLERIA
Imports ADODB
Imports SharedState
Imports StringLookup
Imports AppModules

Namespace Global.FormManagement
    Partial Module FormRoutines

        ''' <summary>
        ''' Filled only by BuildRiseCaption and read when the tip text is joined.
        ''' </summary>
        Private RiseCaptionText As Object
        Private a5IxIt7aoFS As Object
        Private tRYxIBLfGaN As Object
        Private CalendarTipText As Object
        Private TvGxIiNkg1H As Long

        ''' <summary>
        ''' Reads yesterday's and today's rows and leaves a rise caption, or a fixed fallback
        ''' caption, in RiseCaptionText.
        ''' </summary>
        Private Sub BuildRiseCaption()
            Dim varDate As Date
            Dim lngRecCount As Integer
            Dim strQuery, strTitle As String
            Dim dblStand, dblNowRate, dblNewTop As Double
            Dim arrStr() As String
            Dim blnNewTop As Boolean

            ' Cleared before the query runs, so a failure leaves no caption from an earlier call.
            RiseCaptionText = ""
            strTitle = ""

            ' DateAdd rolls across month and year boundaries, so the 1st of a month gives the last
            ' day of the month before.
            varDate = DateAdd(DateInterval.Day, -1, Today)

            ReDim arrStr(4)
            arrStr(0) = HiddenStringTable.GetHiddenText(801326)
            arrStr(1) = AppFunctions.FormatDateByPattern(CStr(varDate), HiddenStringTable.GetHiddenText(801488))
            arrStr(2) = HiddenStringTable.GetHiddenText(801512)
            arrStr(3) = AppFunctions.FormatDateByPattern(CStr(Today), HiddenStringTable.GetHiddenText(801556))
            arrStr(4) = HiddenStringTable.GetHiddenText(801580)
            ' The query is joined from five pieces, with both dates formatted by patterns taken
            ' from the lookup table.
            strQuery = String.Concat(arrStr)

            GlobalDefinitions.Rs = GlobalDefinitions.DatabaseLink.QueryExt(strQuery)
            ' The Finally block runs whether or not the comparison succeeds, so the recordset is
            ' released and the link disconnected on every path.
            Try

            lngRecCount = GlobalDefinitions.Rs.RecordCount
            ' Only exactly two rows reach the comparison; any other count, including zero, falls
            ' through to the fallback caption.
            blnNewTop = (lngRecCount = 2)

            If blnNewTop Then
                GlobalDefinitions.Rs.Filter = HiddenStringTable.GetHiddenText(801628) + AppFunctions.FormatDateByPattern(CStr(Today), HiddenStringTable.GetHiddenText(801656))
                dblNowRate = CDbl(GlobalDefinitions.Rs.Fields(1).Value)

                GlobalDefinitions.Rs.Filter = HiddenStringTable.GetHiddenText(801680) + AppFunctions.FormatDateByPattern(CStr(varDate), HiddenStringTable.GetHiddenText(801708))
                dblStand = CDbl(GlobalDefinitions.Rs.Fields(1).Value)

                ' A caption is built only when today's value is strictly greater; an equal or
                ' lower value leaves strTitle empty.
                blnNewTop = (dblNowRate * 1 > dblStand * 1)

                If blnNewTop Then
                    ' For example, 12.5 today and 10 yesterday gives 2.5, and both numbers print
                    ' as 12.50 and 2.50.
                    dblNewTop = dblNowRate - dblStand

                    ReDim arrStr(4)
                    arrStr(0) = HiddenStringTable.GetHiddenText(801732)
                    arrStr(1) = Format(dblNowRate, "##0.00") '今日高度
                    arrStr(2) = HiddenStringTable.GetHiddenText(801770)
                    arrStr(3) = Format(dblNewTop, "##0.00") '高度增加
                    arrStr(4) = ")"
                    strTitle = String.Concat(arrStr)

                    ' A 35-character title keeps its first 28 characters and gains "...", giving
                    ' 31; titles of 30 or fewer characters are kept whole.
                    blnNewTop = Len(strTitle) > 30

                    If blnNewTop Then
                        strTitle = Mid(strTitle, 1, 28) + "..."
                    End If
                End If
            End If

            ' An empty title, whether from no rise or a wrong row count, takes the fixed
            ' lookup-table caption.
            blnNewTop = AppFunctions.IsEmptyOrDbNull(strTitle)
            If blnNewTop Then
                strTitle = HiddenStringTable.GetHiddenText(801816)
            End If

            RiseCaptionText = strTitle

            Finally
            GlobalDefinitions.Rs.Close()
            GlobalDefinitions.Rs = Nothing
            GlobalDefinitions.DatabaseLink.DbDisconnect()
            End Try

        End Sub

        Public Sub BuildCalendarTip()
            Dim varDateText, varToday As Object
            Dim intDay, intMonth, intYear As Integer
            Dim isTitleExist As Boolean

            Try

                ' Must run first, because RiseCaptionText is appended near the end of the tip.
                BuildRiseCaption()

                AppFunctions.InitTodayCalendarInfo()

                CalendarTipText = ""

                ' Now is read once, so year, month and day all come from the same moment even if
                ' midnight passes in between.
                varToday = Now

                intYear = Year(CDate(varToday))
                intMonth = Month(CDate(varToday))
                intDay = DateAndTime.Day(CDate(varToday))

                varDateText = GlobalDefinitions.HuangLi.D0(intYear, intMonth, intDay)
                varDateText = HiddenStringTable.GetHiddenText(801832) & varDateText & HiddenStringTable.GetHiddenText(801838)

                ' The opening differs by whether RuntimeState.JNmxI03VYuh has a value; both forms
                ' include CalendarTodayText and the bracketed date text.
                isTitleExist = Not AppFunctions.IsEmptyOrDbNull(RuntimeState.JNmxI03VYuh)

                If isTitleExist Then
                    CalendarTipText &= HiddenStringTable.GetHiddenText(801844) & RuntimeState.CalendarTodayText & RuntimeState.JNmxI03VYuh & HiddenStringTable.GetHiddenText(801854) & varDateText & HiddenStringTable.GetHiddenText(801860)
                Else
                    CalendarTipText &= HiddenStringTable.GetHiddenText(801866) & RuntimeState.CalendarTodayText & HiddenStringTable.GetHiddenText(801876) & varDateText & HiddenStringTable.GetHiddenText(801882)
                End If

                CalendarTipText &= HiddenStringTable.GetHiddenText(801888)

                CalendarTipText &= HiddenStringTable.GetHiddenText(801900) & RuntimeState.wcMxIlbkSEZ & HiddenStringTable.GetHiddenText(801910)

                CalendarTipText &= HiddenStringTable.GetHiddenText(801916) & RuntimeState.yIPxI6LrBoO & HiddenStringTable.GetHiddenText(801926)

                ' When PClxILN2ljO is empty, a fixed lookup-table piece takes its place rather
                ' than the segment being left out.
                isTitleExist = Not AppFunctions.IsEmptyOrDbNull(RuntimeState.PClxILN2ljO)

                If isTitleExist Then
                    CalendarTipText &= HiddenStringTable.GetHiddenText(801932) & RuntimeState.PClxILN2ljO & HiddenStringTable.GetHiddenText(801946)
                Else
                    CalendarTipText &= HiddenStringTable.GetHiddenText(801952)
                End If

                CalendarTipText &= HiddenStringTable.GetHiddenText(801958) & RuntimeState.oVLxIJ8t764 & HiddenStringTable.GetHiddenText(801968)

                CalendarTipText &= a5IxIt7aoFS & HiddenStringTable.GetHiddenText(801974)

                CalendarTipText &= tRYxIBLfGaN & HiddenStringTable.GetHiddenText(801980)

                CalendarTipText &= HiddenStringTable.GetHiddenText(801986) & RuntimeState.kKVxI88CZGP & HiddenStringTable.GetHiddenText(801996)

                CalendarTipText &= RiseCaptionText & HiddenStringTable.GetHiddenText(802002)

                ' The Long is turned into its decimal text by the concatenation and closes the
                ' tip.
                CalendarTipText &= TvGxIiNkg1H

                ' A limit of -1 keeps every piece, and the binary comparison matches the separator
                ' case-sensitively, so the separators embedded in the pieces above set the part
                ' boundaries.
                RuntimeState.CalendarTipParts = Split(CStr(CalendarTipText), HiddenStringTable.GetHiddenText(802008), -1, CompareMethod.Binary)

            Catch ex As Exception
                ' On any exception, CalendarTipParts keeps its earlier value.
                MsgBox("异常:" & ex.Message, MsgBoxStyle.Exclamation, "异常")
            End Try

        End Sub
    End Module
End Namespace
