''' <summary>
''' Lists credit-card records from the payables and receivables table in a grid, with a totals row
''' and a reminder on each row about an upcoming expiry, start or payment day. The grid can also be
''' shown as plain text in a rich text box. Show_Data does all the work: it reads the shared
''' recordset into a two-dimensional array, derives unpaid amounts and reminder text, releases the
''' recordset and connection, then writes the array into the grid and hands formatting to the shared
''' grid settings object. Load and the refresh button both switch to the grid before calling
''' Show_Data. The text view is built from whatever the grid currently holds, and opening and
''' closing are written to the operation log.
''' </summary>
Public Class Frm_Bank_CreditCardUseInfo

    Public Sub Show_Data()
        Try
            Dim Total As Double = 0 '統計
            Dim DGVCrossTemp As String = ""
            Dim DataSql As String
            Dim TotalNum As Integer
            Dim i As Integer
            Dim j As Integer
            Dim DataArray(,) As Object
            Dim WeekName() As String
            Dim PayDay As Object
            Dim BeginValue As Object
            Dim EndValue As Object
            Dim BeginDate As Date
            Dim EndDate As Date
            Dim NextPayDate As Date
            Dim Differ_BeginDay As Integer
            Dim Differ_EndDay As Integer
            Dim DiffLong As Long
            Dim iYear As Integer
            Dim iMonth As Integer
            Dim iDay As Integer
            Dim Week As Object
            Dim Remark As Object
            Dim CellValue As Object
            Dim TotalFont As Font
            Dim NormalFont As Font
            Dim WarnFont As Font
            Dim oDeta As clsDataGridViewSetting
            Dim ColIndex As Integer
            Dim CheckCtrl As Object
            Dim DiffDay As Integer

            i = 1
            ' Only rows with a value in 還款對象剩餘月數 are listed; that value is later used as the day
            ' of the month for the payment reminder.
            DataSql = "SELECT * From 其他應付款暨應收款 Where 還款對象剩餘月數 Is Not Null Order BY 案件編號"

            ' Uses the shared module-level recordset, so both the cleanup after the loop and the
            ' catch block must release it.
            SysCode.SysModule.Rs = SysCode.SysModule.DbQuery.QueryExt(DataSql)
            TotalNum = SysCode.SysModule.Rs.RecordCount

            ' Bounds are inclusive: rows 0 to TotalNum-1 hold records and row TotalNum is the
            ' totals row, while columns 0 to 14 match the fifteen grid columns. With no records,
            ' only the totals row exists and it shows zero sums.
            ReDim DataArray(TotalNum, 14)
            DataArray(TotalNum, 1) = "合計"
            DataArray(TotalNum, 11) = 0
            DataArray(TotalNum, 12) = 0
            DataArray(TotalNum, 13) = 0

            For i = 0 To TotalNum - 1
                PayDay = SysCode.SysModule.Rs.Fields("還款對象剩餘月數").Value
                DataArray(i, 0) = SysCode.SysModule.Rs.Fields("案件編號").Value
                DataArray(i, 1) = SysCode.SysModule.Rs.Fields("信用卡號").Value
                DataArray(i, 2) = SysCode.SysModule.Rs.Fields("信用額度").Value
                DataArray(i, 3) = SysCode.SysModule.Rs.Fields("開卡日期").Value
                DataArray(i, 4) = SysCode.SysModule.Rs.Fields("收付款日期").Value
                DataArray(i, 5) = SysCode.SysModule.Rs.Fields("到期日期").Value
                DataArray(i, 6) = SysCode.SysModule.Rs.Fields("持卡人").Value
                DataArray(i, 7) = SysCode.SysModule.Rs.Fields("發卡銀行").Value
                DataArray(i, 8) = SysCode.SysModule.Rs.Fields("備註").Value
                ' Appending an empty string turns a null field into text, so the grid receives a
                ' string rather than DBNull.
                DataArray(i, 9) = SysCode.SysModule.Rs.Fields("帳單日").Value & ""
                DataArray(i, 10) = PayDay & ""
                ' Multiplying by one coerces the late-bound field value to a number, so the sums
                ' below add instead of concatenating.
                DataArray(i, 11) = SysCode.SysModule.Rs.Fields("已還款金額").Value * 1
                DataArray(i, 12) = SysCode.SysModule.Rs.Fields("消費金額").Value * 1
                ' Unpaid amount is consumption minus repaid; for example, 5000 spent and 1200
                ' repaid gives 3800.
                DataArray(i, 13) = DataArray(i, 12) * 1 - DataArray(i, 11) * 1

                '計算總計項目
                DataArray(TotalNum, 11) += DataArray(i, 11) * 1
                DataArray(TotalNum, 12) += DataArray(i, 12) * 1
                DataArray(TotalNum, 13) += DataArray(i, 13) * 1

                WeekName = New String() {"星期日", "星期一", "星期二", "星期三", "星期四", "星期五", "星期六"}

                BeginValue = SysCode.SysModule.Rs.Fields("收付款日期").Value
                EndValue = SysCode.SysModule.Rs.Fields("到期日期").Value

                ' Differ_BeginDay is positive when the start date has passed and negative when it
                ' is still ahead; Differ_EndDay is positive while the expiry date is still ahead.
                Differ_BeginDay = CInt(DateDiff(DateInterval.Day, CDate(BeginValue), Today))
                Differ_EndDay = CInt(DateDiff(DateInterval.Day, Today, CDate(EndValue)))

                ' Reminders are chosen in this order: near or past expiry first, then a start date
                ' one to three days ahead, otherwise the next payment day. The colouring pass
                ' after formatting uses the same thresholds.
                If Differ_EndDay < 4 Then
                    EndDate = CDate(EndValue)
                    iYear = Year(EndDate)
                    iMonth = Month(EndDate)
                    iDay = DateAndTime.Day(EndDate)
                    ' The gWeek result is used as an index into WeekName, whose entry 0 is Sunday.
                    Week = SysCode.SysModule.DateTool.gWeek(iYear, iMonth, iDay)
                    ' An expiry 2 days ahead gives the date, weekday and 2. On the expiry day
                    ' itself the count is left off. Once expired the reminder is blank, although
                    ' the colouring pass still marks the row red.
                    If Differ_EndDay > 0 Then
                        Remark = "" & Format(EndDate, "yyyy-MM-dd") & "" & WeekName(CInt(Week)) & "" & Differ_EndDay & ""
                    ElseIf Differ_EndDay = 0 Then
                        Remark = "" & Format(EndDate, "yyyy-MM-dd") & "" & WeekName(CInt(Week)) & ""
                    Else
                        Remark = ""
                    End If
                ElseIf Differ_BeginDay < 0 And Differ_BeginDay > -4 Then
                    BeginDate = CDate(BeginValue)
                    iYear = Year(BeginDate)
                    iMonth = Month(BeginDate)
                    iDay = DateAndTime.Day(BeginDate)
                    Week = SysCode.SysModule.DateTool.gWeek(iYear, iMonth, iDay)
                    ' Differ_BeginDay is negative in this branch, so multiplying by -1 shows the
                    ' days remaining; for example, -2 becomes 2.
                    Remark = "" & Format(BeginDate, "yyyy-MM-dd") & "" & WeekName(CInt(Week)) & "" & Differ_BeginDay * -1 & ""
                Else
                    iYear = Year(Today)
                    iMonth = Month(Today)
                    iDay = DateAndTime.Day(Today)
                    ' Builds this month's payment date using PayDay as the day of the month;
                    ' DateSerial rolls a day past the month's end into the following month.
                    NextPayDate = DateSerial(iYear, iMonth, CInt(PayDay))
                    ' If today is already past the payment day, the reminder moves to next month.
                    ' For example, today the 20th with PayDay 15 gives the 15th of next month. On
                    ' the 15th itself the date stays in this month and DiffLong is 0.
                    If iDay * 1 > PayDay * 1 Then
                        NextPayDate = DateAdd(DateInterval.Month, 1, NextPayDate)
                    End If
                    DiffLong = DateDiff(DateInterval.Day, Today, NextPayDate)
                    iYear = Year(NextPayDate)
                    iMonth = Month(NextPayDate)
                    iDay = DateAndTime.Day(NextPayDate)
                    Week = SysCode.SysModule.DateTool.gWeek(iYear, iMonth, iDay)
                    ' A zero difference means today is the payment day, so the count is omitted.
                    If DiffLong * 1 = 0 Then
                        Remark = "" & Format(NextPayDate, "yyyy-MM-dd") & "" & WeekName(CInt(Week)) & ""
                    Else
                        Remark = "" & Format(NextPayDate, "yyyy-MM-dd") & "" & WeekName(CInt(Week)) & "" & DiffLong & ""
                    End If
                End If

                DataArray(i, 14) = Remark
                ' Advances the shared recordset; the loop depends on RecordCount matching the
                ' number of rows that MoveNext can reach.
                SysCode.SysModule.Rs.MoveNext()
            Next

            ' The shared recordset and connection are released here, once every field has been
            ' copied into DataArray.
            SysCode.SysModule.Rs.Close()
            SysCode.SysModule.Rs = Nothing
            SysCode.SysModule.DbConnect.DbDisconnect()

            For i = 0 To TotalNum - 1
                ' Replaces the stored card-holder value with the name returned by Get_Member_Name;
                ' the totals row is not passed.
                DataArray(i, 6) = SysCode.SysModule.MemberInfo.Get_Member_Name(DataArray(i, 6))
            Next

            With DataView
                ' Adds one extra row for the totals. Setting RowCount and ColumnCount on every
                ' call means a refresh rebuilds the grid to the current record count.
                .RowCount = TotalNum + 1
                .ColumnCount = 15

                .Columns(0).HeaderCell.Value = "編號"
                .Columns(1).HeaderCell.Value = "信用卡號"
                .Columns(2).HeaderCell.Value = "信用額度"
                .Columns(3).HeaderCell.Value = "開卡日期"
                .Columns(4).HeaderCell.Value = "起用日期"
                .Columns(5).HeaderCell.Value = "到期日期"
                .Columns(6).HeaderCell.Value = "持卡人"
                .Columns(7).HeaderCell.Value = "發卡銀行"
                .Columns(8).HeaderCell.Value = "備註"
                .Columns(9).HeaderCell.Value = "帳單日"
                .Columns(10).HeaderCell.Value = "還款日"
                .Columns(11).HeaderCell.Value = "已還款金額"
                .Columns(12).HeaderCell.Value = "消費金額"
                .Columns(13).HeaderCell.Value = "未還款金額"
                .Columns(14).HeaderCell.Value = "提示"

                .Columns(0).Width = 80
                .Columns(1).Width = 150
                .Columns(2).Width = 130
                .Columns(3).Width = 80
                .Columns(4).Width = 80
                .Columns(5).Width = 100
                .Columns(6).Width = 100
                .Columns(7).Width = 150
                .Columns(8).Width = 200
                .Columns(9).Width = 120
                .Columns(10).Width = 80
                .Columns(11).Width = 120
                .Columns(12).Width = 80
                .Columns(13).Width = 160
                .Columns(14).Width = 650

                TotalFont = New Font("宋体", 9, FontStyle.Bold)
                NormalFont = New Font("宋体", 9, FontStyle.Regular)

                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        ' Only the unpaid-total cell of the totals row is bold red. Every other
                        ' cell is reset to regular black, which also clears colours left from a
                        ' previous load.
                        If j = 13 And i = TotalNum Then
                            .Rows(i).Cells(j).Style.Font = TotalFont
                            .Rows(i).Cells(j).Style.ForeColor = Color.Red
                        Else
                            .Rows(i).Cells(j).Style.Font = NormalFont
                            .Rows(i).Cells(j).Style.ForeColor = Color.Black
                        End If

                        CellValue = DataArray(i, j)
                        ' Start and expiry values are stored as Date so the yyyy-MM-dd column
                        ' format applies. Column 1 is stored as text so card numbers are not
                        ' treated as numbers.
                        If IsDate(CellValue) And j >= 4 And j <= 5 Then
                            CellValue = CDate(CellValue)
                        End If
                        If j = 1 Then
                            CellValue = CStr(CellValue)
                        End If
                        .Rows(i).Cells(j).Value = CellValue
                    Next
                Next
            End With

            oDeta = SysCode.SysModule.DgvSetting
            ' These formatting calls run after all values are written, because they act on filled
            ' cells. Their column ranges follow the layout above: amount columns 11 to 13 are
            ' right-aligned and number-formatted, limit column 2 is number-formatted, and date
            ' columns 3 to 5 use yyyy-MM-dd.
            oDeta.DataGridViewFormatSetting(DataView, "Frm_Bank_CreditCardUseInfo", False, -1, "宋体")
            oDeta.Set_Number_Right_Display(DataView, 11, 13)
            oDeta.DataGridViewColFormat(DataView, "#,##0.00", 2, 2)
            oDeta.DataGridViewColFormat(DataView, "yyyy-MM-dd", 3, 5)
            oDeta.DataGridViewColFormat(DataView, "#,##0.00", 11, 13)
            oDeta.Data_Table_Set_Format_CRB_For_Cell(DataView, "合計", 1, False)
            oDeta = Nothing

            With DataView
                For i = 0 To .RowCount - 1
                    WarnFont = New Font("宋体", 9, FontStyle.Bold)
                    ColIndex = 5
                    ' This second pass colours cells to match the reminders. An expiry less than
                    ' four days away, or already past, marks column 5 and the last column red;
                    ' otherwise a start date one to three days ahead marks column 4 and the last
                    ' column blue. The totals row has no date in column 5 and is skipped.
                    CheckCtrl = .Rows(i).Cells(ColIndex).Value
                    If IsDate(CheckCtrl) Then
                        DiffDay = CInt(DateDiff(DateInterval.Day, Today, CDate(CheckCtrl)))
                        If DiffDay < 4 Then
                            .Rows(i).Cells(ColIndex).Style.Font = WarnFont
                            .Rows(i).Cells(ColIndex).Style.ForeColor = Color.Red
                            .Rows(i).Cells(.ColumnCount - 1).Style.Font = WarnFont
                            .Rows(i).Cells(.ColumnCount - 1).Style.ForeColor = Color.Red
                        Else
                            ColIndex = 4
                            CheckCtrl = .Rows(i).Cells(ColIndex).Value
                            If IsDate(CheckCtrl) Then
                                DiffDay = CInt(DateDiff(DateInterval.Day, CDate(CheckCtrl), Today))
                                If DiffDay < 0 And DiffDay > -4 Then
                                    .Rows(i).Cells(ColIndex).Style.Font = WarnFont
                                    .Rows(i).Cells(ColIndex).Style.ForeColor = Color.Blue
                                    .Rows(i).Cells(.ColumnCount - 1).Style.Font = WarnFont
                                    .Rows(i).Cells(.ColumnCount - 1).Style.ForeColor = Color.Blue
                                End If
                            End If
                        End If
                    End If
                Next

                .Columns(0).Visible = False
                ' Freezing column 3 also freezes every column to its left, so the card number,
                ' limit and open date stay visible during horizontal scrolling.
                .Columns(3).Frozen = True
            End With
        Catch ex As Exception
            ' The recordset is released only if it still exists. Once the normal cleanup has set
            ' it to Nothing, the connection is already closed, so a later failure only shows the
            ' message.
            If SysCode.SysModule.Rs IsNot Nothing Then
                If SysCode.SysModule.Rs.State = ADODB.ObjectStateEnum.adStateOpen Then SysCode.SysModule.Rs.Close()
                SysCode.SysModule.Rs = Nothing
                SysCode.SysModule.DbConnect.DbDisconnect()
            End If
            MsgBox("Frm_Bank_CreditCardUseInfo.Show_Data錯誤" & ex.Message,
                   MsgBoxStyle.Exclamation, "DATA VIEW")
        End Try
    End Sub

    '-------------------------------------------------------------------------------
    ' 開啟資料試算表
    '-------------------------------------------------------------------------------
    Public Sub DataViewTable()
        ' The grid and the text box take turns being visible, so only one view shows at a time.
        DataView.Visible = True
        rtbDataView.Visible = False
    End Sub
    '-------------------------------------------------------------------------------
    ' 開啟文字顯示
    '-------------------------------------------------------------------------------
    Public Sub DataViewText()
        DataView.Visible = False
        rtbDataView.Visible = True
        Try
            ' Builds the text from the grid's current contents, so it reflects the last Show_Data
            ' run.
            SysCode.SysModule.DgvSetting.GetDailyDisplayTextContent(rtbDataView, DataView, -1, 0)
        Catch ex As Exception
            MsgBox("Frm_Bank_CreditCardUseInfo.DataViewText錯誤" & ex.Message, MsgBoxStyle.Exclamation, "開文字顯示")
        End Try
    End Sub
    '-------------------------------------------------------------------------------
    ' 載入
    '-------------------------------------------------------------------------------
    Private Sub Frm_Bank_CreditCardUseInfo_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Logs the open under the module name taken from the form name, then switches to the grid
        ' before loading so the data appears in table view.
        SysCode.SysModule.OperateLog.Insert(SysCode.SysModule.OperateLog.Get_module_name(Name), ("OPEN"))
        DataViewTable()
        Show_Data()
    End Sub

    '----------------------------------------------------------------------
    ' 離開
    '----------------------------------------------------------------------
    Private Sub Frm_Bank_CreditCardUseInfo_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Writes the matching CLOSE entry to the operation log.
        SysCode.SysModule.OperateLog.Insert(SysCode.SysModule.OperateLog.Get_module_name(Name), ("CLOSE"))
    End Sub
    '-------------------------------------------------------------------------------
    ' 離開
    '-------------------------------------------------------------------------------
    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Close()
    End Sub
    '-------------------------------------------------------------------------------
    ' 開啟左邊資料表
    '-------------------------------------------------------------------------------
    Private Sub ContextTableView_Click(sender As Object, e As EventArgs) Handles ContextTableView.Click
        DataViewTable()
    End Sub
    '-------------------------------------------------------------------------------
    ' 開啟左邊文淨顯示
    '-------------------------------------------------------------------------------
    Private Sub ContextTextView_Click(sender As Object, e As EventArgs) Handles ContextTextView.Click
        DataViewText()
    End Sub
    '-------------------------------------------------------------------------------
    ' 複制
    '-------------------------------------------------------------------------------
    Private Sub ToolStripMenuCopy_Click(sender As Object, e As EventArgs) Handles ToolStripMenuCopy.Click
        ' Copy, select-all and the zoom items act only on the text view.
        rtbDataView.Copy()
    End Sub
    '-------------------------------------------------------------------------------
    ' 全選
    '-------------------------------------------------------------------------------
    Private Sub ToolStripMenuSelectAll_Click(sender As Object, e As EventArgs) Handles ToolStripMenuSelectAll.Click
        rtbDataView.SelectAll()
    End Sub
    '-------------------------------------------------------------------------------
    ' 放大
    '-------------------------------------------------------------------------------
    Private Sub ToolStripMenuMagnify_Click(sender As Object, e As EventArgs) Handles ToolStripMenuMagnify.Click
        ' Font sizing is delegated to the shared RichTextBoxFont helpers, which also handle the
        ' shrink and restore items below.
        SysTool.RichTextBoxFont.Magnify(rtbDataView)
    End Sub
    '-------------------------------------------------------------------------------
    ' 縮小
    '-------------------------------------------------------------------------------
    Private Sub ToolStripMenuShrink_Click(sender As Object, e As EventArgs) Handles ToolStripMenuShrink.Click
        SysTool.RichTextBoxFont.Shrink(rtbDataView)
    End Sub
    '-------------------------------------------------------------------------------
    ' 還原
    '-------------------------------------------------------------------------------
    Private Sub ToolStripMenuRecovery_Click(sender As Object, e As EventArgs) Handles ToolStripMenuRecovery.Click
        SysTool.RichTextBoxFont.Recovery(rtbDataView)
    End Sub
    '-------------------------------------------------------------------------------
    ' 更新
    '-------------------------------------------------------------------------------
    Private Sub CmdRefresh_Click(sender As Object, e As EventArgs) Handles CmdRefresh.Click
        DataViewTable()
        ' Reloads from the database; DataViewTable runs first, so a refresh started from the text
        ' view returns to the grid.
        Show_Data()
    End Sub

End Class
