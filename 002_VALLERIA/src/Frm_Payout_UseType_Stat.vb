''' <summary>
''' Builds a payout statistics grid from the M_Payout table, grouped by day, month, quarter or year
''' over the chosen date range and optionally filtered by an item id. Show_Data does the main work.
''' It turns the pickers, the mode buttons and the filter into a grouped SQLite query, copies the
''' recordset into a two-dimensional array, and adds a row-total column plus average and grand-total
''' rows before writing the array into DataView. Loading the form sets default dates, which runs the
''' first query; the query button reruns it, while the mode buttons only change picker formats. A
''' context menu switches between the grid and a rich text rendering of it, and an export button
''' hands the grid to a progress dialog.
''' </summary>
Public Class Frm_Payout_UseType_Stat

    Public Sub DataViewTable()
        ' Shows the grid and hides the text box; the grid keeps its last contents, so nothing is
        ' queried again.
        DataView.Visible = True
        rtbDataView.Visible = False
    End Sub

    Public Sub DataViewText()
        ' Hides the grid and renders its current contents as text into rtbDataView through the
        ' shared settings helper; an exception from that helper is shown in a message box instead
        ' of propagating.
        DataView.Visible = False
        rtbDataView.Visible = True
        Try
            g_clsDataGridViewSetting.GetDailyDisplayTextContent(rtbDataView, DataView, -1, -1)
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    '+-----------------------------------------------------+
    '   设置默认日期
    '+-----------------------------------------------------+
    Private Sub Set_Default_Datepickers_Value()

        ' Defaults to a one-year span ending today in monthly mode. When the month option's check
        ' state changes, its handler reformats the pickers before Show_Data runs the first query.
        dtpStartDate.Value = DateAdd(DateInterval.Year, -1, Today)
        dtpEndDate.Value = Today
        rbMonthReport.Checked = True
        Call Show_Data()

    End Sub

    Private Sub Set_Datepickers_Format()
        ' Day and month modes show a zero-padded day and month with a trailing space; quarter and
        ' year modes use unpadded numbers. Only the display pattern changes, because Show_Data
        ' snaps the dates to period boundaries itself.
        If rbMonthReport.Checked Or rbDayReport.Checked Then
            dtpEndDate.CustomFormat = "yyyy年MM月dd日 "
            dtpStartDate.CustomFormat = "yyyy年MM月dd日 "
        End If
        If rbQuarterReport.Checked Or rbYearReport.Checked Then
            dtpEndDate.CustomFormat = "yyyy年M月d日"
            dtpStartDate.CustomFormat = "yyyy年M月d日"
        End If
    End Sub

    ''' <summary>
    ''' Validates the dates, snaps them to period boundaries, builds and runs the grouped query,
    ''' adds totals and averages in an array, fills DataView, then applies number formatting. Any
    ''' exception ends the run with a message box.
    ''' </summary>
    Public Sub Show_Data()
        Dim Column_Count As Object, Datatime_end As Object, Results_Arr(,) As Object, Row_Count As Object
        Dim SQL_Cmd As Object, LikeFmt As Object, SQL_Cmd_Tail As Object, SQL_Cmd_Head As Object
        Dim Subject_Id As Object, Under_Include As Object, Average_Base As Object, Cell_Value As Object
        Dim Row_Index As Object, Datetime_start As Object
        Dim SQLCmd_Arr() As String, I As Integer, J As Integer
        Dim DataGridView_Show As DataGridView
        Dim cClass_Setting As clsDataGridViewSetting, Do_Check As Boolean, Do_Action As Boolean

        '定义需要的变量
        Try
            Datetime_start = dtpStartDate.Value
            Datatime_end = dtpEndDate.Value
            Subject_Id = txtSubjectId.Text
            Under_Include = cbUnderInclude.Checked

            ' DateDiff(end, start) is positive only when the start date is after the end date. In
            ' that case the pickers are reset to the last twelve months and nothing is queried, so
            ' the user must run the query again.
            Do_Check = DateDiff(DateInterval.Day, CDate(Datatime_end), CDate(Datetime_start)) > 0
            If Do_Check Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                dtpStartDate.Value = DateAdd(DateInterval.Month, -12, Today)
                dtpEndDate.Value = Today
                Exit Sub
            End If

            '当月
            Do_Check = rbMonthReport.Checked
            If Do_Check Then
                ' Month mode widens the range to whole months with an exclusive upper bound. A
                ' start of 15 March and an end of 10 May become 1 March and 1 June, so every
                ' payout in May passes the < comparison below.
                Datetime_start = DateSerial(Year(CDate(Datetime_start)), Month(CDate(Datetime_start)), 1)
                Datatime_end = DateSerial(Year(CDate(Datatime_end)), Month(CDate(Datatime_end)), 1)
                Datatime_end = DateAdd(DateInterval.Month, 1, CDate(Datatime_end))
            End If

            '当季、当年
            Do_Check = rbQuarterReport.Checked Or rbYearReport.Checked
            If Do_Check Then
                ' Quarter and year modes widen to whole calendar years: 2022-08-01 to 2023-02-01
                ' becomes 2022-01-01 up to, but not including, 2024-01-01. Day mode keeps the
                ' picker values as they are.
                Datetime_start = DateSerial(Year(CDate(Datetime_start)), 1, 1)
                Datatime_end = DateSerial(Year(CDate(Datatime_end)), 1, 1)
                Datatime_end = DateAdd(DateInterval.Year, 1, CDate(Datatime_end))
            End If

            ReDim SQLCmd_Arr(4)
            ' The date bounds are wrapped in # delimiters, and the end bound is exclusive. Each
            ' fragment ends in ' and ' so that further conditions can be appended the same way.
            SQLCmd_Arr(0) = "Payout_Date >= #"
            SQLCmd_Arr(1) = Format_Date_String(CStr(Datetime_start), "")
            SQLCmd_Arr(2) = "# and Payout_Date < #"
            SQLCmd_Arr(3) = Format_Date_String(CStr(Datatime_end), "")
            SQLCmd_Arr(4) = "# and "
            LikeFmt = String.Concat(SQLCmd_Arr)

            '是否按类别统计
            Do_Check = Not Is_Empty_Value(Subject_Id)
            If Do_Check Then
                Do_Action = CBool(Under_Include)
                If Do_Action Then
                    ' With the include box ticked, the id becomes a prefix match using * as the
                    ' wildcard, so id 01 also matches 0101; otherwise only an exact match counts.
                    ' Single quotes are doubled so an id containing one stays inside the string
                    ' literal.
                    LikeFmt = LikeFmt & ("Item_Id like '" & Replace(CStr(Subject_Id), "'", "''") & "*' and ")
                Else
                    LikeFmt = LikeFmt & ("Item_Id = '" & Replace(CStr(Subject_Id), "'", "''") & "' and ")
                End If
            End If

            Do_Action = Not Is_Empty_Value(LikeFmt)
            If Do_Action Then
                ' Drops the trailing ' and ' (five characters) left by the last condition. LikeFmt
                ' always holds the date filter here, so this check always passes.
                LikeFmt = Strings.Left(CStr(LikeFmt), Len(LikeFmt) - 5)
            End If

            If rbDayReport.Checked Then
                ' Each mode selects its period key as the first column, followed by the columns
                ' that StatPivot.Columns builds from the PayoutProject SQL text, a Project
                ' condition template and the Amt * Amount expression. It then groups and orders by
                ' that same key.
                SQL_Cmd_Head = "SELECT date(Payout_Date) AS Payout_Day" & StatPivot.Columns(GetSqlStr("PayoutProject"), "Project = '{0}'", "Amt * Amount") & " FROM M_Payout WHERE "
                SQL_Cmd_Tail = " GROUP BY date(Payout_Date) ORDER BY 1"
                SQL_Cmd = SQL_Cmd_Head & LikeFmt & SQL_Cmd_Tail
            ElseIf rbMonthReport.Checked Then
                SQL_Cmd_Head = "SELECT strftime('%Y-%m', Payout_Date) AS Payout_Month" & StatPivot.Columns(GetSqlStr("PayoutProject"), "Project = '{0}'", "Amt * Amount") & " FROM M_Payout WHERE "
                SQL_Cmd_Tail = " GROUP BY strftime('%Y-%m', Payout_Date) ORDER BY 1"
                SQL_Cmd = SQL_Cmd_Head & LikeFmt & SQL_Cmd_Tail
            ElseIf rbQuarterReport.Checked Then
                ' The quarter number is (month + 2) / 3 in integer division: month 05 gives 7 / 3
                ' = 2, so May is labelled like 2023-Q2.
                SQL_Cmd_Head = "SELECT strftime('%Y', Payout_Date) || '-Q' || ((strftime('%m', Payout_Date) + 2) / 3) AS Payout_Quarter" & StatPivot.Columns(GetSqlStr("PayoutProject"), "Project = '{0}'", "Amt * Amount") & " FROM M_Payout WHERE "
                SQL_Cmd_Tail = " GROUP BY strftime('%Y', Payout_Date) || '-Q' || ((strftime('%m', Payout_Date) + 2) / 3) ORDER BY 1"
                SQL_Cmd = SQL_Cmd_Head & LikeFmt & SQL_Cmd_Tail
            Else
                SQL_Cmd_Head = "SELECT strftime('%Y', Payout_Date) AS Payout_Year" & StatPivot.Columns(GetSqlStr("PayoutProject"), "Project = '{0}'", "Amt * Amount") & " FROM M_Payout WHERE "
                SQL_Cmd_Tail = " GROUP BY strftime('%Y', Payout_Date) ORDER BY 1"
                SQL_Cmd = SQL_Cmd_Head & LikeFmt & SQL_Cmd_Tail
            End If

            g_rsQuery = g_clsDB.QueryExt(CStr(SQL_Cmd))

            ' The array has RecordCount + 3 rows and Fields.Count + 1 columns, so 4 records with 5
            ' fields give 7 by 6. Row 0 holds headers, then come the data rows, a
            ' count-then-average row and a grand-total row. Column 0 holds the key, column 1 the
            ' row total, and query field J lands in column J + 1.
            Row_Count = g_rsQuery.RecordCount + 2
            Column_Count = g_rsQuery.Fields.Count
            ReDim Results_Arr(CInt(Row_Count), CInt(Column_Count))

            '生成列头标题
            For I = 1 To g_rsQuery.Fields.Count - 1
                Results_Arr(0, I + 1) = g_rsQuery.Fields(I).Name
            Next

            '读取数据
            For Row_Index = 1 To Row_Count - 2
                ' Copies one record per array row in query order. MoveNext must follow each row,
                ' because the fields are always read from the current record.
                Results_Arr(CInt(Row_Index), 0) = g_rsQuery.Fields(0).Value
                For J = 1 To g_rsQuery.Fields.Count - 1
                    Results_Arr(CInt(Row_Index), J + 1) = g_rsQuery.Fields(J).Value
                Next
                g_rsQuery.MoveNext()
            Next

            Results_Arr(0, 1) = ""
            If rbDayReport.Checked Then
                Results_Arr(0, 0) = ""
            ElseIf rbMonthReport.Checked Then
                Results_Arr(0, 0) = ""
            ElseIf rbQuarterReport.Checked Then
                Results_Arr(0, 0) = ""
            Else
                Results_Arr(0, 0) = ""
            End If

            '空值置为0
            For I = 1 To UBound(Results_Arr, 1)
                For J = 1 To UBound(Results_Arr, 2)
                    If Is_Empty_Value(Results_Arr(I, J)) Then
                        Results_Arr(I, J) = 0
                    End If
                Next
            Next

            Results_Arr(UBound(Results_Arr, 1) - 1, 0) = ""
            Results_Arr(UBound(Results_Arr, 1), 0) = ""

            '横向合计
            For I = 1 To UBound(Results_Arr, 1) - 2
                For J = 1 To UBound(Results_Arr, 2)
                    Results_Arr(I, 1) += Results_Arr(I, J)
                Next
            Next

            '纵向计数及合计
            For J = 1 To UBound(Results_Arr, 2)
                For I = 1 To UBound(Results_Arr, 1) - 2
                    Results_Arr(UBound(Results_Arr, 1) - 1, J) += 1
                    Results_Arr(UBound(Results_Arr, 1), J) += Results_Arr(I, J)
                Next
            Next

            '求平均值
            For J = 1 To UBound(Results_Arr, 2)
                ' The count is replaced by total / count: values of 10, 20 and 30 give a total of
                ' 60, a count of 3 and an average of 20. With no records the count is 0, and the
                ' average is set to 0 instead of dividing.
                Average_Base = Results_Arr(UBound(Results_Arr, 1) - 1, J)
                If Average_Base = 0 Then
                    Results_Arr(UBound(Results_Arr, 1) - 1, J) = 0
                Else
                    Results_Arr(UBound(Results_Arr, 1) - 1, J) = Results_Arr(UBound(Results_Arr, 1), J) / Average_Base
                End If
            Next

            ' The recordset is closed and the connection dropped before the grid is filled, so
            ' everything after this point works only from the array.
            g_rsQuery.Close()
            g_rsQuery = Nothing
            g_clsDB.DbDisconnect()

            With DataView
                .RowCount = UBound(Results_Arr, 1)
                .ColumnCount = UBound(Results_Arr, 2) + 1
                For I = 0 To .ColumnCount - 1
                    .Columns(I).HeaderCell.Value = Results_Arr(0, I)
                Next
                For I = 0 To .RowCount - 1
                    For J = 0 To .ColumnCount - 1
                        Cell_Value = Results_Arr(I + 1, J)
                        If Is_Empty_Value(Cell_Value) Then
                            Cell_Value = ""
                        End If
                        .Rows(I).Cells(J).Value = Cell_Value
                    Next
                Next
                ' Freezing column 1 also pins column 0, keeping the key and total in view while
                ' scrolling. Sorting is disabled so that the average and total rows stay at the
                ' bottom.
                .Columns(1).Frozen = True
                For I = 0 To .ColumnCount - 1
                    .Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                If rbQuarterReport.Checked Then
                    .Columns(.ColumnCount - 1).Width = 150
                End If
            End With

            '设置datagridview中的数字都为右对齐千分位阿拉伯数字格式
            cClass_Setting = g_clsDataGridViewSetting
            DataGridView_Show = DataView
            ' Formatting goes through the shared grid settings object. Day mode also formats
            ' column 0, and every mode formats and right-aligns columns 1 through the last.
            cClass_Setting.DataGridViewFormatSetting(DataGridView_Show, "", False, -1, "")
            If rbDayReport.Checked Then
                cClass_Setting.DataGridViewColFormat(DataGridView_Show, "", 0, -1)
            End If
            cClass_Setting.DataGridViewColFormat(DataGridView_Show, "", 1, DataGridView_Show.ColumnCount - 1)
            cClass_Setting.Data_Table_Set_Format_CRB_For_Cell(DataGridView_Show, "", 0, True)
            cClass_Setting.Set_Number_Right_Display(DataGridView_Show, 1, DataGridView_Show.ColumnCount - 1)
            cClass_Setting = Nothing

        Catch ex As Exception
            MsgBox("加载统计数据出错：" & ex.Message, MsgBoxStyle.Exclamation, "错误提示")
        End Try
    End Sub

    '+-----------------------------------------------------+
    '   初始化参数
    '+-----------------------------------------------------+
    Private Sub Frm_Menu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = Frm_Main.Icon
            g_clsTS_Operate_Log.Insert(g_clsTS_Operate_Log.Get_module_name(Me.Name), "打开表单")
            ' Setting the default dates also runs the first query, so the grid is filled before
            ' the form style and scrolling are applied.
            Call Set_Default_Datepickers_Value()
            Call Set_Form_Style(Me)
            Me.AutoScroll = True
            With SplitMainArea
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
        Catch ex As Exception
            MsgBox("加载界面出错：" & ex.Message, MsgBoxStyle.Exclamation, "错误提示")
        End Try
    End Sub

    Private Sub Me_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '记录操作日志
        Dim Auto_Zero As Boolean
        g_clsTS_Operate_Log.Insert(g_clsTS_Operate_Log.Get_module_name(Me.Name), "关闭表单")
        ' Converts the global g_iTS_Way to a Boolean; when it is True, the printer is closed along
        ' with the form.
        Auto_Zero = g_iTS_Way

        If Auto_Zero = True Then
            Call Close_Printer()
        End If
    End Sub

    '+-----------------------------------------------------+
    '   退出窗体
    '+----------------------------------------------------++
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click

        Me.Close()

    End Sub

    '+-----------------------------------------------------+
    '   刷新数据
    '+----------------------------------------------------++
    Private Sub CmdQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdQuery.Click

        ' Reruns the report with the current pickers, mode and filter. The mode buttons only
        ' reformat the pickers, so a newly chosen mode takes effect here.
        Call Show_Data()

    End Sub

    Private Sub Previous_Day_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Date_Value As Object
        Date_Value = dtpStartDate.Value
        ' Moves the start picker one day earlier and then reruns Show_Data so that the grid
        ' reflects the new range.
        dtpStartDate.Value = CDate(Date_Value - 1)
        Call Show_Data()
    End Sub

    Private Sub Next_Day_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Date_Value As Object
        Date_Value = dtpStartDate.Value
        ' Moves the start picker one day later and reruns Show_Data; the end date stays unchanged.
        dtpStartDate.Value = CDate(Date_Value + 1)
        Call Show_Data()
    End Sub

    Private Sub ToolStripMenuCopy_Click(sender As Object, e As EventArgs) Handles ToolStripMenuCopy.Click
        ' Copy, select-all and the zoom items act only on the text view, rtbDataView, not on the
        ' grid.
        rtbDataView.Copy()
    End Sub

    Private Sub ToolStripMenuSelectAll_Click(sender As Object, e As EventArgs) Handles ToolStripMenuSelectAll.Click
        rtbDataView.SelectAll()
    End Sub

    Private Sub ToolStripMenuMagnify_Click(sender As Object, e As EventArgs) Handles ToolStripMenuMagnify.Click
        Call RichText_Magnify(rtbDataView)
    End Sub

    Private Sub ToolStripMenuShrink_Click(sender As Object, e As EventArgs) Handles ToolStripMenuShrink.Click
        Call RichText_Shrink(rtbDataView)
    End Sub

    Private Sub ToolStripMenuRecovery_Click(sender As Object, e As EventArgs) Handles ToolStripMenuRecovery.Click
        Call RichText_Recovery(rtbDataView)
    End Sub

    Private Sub ContextTextView_Click(sender As Object, e As EventArgs) Handles ContextTextView.Click
        ' Switching to the text view regenerates its text from the grid each time it is chosen.
        Call DataViewText()
    End Sub

    Private Sub ContextTableView_Click(sender As Object, e As EventArgs) Handles ContextTableView.Click
        Call DataViewTable()
    End Sub

    Private Sub rbMonthReport_CheckedChanged(sender As Object, e As EventArgs) Handles rbMonthReport.CheckedChanged
        Call Set_Datepickers_Format()
    End Sub

    Private Sub rbQuarterReport_CheckedChanged(sender As Object, e As EventArgs) Handles rbQuarterReport.CheckedChanged
        Call Set_Datepickers_Format()
    End Sub

    Private Sub rbYearReport_CheckedChanged(sender As Object, e As EventArgs) Handles rbYearReport.CheckedChanged
        Call Set_Datepickers_Format()
    End Sub

    Private Sub rbDayReport_CheckedChanged(sender As Object, e As EventArgs) Handles rbDayReport.CheckedChanged
        Call Set_Datepickers_Format()
    End Sub

    Private Sub CmdOutFile_Click(sender As Object, e As EventArgs) Handles CmdOutFile.Click
        Dim SaveType As Frm_ProcessBar
        ' Frm_ProcessBar is used through its default instance. The output target Out_Dg and the
        ' grid are set on it before it is shown as a dialog, and the local reference is cleared
        ' afterwards.
        SaveType = Frm_ProcessBar
        SaveType.OutObj = Out_Dg
        SaveType.vsgrid = DataView
        Call Show_Form_Dialog(Frm_ProcessBar)
        SaveType = Nothing
    End Sub

    Private Sub txtSubject_Enter(sender As Object, e As EventArgs) Handles txtSubject.Enter
        ' Entering the title box opens a subject picker that receives both the id and title boxes;
        ' Show_Data filters only on txtSubjectId.
        Call Select_Subject(Me, txtSubjectId, txtSubject, "选择类别代码及标题")
    End Sub
End Class
