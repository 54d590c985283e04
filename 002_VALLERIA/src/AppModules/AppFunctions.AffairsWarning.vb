' Decides whether to raise the affairs reminder warning and, if one is due, shows
' Frm_Affairs_Remind_Warning. It closes any open copy of that form and clears old reminder flags.
' It then reads a stored system info value to decide whether to skip the check. Otherwise it loads
' the reminder rows through the shared GlobalDefinitions recordset and database link into an
' array, closes both, and works out each row's next due date from a start date and a cycle counted
' in months or days. The form opens for the first row whose due date falls inside that row's
' warning window.
Imports VALLERIA
Imports Microsoft.VisualBasic.CompilerServices

Namespace Global.AppModules
    Partial Module AppFunctions
        Public Sub CheckAffairsRemindWarning()
            Dim daysLeft As Object
            Dim records(,) As Object
            Dim infoParts() As Object
            Dim diff As Object, i As Object, infoValue As Object, remainder As Object, lastIndex As Object
            Dim sql As Object, dueDate As Object, periods As Object, sqlPart As Object, fieldValue As Object
            Dim fields() As Object
            Dim info As Object
            Dim cycle As String
            ' True only while this call holds the shared recordset and connection open, so the
            ' Catch block releases them only in that case.
            Dim rsOpen As Boolean
            Dim sysInfo As VALLERIA.clsSystemInfo
            Dim frm As VALLERIA.Frm_Affairs_Remind_Warning
            Try
                frm = My.Forms.Frm_Affairs_Remind_Warning
                ' Closing a copy that is already open means the later show call opens the form
                ' fresh.
                If frm.isCurrFormLoadAndOpened Then
                    frm.Close()
                End If
                frm = Nothing
                SystemRoutines.AppRoutines.DeleteOldAffairsRemindFlags()

                sysInfo = SharedState.GlobalDefinitions.SystemInfo
                info = sysInfo.GetInfo(StringLookup.HiddenStringTable.GetHiddenText(785412), StringLookup.HiddenStringTable.GetHiddenText(785436), StringLookup.HiddenStringTable.GetHiddenText(785460), StringLookup.HiddenStringTable.GetHiddenText(785522))
                If Not IsEmptyOrDbNull(info) Then
                    ' The stored value is split and only its second part is used; with fewer than
                    ' two parts, index 1 throws and the Catch block handles it.
                    infoParts = Split(info, StringLookup.HiddenStringTable.GetHiddenText(785574))
                    infoValue = infoParts(1)
                    If IsDate(infoValue) Then
                        ' diff is the number of days from the stored date to today; 0 means the
                        ' stored date is today, and the check then stops.
                        diff = DateDiff(DateInterval.Day, CDate(infoValue), Today)
                    ElseIf infoValue = True Then
                        diff = StringLookup.HiddenStringTable.GetHiddenText(785580)
                    Else
                        diff = StringLookup.HiddenStringTable.GetHiddenText(785586)
                    End If
                    If IsNumeric(diff) Then
                        If diff = 0 Then Return
                    ElseIf diff = StringLookup.HiddenStringTable.GetHiddenText(785592) Then
                        Return
                    End If
                End If

                sqlPart = StringLookup.HiddenStringTable.GetHiddenText(785598)
                sql = StringLookup.HiddenStringTable.GetHiddenText(785642) & sqlPart & StringLookup.HiddenStringTable.GetHiddenText(785742)
                SharedState.GlobalDefinitions.Rs = SharedState.GlobalDefinitions.DatabaseLink.QueryExt(sql)
                rsOpen = True
                ' The array gets one row per record and seven columns; with no records, lastIndex
                ' is -1 and the loop at the end does not run.
                lastIndex = SharedState.GlobalDefinitions.Rs.RecordCount - 1
                ReDim records(lastIndex, 6)
                i = 0
                Do While Not SharedState.GlobalDefinitions.Rs.EOF
                    fieldValue = SharedState.GlobalDefinitions.Rs.Fields(1).Value
                    ' Column 0 takes the text after the first delimiter in field 1, and the next
                    ' line cuts it at the following delimiter.
                    records(i, 0) = Right(fieldValue, Len(fieldValue) - InStr(fieldValue, StringLookup.HiddenStringTable.GetHiddenText(785750)))
                    records(i, 0) = Left(records(i, 0), InStr(records(i, 0), StringLookup.HiddenStringTable.GetHiddenText(785756)) - 1)
                    ' The last 17 characters of field 1 hold two yyyyMMdd dates with one character
                    ' between them; characters 1–8 become the start date in column 1.
                    records(i, 1) = Right(fieldValue, 17)
                    records(i, 1) = Left(records(i, 1), 8)
                    records(i, 1) = DateSerial(Left(records(i, 1), 4), Mid(records(i, 1), 5, 2), Right(records(i, 1), 2))
                    ' Characters 10–17 of that tail become the date in column 2, which limits how
                    ' late a due date may be.
                    records(i, 2) = Right(fieldValue, 17)
                    records(i, 2) = Right(records(i, 2), 8)
                    records(i, 2) = DateSerial(Left(records(i, 2), 4), Mid(records(i, 2), 5, 2), Right(records(i, 2), 2))
                    fieldValue = SharedState.GlobalDefinitions.Rs.Fields(2).Value
                    ' Field 2 must split into at least four parts, or the index throws and the
                    ' Catch block handles it.
                    fields = Split(fieldValue, StringLookup.HiddenStringTable.GetHiddenText(785762))
                    records(i, 3) = fields(0)
                    records(i, 4) = fields(1)
                    records(i, 5) = fields(2)
                    records(i, 6) = fields(3)
                    i = i + 1
                    SharedState.GlobalDefinitions.Rs.MoveNext()
                Loop
                SharedState.GlobalDefinitions.Rs.Close()
                SharedState.GlobalDefinitions.Rs = Nothing
                SharedState.GlobalDefinitions.DatabaseLink.DbDisconnect()
                rsOpen = False

                For i = 0 To lastIndex
                    ' cycle is column 4 without its last character; a marker found in column 4
                    ' chooses months rather than days.
                    cycle = Mid(records(i, 4), 1, Len(records(i, 4)) - 1)
                    If InStr(records(i, 4), StringLookup.HiddenStringTable.GetHiddenText(785768)) > 0 Then
                        diff = DateDiff(DateInterval.Month, CDate(records(i, 1)), Today)
                        remainder = diff Mod cycle
                        ' periods is a Math member, called by name on diff/cycle, times cycle; for
                        ' example diff 6 and cycle 3 give 2 × 3 = 6, so the due date is the start
                        ' date plus 6 months.
                        periods = NewLateBinding.LateGet(Nothing, GetType(Math), StringLookup.HiddenStringTable.GetHiddenText(785774), New Object() {diff / cycle}, Nothing, Nothing, Nothing) * cycle
                        dueDate = DateAdd(DateInterval.Month, periods, CDate(records(i, 1)))
                        ' When the start date is still in the future, Mod gives a negative
                        ' remainder, so it is negated, and the start date itself is the due date.
                        If diff * 1 < 0 Then
                            remainder = remainder * -1
                            dueDate = records(i, 1)
                        End If
                        daysLeft = DateDiff(DateInterval.Day, CDate(records(i, 2)), CDate(dueDate))
                        ' A due date later than the column 2 date sets daysLeft to -1, which fails
                        ' the test below; otherwise daysLeft counts the days from today to the due
                        ' date.
                        If daysLeft * 1 > 0 Then
                            daysLeft = -1
                        Else
                            daysLeft = DateDiff(DateInterval.Day, Today, CDate(dueDate))
                        End If
                    Else
                        diff = DateDiff(DateInterval.Day, CDate(records(i, 1)), Today)
                        remainder = diff Mod cycle
                        periods = NewLateBinding.LateGet(Nothing, GetType(Math), StringLookup.HiddenStringTable.GetHiddenText(785792), New Object() {diff / cycle}, Nothing, Nothing, Nothing) * cycle
                        dueDate = DateAdd(DateInterval.Day, periods, CDate(records(i, 1)))
                        If diff * 1 < 0 Then
                            remainder = remainder * -1
                            dueDate = records(i, 1)
                        End If
                        daysLeft = DateDiff(DateInterval.Day, CDate(records(i, 2)), CDate(dueDate))
                        If daysLeft * 1 > 0 Then
                            daysLeft = -1
                        Else
                            daysLeft = DateDiff(DateInterval.Day, Today, CDate(dueDate))
                        End If
                    End If
                    ' The form shows when the due date lies between today and column 5 days ahead;
                    ' for example, due in 3 days with column 5 at 7 shows it. Only the first match
                    ' is shown.
                    If (remainder * 1 >= 0) And (daysLeft * 1 >= 0) And (daysLeft * 1 <= records(i, 5) * 1) Then
                        FormManagement.FormRoutines.ShowFormModalOrModeless(My.Forms.Frm_Affairs_Remind_Warning, True)
                        Return
                    End If
                Next
                sysInfo = Nothing
            Catch ex As Exception
                ' Cleanup runs only if the recordset was opened; the Nothing check covers a
                ' failure before Rs was assigned.
                If rsOpen Then
                    rsOpen = False
                    If SharedState.GlobalDefinitions.Rs IsNot Nothing Then
                        SharedState.GlobalDefinitions.Rs.Close()
                        SharedState.GlobalDefinitions.Rs = Nothing
                    End If
                    SharedState.GlobalDefinitions.DatabaseLink.DbDisconnect()
                End If
                MsgBox(StringLookup.HiddenStringTable.GetHiddenText(785810) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(785846))
                Return
            End Try
        End Sub
    End Module
End Namespace
