' Loads the fixed-asset list into DataGridView1. GetDataFromDb checks the date and value range
' inputs, then runs the asset query with the filter from Get_Filter_Condition. Each record becomes
' a 20-column row in which five columns are computed from earlier ones. Rows are staged in a
' two-dimensional array and pushed cell by cell through Set_Cell_Value. Column formats are applied
' next, then the query goes on to FillDataGridView, the fifth column is frozen, and
' Update_All_Assets and the status label run last.
Imports VALLERIA.DGV
Imports VALLERIA.ETS

Partial Public Class Frm_FixedAssets_Mgr
    Inherits Form

    ''' <summary>
    ''' Keeps the depreciation method text from the latest GetDataFromDb call; it is set before
    ''' validation, so it changes even when the load is abandoned.
    ''' </summary>
    Private m_UserData As Object

#Region "数据显示"
    Public Sub GetDataFromDb()
        Dim sub_i As Integer = 1
        Dim fieldNum As Integer = 1
        Dim itemData As Object
        Dim pageCount As Integer
        Dim rowCnt As Integer
        Dim fieldVal As Object
        Dim cellData(,) As Object '对应单元格的数值
        Dim userData() As Object '每一列的标题
        Dim strSelectSQL As String
        Dim cellValue As Object
        Dim startDate As Object
        Dim endDate As Object
        Dim valueFrom As Object
        Dim valueTo As Object
        Dim strFilter As String
        Dim rowIdx As Integer '记录号
        Dim sub_j As Integer
        Dim dataGridView_Form As DataGridView
        Dim ofaMgr As clsFixedAssetsInfo
        Dim oDgvSetting As clsDataGridViewSetting
        Dim dgvView As DataGridView

        Try
            itemData = txtDepreciationWay.Text
            m_UserData = itemData
            startDate = dtpStartDate.Value
            endDate = dtpEndDate.Value
            valueFrom = txt_Value_From.Text
            valueTo = txt_Value_To.Text

            ' DateDiff counts days from end to start, so a positive result means the start date is
            ' at least one day after the end date; the pickers are then reset to the last six
            ' months and nothing is queried.
            If DateDiff(DateInterval.Day, CDate(endDate), CDate(startDate)) > 0 Then
                MsgBox("开始日期不能晚于结束日期！", MsgBoxStyle.Exclamation, "提示")
                dtpStartDate.Value = DateAdd(DateInterval.Month, -6, Today)
                dtpEndDate.Value = Today
                Exit Sub
            End If

            ' A blank bound is allowed; a non-numeric bound is cleared and focused, and the load
            ' stops before any query runs.
            If Not IsNullOrEmptyValue(valueFrom) Then
                If Not IsNumeric(valueFrom) Then
                    MsgBox("起始值必须为数字！", MsgBoxStyle.Exclamation, "提示")
                    txt_Value_From.Text = ""
                    txt_Value_From.Focus()
                    Exit Sub
                End If
            End If

            If Not IsNullOrEmptyValue(valueTo) Then
                If Not IsNumeric(valueTo) Then
                    MsgBox("结束值必须为数字！", MsgBoxStyle.Exclamation, "提示")
                    txt_Value_To.Text = ""
                    txt_Value_To.Focus()
                    Exit Sub
                End If
            End If

            '查询SQL
            strFilter = Get_Filter_Condition()
            strSelectSQL = GetSqlText("FixedAssetsQuery") & strFilter
            gRs = gDbHelper.QueryExt(strSelectSQL) '查询语句
            dataGridView_Form = DataGridView1
            ' Sorting by ID fixes the order in which records are read into the array.
            gRs.Sort = "ID"
            pageCount = gRs.Fields.Count
            ' Upper bound for ReDim and the row loop; with no records it is -1, which gives an
            ' empty array and a loop that never runs.
            rowCnt = gRs.RecordCount - 1

            '读取所有数据并保存到二维数组
            ReDim cellData(rowCnt, 19)
            ReDim userData(19)
            ofaMgr = gFixedAssetsInfo

            ' Builds the 20 headers. The five computed positions (11, 14, 15, 16 and 19, counted
            ' from 1) get fixed titles and do not advance fieldNum, so the other 15 take recordset
            ' field names in order; for example, positions 1–10 use fields 0–9 and position 12
            ' uses field 10.
            Do While sub_i <= 20
                Select Case sub_i
                    Case 11
                        userData(sub_i - 1) = "到期日期"
                        sub_i += 1
                    Case 14
                        userData(sub_i - 1) = "金额"
                        sub_i += 1
                    Case 15
                        userData(sub_i - 1) = "累计折旧"
                        sub_i += 1
                    Case 16
                        userData(sub_i - 1) = "净值"
                        sub_i += 1
                    Case 19
                        userData(sub_i - 1) = "状态"
                        sub_i += 1
                    Case Else
                        userData(sub_i - 1) = gRs.Fields(fieldNum - 1).Name
                        sub_i += 1
                        fieldNum += 1
                End Select
            Loop

            ' Each row is filled left to right because every computed column reads only lower
            ' indexes already set in this pass; for example, index 13 multiplies indexes 11 and
            ' 12, which came from fields 10 and 11.
            For rowIdx = 0 To rowCnt
                sub_i = 1
                fieldNum = 1
                Do While sub_i <= 20
                    Select Case sub_i
                        Case 11
                            ' Due date: the number in index 9 is added as months to the date in
                            ' index 1.
                            cellData(rowIdx, sub_i - 1) = DateAdd(DateInterval.Month, CDbl(cellData(rowIdx, 9)), CDate(cellData(rowIdx, 1)))
                            sub_i += 1
                        Case 14
                            cellData(rowIdx, sub_i - 1) = cellData(rowIdx, 11) * cellData(rowIdx, 12)
                            sub_i += 1
                        Case 15
                            ' Field 12 of the current record is the same value that position 17
                            ' stores in index 16.
                            fieldVal = gRs.Fields(12).Value
                            cellData(rowIdx, sub_i - 1) = ofaMgr.A_D_Sel(cellData(rowIdx, 11), cellData(rowIdx, 13), cellData(rowIdx, 9), cellData(rowIdx, 1), fieldVal, itemData)
                            sub_i += 1
                        Case 16
                            cellData(rowIdx, sub_i - 1) = cellData(rowIdx, 11) - cellData(rowIdx, 14)
                            sub_i += 1
                        ' Position 19 reads index 16, which position 17 has already filled from
                        ' field 12, so this case must stay after it.
                        Case 19
                            '固定资产状态
                            cellData(rowIdx, sub_i - 1) = ofaMgr.Get_Fixed_Situation(cellData(rowIdx, 9), cellData(rowIdx, 1), cellData(rowIdx, 16))
                            sub_i += 1
                        Case Else
                            cellData(rowIdx, sub_i - 1) = gRs.Fields(fieldNum - 1).Value
                            sub_i += 1
                            fieldNum += 1
                    End Select
                Loop
                ' Advances the recordset so the next pass reads the next record; the loop count
                ' comes from RecordCount, not from an end-of-file check.
                gRs.MoveNext()
            Next

            ofaMgr = Nothing

            '设置DataGridView行数
            dataGridView_Form.RowCount = rowCnt + 1
            ' Must match the 20 slots in userData and cellData, since headers and cells are
            ' indexed together.
            dataGridView_Form.ColumnCount = 20

            For sub_i = 0 To dataGridView_Form.ColumnCount - 1
                dataGridView_Form.Columns(sub_i).HeaderCell.Value = userData(sub_i)
            Next

            '将数据填入DataGridView
            For sub_j = 0 To dataGridView_Form.RowCount - 1
                For sub_i = 0 To dataGridView_Form.ColumnCount - 1
                    ' Every staged value goes through Set_Cell_Value, so null or empty values show
                    ' as blank text.
                    cellValue = cellData(sub_j, sub_i)
                    Set_Cell_Value(sub_j, sub_i, cellValue)
                Next
            Next

            dataGridView_Form = Nothing

            oDgvSetting = gDataGridViewSetting
            ' Formatting runs after the cells are filled; the calls target indexes 11–15 for
            ' two-decimal, right-aligned numbers and indexes 1, 10 and 16 for a year-month-day
            ' date format.
            oDgvSetting.DataGridViewFormatSetting(DataGridView1, "FixedAssets", False, -1, "")
            oDgvSetting.DataGridViewColFormat(DataGridView1, "N2", 11, -1)
            oDgvSetting.DataGridViewColFormat(DataGridView1, "N2", 12, -1)
            oDgvSetting.DataGridViewColFormat(DataGridView1, "N2", 13, 15)
            oDgvSetting.Set_Number_Right_Display(DataGridView1, 11, 15)
            oDgvSetting.DataGridViewColFormat(DataGridView1, "yyyy-MM-dd", 1, 1)
            oDgvSetting.DataGridViewColFormat(DataGridView1, "yyyy-MM-dd", 10, 10)
            oDgvSetting.DataGridViewColFormat(DataGridView1, "yyyy-MM-dd", 16, 16)
            oDgvSetting = Nothing

            ' The neutral 1=1 condition is joined with WHERE when there is no filter and with AND
            ' otherwise, so the SQL stays valid before ORDER BY is added.
            If IsNullOrEmptyValue(strFilter) Then
                strSelectSQL &= " WHERE 1=1"
            Else
                strSelectSQL &= " AND 1=1"
            End If
            strSelectSQL &= " ORDER BY ID"

            FillDataGridView(DataGridView1, strSelectSQL, False)

            dgvView = DataGridView1
            ' Freezes index 4 and every column to its left so they stay visible while scrolling
            ' sideways.
            dgvView.Columns(4).Frozen = True
            dgvView = Nothing

            Update_All_Assets()

            LabelReturnInfo.Text = CStr(Get_Situation_Description())
        Catch ex As Exception
            ' Any failure during the load, such as a conversion error in a computed column, is
            ' shown in a message box, and the grid keeps whatever had been written so far.
            MsgBox("GetDataFromDb  " & ex.Message, MsgBoxStyle.Exclamation, "数据库查询出错！" & vbNewLine)
        End Try
    End Sub
#End Region

#Region "根据注册信息填充DatagridView1"
    ''' <summary>
    ''' Null or empty values become an empty string, and the write to DataGridView1 happens only
    ''' when both row and column are numeric; otherwise the call does nothing.
    ''' </summary>
    Private Sub Set_Cell_Value(ByVal row As Object, ByVal col As Object, ByVal val As Object)
        Dim textVal As Boolean
        textVal = IsNullOrEmptyValue(val)
        If textVal Then
            val = ""
        End If
        textVal = IsNumeric(row) And IsNumeric(col)
        If textVal Then
            DataGridView1.Rows(CInt(row)).Cells.Item(col).Value = val
        End If
    End Sub
#End Region

End Class
