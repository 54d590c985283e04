' Builds a comparison table of income and payout items whose totals grew between the current
' period and the one before it, then shows it in DataGridView1. The radio buttons choose year,
' quarter or month; that choice sets period key strings that four grouped queries match against
' each record's date. Current and previous totals are matched by Item_Id, and only items that are
' new or have risen become rows. The rows are compacted under a header row, copied into the grid,
' and the grid's column widths, number formats and colours are then applied.
Partial Public Class Frm_Finance_Forecast
    Inherits Form

    Public Sub Show_Data() ''顯示資料到表格內
        ''存放Table資料
        Dim Header(10) As Object
        Dim PeriodName As String = ""
        ' First index 1 is for income (M_Income) and 2 is for payout (M_Payout). Second index 1 is
        ' the current period and 2 is the previous one. Both rows hold the same keys.
        Dim Period(2, 2) As Object
        Dim Grid As Object = DataGridView1
        Dim Mode, SqlPart, SqlStr, CountA, CountB As Object
        Dim CurData1(,), CurData2(,), PreData1(,), PreData2(,) As Object
        Dim CurCount1, CurCount2, PreCount1, PreCount2 As Object
        Dim Result(,) As Object
        Dim Row, i, j, k, PreValue, Diff, Rate, ResultCount, ValidCount, CellValue As Object
        Dim TableData(,) As Object

        Header(1) = "收入"
        Header(2) = "支出"
        Header(3) = "餘額"
        Header(4) = ""
        Header(5) = "本月累計數"
        Header(6) = "上月累計數"
        Header(7) = "差異數"
        Header(8) = "增減(%)"
        Header(9) = "備註"
        Header(10) = ""

        ' If neither the year nor the quarter button is checked, the monthly comparison is used.
        If RadioButton_Year.Checked Then
            Mode = 1
        ElseIf RadioButton_Quarter.Checked Then
            Mode = 2
        Else
            Mode = 3
        End If

        Select Case Mode
            Case 1
                PeriodName = ""
                ' For example, in 2024 the keys are "2024" and "2023".
                Period(1, 1) = "" & Year(Today)
                Period(1, 2) = "" & Year(DateAdd(DateInterval.Year, -1, Today))
                Period(2, 1) = "" & Year(Today)
                Period(2, 2) = "" & Year(DateAdd(DateInterval.Year, -1, Today))
            Case 2
                PeriodName = ""
                ' DatePart("q") gives the quarter. In May 2024 the keys are "2024Q2" and "2024Q1";
                ' in February 2024 the previous key rolls back to "2023Q4".
                Period(1, 1) = "" & Year(Today) & "Q" & DatePart("q", Today)
                Period(1, 2) = "" & Year(DateAdd(DateInterval.Quarter, -1, Today)) & "Q" & DatePart("q", DateAdd(DateInterval.Quarter, -1, Today))
                Period(2, 1) = "" & Year(Today) & "Q" & DatePart("q", Today)
                Period(2, 2) = "" & Year(DateAdd(DateInterval.Quarter, -1, Today)) & "Q" & DatePart("q", DateAdd(DateInterval.Quarter, -1, Today))
            Case 3
                PeriodName = ""
                ' Month(Today) has no zero padding, so the keys look like "2024-5". The SQL casts
                ' the month to an integer so that it matches this form; in January the previous
                ' key is "2023-12".
                Period(1, 1) = "" & Year(Today) & "-" & Month(Today)
                Period(1, 2) = "" & Year(DateAdd(DateInterval.Month, -1, Today)) & "-" & Month(DateAdd(DateInterval.Month, -1, Today))
                Period(2, 1) = "" & Year(Today) & "-" & Month(Today)
                Period(2, 2) = "" & Year(DateAdd(DateInterval.Month, -1, Today)) & "-" & Month(DateAdd(DateInterval.Month, -1, Today))
        End Select

        ' The period key is placed as a quoted literal and tested against three keys built from
        ' each date: year, year plus 'Q' plus quarter, and year plus '-' plus month. One statement
        ' therefore serves every mode. The quarter uses integer division: month 5 gives (5+2)/3 =
        ' 2. The query returns one row per Item_Id with a record count and the sum of Amt *
        ' Amount.
        SqlPart = "select Item_Id, count(*) as Times, sum(Amt * Amount) as Total from M_Income where '"
        SqlStr = Sql_Convert(SqlPart) & Period(1, 1)
        SqlPart = "' in (strftime('%Y', Income_Date), strftime('%Y', Income_Date) || 'Q' || ((cast(strftime('%m', Income_Date) as integer) + 2) / 3), strftime('%Y', Income_Date) || '-' || cast(strftime('%m', Income_Date) as integer)) group by Item_Id"
        SqlStr = SqlStr & Sql_Convert(SqlPart)
        Rs = DB.QueryExt(SqlStr)
        CountA = Rs.RecordCount
        ' Row 0 is left unused so that records fill rows 1 to CountA, with columns 1 to 3 holding
        ' Item_Id, count and total.
        ReDim CurData1(CountA, 3)
        For i = 1 To CountA
            CurData1(i, 1) = Rs.Fields(0).Value
            CurData1(i, 2) = Rs.Fields(1).Value
            CurData1(i, 3) = Rs.Fields(2).Value
            Rs.MoveNext()
        Next

        SqlPart = "select Item_Id, count(*) as Times, sum(Amt * Amount) as Total from M_Payout where '"
        SqlStr = Sql_Convert(SqlPart) & Period(2, 1)
        SqlPart = "' in (strftime('%Y', Payout_Date), strftime('%Y', Payout_Date) || 'Q' || ((cast(strftime('%m', Payout_Date) as integer) + 2) / 3), strftime('%Y', Payout_Date) || '-' || cast(strftime('%m', Payout_Date) as integer)) group by Item_Id"
        SqlStr = SqlStr & Sql_Convert(SqlPart)
        Rs = DB.QueryExt(SqlStr)
        CountB = Rs.RecordCount
        ReDim CurData2(CountB, 3)
        For i = 1 To CountB
            CurData2(i, 1) = Rs.Fields(0).Value
            CurData2(i, 2) = Rs.Fields(1).Value
            CurData2(i, 3) = Rs.Fields(2).Value
            Rs.MoveNext()
        Next

        ' The same query is run for the previous income period. CountA is reused here, so the
        ' current counts must later be read back from the array bounds.
        SqlPart = "select Item_Id, count(*) as Times, sum(Amt * Amount) as Total from M_Income where '"
        SqlStr = Sql_Convert(SqlPart) & Period(1, 2)
        SqlPart = "' in (strftime('%Y', Income_Date), strftime('%Y', Income_Date) || 'Q' || ((cast(strftime('%m', Income_Date) as integer) + 2) / 3), strftime('%Y', Income_Date) || '-' || cast(strftime('%m', Income_Date) as integer)) group by Item_Id"
        SqlStr = SqlStr & Sql_Convert(SqlPart)
        Rs = DB.QueryExt(SqlStr)
        CountA = Rs.RecordCount
        ReDim PreData1(CountA, 3)
        For i = 1 To CountA
            PreData1(i, 1) = Rs.Fields(0).Value
            PreData1(i, 2) = Rs.Fields(1).Value
            PreData1(i, 3) = Rs.Fields(2).Value
            Rs.MoveNext()
        Next

        SqlPart = "select Item_Id, count(*) as Times, sum(Amt * Amount) as Total from M_Payout where '"
        SqlStr = Sql_Convert(SqlPart) & Period(2, 2)
        SqlPart = "' in (strftime('%Y', Payout_Date), strftime('%Y', Payout_Date) || 'Q' || ((cast(strftime('%m', Payout_Date) as integer) + 2) / 3), strftime('%Y', Payout_Date) || '-' || cast(strftime('%m', Payout_Date) as integer)) group by Item_Id"
        SqlStr = SqlStr & Sql_Convert(SqlPart)
        Rs = DB.QueryExt(SqlStr)
        CountB = Rs.RecordCount
        ReDim PreData2(CountB, 3)
        For i = 1 To CountB
            PreData2(i, 1) = Rs.Fields(0).Value
            PreData2(i, 2) = Rs.Fields(1).Value
            PreData2(i, 3) = Rs.Fields(2).Value
            Rs.MoveNext()
        Next

        ' The counts come from the array bounds because CountA and CountB were overwritten by the
        ' previous-period queries.
        CurCount1 = UBound(CurData1, 1)
        CurCount2 = UBound(CurData2, 1)
        PreCount1 = UBound(PreData1, 1)
        PreCount2 = UBound(PreData2, 1)
        ' Income rows fill 1 to CurCount1 and payout rows follow them. The extra final row is
        ' never written and is dropped during compaction.
        ReDim Result(CurCount1 + CurCount2 + 1, 10)

        For i = 1 To CurCount1
            ' A linear search by Item_Id. If no match is found, the loop ends with j = PreCount1 +
            ' 1, so the test below means "found".
            For j = 1 To PreCount1
                If PreData1(j, 1) = CurData1(i, 1) Then
                    Exit For
                End If
            Next
            If j <= PreCount1 Then
                PreValue = PreData1(j, 3)
                ' A row is kept only when the total has risen. Equal or lower totals leave the row
                ' empty, and it is removed later.
                If PreValue < CurData1(i, 3) Then
                    Result(i, 1) = "" & CurData1(i, 1)
                    Result(i, 2) = Subject.GetSubjectViewText_S(CurData1(i, 1))
                    Result(i, 3) = ""
                    Result(i, 4) = PeriodName
                    Result(i, 5) = CurData1(i, 3)
                    Result(i, 6) = PreValue
                    Diff = Result(i, 5) - Result(i, 6)
                    ' With a nonzero previous total the rate is relative: 200 to 250 gives Diff 50
                    ' and Rate 0.25, shown as 25.0000%.
                    If Result(i, 6) <> 0 Then
                        Rate = Diff / Result(i, 6)
                    Else
                        Rate = Result(i, 5)
                    End If
                    Result(i, 7) = Diff
                    Result(i, 8) = "" & PeriodName & ""
                    Result(i, 9) = ""
                    ' Column 10 joins the subject text and the formatted previous, current,
                    ' difference and percentage values into one summary string.
                    Result(i, 10) = "" & Result(i, 2) & "" & PeriodName & "" & Format_Num(Result(i, 6), 4) & "" & PeriodName & "" & Format_Num(Result(i, 5), 4) & "" & PeriodName & "" & Format_Num(Diff, 4) & "" & FormatPercent(Rate, 4) & ""
                End If
            Else
                ' An item with no previous-period total is treated as rising from 0. Rate then
                ' falls back to the current amount itself, so 300 shows as 30000.0000%.
                Result(i, 1) = "" & CurData1(i, 1)
                Result(i, 2) = Subject.GetSubjectViewText_S(CurData1(i, 1))
                Result(i, 3) = ""
                Result(i, 4) = PeriodName
                Result(i, 5) = CurData1(i, 3)
                Result(i, 6) = 0
                Diff = Result(i, 5) - Result(i, 6)
                If Result(i, 6) <> 0 Then
                    Rate = Diff / Result(i, 6)
                Else
                    Rate = Result(i, 5)
                End If
                Result(i, 7) = Diff
                Result(i, 8) = "" & PeriodName & ""
                Result(i, 9) = ""
                Result(i, 10) = "" & Result(i, 2) & "" & PeriodName & "" & Format_Num(Result(i, 6), 4) & "" & PeriodName & "" & Format_Num(Result(i, 5), 4) & "" & Format_Num(Diff, 4) & "" & FormatPercent(Rate, 4) & ""
            End If
        Next

        ' Payout rows continue after the income rows. Row advances even when an item is skipped,
        ' which leaves an empty row that is dropped later.
        Row = CurCount1
        For i = 1 To CurCount2
            For j = 1 To PreCount2
                If PreData2(j, 1) = CurData2(i, 1) Then
                    Exit For
                End If
            Next
            Row = Row + 1
            If j <= PreCount2 Then
                PreValue = PreData2(j, 3)
                If PreValue < CurData2(i, 3) Then
                    Result(Row, 1) = "" & CurData2(i, 1)
                    Result(Row, 2) = Subject.GetSubjectViewText_S(CurData2(i, 1))
                    Result(Row, 3) = ""
                    Result(Row, 4) = PeriodName
                    Result(Row, 5) = CurData2(i, 3)
                    Result(Row, 6) = PreValue
                    Diff = Result(Row, 5) - Result(Row, 6)
                    If Result(Row, 6) <> 0 Then
                        Rate = Diff / Result(Row, 6)
                    Else
                        Rate = Result(Row, 5)
                    End If
                    Result(Row, 7) = Diff
                    Result(Row, 8) = "" & PeriodName & ""
                    Result(Row, 9) = ""
                    Result(Row, 10) = "" & Result(Row, 2) & "" & PeriodName & "" & Format_Num(Result(Row, 6), 4) & "" & PeriodName & "" & Format_Num(Result(Row, 5), 4) & "" & PeriodName & "" & Format_Num(Diff, 4) & "" & FormatPercent(Rate, 4) & ""
                End If
            Else
                Result(Row, 1) = "" & CurData2(i, 1)
                Result(Row, 2) = Subject.GetSubjectViewText_S(CurData2(i, 1))
                Result(Row, 3) = ""
                Result(Row, 4) = PeriodName
                Result(Row, 5) = CurData2(i, 3)
                Result(Row, 6) = 0
                Diff = Result(Row, 5) - Result(Row, 6)
                If Result(Row, 6) <> 0 Then
                    Rate = Diff / Result(Row, 6)
                Else
                    Rate = Result(Row, 5)
                End If
                Result(Row, 7) = Diff
                Result(Row, 8) = "" & PeriodName & ""
                Result(Row, 9) = ""
                Result(Row, 10) = "" & Result(Row, 2) & "" & PeriodName & "" & Format_Num(Result(Row, 6), 4) & "" & PeriodName & "" & Format_Num(Result(Row, 5), 4) & "" & Format_Num(Diff, 4) & "" & FormatPercent(Rate, 4) & ""
            End If
        Next

        ' Count the rows that have an Item_Id, so that TableData can be sized exactly.
        ResultCount = UBound(Result, 1)
        ValidCount = 0
        For i = 1 To ResultCount
            If Not IsEmptyValue(Result(i, 1)) Then
                ValidCount = ValidCount + 1
            End If
        Next

        ' Row 0 holds the headers and the kept rows are copied in order into rows 1 to ValidCount.
        ReDim TableData(ValidCount, 10)
        k = 1
        For i = 1 To ResultCount
            If Not IsEmptyValue(Result(i, 1)) Then
                For j = 1 To 10
                    TableData(k, j) = Result(i, j)
                Next
                k = k + 1
            End If
        Next
        For i = 1 To 10
            TableData(0, i) = Header(i)
        Next

        With Grid
            ' With no qualifying items the grid is cleared to zero rows, and only the headers are
            ' set.
            If ValidCount < 1 Then
                .RowCount = 0
            Else
                .RowCount = ValidCount
            End If
            .ColumnCount = 10
            For j = 0 To .ColumnCount - 1
                .Columns(j).HeaderCell.Value = TableData(0, j + 1)
            Next
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 1
                    CellValue = TableData(i + 1, j + 1)
                    ' Grid column j shows array column j + 1. Grid columns 4 to 6 hold the current
                    ' total, previous total and difference, and numeric values there are stored as
                    ' Double so the number formatting below applies to them.
                    If IsNumeric(CellValue) And (j >= 4 And j <= 6) Then
                        CellValue = CDbl(CellValue)
                    End If
                    .Rows(i).Cells(j).Value = CellValue
                Next
            Next
        End With

        ' Widths are set by column index; column 9 holds the long summary text and so gets the
        ' widest setting.
        With DgvSetting
            .DataGridViewColWidthSetting(Grid, 160, 0, -1)
            .DataGridViewColWidthSetting(Grid, 200, 1, -1)
            .DataGridViewColWidthSetting(Grid, 80, 2, -1)
            .DataGridViewColWidthSetting(Grid, 80, 3, -1)
            .DataGridViewColWidthSetting(Grid, 90, 4, -1)
            .DataGridViewColWidthSetting(Grid, 90, 5, -1)
            .DataGridViewColWidthSetting(Grid, 90, 6, -1)
            .DataGridViewColWidthSetting(Grid, 100, 7, -1)
            .DataGridViewColWidthSetting(Grid, 100, 8, -1)
            .DataGridViewColWidthSetting(Grid, 900, 9, -1)
            .DataGridViewFormatSetting(Grid, "", False, -1, "")
            .DataGridViewColFormat(Grid, "", 4, 6)
            .Set_Number_Right_Display(Grid, 4, 6)
            ' Column 6, the difference, is coloured red across every displayed row.
            .Data_Table_Set_Format_Color_Column(Grid, 6, 0, Grid.RowCount - 1, Color.Red)
        End With
    End Sub
End Class
