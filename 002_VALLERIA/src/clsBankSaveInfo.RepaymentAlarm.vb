' Shows a pop-up reminder about credit card repayments that are due within the next three days.
' First it reads a stored info string, and if the date held there is today it stops, so the
' reminder appears at most once that day. Otherwise it runs a query and walks the records. For
' each record whose start date has been reached and which still has an unpaid amount, it appends a
' text block when either the record's deadline or the next monthly repayment day is 0 to 3 days
' away. It then closes the recordset and disconnects. If any block was added, the text is handed
' to Frm_CreditCardHuanKuan_Tip and the form is shown.
Imports ADODB

Partial Public Class clsBankSaveInfo
    Inherits clsDatabaseLink

    '信用卡还款计划提示
    Public Sub creditRepaymentAlarm()
        Dim dueAmount As Object, paidAmount As Object
        Dim unpaidAmount As Double
        Dim daysToDeadline As Integer, daysSinceStart As Integer
        Dim deadlineDate As Date
        Dim alarmCount As Integer
        Dim lineBreak As String, msgHeader As String, separatorLine As String, sqlText As String
        Dim strMsg As Object
        Dim startDate As Date
        Dim infoParts() As String
        Dim lastAlarmDate As String
        Dim daysSinceLastAlarm As Long
        Dim itemText1 As Object, itemText2 As Object, itemText3 As Object, itemText4 As Object, weekIndex As Object
        Dim daysToRepay As Long
        Dim repayDay As Object
        Dim weekNames() As String
        Dim dayValue As Integer
        Dim nextRepayDate As Date
        Dim monthValue As Integer, yearValue As Integer
        Dim alarmDate As Date
        Dim deadlineText As String, repayText As String
        Dim objAlarm As Frm_CreditCardHuanKuan_Tip
        Dim recordValue As Object
        Dim infoText As String
        Try
            Dim sysInfo As clsSystemInfo = objSystemInfo
            ' The info string is split on a separator, and its second part is read as the last
            ' alarm date. If the string has no separator, infoParts(1) is out of range and control
            ' goes to the Catch block.
            infoText = sysInfo.GetInfo(StringTable.GetText(19648), StringTable.GetText(19672), StringTable.GetText(19696), StringTable.GetText(19758))
            If Not IsEmptyText(infoText) Then
                infoParts = Split(infoText, StringTable.GetText(19818), -1, CompareMethod.Binary)
                lastAlarmDate = infoParts(1)
                If IsDate(lastAlarmDate) Then
                    ' A difference of 0 means the date is today, so the method returns early. A
                    ' past or future date gives a non-zero difference and the check continues.
                    daysSinceLastAlarm = DateDiff(DateInterval.Day, CDate(lastAlarmDate), Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    If daysSinceLastAlarm = 0 Then
                        Return
                    End If
                End If
            End If
            sysInfo = Nothing

            unpaidAmount = 0
            daysSinceStart = 0
            daysToDeadline = 0
            lineBreak = StringTable.GetText(19824)
            alarmCount = 1
            msgHeader = StringTable.GetText(19832) & lineBreak & lineBreak
            separatorLine = StringTable.GetText(19864)
            sqlText = StringTable.GetText(19972)

            ' The recordset goes into the rs field. It must be closed and cleared here or in the
            ' Catch block, which only cleans up while rs is not Nothing.
            rs = objDatabase.QueryExt(sqlText)
            strMsg = msgHeader
            Do Until rs.EOF
                ' The unpaid amount is reset for each row, so a value from the previous record
                ' cannot leak into this one.
                unpaidAmount = 0
                itemText1 = rs.Fields(StringTable.GetText(20484)).Value
                itemText2 = rs.Fields(StringTable.GetText(20508)).Value
                itemText3 = rs.Fields(StringTable.GetText(20534)).Value
                itemText4 = rs.Fields(StringTable.GetText(20556)).Value
                repayDay = rs.Fields(StringTable.GetText(20578)).Value
                ' The seven day names are indexed by the result of objSqlClass.gWeek in both
                ' branches.
                weekNames = New String() {StringTable.GetText(20618), StringTable.GetText(20628), StringTable.GetText(20638), StringTable.GetText(20648), StringTable.GetText(20658), StringTable.GetText(20668), StringTable.GetText(20678)}
                paidAmount = rs.Fields(StringTable.GetText(20688)).Value
                dueAmount = rs.Fields(StringTable.GetText(20718)).Value
                recordValue = rs.Fields(StringTable.GetText(20752)).Value
                startDate = CDate(rs.Fields(StringTable.GetText(20792)).Value)
                deadlineDate = CDate(rs.Fields(StringTable.GetText(20832)).Value)
                daysSinceStart = CInt(DateDiff(DateInterval.Day, startDate, Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))

                ' Records whose start date is still in the future give a negative day count and
                ' are skipped entirely.
                If daysSinceStart >= 0 Then
                    ' Multiplying the Object field values by 1 forces a numeric conversion before
                    ' subtracting. For example, due 1000 and paid 400 leave 600 unpaid.
                    unpaidAmount = CDbl(dueAmount * 1 - paidAmount * 1)
                    daysToDeadline = CInt(DateDiff(DateInterval.Day, Today, deadlineDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))

                    ' The deadline alarm fires only if the deadline is today or up to 3 days ahead
                    ' and money is still owed. For example, on the 10th a deadline of the 12th
                    ' gives 2 and qualifies, while the 14th gives 4 and falls to the Else branch.
                    If daysToDeadline >= 0 And daysToDeadline < 4 And unpaidAmount > 0 Then
                        alarmDate = deadlineDate
                        yearValue = Year(alarmDate)
                        monthValue = Month(alarmDate)
                        dayValue = DateAndTime.Day(alarmDate)
                        weekIndex = objSqlClass.gWeek(yearValue, monthValue, dayValue)

                        deadlineText = StringTable.GetText(20868) & Format(alarmDate, StringTable.GetText(20888)) & StringTable.GetText(20910) & weekNames(CInt(weekIndex)) & StringTable.GetText(20916) & daysToDeadline & StringTable.GetText(20928)
                        ' When the deadline is today, the countdown wording is replaced by
                        ' separate wording without a day count.
                        If daysToDeadline = 0 Then
                            deadlineText = StringTable.GetText(20980) & Format(alarmDate, StringTable.GetText(21006)) & StringTable.GetText(21028) & weekNames(CInt(weekIndex)) & StringTable.GetText(21034)
                        End If

                        ' Each qualifying record adds a separator, its four descriptive fields,
                        ' the due, paid and unpaid amounts, and the deadline sentence.
                        strMsg &= separatorLine & lineBreak
                        strMsg &= StringTable.GetText(21074) & itemText1 & lineBreak
                        strMsg &= StringTable.GetText(21090) & itemText2 & lineBreak
                        strMsg &= StringTable.GetText(21102) & itemText3 & lineBreak
                        strMsg &= StringTable.GetText(21116) & itemText4 & lineBreak
                        strMsg &= StringTable.GetText(21130) & FormatNumberText(dueAmount, 4) & lineBreak
                        strMsg &= StringTable.GetText(21148) & FormatNumberText(paidAmount, 4) & lineBreak
                        strMsg &= StringTable.GetText(21162) & FormatNumberText(unpaidAmount, 4) & lineBreak
                        strMsg &= StringTable.GetText(21190) & deadlineText & lineBreak & lineBreak
                        alarmCount += 1
                    Else
                        ' This branch is taken when the deadline is outside the 0–3 day window. It
                        ' builds this month's repayment date from the stored repayment day.
                        yearValue = Year(Today)
                        monthValue = Month(Today)
                        dayValue = DateAndTime.Day(Today)
                        nextRepayDate = DateSerial(yearValue, monthValue, CInt(repayDay))
                        ' If today is already past the repayment day, the date moves to next
                        ' month. For example, on the 20th with day 5 the next date is the 5th of
                        ' next month, while with day 22 it is 2 days away.
                        If dayValue * 1 > repayDay * 1 Then
                            nextRepayDate = DateAdd(DateInterval.Month, 1, nextRepayDate)
                        End If
                        daysToRepay = DateDiff(DateInterval.Day, Today, nextRepayDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                        yearValue = Year(nextRepayDate)
                        monthValue = Month(nextRepayDate)
                        dayValue = DateAndTime.Day(nextRepayDate)
                        weekIndex = objSqlClass.gWeek(yearValue, monthValue, dayValue)

                        ' The same 0–3 day window and positive unpaid amount apply to the monthly
                        ' repayment date. With no money owed, nothing is added here either.
                        If daysToRepay * 1 >= 0 And daysToRepay * 1 < 4 And unpaidAmount > 0 Then
                            repayText = StringTable.GetText(21200) & Format(nextRepayDate, StringTable.GetText(21218)) & StringTable.GetText(21240) & weekNames(CInt(weekIndex)) & StringTable.GetText(21246) & daysToRepay & StringTable.GetText(21258)
                            If daysToRepay * 1 = 0 Then
                                repayText = StringTable.GetText(21266) & Format(nextRepayDate, StringTable.GetText(21290)) & StringTable.GetText(21312) & weekNames(CInt(weekIndex)) & StringTable.GetText(21318)
                            End If

                            strMsg &= separatorLine & lineBreak
                            strMsg &= StringTable.GetText(21344) & itemText1 & lineBreak
                            strMsg &= StringTable.GetText(21360) & itemText2 & lineBreak
                            strMsg &= StringTable.GetText(21372) & itemText3 & lineBreak
                            strMsg &= StringTable.GetText(21386) & itemText4 & lineBreak
                            strMsg &= StringTable.GetText(21400) & FormatNumberText(dueAmount, 4) & lineBreak
                            strMsg &= StringTable.GetText(21418) & FormatNumberText(paidAmount, 4) & lineBreak
                            strMsg &= StringTable.GetText(21432) & FormatNumberText(unpaidAmount, 4) & lineBreak
                            strMsg &= StringTable.GetText(21460) & repayText & lineBreak & lineBreak
                            alarmCount += 1
                        End If
                    End If
                End If
                rs.MoveNext()
            Loop
            rs.Close()
            rs = Nothing
            ' The recordset is closed before the connection is dropped. All records have been read
            ' into strMsg by this point.
            DbDisconnect()

            ' An unchanged header means no record qualified, so no form is shown.
            If strMsg = msgHeader Then
                Return
            End If

            objAlarm = My.Forms.Frm_CreditCardHuanKuan_Tip
            ' If the reminder form is already on screen, it is left as it is and the new text is
            ' discarded.
            If objAlarm.Visible Then
                Return
            End If
            objAlarm.strMsgForCreditCardHuanKuan = CStr(strMsg)
            objAlarm.StartPosition = FormStartPosition.CenterScreen
            ' When the main window is visible, it is activated and the reminder opens modally
            ' without a taskbar button. Otherwise the reminder opens modelessly with its own
            ' taskbar button.
            If My.Forms.Frm_Main.Visible Then
                My.Forms.Frm_Main.Activate()
                objAlarm.ShowInTaskbar = False
                objAlarm.ShowDialog()
            Else
                objAlarm.ShowInTaskbar = True
                objAlarm.Show()
            End If
            objAlarm = Nothing

        Catch ex As Exception
            If rs IsNot Nothing Then
                ' Cleanup runs only if the failure happened after the query assigned rs. The
                ' recordset is closed only when it is still open.
                If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
                rs = Nothing
                DbDisconnect()
            End If
            ' The user sees a warning box containing the exception message, and the method ends
            ' without showing the reminder.
            MsgBox(StringTable.GetText(21470) & ex.Message, MsgBoxStyle.Exclamation, StringTable.GetText(21506))
        End Try
    End Sub
End Class
