' Loads the records of table Tbdata into the DataView grid, filtered by the query controls, and
' adds three computed columns. InitQueryCombos fills the two query combo boxes, and ResetQuery
' clears every filter, returns to the list view and reloads. GetDataFromDb builds the SQL from
' GetWhereString and reads it through the shared PubDB and PubRs objects into an array with a
' header row. From column 5 it derives age, birthday info and zodiac sign into columns 6 to 8,
' then fills and formats the grid.
Imports System.Data.SqlClient
Imports JRO

Partial Public Class Frm_Family_Member_Mgr
    Inherits System.Windows.Forms.Form

    Private Sub InitQueryCombos()
        Dim ItemList1() As Object
        Dim ItemList2() As Object

        With CmbQuery2
            .BeginUpdate()
            ' The leading separator makes the first entry blank, so the combo can show no choice
            ' next to 是 and 否.
            ItemList1 = Split("|是|否", "|")
            .DataSource = ItemList1
            .EndUpdate()
        End With

        With CmbQuery1
            .BeginUpdate()
            ItemList2 = Split(SexListWithBlank, "|")
            .DataSource = ItemList2
            .EndUpdate()
        End With
    End Sub

    Private Sub ResetQuery() Handles CmdReset.Click
        With Me
            ' The default range is the six months up to today, with range filtering switched off.
            .DataTimeStart.Value = DateAdd(DateInterval.Month, -6, Today)
            .DataTimeEnd.Value = Today
            .ChkDateRange.Checked = False
            .TxtQuery1.Text = ""
            .TxtQuery2.Text = ""
            .CmbQuery1.Text = ""
            .TxtQuery3.Text = ""
            .CmbQuery2.Text = ""
            .TxtQuery4.Text = ""
            .DetailView.Visible = False
            .DataView.Visible = True
            .DataToolQuery.Enabled = True
            .DataToolEdit.Enabled = False
            .DataToolDelete.Enabled = False
            .DataToolSave.Enabled = False
        End With
        GetDataFromDb()
    End Sub

    Sub GetDataFromDb()
        Try

            Dim StartTime As Date
            StartTime = DataTimeStart.Value

            Dim EndTime As Date
            EndTime = DataTimeEnd.Value

            ' A positive result means the start date is later than the end date, so both pickers
            ' are reset to the default range.
            If DateDiff(DateInterval.Day, EndTime, StartTime) > 0 Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                DataTimeStart.Value = DateAdd(DateInterval.Month, -6, Today)
                DataTimeEnd.Value = Today
            End If

            Dim StrSql As String
            Dim WhereStr As String
            Dim DataArray(,) As Object
            Dim FieldsCount As Object
            Dim RecordsCount As Object
            Dim FieldIndex As Object
            Dim FieldValue As Object
            Dim counter As Integer

            WhereStr = GetWhereString()
            StrSql = GetSqlText("Select * From Tbdata ") & WhereStr

            PubRs = PubDB.QueryExt(StrSql)
            PubRs.Sort = ""

            RecordsCount = PubRs.RecordCount
            ' The two extra fields plus the ColumnCount adjustment below give three columns beyond
            ' the recordset. For example, 10 fields give FieldsCount 12, array columns 0 to 12,
            ' and 13 grid columns.
            FieldsCount = PubRs.Fields.Count + 2

            DataView.RowCount = RecordsCount
            DataView.ColumnCount = FieldsCount + 1

            ' Row 0 holds the headers and rows 1 to RecordsCount hold the records, so the array
            ' has one more row than the recordset.
            ReDim DataArray(RecordsCount, FieldsCount)

            FieldIndex = 0

            '第一行做标题栏
            For counter = 0 To UBound(DataArray, 2)
                ' Columns 6 to 8 are reserved for computed values, so recordset fields after field
                ' 5 shift right by three; array column 9 takes field 6.
                If counter = 6 Then
                    DataArray(0, counter) = ""
                ElseIf counter = 7 Then
                    DataArray(0, counter) = ""
                ElseIf counter = 8 Then
                    DataArray(0, counter) = "生肖"
                Else
                    DataArray(0, counter) = PubRs.Fields(FieldIndex).Name
                    FieldIndex += 1
                End If
            Next

            '数据
            Dim i, j As Integer
            For i = 1 To UBound(DataArray, 1)
                FieldIndex = 0
                For j = 0 To UBound(DataArray, 2)
                    ' This skips the same three columns as the header loop, keeping each value
                    ' under its field name. FieldIndex restarts at 0 on each row.
                    If j <> 6 And j <> 7 And j <> 8 Then
                        FieldValue = PubRs.Fields(FieldIndex).Value
                        If IsNullOrEmptyValue(FieldValue) Then
                            FieldValue = ""
                        End If
                        DataArray(i, j) = FieldValue
                        FieldIndex += 1
                    End If
                Next
                ' The loop count comes from RecordCount, so the cursor advances exactly once per
                ' array row.
                PubRs.MoveNext()
            Next
            PubRs.Close()
            PubRs = Nothing

            ' The computed columns below need only the array, so the connection can be released
            ' first.
            PubDB.DbDisconnect()

            For counter = 1 To UBound(DataArray, 1)
                ' Age, birthday info and zodiac sign are all derived from the value in column 5.
                DataArray(counter, 6) = getAge(DataArray(counter, 5))
                DataArray(counter, 7) = GetBirthDayInfo(DataArray(counter, 5))

                '生肖
                DataArray(counter, 8) = PubSheng_Xiao.Get_Sheng_Xiao(DataArray(counter, 5))
            Next

            '为datagridview添加字段名称
            With DataView
                For j = 0 To .ColumnCount - 1
                    .Columns.Item(j).HeaderCell.Value = DataArray(0, j)
                Next

                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        ' Grid row i takes array row i + 1, which skips the header row.
                        .Rows(i).Cells(j).Value = DataArray(i + 1, j)
                    Next
                Next

            End With

            Dim dataview_DatagridSetting As clsDataGridViewSetting
            dataview_DatagridSetting = PubGridSetting

            dataview_DatagridSetting.DataGridViewFormatSetting(DataView, "使用双色", False, -1, "#FFB000")
            ' Column 10 gets yes/no display, and column 5 is shown as yyyy-MM-dd.
            dataview_DatagridSetting.Set_Data_YesOrNo_Display(DataView, 10, 10)
            dataview_DatagridSetting.DataGridViewColFormat(DataView, "yyyy-MM-dd", 5, -1)
            dataview_DatagridSetting = Nothing

            If IsNullOrEmptyValue(WhereStr) Then
                StrSql &= ""
            Else
                StrSql &= ""
            End If
            StrSql &= ""

            Set_DataView_Info(DataView, StrSql, False)

            '设置列宽
            With DataView
                ' The computed columns get fixed widths. Freezing column 3 keeps columns 0 to 3 in
                ' view during horizontal scrolling.
                .Columns(6).Width = 120
                .Columns(7).Width = 90
                .Columns(8).Width = 90
                .Columns(3).Frozen = True
                .Columns(5).Width = 140
            End With

            UpdateStatusInfo()

        Catch ex As Exception
            ' On any failure the message is shown and the grid keeps whatever was already written.
            MsgBox("获取数据异常 :" & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "温馨提示")
        End Try

    End Sub

    ' 成员编辑窗口关闭后刷新列表
    Public Sub fun_refresh_all()
        ' Reloads with the current filter values still in place.
        GetDataFromDb()
    End Sub

End Class
