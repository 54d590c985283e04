' Decides whether to pop up the affairs-reminder warning form. It closes any open instance and
' clears old flags, then skips the check when the setting cbIKnowTodayAffairRemind holds today's
' date or True. Otherwise it loads every reminder record from M_Sys_Info into a seven-column array
' and disconnects. It then works out each reminder's next occurrence from its start date and
' cycle. The form is shown for the first reminder whose next occurrence falls inside its warning
' window and not after its end date.
Imports VALLERIA
Imports SharedValues

Namespace Global.SystemRoutines
Partial Friend Module AppRoutines
    Sub ShowAffairsRemindWarning()
        Dim intRemainDays As Object
        Dim aryEvents(,) As Object
        Dim aryInfo() As Object
        Dim DateDiffResult, i, strInfoValue, tmpModResult, intRecordMax, strSql, NextDate, tmpMod2Result, strCurrContents, TimerData_Str As Object
        Dim TimerData_Array() As Object
        Dim strInfo As Object
        Dim strCycle As String
        Dim sysInfo As clsSystemInfo
        Dim sysFrm As Frm_Affairs_Remind_Warning
        Try
            sysFrm = My.Forms.Frm_Affairs_Remind_Warning
            '先关闭再打开
            If sysFrm.isCurrFormLoadAndOpened Then
                sysFrm.Close()
            End If
            sysFrm = Nothing
            DeleteOldAffairsRemindFlags()
            sysInfo = GlobalDefinitions.SystemInfo
            ' The three requested fields come back joined by "|", so index 1 of the split is the
            ' value field.
            strInfo = sysInfo.GetInfo("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", "cbIKnowTodayAffairRemind")
            If Not IsEmptyValue(strInfo) Then
                aryInfo = Split(strInfo, "|")
                strInfoValue = aryInfo(1)
                If IsDate(strInfoValue) Then
                    ' A date value marks the day the reminder was acknowledged; a difference of 0
                    ' means it was today, so no warning is shown again.
                    DateDiffResult = DateDiff(DateInterval.Day, strInfoValue, Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                ElseIf strInfoValue = True Then
                    DateDiffResult = "y"
                Else
                    DateDiffResult = "n"
                End If
                If IsNumeric(DateDiffResult) Then
                    If DateDiffResult = 0 Then
                        Exit Sub
                    End If
                ElseIf DateDiffResult = "y" Then
                    Exit Sub
                End If
            End If
            strCurrContents = "MyAffairsRemindFlag《"
            strSql = "select * from M_Sys_Info where Field_Name like '" & strCurrContents & "%'"
            GlobalDefinitions.Rs = GlobalDefinitions.DatabaseLink.QueryExt(strSql)
            intRecordMax = GlobalDefinitions.Rs.RecordCount - 1
            ' Makes one row per record; with no records intRecordMax is -1, so the later For loop
            ' does not run.
            ReDim aryEvents(intRecordMax, 6)
            i = 0
            '从Access中读取信息到Array
            Do While Not GlobalDefinitions.Rs.EOF
                ' Field 1 gives a name between "《" and the first "_". Its last 17 characters hold
                ' two 8-digit yyyyMMdd dates with one character between them: the start date goes
                ' to column 1 and the end date to column 2.
                TimerData_Str = GlobalDefinitions.Rs.Fields(1).Value
                aryEvents(i, 0) = Right(TimerData_Str, Len(TimerData_Str) - InStr(TimerData_Str, "《"))
                aryEvents(i, 0) = Left(aryEvents(i, 0), InStr(aryEvents(i, 0), "_") - 1)
                aryEvents(i, 1) = Right(TimerData_Str, 17)
                aryEvents(i, 1) = Left(aryEvents(i, 1), 8)
                aryEvents(i, 1) = DateSerial(Left(aryEvents(i, 1), 4), Mid(aryEvents(i, 1), 5, 2), Right(aryEvents(i, 1), 2))
                aryEvents(i, 2) = Right(TimerData_Str, 17)
                aryEvents(i, 2) = Right(aryEvents(i, 2), 8)
                aryEvents(i, 2) = DateSerial(Left(aryEvents(i, 2), 4), Mid(aryEvents(i, 2), 5, 2), Right(aryEvents(i, 2), 2))
                ' Field 2 holds four "@"-separated parts. Column 4 is a cycle count followed by
                ' one unit character, and column 5 is how many days ahead to warn.
                TimerData_Str = GlobalDefinitions.Rs.Fields(2).Value
                TimerData_Array = Split(TimerData_Str, "@")
                aryEvents(i, 3) = TimerData_Array(0)
                aryEvents(i, 4) = TimerData_Array(1)
                aryEvents(i, 5) = TimerData_Array(2)
                aryEvents(i, 6) = TimerData_Array(3)
                i = i + 1
                GlobalDefinitions.Rs.MoveNext()
            Loop
            GlobalDefinitions.Rs.Close()
            GlobalDefinitions.Rs = Nothing
            ' The connection can be closed here because the rest works only on aryEvents.
            GlobalDefinitions.DatabaseLink.DbDisconnect()
            For i = 0 To intRecordMax
                ' Drops the trailing unit character, so a cycle text of "3月" gives "3" and takes
                ' the month branch; any other unit is counted in days.
                strCycle = Mid(aryEvents(i, 4), 1, Len(aryEvents(i, 4)) - 1)
                If InStr(aryEvents(i, 4), "月") > 0 Then
                    ' Month DateDiff counts month boundaries, so NextDate can fall earlier in this
                    ' month than today. It is then moved on by one more cycle.
                    DateDiffResult = DateDiff(DateInterval.Month, aryEvents(i, 1), Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    tmpModResult = DateDiffResult Mod strCycle
                    ' Rounds the elapsed months up to a whole cycle: with a cycle of 3 and 7
                    ' months elapsed, Ceiling(7/3)*3 = 9, so NextDate is 9 months after the start.
                    tmpMod2Result = Math.Ceiling(DateDiffResult / strCycle) * strCycle
                    NextDate = DateAdd(DateInterval.Month, tmpMod2Result, aryEvents(i, 1))
                    If NextDate < Today Then
                        NextDate = DateAdd(DateInterval.Month, tmpMod2Result + CDbl(strCycle), aryEvents(i, 1))
                    End If
                    '如果现在日期在起止之前，则时间差后面加负号
                    If DateDiffResult * 1 < 0 Then
                        tmpModResult = tmpModResult * -1
                        ' Before the start, the next occurrence is the start date itself. Mod
                        ' keeps the sign of the negative difference, so negating it keeps
                        ' tmpModResult non-negative for the final test.
                        NextDate = aryEvents(i, 1)
                    End If
                    ' A positive count means NextDate lies after the end date, so -1 marks the
                    ' reminder as expired and excludes it.
                    intRemainDays = DateDiff(DateInterval.Day, aryEvents(i, 2), NextDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    If intRemainDays * 1 > 0 Then
                        intRemainDays = -1
                    Else
                        intRemainDays = DateDiff(DateInterval.Day, Today, NextDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    End If
                Else
                    DateDiffResult = DateDiff(DateInterval.Day, aryEvents(i, 1), Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    tmpModResult = DateDiffResult Mod strCycle
                    ' With a cycle of 10 and 23 days elapsed, this gives 30, so NextDate is 7 days
                    ' from today. Rounding up already keeps it on or after today, so no extra
                    ' cycle step is needed.
                    tmpMod2Result = Math.Ceiling(DateDiffResult / strCycle) * strCycle
                    NextDate = DateAdd(DateInterval.Day, tmpMod2Result, aryEvents(i, 1))
                    '如果现在日期在起止之前，则时间差后面加负号
                    If DateDiffResult * 1 < 0 Then
                        tmpModResult = tmpModResult * -1
                        NextDate = aryEvents(i, 1)
                    End If
                    intRemainDays = DateDiff(DateInterval.Day, aryEvents(i, 2), NextDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    If intRemainDays * 1 > 0 Then
                        intRemainDays = -1
                    Else
                        intRemainDays = DateDiff(DateInterval.Day, Today, NextDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    End If
                End If
                ' Qualifies when the next occurrence is 0 to column-5 days away; a warning value
                ' of 5 with NextDate 3 days off passes. Only the first match opens the form, and
                ' the sub returns at once.
                If (tmpModResult * 1 >= 0) And (intRemainDays * 1 >= 0) And (intRemainDays * 1 <= aryEvents(i, 5) * 1) Then
                    FormManagement.FormRoutines.ShowFormModalOrModeless(My.Forms.Frm_Affairs_Remind_Warning, True)
                    Exit Sub
                End If
            Next
            sysInfo = Nothing
        Catch ex As Exception
            ' Any failure, including a malformed record that breaks the parsing or date building,
            ' ends the check with this message instead of showing the form.
            MsgBox("系统无法完成该操作，原因是：" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub
End Module
End Namespace
