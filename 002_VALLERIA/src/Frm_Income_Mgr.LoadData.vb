' Loads income records into the dgData grid and shows a count, sum and average summary in Label10.
' initForm resets the filter controls, setting the start date from a system setting, and then
' calls GetDataFromDb. GetDataFromDb checks the date range and the numeric text boxes, builds a
' filter with MakeWhereClause and passes it to GetDataGridId. GetDataGridId runs the count, sum
' and detail queries one after another through the shared GlobalDefinitions.Rs recordset. It
' copies the detail rows into the grid, formats and colors the grid, and returns the summary text.
Imports SharedState
Imports AppModules

Partial Public Class Frm_Income_Mgr
    Inherits System.Windows.Forms.Form

#Region "本月"

    Private Function Form_Init_Date() As DateTime
        Dim Init_Text As String
        Dim Init_Info() As Object
        Dim Last_Month As Date

        ' The setting is a pipe-delimited string, and index 5 holds the month offset, so the
        ' string must have at least six parts or the lookup throws.
        Init_Text = GlobalDefinitions.SystemSetting.GetInfo(TableOption, KeyOption, FieldsOption, CStr(1))
        Init_Info = Split(Init_Text, "|", -1, CompareMethod.Binary)
        ' The offset is negated to go back in time; for example, a stored value of 3 gives today
        ' minus three months.
        Last_Month = DateAdd(DateInterval.Month, CDbl(Init_Info(5) * -1), Today)
        Return Last_Month
    End Function
#End Region
#Region "初始化"

    Private Sub Form_Load_State()
        SystemRoutines.AppRoutines.FillComboFromSql(cb_Statistic_Type, "删除", False, False, "", True)
        SystemRoutines.AppRoutines.FillComboFromSql(cb_stock_class, "注销", False, False, "", True)
    End Sub
#End Region

    Public Sub initForm()
        With Me
            ' By default the range runs from the configured start date up to today.
            .dtRecDateFrom.Value = Form_Init_Date()
            .dtRecDateTo.Value = Today

            .CheckBox1.Checked = True

            .TextBox1.Text = ""
            .TextBox2.Text = ""
            .t_SearchName.Text = ""
            .cb_Statistic_Type.Text = ""
            .t_Oper_ID.Text = ""
            .t_Oper_DeptID.Text = ""

            .CheckBox2.Checked = False
            .cb_stock_class.Text = ""
            .tb_RecordCount.Text = ""

            .RichTextBox1.Visible = False
            .dgData.Visible = True

            .btn_print_view.Enabled = False
            .btn_printIncome_rec.Enabled = False
            .ToolStripButton3.Enabled = False
        End With

        ' The grid reloads straight away with the filters just cleared.
        GetDataFromDb()
    End Sub
#Region "获取Id"
    ''' <summary>
    ''' Appends where_clause as-is to each base query, so it must be text that continues those
    ''' queries. Besides returning the summary text, this fills and formats dgData.
    ''' </summary>
    Private Function GetDataGridId(Optional ByVal where_clause As String = "") As Object
        Dim data_avg As Object
        Dim data_count As Object
        Dim data_sum As Object
        Dim strResult As Object
        Dim strSpace As Object
        Dim strText_Count As Object
        Dim strText_Sum As Object
        Dim strText_Avg As Object
        Dim strText_End As Object
        Dim MyRecordCount As String
        Dim sql As Object
        Dim sql_Name As Object
        Dim sql_Detail As Object
        Dim cell_value As Object

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        Dim MyDataGridView As DataGridView
        Dim MySheetDataBase As clsDataGridViewSetting

        Dim blState As Boolean

        MyRecordCount = ""
        strSpace = ""
        strText_End = ""
        strText_Count = ""
        strText_Sum = ""
        strText_Avg = ""

        '记录总数
        sql_Name = "IncomeCount"
        sql = Public_Main.GetSqlStr(CStr(sql_Name)) & where_clause

        GlobalDefinitions.Rs = GlobalDefinitions.DatabaseLink.QueryExt(CStr(sql))
        ' The total count is the row count of the IncomeCount result, and it is used only for the
        ' average.
        data_count = GlobalDefinitions.Rs.RecordCount
        GlobalDefinitions.Rs.Close()

        '合计
        sql_Name = "IncomeSum"
        sql = Public_Main.GetSqlStr(CStr(sql_Name)) & where_clause

        GlobalDefinitions.Rs = GlobalDefinitions.DatabaseLink.QueryExt(CStr(sql))
        ' With no matching rows the sum field can come back empty or DBNull, so it is forced to 0.
        data_sum = GlobalDefinitions.Rs.Fields("合计金额").Value

        blState = AppFunctions.IsEmptyOrDbNull(data_sum)
        If blState Then
            data_sum = 0
        End If

        GlobalDefinitions.Rs.Close()

        '明细
        sql_Detail = Public_Main.GetSqlStr("IncomeDetail") & where_clause

        GlobalDefinitions.Rs = GlobalDefinitions.DatabaseLink.QueryExt(CStr(sql_Detail))
        ' Sorting by 序号 sets the order in which rows are copied into the grid.
        GlobalDefinitions.Rs.Sort = "序号"
        MyRecordCount = CStr(GlobalDefinitions.Rs.RecordCount)

        ' A zero count skips the division. Otherwise, for example, a sum of 150 over 3 records
        ' gives an average of 50.
        blState = (data_count = 0)
        If blState Then
            data_avg = 0
        Else
            data_avg = data_sum / data_count
        End If

        ' All the label and separator strings are empty, so the count, the sum and the average
        ' (both rounded to 4 places) are joined with nothing between them. The count shown here
        ' comes from the detail query, not from data_count.
        strResult = strText_Count & MyRecordCount & strSpace & strText_Sum & AppFunctions.RoundAndFormatNum(data_sum, 4)
        strResult = strResult & strSpace & strText_Avg & AppFunctions.RoundAndFormatNum(data_avg, 4) & strText_End
        GetDataGridId = strResult

        '行数：记录总数，列数：字段个数
        dgData.RowCount = GlobalDefinitions.Rs.RecordCount
        ' The grid is sized to the recordset first so every Rows(j).Cells(k) exists before the
        ' copy loop.
        dgData.ColumnCount = GlobalDefinitions.Rs.Fields.Count

        MyDataGridView = dgData

        For i = 0 To MyDataGridView.ColumnCount - 1
            MyDataGridView.Columns(i).HeaderCell.Value = GlobalDefinitions.Rs.Fields(i).Name
        Next

        ' Each grid row takes the recordset's current record, and MoveNext advances once per row.
        ' Null or empty fields become "".
        For j = 0 To MyDataGridView.RowCount - 1
            For k = 0 To MyDataGridView.ColumnCount - 1
                cell_value = GlobalDefinitions.Rs.Fields(k).Value

                blState = AppFunctions.IsEmptyOrDbNull(cell_value)
                If blState Then
                    cell_value = ""
                End If

                MyDataGridView.Rows(j).Cells(k).Value = cell_value
            Next

            GlobalDefinitions.Rs.MoveNext()
        Next

        MyDataGridView = Nothing

        ' The recordset and the shared link are released once the grid holds its own copy of the
        ' values.
        GlobalDefinitions.Rs.Close()
        GlobalDefinitions.Rs = Nothing
        GlobalDefinitions.DatabaseLink.DbDisconnect()

        '格式设置
        MySheetDataBase = GlobalDefinitions.DataGridViewSetting

        ' The fixed column indices (1, 5, 8, 11) rely on the field order of the IncomeDetail
        ' query.
        MySheetDataBase.DataGridViewFormatSetting(dgData, "", False, -1, "宋体")
        MySheetDataBase.DataGridViewColFormat(dgData, "0.0000", 5, -1)
        MySheetDataBase.DataGridViewColFormat(dgData, "0.0000", 8, -1)
        MySheetDataBase.Set_Number_Right_Display(dgData, 5, 6)
        MySheetDataBase.Set_Number_Right_Display(dgData, 8, 8)
        MySheetDataBase.Set_Data_YesOrNo_Display(dgData, 11, 11)
        MySheetDataBase.DataGridViewColFormat(dgData, "yyyy-MM-dd", 1, -1)

        MySheetDataBase = Nothing

        ' With no filter, " Where 1=1 " is added so the query still has a WHERE before ORDER BY.
        ' Ordering by 序号 matches the grid's sort, so the rows used for coloring line up with the
        ' grid rows.
        blState = AppFunctions.IsEmptyOrDbNull(where_clause)
        If blState Then
            sql_Detail = sql_Detail & " Where 1=1 "
        Else
            sql_Detail = sql_Detail & " "
        End If
        sql_Detail = sql_Detail & " Order By 序号"

        AppFunctions.ColorGridRows(dgData, CStr(sql_Detail), False)

        With dgData
            ' Freezing column 3 keeps columns 0 to 3 in view during horizontal scrolling.
            .Columns(3).Frozen = True
        End With

        dgData.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
    End Function
#End Region
#Region "GetDataFromDb"
    ''' <summary>
    ''' Validates the filter inputs, then loads the grid and writes the status text. Any failed
    ''' check shows a message and leaves the grid unchanged.
    ''' </summary>
    Sub GetDataFromDb()
        Dim where_clause As String = ""
        Dim strAnalysis As String
        Dim strStatus As String

        Dim condition1 As Boolean
        Dim condition2 As Boolean

        Try

            Dim selected_date1 As DateTime
            selected_date1 = dtRecDateFrom.Value

            Dim selected_date2 As DateTime
            selected_date2 = dtRecDateTo.Value

            Dim company_code As String
            company_code = TextBox1.Text

            Dim company_year As String
            company_year = TextBox2.Text

            '3 选择日期查询
            condition1 = DateDiff(DateInterval.Day, selected_date2, selected_date1) > 0
            ' DateDiff(Day, to, from) is positive when the start is after the end; for example,
            ' from the 10th to the 5th gives 5. The range is then reset to the last three months
            ' and no query runs.
            If condition1 Then
                MsgBox("开始日期不能晚于结束日期!", MsgBoxStyle.Exclamation, "系统信息")

                dtRecDateFrom.Value = DateAdd(DateInterval.Month, -3, Today)
                dtRecDateTo.Value = Today
                Exit Sub
            End If

            '1 按照机构编码查询
            condition1 = Not AppFunctions.IsEmptyOrDbNull(company_code)
            ' A company code is optional, but if given it must be numeric. Otherwise the box is
            ' cleared and focused for re-entry.
            If condition1 Then
                condition2 = Not IsNumeric(company_code)
                If condition2 Then
                    MsgBox("机构编码，仅可输入机构编码的数字部分！", MsgBoxStyle.Exclamation, "错误提示")

                    TextBox1.Text = ""
                    TextBox1.Focus()
                    Exit Sub
                End If
            End If

            '2 按照年度查询
            condition2 = Not AppFunctions.IsEmptyOrDbNull(company_year)
            ' The year follows the same rule as the company code.
            If condition2 Then
                condition1 = Not IsNumeric(company_year)
                If condition1 Then
                    MsgBox("年限，请检查输入格式！", MsgBoxStyle.Exclamation, "错误提示")

                    TextBox2.Text = ""
                    TextBox2.Focus()
                    Exit Sub
                End If
            End If

            where_clause = MakeWhereClause()

            strAnalysis = ""
            ' The status is the analysis text followed by the summary from GetDataGridId;
            ' strAnalysis adds nothing.
            strStatus = GlobalDefinitions.IncomeInfo.Get_Analysis_On_Status() & strAnalysis
            strStatus = strStatus & GetDataGridId(where_clause)

            Label10.Text = strStatus

        Catch ex As Exception

            ' An exception from any step is reported here, and Label10 keeps its previous text.
            MsgBox("信息，" & ex.Message, MsgBoxStyle.Exclamation, "错误信息")

        End Try
    End Sub
#End Region
End Class
