''' <summary>
''' Windows form that builds a pivoted income report from M_Income, grouped by day, month, quarter
''' or year, filtered by a date range and optionally by occurrence source. Loading sets default
''' conditions and runs Show_Data once, and the query button runs it again. Show_Data builds a SQL
''' string and reads it through the shared DB_Access.rs_data recordset. It copies the result into a
''' two-dimensional array with an added row-total column and trailing average and sum rows, then
''' fills the DataView grid and formats it. Context menu items switch between that grid and a text
''' rendering of its contents.
''' </summary>
Public Class Frm_Income_Subject_Stat

    Private Sub Frm_Income_Subject_Stat_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The close is logged first, because when is_subsys is set CloseApplication ends the whole
        ' program right after.
        DB_Access.moix_log.Insert(DB_Access.moix_log.Get_module_name(Me.Name), "关闭")
        If is_subsys Then
            CloseApplication()
        End If
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub CmdQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdQuery.Click
        Show_Data()
    End Sub

    Private Sub PrevDate_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim rmdwe As Object
        rmdwe = Me.dtpStartDate.Value
        ' Moves only the start date by one and reruns the query; the end date stays as it was.
        Me.dtpStartDate.Value = rmdwe - 1
        Show_Data()
    End Sub

    Private Sub NextDate_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim rmdwe As Object
        rmdwe = Me.dtpStartDate.Value
        Me.dtpStartDate.Value = rmdwe + 1
        Show_Data()
    End Sub

    Private Sub CopyText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuCopy.Click
        rtbDataView.Copy()
    End Sub

    Private Sub SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        rtbDataView.SelectAll()
    End Sub

    Private Sub Magnify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuMagnify.Click
        Font_Change.Font_Magnify(rtbDataView)
    End Sub

    Private Sub Shrink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuShrink.Click
        Font_Change.Font_Shrink(rtbDataView)
    End Sub

    Private Sub Recoveey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuRecovery.Click
        Font_Change.Font_Recovery(rtbDataView)
    End Sub

    Private Sub Context_TextView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextTextView.Click
        DataViewText()
    End Sub

    Private Sub Context_TableView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextTableView.Click
        DataViewTable()
    End Sub

    Private Sub rbDayReport_Click(sender As Object, e As System.EventArgs) Handles rbDayReport.CheckedChanged
        ' CheckedChanged fires on the radio being unchecked as well as on the one being checked,
        ' so a switch calls changing_ReportForm twice; it only reads current state, so both calls
        ' give the same result.
        changing_ReportForm()
    End Sub

    Private Sub rbMonthReport_Click(sender As Object, e As System.EventArgs) Handles rbMonthReport.CheckedChanged
        changing_ReportForm()
    End Sub

    Private Sub rbQuarterReport_Click(sender As Object, e As System.EventArgs) Handles rbQuarterReport.CheckedChanged
        changing_ReportForm()
    End Sub

    Private Sub rbYearReport_Click(sender As Object, e As System.EventArgs) Handles rbYearReport.CheckedChanged
        changing_ReportForm()
    End Sub

    Private Sub CmdOutFile_Click(sender As Object, e As EventArgs) Handles CmdOutFile.Click
        ' Frm_ProcessBar receives this form's Out_Dg and the DataView grid, so the output works on
        ' whatever the last Show_Data left in the grid.
        With Frm_ProcessBar
            .OutObj = Me.Out_Dg
            .vsgrid = Me.DataView
            Font_Change.Show_Form_Dialog(Frm_ProcessBar)
        End With
    End Sub

    Private Sub Frm_ReportForm2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = Frm_Main.Icon
            DB_Access.moix_log.Insert(DB_Access.moix_log.Get_module_name(Me.Name), "")
            ' Init_Condition already runs the first query, so setting_report_condition is applied
            ' after data is on screen.
            Init_Condition()
            setting_report_condition(Me)
            AutoScroll = True
            With Me.SplitMainArea
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
        Catch Exp As Exception
            MsgBox("加载窗体出错，" + Exp.Message, MsgBoxStyle.Exclamation, "错误")
        End Try
    End Sub

    Public Sub Show_Data()
        Dim Date_s As Object
        Dim Date_e As Object
        Dim in_Save_Str As Object
        Dim strHead As Object
        Dim strWhere As Object
        Dim strTail As Object
        Dim strSql As Object
        Dim RowNum As Object
        Dim ColNum As Object
        Dim arrData(,) As Object
        Dim rowIdx As Object
        Dim avgBase As Object
        Dim cellValue As Object
        Dim i As Integer
        Dim j As Integer
        Dim dbInUse As Boolean = False
        Try
            Date_s = dtpStartDate.Value
            Date_e = dtpEndDate.Value
            in_Save_Str = getcbxValue(txtOccurSource)
            ' A positive day difference means the start is after the end; the range is reset to
            ' the last 12 months and the method exits without querying.
            If DateDiff(DateInterval.Day, Date_e, Date_s) > 0 Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                dtpStartDate.Value = DateAdd(DateInterval.Month, -12, Today)
                dtpEndDate.Value = Today
                Exit Sub
            End If
            ' Month mode widens the range to whole months, with an exclusive upper bound: start
            ' 2023-03-15 becomes 2023-03-01, and end 2023-05-20 becomes 2023-06-01.
            If rbMonthReport.Checked Then
                Date_s = DateSerial(Year(Date_s), Month(Date_s), 1)
                Date_e = DateSerial(Year(Date_e), Month(Date_e), 1)
                Date_e = DateAdd(DateInterval.Month, 1, Date_e)
            End If
            ' Quarter and year modes widen to whole years: an end of 2023-05-20 becomes the bound
            ' 2024-01-01.
            If rbQuarterReport.Checked Or rbYearReport.Checked Then
                Date_s = DateSerial(Year(Date_s), 1, 1)
                Date_e = DateSerial(Year(Date_e), 1, 1)
                Date_e = DateAdd(DateInterval.Year, 1, Date_e)
            End If
            strWhere = "Income_Date >= #" & FormatDateStr(Date_s, "") & "# and Income_Date < #" & FormatDateStr(Date_e, "") & "# and "
            If Not IsNullOrEmptyValue(in_Save_Str) Then
                strWhere &= MakeCondition("Occur_Source = ", in_Save_Str) & " and "
            End If
            If Not IsNullOrEmptyValue(strWhere) Then
                ' strWhere always holds the date condition here, so this check always passes; Left
                ' drops the trailing " and " (five characters) that each condition appends.
                strWhere = Microsoft.VisualBasic.Left(strWhere, Len(strWhere) - 5)
            End If
            If rbDayReport.Checked Then
                ' Field 0 of every query is the period key and the columns from StatPivot.Columns
                ' follow it; the copy loops below rely on that order.
                strHead = "SELECT date(Income_Date) AS Income_Day" & StatPivot.Columns("select Item_Id, Item_Name from M_Sys_Item where Parent_Item_Id = 'SR' order by Sort_Height, Item_Id", "Item_Id like '{0}%'", "Amt * Amount") & " FROM M_Income WHERE "
                strTail = " GROUP BY date(Income_Date) ORDER BY 1"
                strSql = strHead & strWhere & strTail
            ElseIf rbMonthReport.Checked Then
                strHead = "SELECT strftime('%Y-%m', Income_Date) AS Income_Month" & StatPivot.Columns("select Item_Id, Item_Name from M_Sys_Item where Parent_Item_Id = 'SR' order by Sort_Height, Item_Id", "Item_Id like '{0}%'", "Amt * Amount") & " FROM M_Income WHERE "
                strTail = " GROUP BY strftime('%Y-%m', Income_Date) ORDER BY 1"
                strSql = strHead & strWhere & strTail
            ElseIf rbQuarterReport.Checked Then
                ' strftime returns text, and SQLite converts it for the arithmetic: month '05'
                ' gives (5 + 2) / 3 = 2 in integer division, so the key is "2023-Q2".
                strHead = "SELECT strftime('%Y', Income_Date) || '-Q' || ((strftime('%m', Income_Date) + 2) / 3) AS Income_Quarter" & StatPivot.Columns("select Item_Id, Item_Name from M_Sys_Item where Parent_Item_Id = 'SR' order by Sort_Height, Item_Id", "Item_Id like '{0}%'", "Amt * Amount") & " FROM M_Income WHERE "
                strTail = " GROUP BY strftime('%Y', Income_Date) || '-Q' || ((strftime('%m', Income_Date) + 2) / 3) ORDER BY 1"
                strSql = strHead & strWhere & strTail
            Else
                strHead = "SELECT strftime('%Y', Income_Date) AS Income_Year" & StatPivot.Columns("select Item_Id, Item_Name from M_Sys_Item where Parent_Item_Id = 'SR' order by Sort_Height, Item_Id", "Item_Id like '{0}%'", "Amt * Amount") & " FROM M_Income WHERE "
                strTail = " GROUP BY strftime('%Y', Income_Date) ORDER BY 1"
                strSql = strHead & strWhere & strTail
            End If
            dbInUse = True
            DB_Access.rs_data = DB_Access.db_conn.QueryExt(strSql)

            ' VB array bounds are inclusive. Row 0 holds headers, rows 1 to RecordCount hold data,
            ' and the last two rows become count/average and sum. Field j is stored in column j +
            ' 1, which leaves column 1 free for the row total. With 3 periods and 4 fields,
            ' arrData is (5, 4).
            RowNum = DB_Access.rs_data.RecordCount + 2
            ColNum = DB_Access.rs_data.Fields.Count
            ReDim arrData(RowNum, ColNum)
            For i = 1 To DB_Access.rs_data.Fields.Count - 1
                arrData(0, i + 1) = DB_Access.rs_data.Fields(i).Name
            Next
            For rowIdx = 1 To RowNum - 2
                arrData(rowIdx, 0) = DB_Access.rs_data.Fields(0).Value
                For j = 1 To DB_Access.rs_data.Fields.Count - 1
                    arrData(rowIdx, j + 1) = DB_Access.rs_data.Fields(j).Value
                Next
                DB_Access.rs_data.MoveNext()
            Next
            ' The field loop starts filling at column 2, so the headers of the period and total
            ' columns are set here.
            arrData(0, 1) = ""
            If rbDayReport.Checked Then
                arrData(0, 0) = ""
            ElseIf rbMonthReport.Checked Then
                arrData(0, 0) = ""
            ElseIf rbQuarterReport.Checked Then
                arrData(0, 0) = ""
            Else
                arrData(0, 0) = ""
            End If

            For i = 1 To UBound(arrData, 1)
                For j = 1 To UBound(arrData, 2)
                    ' Replacing nulls with 0 lets the additions below work; it also zeroes the
                    ' unset total column and both summary rows before they accumulate.
                    If IsNullOrEmptyValue(arrData(i, j)) Then
                        arrData(i, j) = 0
                    End If
                Next
            Next
            ' Column 0 of the two summary rows takes their labels instead of a period key.
            arrData(UBound(arrData, 1) - 1, 0) = ""
            arrData(UBound(arrData, 1), 0) = ""
            '行合计
            For i = 1 To UBound(arrData, 1) - 2
                For j = 1 To UBound(arrData, 2)
                    ' The loop starts at j = 1, so it first adds column 1 to itself while it is
                    ' still 0, then adds every item column.
                    arrData(i, 1) += arrData(i, j)
                Next
            Next
            '列计数与合计
            For j = 1 To UBound(arrData, 2)
                For i = 1 To UBound(arrData, 1) - 2
                    ' The count row gets one per data row, and the sum row adds each value; column
                    ' 1 is already filled, so its sum is the grand total.
                    arrData(UBound(arrData, 1) - 1, j) += 1
                    arrData(UBound(arrData, 1), j) += arrData(i, j)
                Next
            Next
            '平均值
            For j = 1 To UBound(arrData, 2)
                avgBase = arrData(UBound(arrData, 1) - 1, j)
                ' The count row is overwritten with the average. With no data rows the count is 0
                ' and the average is set to 0 rather than divided; sums of 300 over 3 periods give
                ' 100.
                If avgBase = 0 Then
                    arrData(UBound(arrData, 1) - 1, j) = 0
                Else
                    arrData(UBound(arrData, 1) - 1, j) = arrData(UBound(arrData, 1), j) / avgBase
                End If
            Next
            ' The recordset and connection are released before the grid is filled; clearing
            ' dbInUse keeps the Catch block from releasing them twice.
            DB_Access.rs_data.Close()
            DB_Access.rs_data = Nothing
            DB_Access.db_conn.DbDisconnect()
            dbInUse = False

            With Me.DataView
                ' Array row 0 becomes the column headers, so grid row i shows array row i + 1, and
                ' the two summary rows end the grid.
                .RowCount = UBound(arrData, 1)
                .ColumnCount = UBound(arrData, 2) + 1
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderCell.Value = arrData(0, i)
                Next
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        cellValue = arrData(i + 1, j)
                        If IsNullOrEmptyValue(cellValue) Then
                            cellValue = ""
                        End If
                        .Rows(i).Cells(j).Value = cellValue
                    Next
                Next
                ' Freezing column 1 also freezes the columns to its left, so the period and total
                ' stay visible when scrolling sideways.
                .Columns(1).Frozen = True
                For i = 0 To .ColumnCount - 1
                    ' Sorting is disabled so the average and sum rows stay at the bottom.
                    .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                If rbQuarterReport.Checked Then
                    .Columns(.ColumnCount - 1).Width = 150
                End If
            End With

            With DB_Access.grid_setting
                Dim grd As DataGridView = Me.DataView
                .DataGridViewFormatSetting(grd, "", False, -1, "")
                If rbDayReport.Checked Then
                    ' Only day mode applies a separate format to the period column.
                    .DataGridViewColFormat(grd, "", 0, -1)
                End If
                .DataGridViewColFormat(grd, "", 1, grd.ColumnCount - 1)
                .Data_Table_Set_Format_CRB_For_Cell(grd, "", 0, True)
                .Set_Number_Right_Display(grd, 1, grd.ColumnCount - 1)
            End With
        Catch Ex As Exception
            MsgBox("数据检索失败,原因：" + Ex.Message, MsgBoxStyle.Exclamation, "错误")
            ' Cleanup runs only if the query had started; a failure while building the SQL leaves
            ' nothing open.
            If dbInUse Then
                If DB_Access.rs_data IsNot Nothing Then
                    DB_Access.rs_data.Close()
                    DB_Access.rs_data = Nothing
                End If
                DB_Access.db_conn.DbDisconnect()
            End If
        End Try
    End Sub

    Public Sub DataViewTable()
        Me.DataView.Visible = True
        rtbDataView.Visible = False
    End Sub

    Public Sub DataViewText()
        Me.DataView.Visible = False
        Me.rtbDataView.Visible = True
        Try
            ' The text is generated from the current grid, so it shows the result of the last
            ' Show_Data.
            DB_Access.grid_setting.GetDailyDisplayTextContent(rtbDataView, Me.DataView, -1, -1)
        Catch Exp As Exception
            MsgBox("文本视图显示错误,原因:" + Exp.Message, MsgBoxStyle.Exclamation, "错误")
        End Try
    End Sub

    Private Sub changing_selectOffice()
        ' The value chosen in txtOccurSource becomes the Occur_Source condition in Show_Data.
        initcbxData(txtOccurSource, "IncomeSource", False, False, "", True)
    End Sub

    Private Sub Init_Condition()
        changing_selectOffice()
        ' The default range is one year back, matching the reset used for an invalid range.
        Me.dtpStartDate.Value = DateAdd(DateInterval.Year, -1, Today)
        Me.dtpEndDate.Value = Today
        ' Checking the radio raises CheckedChanged, so the pickers are formatted before the first
        ' query.
        Me.rbMonthReport.Checked = True
        Show_Data()
    End Sub

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <remarks>根据窗体查询条件，改变日期显示格式</remarks>
    Private Sub changing_ReportForm()
        ' Day mode shares the month format, so the pickers show year and month only.
        If rbMonthReport.Checked Or rbDayReport.Checked Then
            Me.dtpEndDate.CustomFormat = "yyyy-MM-"
            Me.dtpStartDate.CustomFormat = "yyyy-MM-"
        End If
        If rbQuarterReport.Checked Or rbYearReport.Checked Then
            Me.dtpEndDate.CustomFormat = "yyyy-"
            Me.dtpStartDate.CustomFormat = "yyyy-"
        End If
    End Sub

End Class
