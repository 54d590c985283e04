Imports ADODB

Partial Public Class Frm_Payout_Mgr
    Inherits Form

    ''' <summary>
    ''' Runs three queries over JYH_Payout_View, each with the same filter appended: a row count,
    ''' the sum of 合计金额, and the listed columns. The third fills dgvPayout, and the function returns
    ''' the summary line for the status label. field_if is appended straight after the table name,
    ''' so a non-empty filter has to bring its own clause keyword.
    ''' </summary>
    Private Function GetQueryResult(Optional ByVal field_if As Object = "") As Object
        Dim avgTotalcash As Object    '平均金额(元)
        Dim recordTotal As Object
        Dim strAvg As Object
        Dim result_str As Object
        Dim resultText As Object
        Dim strUnit As Object
        Dim strCount As Object
        Dim RecordCount As String
        Dim strSep As Object
        Dim sql_count As Object
        Dim sql_str As Object
        Dim sql_view As Object
        Dim strSum As Object
        Dim celldata As Object
        Dim sumTotalcash As Object   '合计金额(元)
        Dim i As Integer
        Dim thisrow As Integer
        Dim thiscolum As Integer
        Dim need_cal As Boolean

        RecordCount = ""
        strSep = "，"
        strUnit = " 元"
        strCount = "共有记录: "
        strSum = "合计金额(元): "
        strAvg = "平均金额(元): "
        sql_str = "Select 序号 from JYH_Payout_View "
        sql_count = ConvertSql(sql_str) & field_if

        ' Rs is reused for all three queries, so each recordset is closed before the next one is
        ' opened.
        Rs = DbConnect.QueryExt(sql_count)
        recordTotal = Rs.RecordCount
        Rs.Close()

        sql_str = "Select Sum(合计金额) as 合计金额 from JYH_Payout_View "
        sql_count = ConvertSql(sql_str) & field_if

        Rs = DbConnect.QueryExt(sql_count)
        sumTotalcash = Rs.Fields("合计金额").Value
        ' A null or empty sum, as when no rows match, becomes 0, so the total and the average
        ' below still get a number.
        need_cal = IsEmptyValue(sumTotalcash)
        If need_cal Then
            sumTotalcash = 0
        End If
        Rs.Close()

        sql_view = ConvertSql("Select 序号,分配名称,收付状态,送金_行号,送金_账号,合计金额,送金_支店名,汇款利息,手续费,代理人手续费,实付金额,服务内容 from JYH_Payout_View ")
        sql_view = sql_view & field_if

        Rs = DbConnect.QueryExt(sql_view)
        Rs.Sort = "序号"
        ' This count sets both the shown record count and the grid's row count.
        RecordCount = Rs.RecordCount

        ' The average is the sum divided by the first query's count: 1000 over 4 rows gives 250. A
        ' count of 0 gives 0 instead of dividing.
        need_cal = recordTotal = 0
        If need_cal Then
            avgTotalcash = 0
        Else
            avgTotalcash = sumTotalcash / recordTotal
        End If

        result_str = strCount & RecordCount & strSep & strSum & ModFunctions.FormatAmount(sumTotalcash, 4)
        result_str = result_str & strSep & strAvg & ModFunctions.FormatAmount(avgTotalcash, 4) & strUnit
        resultText = result_str

        ' The grid is sized to the recordset first. Each row copies the fields in column order and
        ' then advances Rs, and empty values are shown as "".
        TEMP_DG.RowCount = RecordCount
        TEMP_DG.ColumnCount = Rs.Fields.Count
        With TEMP_DG
            For i = 0 To .ColumnCount - 1
                .Columns(i).HeaderCell.Value = Rs.Fields(i).Name
            Next

            For thisrow = 0 To .RowCount - 1
                For thiscolum = 0 To .ColumnCount - 1
                    celldata = Rs.Fields(thiscolum).Value
                    need_cal = IsEmptyValue(celldata)
                    If need_cal Then
                        celldata = ""
                    End If
                    .Rows(thisrow).Cells(thiscolum).Value = celldata
                Next
                Rs.MoveNext()
            Next
        End With
        ' The recordset and the connection are released before the formatting and the second grid
        ' source call.
        Rs.Close()
        Rs = Nothing
        DbConnect.DbDisconnect()

        With DgvSetting
            ' The column indices follow the select list: 1 is 分配名称, 5 is 合计金额, 8 is 手续费 and 11 is
            ' 服务内容, so changing the select list shifts every index here.
            .DataGridViewFormatSetting(TEMP_DG, "序号,分配名称,收付状态,送金_行号,送金_账号", False, -1, "序号")
            .DataGridViewColFormat(TEMP_DG, "0.0000", 5, -1)
            .DataGridViewColFormat(TEMP_DG, "0.0000", 8, -1)

            .Set_Number_Right_Display(TEMP_DG, 5, 6)
            .Set_Number_Right_Display(TEMP_DG, 8, 8)

            .Set_Data_YesOrNo_Display(TEMP_DG, 11, 11)

            .DataGridViewColFormat(TEMP_DG, "yyyy-MM-dd", 1, -1)
        End With

        ' The query handed to SetGridSource keeps the same filter and is ordered by 序号. An empty
        ' filter gets Where 1=1 before the Order By.
        need_cal = IsEmptyValue(field_if)
        If need_cal Then
            sql_view = sql_view & " Where 1=1 "
        Else
            sql_view = sql_view & " "
        End If
        sql_view = sql_view & " Order By 序号"
        SetGridSource(TEMP_DG, sql_view, False)

        With TEMP_DG
            ' Freezing column 3 also freezes the columns to its left, so 序号 through 送金_行号 stay in
            ' view while scrolling right.
            .Columns(3).Frozen = True
        End With

        Adjust_Grid()

        Return resultText
    End Function

    ''' <summary>
    ''' Validates the period and the amount boxes, builds the filter, and writes the status analysis
    ''' plus the query summary to lblStatus. Invalid input stops before any query runs.
    ''' </summary>
    Public Sub GetDataFromDb()
        Dim maxTradedate, minTradedate, mincashValue, maxcashValue As Object
        Dim report_sql_string As String
        Dim haveStatus As String
        Dim need_cal As Boolean
        Dim need_check As Boolean
        Dim status_text As Object
        Try

            minTradedate = dtpFrom.Value
            maxTradedate = dtpTo.Value
            mincashValue = txtTypeFrom.Text
            maxcashValue = txtTypeTo.Text

            ' DateDiff is positive only when the start date is after the end date; a start three
            ' days after the end gives 3. The pickers are then reset to the three months ending
            ' today.
            need_cal = DateDiff(DateInterval.Day, CDate(maxTradedate), CDate(minTradedate)) > 0
            If need_cal = True Then
                MsgBox("请选择一个有效的开始成交日期!", MsgBoxStyle.Exclamation, "开始成交日期！")
                dtpFrom.Value = DateAdd(DateInterval.Month, -3, Today)
                dtpTo.Value = Today
                Exit Sub
            End If

            ' Empty amount boxes are allowed. A non-numeric one is cleared and focused, and
            ' nothing is queried.
            need_cal = Not IsEmptyValue(mincashValue)
            If need_cal = True Then
                need_check = Not IsNumeric(mincashValue)
                If need_check = True Then
                    MsgBox("最小金额必须是数字！", MsgBoxStyle.Exclamation, "金额输入错误！")
                    txtTypeFrom.Text = ""
                    txtTypeFrom.Focus()
                    Exit Sub
                End If
            End If

            need_check = Not IsEmptyValue(maxcashValue)
            If need_check = True Then
                need_cal = Not IsNumeric(maxcashValue)
                If need_cal = True Then
                    MsgBox("最大金额必须是数字！", MsgBoxStyle.Exclamation, "金额输入错误！")
                    txtTypeTo.Text = ""
                    txtTypeTo.Focus()
                    Exit Sub
                End If
            End If

            report_sql_string = Build_Filter_String()

            haveStatus = "     The payout status is on "

            ' The label reads: status analysis, then the fixed status phrase, then the count, sum
            ' and average line.
            status_text = PayoutInfo.Get_Analysis_On_Status() & haveStatus
            status_text = status_text & GetQueryResult(report_sql_string)

            lblStatus.Text = status_text

        Catch ex As Exception
            ' An exception from any step, including the queries, is shown here, and lblStatus
            ' keeps its previous text.
            MsgBox("在查询数据库时发生错误！" + ex.Message, MsgBoxStyle.Exclamation, "数据库查询出错！")
        End Try
    End Sub

    ''' <summary>
    ''' The program-wide database link and grid-format helper, taken when the form is created.
    ''' </summary>
    Private DbConnect As clsDatabaseLink = DatabaseLink
    Private DgvSetting As clsDataGridViewSetting = DataGridViewSetting

    Private ReadOnly Property TEMP_DG() As DataGridView
        Get
            Return dgvPayout
        End Get
    End Property

    Private Sub SetGridSource(ByVal dgv As DataGridView, ByVal sql As String, ByVal colorByPrefix As Boolean)
        AppFunctions.ColorGridRows(dgv, sql, colorByPrefix)
    End Sub

    ''' <summary>
    ''' Sizes the columns to the rows currently displayed. It runs after each load and on every
    ''' resize.
    ''' </summary>
    Private Sub Adjust_Grid()
        dgvPayout.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
    End Sub

End Class
