' Settles matured time deposits. It reads enabled save rows whose Save_Type differs from the
' literal in the query and whose Valid_Date is on or before today, and copies them into an array.
' Each array row gets two extra columns: the after-tax future value and a period rate. For each
' matured row it either credits the after-tax amount to a new record or a live account, or rolls
' the deposit over on its own record. It adds one line per row to a message and sums the interest.
' The shared gRs is reopened and closed for each row, and after the database is disconnected the
' total is saved as one income record through gclsIncomeInfo.
Partial Public Class clsBankSaveInfo
    Inherits clsDatabaseLink
    Public Sub Auto_Transfer_Save()
        Try
            Dim vLiveAccount As Object = ""
            Dim vCardNo As Object = ""
            Dim vDaysLeft, vFieldCount, vDueDate, vSeparator, vPeriodText, vRowCount, vSql, vAmount, vYears, vFutureValue As Object
            Dim arrSaves As Object(,)
            Dim vEndDate, vMessage As Object
            Dim nTotalInterest As Double
            Dim i, j, vCardInfo, vCheckValue, k As Object
            Dim nInterest As Double
            Dim vPeriodMonths As Object
            Dim arrCardInfo As String()
            Dim nCurrentRate As Double
            Dim strLine As String
            Dim vRate As Object
            Dim strContent, strNewId, strType As String
            Dim rstSaves As ADODB.Recordset
            Dim rstNew, rstLive As ADODB.Recordset
            Dim fldMoney As ADODB.Field
            Dim rstSave As ADODB.Recordset
            Dim clsIncome As clsIncomeInfo

            vSeparator = ""
            vSql = "select * from M_Bank_Save_Info where Enable_Flag = True and Save_Type <> '活期' and Valid_Date <= #" & FormatText(Today, "") & "#"
            gRs = QueryExt(vSql)
            ' With no matching rows the method returns here, so no message is shown and no income
            ' record is written.
            If gRs.EOF Then Exit Sub
            rstSaves = gRs
            vRowCount = rstSaves.RecordCount
            vFieldCount = rstSaves.Fields.Count
            ' There are two columns past the recordset's fields: index vFieldCount holds the
            ' after-tax amount and index vFieldCount+1 holds the period rate.
            ReDim arrSaves(vRowCount - 1, vFieldCount + 1)
            For i = 0 To vRowCount - 1
                For j = 1 To vFieldCount
                    arrSaves(i, j - 1) = rstSaves.Fields(j - 1).Value
                Next
                ' When column 5 is empty there are three cases, comparing column 6 with column 7
                ' times column 10. If column 6 is larger, the excess is added to the future value.
                ' For example, 100 × 12 = 1200 against 1500 adds 300. If column 6 is smaller,
                ' gCurrentRate is used instead of column 8.
                If arrSaves(i, 5) = "" Then
                    If arrSaves(i, 6) = arrSaves(i, 7) * arrSaves(i, 10) Then
                        vFutureValue = Get_FV(arrSaves(i, 8), arrSaves(i, 10), arrSaves(i, 6), arrSaves(i, 7), arrSaves(i, 5))
                    ElseIf arrSaves(i, 6) > arrSaves(i, 7) * arrSaves(i, 10) Then
                        vFutureValue = Get_FV(arrSaves(i, 8), arrSaves(i, 10), arrSaves(i, 6), arrSaves(i, 7), arrSaves(i, 5))
                        vFutureValue = vFutureValue + (arrSaves(i, 6) - arrSaves(i, 7) * arrSaves(i, 10))
                    Else
                        vFutureValue = Get_FV(gCurrentRate, arrSaves(i, 10), arrSaves(i, 6), arrSaves(i, 7), "")
                    End If
                Else
                    vFutureValue = Get_FV(arrSaves(i, 8), arrSaves(i, 10), arrSaves(i, 6), arrSaves(i, 7), arrSaves(i, 5))
                End If
                ' Only the gain over column 6 is taxed. For example, a future value of 1100,
                ' column 6 of 1000 and a tax rate of 0.2 give 1100 − 100 × 0.2 = 1080.
                arrSaves(i, vFieldCount) = vFutureValue - (vFutureValue - arrSaves(i, 6)) * gInterestTaxRate
                ' The period-rate slot is filled only when column 5 is non-empty and column 19 is
                ' numeric; otherwise it stays Nothing.
                If Not IsNullOrEmptyValue(arrSaves(i, 5)) And IsNumeric(arrSaves(i, 19)) Then
                    arrSaves(i, vFieldCount + 1) = getBankRateInPeriod(arrSaves(i, 5), arrSaves(i, 19))
                End If
                rstSaves.MoveNext()
            Next
            rstSaves.Close()
            rstSaves = Nothing

            vMessage = "" & vSeparator
            nTotalInterest = 0
            For k = 0 To vRowCount - 1
                ' The due date is column 9 plus column 10 months. The same formula is recomputed
                ' in both branches below.
                vDueDate = DateAdd(DateInterval.Month, arrSaves(k, 10), arrSaves(k, 9))
                vDaysLeft = DateDiff(DateInterval.Day, Today, vDueDate)
                ' Rows due later are skipped. A row due today (0 days) or already overdue is
                ' processed.
                If vDaysLeft * 1 > 0 Then Continue For

                ' The period text is shown in years when the months divide evenly. For example, 24
                ' gives "2", while 18 gives 1.5 and so stays "18".
                vPeriodText = arrSaves(k, 10) & ""
                vYears = arrSaves(k, 10) / 12
                If Int(vYears) = vYears Then
                    vPeriodText = vYears & ""
                End If
                vCardInfo = gclsBankCardInfo.Get_Bank_Card_Info(arrSaves(k, 3))
                arrCardInfo = Split(vCardInfo, "")
                vLiveAccount = ""
                ' When the card has a live account, vLiveAccount is replaced by a field read from
                ' the query. Whether it ends up empty decides which branch runs below.
                If Existed_Live_In_Card_No(arrSaves(k, 3)) Then
                    vLiveAccount = gclsBankCardInfo.Get_Bank_Card_No(arrSaves(k, 3))
                    vLiveAccount = vLiveAccount & ""
                    vSql = "" & vLiveAccount & ""
                    gRs = QueryExt(vSql)
                    vLiveAccount = gRs.Fields("").Value
                    gRs.Close()
                End If
                vCardNo = gclsBankCardInfo.Get_Bank_Card_No(arrSaves(k, 3)) & ""
                ' A non-numeric column 19 falls back to 12 months for the rate lookup.
                If IsNumeric(arrSaves(k, 19)) Then
                    vPeriodMonths = arrSaves(k, 19)
                Else
                    vPeriodMonths = 12
                End If
                vRate = getBankRateInPeriod(arrSaves(k, 5), vPeriodMonths)
                vSql = "" & arrSaves(k, 0) & ""
                ' This gRs stays open. Its current record is edited directly in the new-record
                ' path and in the roll-over path.
                gRs = QueryExt(vSql)
                strLine = ""
                ' The rate starts at gCurrentRate and is set to zero by either of the two checks
                ' that follow.
                nCurrentRate = gCurrentRate
                vCheckValue = gRs.Fields("").Value
                If Not IsNullOrEmptyValue(vCheckValue) Then
                    nCurrentRate = 0
                End If
                If Left(vCardNo, 18) = "" Then
                    nCurrentRate = 0
                End If

                ' A False in column 11 pays the deposit out. Any other value renews it on its own
                ' record.
                If arrSaves(k, 11) = False Then
                    vAmount = arrSaves(k, vFieldCount)
                    nInterest = vAmount - arrSaves(k, 6)
                    If IsNullOrEmptyValue(vLiveAccount) Then
                        ' The recordset opened above is reused, and its fields are overwritten
                        ' before Update.
                        rstNew = gRs
                        rstNew.Fields("").Value = ""
                        rstNew.Fields("").Value = vCardNo
                        rstNew.Fields("").Value = 12
                        rstNew.Fields("").Value = ""
                        rstNew.Fields("").Value = nCurrentRate
                        rstNew.Fields("").Value = vAmount
                        rstNew.Fields("").Value = -1
                        vDueDate = DateAdd(DateInterval.Month, arrSaves(k, 10), arrSaves(k, 9))
                        vEndDate = vDueDate
                        rstNew.Fields("").Value = FormatText(vEndDate, "")
                        rstNew.Fields("").Value = True
                        ' The new summary is placed before the field's existing text, so earlier
                        ' notes are kept after vSeparator.
                        rstNew.Fields("").Value = "" & DateTimeText(Now) & "" & arrCardInfo(2) & "" _
                            & Mid(arrSaves(k, 2), 1, Len(arrSaves(k, 2)) - 4) & "" & arrSaves(k, 4) & "" _
                            & arrSaves(k, 5) & "" & arrSaves(k, 9) & "" & vPeriodText & "" _
                            & RoundValue(arrSaves(k, 6), 4) & "" & FormatPercent(arrSaves(k, 8), 4) & "" _
                            & RoundValue(nInterest, 4) & "" & RoundValue(vAmount, 4) & "" _
                            & vSeparator & rstNew.Fields("").Value
                        rstNew.Update()
                        rstNew.Close()
                        rstNew = Nothing
                    Else
                        ' The earlier recordset must be closed before gRs is reassigned to the
                        ' live-account query.
                        gRs.Close()
                        vSql = "" & vLiveAccount & ""
                        gRs = QueryExt(vSql)
                        rstLive = gRs
                        fldMoney = rstLive.Fields("")
                        ' The after-tax amount is added to the live account's existing balance,
                        ' not written over it.
                        fldMoney.Value = fldMoney.Value + vAmount
                        rstLive.Fields("").Value = "" & DateTimeText(Now) & "" & arrCardInfo(2) & "" _
                            & Mid(arrSaves(k, 2), 1, Len(arrSaves(k, 2)) - 4) & "" & arrSaves(k, 4) & "" _
                            & arrSaves(k, 5) & "" & arrSaves(k, 9) & "" & vPeriodText & "" _
                            & RoundValue(arrSaves(k, 6), 4) & "" & FormatPercent(arrSaves(k, 8), 4) & "" _
                            & RoundValue(nInterest, 4) & "" & RoundValue(vAmount, 4) & "" _
                            & vSeparator & rstLive.Fields("").Value
                        rstLive.Update()
                        rstLive.Close()
                        rstLive = Nothing
                    End If
                    ' Both statements are keyed by column 0. The second runs only when the money
                    ' went to a live account.
                    vSql = "" & arrSaves(k, 0) & ""
                    SqlExt(vSql)
                    If Not IsNullOrEmptyValue(vLiveAccount) Then
                        vSql = "" & arrSaves(k, 0) & ""
                        SqlExt(vSql)
                    End If
                    ' The numbering uses k + 1, so rows skipped as not yet due leave gaps in the
                    ' numbers.
                    strLine = (k + 1) & "" & arrCardInfo(2) & "" _
                        & Mid(arrSaves(k, 2), 1, Len(arrSaves(k, 2)) - 4) & "" & arrSaves(k, 4) & "" _
                        & arrSaves(k, 5) & "" & arrSaves(k, 9) & "" & vPeriodText & "" _
                        & RoundValue(arrSaves(k, 6), 4) & "" & FormatPercent(arrSaves(k, 8), 4) & "" _
                        & RoundValue(nInterest, 4) & "" & RoundValue(vAmount, 4) & ""
                Else
                    ' This is the roll-over path. It writes the after-tax amount and the new end
                    ' date back to the same record, so the next term starts from the matured
                    ' value.
                    vAmount = arrSaves(k, vFieldCount)
                    nInterest = vAmount - arrSaves(k, 6)
                    vDueDate = DateAdd(DateInterval.Month, arrSaves(k, 10), arrSaves(k, 9))
                    vEndDate = vDueDate
                    rstSave = gRs
                    rstSave.Fields("").Value = vAmount
                    rstSave.Fields("").Value = FormatText(vEndDate, "")
                    ' Without a column 5 value only the zero-or-current rate is stored. Otherwise
                    ' the period months and the looked-up rate are written.
                    If arrSaves(k, 5) = "" Then
                        rstSave.Fields("").Value = nCurrentRate
                    Else
                        rstSave.Fields("").Value = vPeriodMonths
                        rstSave.Fields("").Value = vRate
                    End If
                    rstSave.Fields("").Value = "" & DateTimeText(Now) & "" & arrCardInfo(2) & "" _
                        & Mid(arrSaves(k, 2), 1, Len(arrSaves(k, 2)) - 4) & "" & arrSaves(k, 4) & "" _
                        & arrSaves(k, 5) & "" & arrSaves(k, 9) & "" & vPeriodText & "" _
                        & RoundValue(arrSaves(k, 6), 4) & "" & FormatPercent(arrSaves(k, 8), 4) & "" _
                        & RoundValue(nInterest, 4) & "" & RoundValue(vAmount, 4) & "" _
                        & vSeparator & rstSave.Fields("").Value
                    rstSave.Update()
                    rstSave = Nothing
                    ' The recordset is requeried after Update and before it is closed, and gRs is
                    ' cleared so the next row starts fresh.
                    gRs.Requery()
                    gRs.Close()
                    gRs = Nothing
                    strLine = (k + 1) & "" & arrCardInfo(2) & "" _
                        & Mid(arrSaves(k, 2), 1, Len(arrSaves(k, 2)) - 4) & "" & arrSaves(k, 4) & "" _
                        & arrSaves(k, 5) & "" & arrSaves(k, 9) & "" & vPeriodText & "" _
                        & RoundValue(arrSaves(k, 6), 4) & "" & FormatPercent(arrSaves(k, 8), 4) & "" _
                        & RoundValue(nInterest, 4) & "" & RoundValue(vAmount, 4) & ""
                End If
                vMessage &= vSeparator & strLine
                ' The total sums the pre-rounding interest of every processed row, whichever
                ' branch ran.
                nTotalInterest += nInterest
            Next
            ' The database is disconnected before the income record is saved, so Save_Data does
            ' its own database work.
            DbDisconnect()

            ' The message is shown only when at least one row added a line to it.
            If vMessage <> "" & vSeparator Then
                MsgBox(vMessage, MsgBoxStyle.Exclamation, "")
            End If

            ' An income record is written whenever rows were loaded, even if none were due and the
            ' total is 0.
            clsIncome = gclsIncomeInfo
            strNewId = clsIncome.Get_New_Id()
            strContent = ""
            strType = ""
            strContent = strContent & strNewId & ""
            strContent = strContent & FormatText(Today, "") & ""
            strContent &= ""
            strContent &= ""
            ' The total interest is written as plain number text between fixed pieces of the
            ' content string.
            strContent = strContent & nTotalInterest & ""
            strContent &= ""
            strContent &= ""
            strContent &= ""
            strContent &= ""
            ' The full message text is embedded in the income content, and the user name and
            ' timestamp follow it twice.
            strContent &= vMessage & ""
            strContent &= ""
            strContent = strContent & gUserName & ""
            strContent = strContent & DateTimeText(Now) & ""
            strContent = strContent & gUserName & ""
            strContent = strContent & DateTimeText(Now) & ""
            strContent &= ""
            ' The same new id is passed both inside the content and as its own argument.
            clsIncome.Save_Data("", "", "", strContent, strNewId, strType, "", True)
            clsIncome = Nothing
        Catch ex As Exception
            ' Any error stops processing of the remaining rows and shows the exception message
            ' after a fixed prefix.
            MsgBox("处理自动转定期输出时侯本银行定期产品时出错。" _
                     & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

End Class
