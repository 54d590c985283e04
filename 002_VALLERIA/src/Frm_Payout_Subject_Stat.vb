''' <summary>
''' Builds a statistics grid of payout amounts grouped by day, month, quarter or year over a chosen
''' date range, optionally filtered by one source. Show_Data reads the date pickers, the source
''' combo box and the period radio buttons, runs one grouped SQL query, and copies the recordset
''' into a two-dimensional array. It then adds a per-row total column plus an average row and a
''' total row, loads the array into DataView and applies the display formats. When the form is
''' shown, it binds the combo box, sets a one-year range in month mode and runs the first query; the
''' Query button reruns it. Changing the radio buttons only changes how the date pickers are
''' formatted, so new data appears only after the next query. The context menu switches between the
''' grid and a text rendering of the same grid in rtbDataView.
''' </summary>
Public Class Frm_Payout_Subject_Stat

    Public Sub DataViewTable()

        Me.DataView.Visible = True
        Me.rtbDataView.Visible = False

    End Sub

    Public Sub DataViewText()
        Me.DataView.Visible = False
        Me.rtbDataView.Visible = True

        Try
            ' Rebuilds the text view from the grid's current contents each time, so the text
            ' reflects the last Show_Data result.
            clsDataView.GetDailyDisplayTextContent(rtbDataView, Me.DataView, -1, -1)

        Catch ex As Exception
            MsgBox("文本模式切换失败，" & ex.Message, 48, "设置错误")
        End Try

    End Sub

    Private Sub Set_ComboBoxLeft_Data()
        '-----设置设备功能下拉列表box数据源
        MYclsBindingSource(Me.txtOccurSource, "PayoutSource", False, False, "", True)
    End Sub

#Region "处理月、季、年切换"
    Private Sub Set_Radio_Month()
        Set_ComboBoxLeft_Data()
        ' Sets a default window of one year ending today. Checking the month radio button can fire
        ' its CheckedChanged handler, which sets the picker formats before the query runs.
        Me.dtpStartDate.Value = DateAdd(DateInterval.Year, -1, Today)
        Me.dtpEndDate.Value = Today
        Me.rbMonthReport.Checked = True
        Show_Data()
    End Sub

    Private Sub Init_DatePanel_Format()
        ' Day and month modes show full dates, while quarter and year modes show only year and
        ' month; the query itself widens quarter and year ranges to whole years.
        If rbMonthReport.Checked = True Or rbDayReport.Checked = True Then
            dtpEndDate.CustomFormat = "yyyy年M月d日"
            dtpStartDate.CustomFormat = "yyyy年M月d日"
        End If

        If rbQuarterReport.Checked = True Or rbYearReport.Checked = True Then
            dtpEndDate.CustomFormat = "yyyy-M"
            dtpStartDate.CustomFormat = "yyyy-M"
        End If

    End Sub
#End Region

    Public Sub Show_Data()
        Dim begin_date As Object, end_date As Object, source_id As Object
        Dim s As Object, sql_head As Object, sql_tail As Object, SQL As Object
        Dim row_Num As Object, col_Num As Object, k As Object
        Dim data_array(,) As Object
        Dim i As Integer, j As Integer
        Dim data_count As Object, cell_value As Object
        Dim dgv As DataGridView

        Try
            begin_date = Me.dtpStartDate.Value
            end_date = Me.dtpEndDate.Value
            source_id = GetComboValue(Me.txtOccurSource)

            ' If the start date is after the end date, the pickers are reset to the last twelve
            ' months and no query runs, so the grid keeps its previous contents.
            If DateDiff(DateInterval.Day, end_date, begin_date) > 0 Then
                MsgBox("", 48, "")
                Me.dtpStartDate.Value = DateAdd(DateInterval.Month, -12, Today)
                Me.dtpEndDate.Value = Today
                Exit Sub
            End If

            If Me.rbMonthReport.Checked = True Then
                ' Month mode widens the range to whole months and makes the end exclusive. For
                ' example, a start on the 15th of one month and an end on the 20th of a later
                ' month become the 1st of the start month and the 1st of the month after the end.
                begin_date = DateSerial(Year(begin_date), Month(begin_date), 1)
                end_date = DateSerial(Year(end_date), Month(end_date), 1)
                end_date = DateAdd(DateInterval.Month, 1, end_date)
            End If

            If Me.rbQuarterReport.Checked = True Or Me.rbYearReport.Checked = True Then
                ' Quarter and year modes both widen the range to whole calendar years, so a
                ' quarter report always covers complete years of quarters.
                begin_date = DateSerial(Year(begin_date), 1, 1)
                end_date = DateSerial(Year(end_date), 1, 1)
                end_date = DateAdd(DateInterval.Year, 1, end_date)
            End If

            ' Each condition is followed by " and " so that more conditions can be appended. The
            ' trailing five characters are removed below, and s is never blank at that point.
            s = "Payout_Date >= #" & FormatSqlDate(begin_date, "") & "# and Payout_Date < #" & FormatSqlDate(end_date, "") & "# and "

            If Not IsBlank(source_id) Then
                s &= BuildWhereItem("Occur_Source = ", source_id) & " and "
            End If

            If Not IsBlank(s) Then
                s = Strings.Left(s, Len(s) - 5)
            End If

            If Me.rbDayReport.Checked = True Then
                ' The text from StatPivot.Columns is placed between the period column and FROM.
                ' Field 0 of the result is always the period key, and every later field is treated
                ' below as a numeric item column.
                sql_head = "SELECT date(Payout_Date) AS Payout_Day" & StatPivot.Columns("select Item_Id, Item_Name from M_Sys_Item where Parent_Item_Id = 'ZC' order by Sort_Height, Item_Id", "Item_Id like '{0}%'", "Amt * Amount") & " FROM M_Payout WHERE "
                sql_tail = " GROUP BY date(Payout_Date) ORDER BY 1"
                SQL = sql_head & s & sql_tail
            ElseIf Me.rbMonthReport.Checked = True Then
                sql_head = "SELECT strftime('%Y-%m', Payout_Date) AS Payout_Month" & StatPivot.Columns("select Item_Id, Item_Name from M_Sys_Item where Parent_Item_Id = 'ZC' order by Sort_Height, Item_Id", "Item_Id like '{0}%'", "Amt * Amount") & " FROM M_Payout WHERE "
                sql_tail = " GROUP BY strftime('%Y-%m', Payout_Date) ORDER BY 1"
                SQL = sql_head & s & sql_tail
            ElseIf Me.rbQuarterReport.Checked = True Then
                ' Quarter key: in SQLite the month text plus 2 is divided as an integer by 3. For
                ' example, month 05 gives 7 / 3 = 2, so the key is Q2 of that year. ORDER BY 1
                ' therefore sorts the keys by year and then quarter.
                sql_head = "SELECT strftime('%Y', Payout_Date) || '-Q' || ((strftime('%m', Payout_Date) + 2) / 3) AS Payout_Quarter" & StatPivot.Columns("select Item_Id, Item_Name from M_Sys_Item where Parent_Item_Id = 'ZC' order by Sort_Height, Item_Id", "Item_Id like '{0}%'", "Amt * Amount") & " FROM M_Payout WHERE "
                sql_tail = " GROUP BY strftime('%Y', Payout_Date) || '-Q' || ((strftime('%m', Payout_Date) + 2) / 3) ORDER BY 1"
                SQL = sql_head & s & sql_tail
            Else
                sql_head = "SELECT strftime('%Y', Payout_Date) AS Payout_Year" & StatPivot.Columns("select Item_Id, Item_Name from M_Sys_Item where Parent_Item_Id = 'ZC' order by Sort_Height, Item_Id", "Item_Id like '{0}%'", "Amt * Amount") & " FROM M_Payout WHERE "
                sql_tail = " GROUP BY strftime('%Y', Payout_Date) ORDER BY 1"
                SQL = sql_head & s & sql_tail
            End If

            PubRs = DbHelper.QueryExt(SQL)
            ' Array layout: row 0 holds the headers, rows 1 to RecordCount hold the data, the next
            ' row holds averages and the last row holds totals. Column 0 holds the period, column
            ' 1 holds the row total, and field j goes to column j+1. For example, 3 records with 4
            ' fields give rows 0 to 5 and columns 0 to 4.
            row_Num = PubRs.RecordCount + 2
            col_Num = PubRs.Fields.Count

            ReDim data_array(row_Num, col_Num)

            For i = 1 To PubRs.Fields.Count - 1
                data_array(0, i + 1) = PubRs.Fields(i).Name
            Next

            ' Reads the records in order, starting from the cursor's current position, one array
            ' row per record.
            For k = 1 To row_Num - 2
                data_array(k, 0) = PubRs.Fields(0).Value
                For j = 1 To PubRs.Fields.Count - 1
                    data_array(k, j + 1) = PubRs.Fields(j).Value
                Next
                PubRs.MoveNext()
            Next

            data_array(0, 1) = ""

            If Me.rbDayReport.Checked = True Then
                data_array(0, 0) = ""
            ElseIf Me.rbMonthReport.Checked = True Then
                data_array(0, 0) = ""
            ElseIf Me.rbQuarterReport.Checked = True Then
                data_array(0, 0) = ""
            Else
                data_array(0, 0) = ""
            End If

            ' Blank cells, including the still-empty average and total rows, become 0 so that the
            ' += sums below add numbers.
            For i = 1 To UBound(data_array, 1)
                For j = 1 To UBound(data_array, 2)
                    If IsBlank(data_array(i, j)) Then
                        data_array(i, j) = 0
                    End If
                Next
            Next

            data_array(UBound(data_array, 1) - 1, 0) = ""
            data_array(UBound(data_array, 1), 0) = ""

            ' Column 1 still holds 0 here, so adding columns 1 to the end gives each data row the
            ' sum of its item columns.
            For i = 1 To UBound(data_array, 1) - 2
                For j = 1 To UBound(data_array, 2)
                    data_array(i, 1) += data_array(i, j)
                Next
            Next

            ' The row above the last counts the data rows, and the last row sums each column. Rows
            ' with zero amounts are included in the count.
            For j = 1 To UBound(data_array, 2)
                For i = 1 To UBound(data_array, 1) - 2
                    data_array(UBound(data_array, 1) - 1, j) += 1
                    data_array(UBound(data_array, 1), j) += data_array(i, j)
                Next
            Next

            ' Converts the counts into averages, so the average is the total divided by the number
            ' of rows. For example, 10, 20 and 0 give a total of 30 and an average of 10. With no
            ' data rows the count is 0 and the average is set to 0, which avoids dividing by zero.
            For j = 1 To UBound(data_array, 2)
                data_count = data_array(UBound(data_array, 1) - 1, j)
                If data_count = 0 Then
                    data_array(UBound(data_array, 1) - 1, j) = 0
                Else
                    data_array(UBound(data_array, 1) - 1, j) = data_array(UBound(data_array, 1), j) / data_count
                End If
            Next

            ' PubRs is shared state, so it is closed and cleared only after the array is complete
            ' and before the grid is filled.
            PubRs.Close()
            PubRs = Nothing
            DbHelper.DbDisconnect()

            With Me.DataView
                ' The grid has one row fewer than the array because array row 0 becomes the column
                ' headers. Grid row i shows array row i+1.
                .RowCount = UBound(data_array, 1)
                .ColumnCount = UBound(data_array, 2) + 1

                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderCell.Value = data_array(0, i)
                Next

                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        cell_value = data_array(i + 1, j)
                        If IsBlank(cell_value) Then
                            cell_value = ""
                        End If
                        .Rows(i).Cells(j).Value = cell_value
                    Next
                Next

                ' Freezing column 1 also keeps column 0 fixed, so the period and total columns
                ' stay visible when scrolling sideways.
                .Columns(1).Frozen = True

                For i = 0 To .ColumnCount - 1
                    .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                Next i

                If Me.rbQuarterReport.Checked = True Then
                    .Columns(.ColumnCount - 1).Width = 150
                End If
            End With

            With clsDataView
                dgv = Me.DataView
                .DataGridViewFormatSetting(dgv, "", False, -1, "")
                ' Only day mode formats column 0; the other modes leave their text period keys as
                ' they are.
                If Me.rbDayReport.Checked = True Then
                    .DataGridViewColFormat(dgv, "", 0, -1)
                End If
                .DataGridViewColFormat(dgv, "", 1, dgv.ColumnCount - 1)
                .Data_Table_Set_Format_CRB_For_Cell(dgv, "", 0, True)
                .Set_Number_Right_Display(dgv, 1, dgv.ColumnCount - 1)
            End With

        Catch ex As Exception
            MsgBox("显示统计数据失败，" & ex.Message, 48, "显示错误")
        End Try

    End Sub

    Private Sub Frm_Main_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown

        Try
            Me.Icon = Frm_Main.Icon

            ' Records the opening in the operation log before the first query runs.
            OperateLog.Insert(OperateLog.Get_module_name(Me.Name), "显示投入款明细")

            Set_Radio_Month()
            Set_Form_Style(Me)

            Me.AutoScroll = True
            With SplitMainArea
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With

        Catch ex As Exception
            MsgBox("设置窗口运行模式错误，" & ex.Message, 48, "设置错误")
        End Try
    End Sub

    Private Sub Frm_Main_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        OperateLog.Insert(OperateLog.Get_module_name(Me.Name), "关闭显示投入款明细")

        ' Cleanup runs only when the CloseCleanup flag is set; the close is logged in either case.
        If Not CloseCleanup Then Exit Sub

        Cleanup()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub CmdQuery_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdQuery.Click
        Show_Data()
    End Sub

#Region "处理截止时间加一天、减一天带来的月、季、年自动加一的情况"

    Private Sub CmdPlusDay_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim DateTemp

        DateTemp = dtpStartDate.Value
        ' Steps the start date back by one and refreshes the report immediately.
        dtpStartDate.Value = DateTemp - 1
        Show_Data()
    End Sub

    Private Sub CmdDecDay_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim DateTemp

        DateTemp = dtpStartDate.Value
        ' Steps the start date forward by one and refreshes the report immediately.
        dtpStartDate.Value = DateTemp + 1
        Show_Data()
    End Sub

#End Region

#Region "快捷键"

    ''' <summary>
    ''' Overloads the public DataViewText by signature, so the menu click and direct calls share one
    ''' implementation.
    ''' </summary>
    Private Sub DataViewText(ByVal sender As Object, ByVal e As EventArgs) Handles ContextTextView.Click
        DataViewText()
    End Sub

    Private Sub DataViewTable(ByVal sender As Object, ByVal e As EventArgs) Handles ContextTableView.Click
        DataViewTable()
    End Sub

    Private Sub Copy(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuCopy.Click
        Me.rtbDataView.Copy()
    End Sub

    Private Sub SelectAll(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuSelectAll.Click
        Me.rtbDataView.SelectAll()
    End Sub

    Private Sub MagnifyFont(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuMagnify.Click
        Magnify_Font(Me.rtbDataView)
    End Sub

    Private Sub ShrinkFont(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuShrink.Click
        Shrink_Font(Me.rtbDataView)
    End Sub

    Private Sub RecoveryFont(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuRecovery.Click
        Recovery_Font(Me.rtbDataView)
    End Sub

#End Region

#Region "其他按钮处理函数"
    Private Sub rbMonthReport_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbMonthReport.CheckedChanged
        Init_DatePanel_Format()
    End Sub

    Private Sub rbQuarterReport_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbQuarterReport.CheckedChanged
        Init_DatePanel_Format()
    End Sub

    Private Sub rbYearReport_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbYearReport.CheckedChanged
        Init_DatePanel_Format()
    End Sub

    Private Sub rbDayReport_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbDayReport.CheckedChanged
        Init_DatePanel_Format()
    End Sub

    Private Sub CmdOutFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOutFile.Click
        With Frm_ProcessBar
            ' Hands the filled grid to the progress form, which does the output, so Show_Data must
            ' have run first for the output to contain data.
            .OutObj = Me.Out_Dg
            .vsgrid = DataView

            Show_Sub_Form(Frm_ProcessBar)
        End With
    End Sub

#End Region

End Class
