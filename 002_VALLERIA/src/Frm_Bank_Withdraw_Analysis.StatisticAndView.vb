' Turns the form's filter controls into a SQL WHERE clause and reloads the bank data with it when
' the analysis button is clicked. Get_Bank_Statistic reads the date pickers and text boxes,
' appends each non-empty condition with a leading " AND ", then strips the first one.
' ActionVisible first checks that the start month is not after the end month. ActionClearFilter
' resets the pickers to a six-month window and clears the filter inputs. DataViewTable and
' DataViewText switch between showing the grid and a text box filled from that grid.
Partial Public Class Frm_Bank_Withdraw_Analysis
    Inherits System.Windows.Forms.Form

    Private Function Get_Bank_Statistic() As String

        Dim StartYear As Object
        Dim StartMonth As Object
        Dim EndYear As Object
        Dim EndMonth As Object
        Dim IfDate As Object
        Dim SumsText As Object
        Dim IdText As Object
        Dim BankText As Object
        Dim CusName As Object
        Dim BankNumber As Object
        Dim Result As String
        Dim Bank_List_Text As String

        Bank_List_Text = ""
        With Me
            StartYear = Year(.DtStartYear.Value)
            StartMonth = Month(.DtStartMonth.Value)
            EndYear = Year(.DtEndYear.Value)
            EndMonth = Month(.DtEndMonth.Value)
            IfDate = .ChkDate.Checked
            SumsText = mDataBases.GetControlValue(.TxtSBSums)
            IdText = mDataBases.GetControlValue(.TxtSBID)
            BankText = mDataBases.GetControlValue(.TxtSBBank)
            CusName = .TxtSBCustomer.Text
            BankNumber = mDataBases.GetControlValue(.TxtSBCardno)
        End With

        '判断开始 结束日期
        If IfDate Then
            ' Date bounds are added only when ChkDate is checked, and each bound needs both its
            ' year and month picker.
            If Not mDataBases.IsDBFieldEmpty(StartYear) And Not mDataBases.IsDBFieldEmpty(StartMonth) Then
                Bank_List_Text = Bank_List_Text & " AND SBTime >= '" & mDataBases.FormatDateText(CStr(DateSerial(CInt(StartYear), CInt(StartMonth), 1)), "yyyy-MM-dd") & "'"
            End If
            If Not mDataBases.IsDBFieldEmpty(EndYear) And Not mDataBases.IsDBFieldEmpty(EndMonth) Then
                ' The upper bound is the first day of the month after the end month, so the whole
                ' end month is included. For example, end month 12 rolls over to 1 January of the
                ' next year through DateAdd.
                Bank_List_Text = Bank_List_Text & " AND SBTime <= '" & mDataBases.FormatDateText(CStr(DateAdd(DateInterval.Month, 1, DateSerial(CInt(EndYear), CInt(EndMonth), 1))), "yyyy-MM-dd") & "'"
            End If
        End If

        ' TxtSBSums sets a lower limit on Amt and TxtSBID an upper limit. Each is inserted as
        ' typed, and only when IsNumeric accepts it.
        If IsNumeric(SumsText) Then
            Bank_List_Text = Bank_List_Text & " AND Amt >= " & SumsText & ""
        End If

        If IsNumeric(IdText) Then
            Bank_List_Text = Bank_List_Text & " AND Amt <= " & IdText & ""
        End If

        If Not mDataBases.IsDBFieldEmpty(BankText) Then
            Bank_List_Text = Bank_List_Text & mDataBases.BuildLikeText("Account_No", CStr(BankText)) & ""
        End If

        '--客户
        If Not mDataBases.IsDBFieldEmpty(CusName) Then
            ' Single quotes are doubled so the name stays inside the SQL literal. The pattern
            ' matches the text anywhere in SBCustomer.
            Bank_List_Text = Bank_List_Text & " AND SBCustomer Like '%" & Replace(CStr(CusName), "'", "''") & "%'"
        End If

        If Not mDataBases.IsDBFieldEmpty(BankNumber) Then
            Bank_List_Text = Bank_List_Text & mDataBases.BuildLikeText("Remark", CStr(BankNumber)) & ""
        End If

        If Not mDataBases.IsDBFieldEmpty(Bank_List_Text) Then
            ' Every condition starts with " AND " (five characters), so taking the string from
            ' position 6 removes the first connector.
            Bank_List_Text = Strings.Mid(Bank_List_Text, 6)
        End If

        ' With no conditions the method returns an empty string, so LoadBankData receives no WHERE
        ' clause at all.
        If mDataBases.IsDBFieldEmpty(Bank_List_Text) Then
            Result = ""
        Else
            Result = " where " & Bank_List_Text
        End If

        Return Result
    End Function

    Public Sub DataViewTable()
        DgvHistory.Visible = True
        TxtHistory.Visible = False
    End Sub

    Public Sub DataViewText()
        DgvHistory.Visible = False
        TxtHistory.Visible = True

        Try
            ' The text view is built from the grid's current contents. If that fails, the user is
            ' told to run a query first.
            mStatisticsAndAnalyse.GetDailyDisplayTextContent(TxtHistory, DgvHistory, -1, -1)
        Catch ex As Exception
            MsgBox("分析统计不正确，请先查询数据。" & ex.Message, MsgBoxStyle.Exclamation, "点击统计时出错：")
        End Try
    End Sub

    Private Sub ActionVisible(ByVal d As Object, ByVal e As System.EventArgs) Handles CmdAnalysis.Click
        Dim EndTime As DateTime
        Dim EndMonth As Object
        Dim EndYear As Object
        Dim StartTime As DateTime
        Dim StartMonth As Object
        Dim StartYear As Object
        Dim TDay As Integer
        Dim SumsText As Object
        Dim IdText As Object

        mDataBases.PrepareForm(Me)
        ' PrepareForm runs before the lock check, and a locked form stops the analysis here.
        If mDataBases.IsFormLocked(Me) Then
            Exit Sub
        End If

        '============时间条件
        With Me
            StartYear = Year(.DtStartYear.Value)
            StartMonth = Month(.DtStartMonth.Value)
            EndYear = Year(.DtEndYear.Value)
            EndMonth = Month(.DtEndMonth.Value)
            SumsText = .TxtSBSums.Text
            IdText = .TxtSBID.Text
        End With

        StartTime = DateSerial(CInt(StartYear), CInt(StartMonth), 1)
        EndTime = DateSerial(CInt(EndYear), CInt(EndMonth), 1)

        If Not mDataBases.IsDBFieldEmpty(StartTime) And Not mDataBases.IsDBFieldEmpty(EndTime) Then
            ' Both times are first days of months, so the difference is negative only when the
            ' start year and month are after the end. The same month gives 0 and passes.
            TDay = CInt(DateDiff(DateInterval.Day, StartTime, EndTime))
            If (TDay * 1 < 0) Then
                MsgBox("开始日期不能大于结束日期", MsgBoxStyle.Exclamation, "提示：")
                ' The start pickers are copied from the end pickers so the range becomes valid
                ' before focus returns to the user.
                DtStartYear.Value = DtEndYear.Value
                DtStartMonth.Value = DtEndMonth.Value
                DtStartMonth.Focus()
                Exit Sub
            End If
        End If

        LoadBankData(Get_Bank_Statistic())
    End Sub

    Private Sub ActionClearFilter(ByVal d As Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        Dim SixMonth As Object

        ' The same date goes to both the year and month pickers, because each picker is read only
        ' for its own part.
        SixMonth = DateAdd(DateInterval.Month, -6, Today)

        With Me
            .DtStartYear.Value = SixMonth
            .DtStartMonth.Value = SixMonth
            .DtEndYear.Value = Today
            .DtEndMonth.Value = Today

            .ChkDate.Checked = False
            ' Each radio group is set back to a chosen default, while every option checkbox is
            ' cleared.
            .RdoOption1.Checked = True
            .ChkOption1.Checked = False
            .ChkOption2.Checked = False
            .ChkOption3.Checked = False
            .ChkOption4.Checked = False
            .ChkOption5.Checked = False
            .RdoOption2.Checked = True
            .ChkOption6.Checked = False
            .ChkOption7.Checked = False
            .RdoOption3.Checked = True
            .ChkOption8.Checked = False

            .TxtSBCustomer.Text = ""
            .TxtSBBank.Text = ""
            .TxtSBSums.Text = ""
            .TxtSBID.Text = ""
            .TxtSBCardno.Text = ""
        End With
    End Sub

End Class
