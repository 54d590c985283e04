' Builds a per-period comparison of 入金 and 出金 totals and their difference when CmdAnalysis is
' clicked, fills Controller_Grid with it and draws the same figures on Chart1. The checked period
' radio button decides the rows: years spanning both tables, the four quarters, twelve months or
' the three months of one quarter, or days 1 to 31, listed from the highest period number down.
' Each total is read from the shared Module_Main.RS recordset by filtering it to one period at a
' time, and the connection is dropped before the grid and chart are built. Only periods with some
' positive value reach the grid. The grid values are also copied into a header-plus-rows array
' that feeds three chart series, drawn as splines, as pies in three side-by-side areas, or as
' cylinder columns.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_I_P_Balance_Analysis
    Inherits Form

    ''' <summary>
    ''' Handles the analysis button. All the work runs inside one Try block, so a failure at any
    ''' step shows a message box, closes an open recordset, disconnects and ends the handler.
    ''' </summary>
    Private Sub Frm_Report_Chart_Click(ByVal sender As Object, ByVal e As Object) Handles CmdAnalysis.Click

        ' Balance_Array_1 is used from index 1 in both dimensions. Row j is one period; column 1
        ' holds its label, 2 the 入金 total, 3 the 出金 total and 4 their difference. Row 0 and column
        ' 0 stay empty, and the copy and grid code below skips them.
        Dim Balance_Array_1(0, 4)
        Dim X_Values() As Object
        Dim Values_1() As Object
        Dim Values_2() As Object
        Dim Values_3() As Object
        Dim Series_Names() As Object
        ' Row 0 holds the grid's column headers and rows 1 onward the grid values, so the chart
        ' code can take series names from row 0 and points from the remaining rows.
        Dim Chart_Data_Array(,) As Object
        Dim Select_Array(,) As Object

        Dim Data_Row_Upper As Object
        Dim Period_Name As Object
        Dim j As Object
        Dim i As Object
        Dim Max_Year_1, Min_Year_1, Max_Year_2, Min_Year_2 As Object
        Dim End_Year, Start_Year As Object
        Dim Period_Count As Object
        Dim Row_Upper, Column_Upper As Object
        Dim SQL_Check_Statement As Object

        Dim Selected_Row_List As String
        Dim Period_Value As Integer
        Dim Quarter_Text As String
        Dim Start_Month As Integer
        Dim k As Integer
        Dim Condition_Year_Array() As String
        Dim I_1 As Integer
        Dim GridPointValue As Object
        Dim Remove_Count As Integer
        Dim Series_Chart_Type As Object
        Dim Select_Type As Object

        Dim tmpLegend As Legend
        Dim tmpLegend_1 As Legend
        Dim tmpLegend_2 As Legend
        Dim Enable_3D As Boolean
        Dim ChartArea_0 As ChartArea
        Dim ChartArea_1 As ChartArea
        Dim ChartArea_2 As ChartArea
        Dim tmpSeriesFont As System.Drawing.Font
        Dim tmpChartFont As System.Drawing.Font
        Dim tmpChartFont_1 As System.Drawing.Font
        Dim MySeries1, MySeries2, MySeries3 As Series
        Dim tmpTitle As Title
        Dim tmpTitle_1 As Title
        Dim tmpTitle_2 As Title
        Dim ToolTip_Text As String
        Dim Label_ToolTip_Text As String
        Dim tmpColor As System.Drawing.Color
        Dim tmpGradientStyle As GradientStyle

        DataViewTable()

        If Rdo_Pie_Chart.Checked Then
            Select_Type = 2
        ElseIf Rdo_Line_Chart.Checked Then
            Select_Type = 3
        Else
            Select_Type = 1
        End If

        Try

            Dim Data_Grid As Object = Controller_Grid

            ' The form is cleared through its clear button handler and the grid format is reset
            ' before any query, so an early exit further down leaves no earlier result in the
            ' grid.
            Btn_Clear_Click(sender, e)

            Module_Main.Grid_Setting.Clear_Vsflexgrid_Format(Data_Grid, 1)

            If Rdo_Year.Checked Then

                ' The year range covers both tables: the MAX and MIN of 年度 are read from each. A
                ' value that is not numeric, such as the null an aggregate returns on an empty
                ' table, is ignored by the checks below.
                SQL_Check_Statement = "SELECT MAX(年度) FROM 入金"
                Module_Main.RS = Module_Main.DB_Operate.QueryExt(SQL_Check_Statement)
                Max_Year_1 = Module_Main.RS.Fields(0).Value

                SQL_Check_Statement = "SELECT MIN(年度) FROM 入金"
                Module_Main.RS = Module_Main.DB_Operate.QueryExt(SQL_Check_Statement)
                Min_Year_1 = Module_Main.RS.Fields(0).Value

                SQL_Check_Statement = "SELECT MAX(年度) FROM 出金"
                Module_Main.RS = Module_Main.DB_Operate.QueryExt(SQL_Check_Statement)
                Max_Year_2 = Module_Main.RS.Fields(0).Value

                SQL_Check_Statement = "SELECT MIN(年度) FROM 出金"
                Module_Main.RS = Module_Main.DB_Operate.QueryExt(SQL_Check_Statement)
                Min_Year_2 = Module_Main.RS.Fields(0).Value

                ' When neither table yields a numeric maximum there is nothing to chart. The
                ' recordset and connection are released and the handler ends with the grid already
                ' cleared.
                If Not IsNumeric(Max_Year_2) And Not IsNumeric(Max_Year_1) Then
                    Module_Main.RS.Close()
                    Module_Main.RS = Nothing
                    Module_Main.DB_Operate.DbDisconnect()
                    Exit Sub
                End If

                ' End_Year is the larger of the two maxima, or the only one that is numeric.
                If IsNumeric(Max_Year_2) And IsNumeric(Max_Year_1) Then
                    End_Year = Math.Max(Max_Year_2, Max_Year_1)
                ElseIf IsNumeric(Max_Year_2) Then
                    End_Year = Max_Year_2
                Else
                    End_Year = Max_Year_1
                End If

                ' Start_Year is chosen the same way from the minima, taking the smaller one when
                ' both are numeric.
                If IsNumeric(Min_Year_2) And IsNumeric(Min_Year_1) Then
                    Start_Year = Math.Min(Min_Year_2, Min_Year_1)
                ElseIf IsNumeric(Min_Year_2) Then
                    Start_Year = Min_Year_2
                Else
                    Start_Year = Min_Year_1
                End If

                ' Inclusive count of years. With years running from 10 to 12, Period_Count is 12 -
                ' 10 + 1 = 3.
                Period_Count = End_Year - Start_Year + 1

                ' ReDim discards the earlier contents. An upper bound of Period_Count gives rows 0
                ' to Period_Count, of which only 1 to Period_Count are filled.
                ReDim Balance_Array_1(Period_Count, 4)

                SQL_Check_Statement = Year_SQL(1)
                Module_Main.RS = Module_Main.DB_Operate.QueryExt(SQL_Check_Statement)

                ' Rows run from the newest year down: j = 1 is End_Year, j = 2 is End_Year - 1,
                ' and so on. With End_Year 12 and three periods, the labels are 12年度, 11年度 and
                ' 10年度.
                For j = 1 To Period_Count
                    Period_Name = End_Year - (j - 1)
                    Balance_Array_1(j, 1) = Period_Name & "年度"
                    ' Setting Filter on the ADO recordset narrows it to the rows of this year and
                    ' replaces the filter from the previous pass. EOF right after filtering means
                    ' no row matched, so the period's total is 0. Otherwise the total is taken
                    ' from the second field of the matching row.
                    Module_Main.RS.Filter = "年度=" & Period_Name
                    If Not Module_Main.RS.EOF Then
                        Balance_Array_1(j, 2) = Module_Main.RS.Fields(1).Value
                    Else
                        Balance_Array_1(j, 2) = 0
                    End If
                Next

                ' The second query fills column 3 for the same periods in the same order, so row j
                ' of columns 2 and 3 refers to the same year.
                SQL_Check_Statement = Year_SQL(2)
                Module_Main.RS = Module_Main.DB_Operate.QueryExt(SQL_Check_Statement)

                For j = 1 To Period_Count
                    Period_Name = End_Year - (j - 1)
                    Module_Main.RS.Filter = "年度=" & Period_Name
                    If Not Module_Main.RS.EOF Then
                        Balance_Array_1(j, 3) = Module_Main.RS.Fields(1).Value
                    Else
                        Balance_Array_1(j, 3) = 0
                    End If
                Next

                ' Column 4 is column 2 minus column 3. For 500 in and 800 out it is -300, the only
                ' kind of value in the table that is computed here rather than read.
                For j = 1 To Period_Count
                    Balance_Array_1(j, 4) = Balance_Array_1(j, 2) - Balance_Array_1(j, 3)
                Next

            ElseIf Rdo_Quarter.Checked Then

                ' The quarter branch has four rows, labelled 4季度 down to 1季度, each filtered on 季度
                ' in the same way as the year branch.
                Period_Count = 4

                ReDim Balance_Array_1(Period_Count, 4)

                SQL_Check_Statement = Quarter_SQL(1)
                Module_Main.RS = Module_Main.DB_Operate.QueryExt(SQL_Check_Statement)

                For j = 1 To Period_Count
                    Period_Name = Period_Count - (j - 1)
                    Balance_Array_1(j, 1) = Period_Name & "季度"
                    Module_Main.RS.Filter = "季度=" & Period_Name
                    If Not Module_Main.RS.EOF Then
                        Balance_Array_1(j, 2) = Module_Main.RS.Fields(1).Value
                    Else
                        Balance_Array_1(j, 2) = 0
                    End If
                Next

                SQL_Check_Statement = Quarter_SQL(2)
                Module_Main.RS = Module_Main.DB_Operate.QueryExt(SQL_Check_Statement)

                For j = 1 To Period_Count
                    Period_Name = Period_Count - (j - 1)
                    Module_Main.RS.Filter = "季度=" & Period_Name
                    If Not Module_Main.RS.EOF Then
                        Balance_Array_1(j, 3) = Module_Main.RS.Fields(1).Value
                    Else
                        Balance_Array_1(j, 3) = 0
                    End If
                Next

                For j = 1 To Period_Count
                    Balance_Array_1(j, 4) = Balance_Array_1(j, 2) - Balance_Array_1(j, 3)
                Next

            ElseIf Rdo_Month.Checked Then

                ' Without a numeric value in Cmb_Quarter, all twelve months are listed. With
                ' quarter q, only three months are listed, and Start_Month is the month before the
                ' first one. For example, q = 2 gives Start_Month 3.
                Start_Month = 0
                Quarter_Text = Cmb_Quarter.Text

                If Not IsNumeric(Quarter_Text) Then
                    Period_Count = 12
                Else
                    Period_Count = 3
                    Start_Month = 3 * (Quarter_Text - 1)
                End If

                Period_Value = Start_Month

                ReDim Balance_Array_1(Period_Count, 4)

                SQL_Check_Statement = Month_SQL(1)
                Module_Main.RS = Module_Main.DB_Operate.QueryExt(SQL_Check_Statement)

                ' Period_Value starts one past the last month and is decremented before each use.
                ' For q = 2 it is 3 + 4 = 7, which gives months 6, 5 and 4. With no quarter it is
                ' 0 + 13 = 13, which gives 12 down to 1.
                Period_Value = Period_Value + (Period_Count + 1)

                For j = 1 To Period_Count
                    Period_Value = Period_Value - 1
                    Period_Name = Period_Value
                    Balance_Array_1(j, 1) = Period_Name & "月"
                    Module_Main.RS.Filter = "月=" & Period_Name
                    If Not Module_Main.RS.EOF Then
                        Balance_Array_1(j, 2) = Module_Main.RS.Fields(1).Value
                    Else
                        Balance_Array_1(j, 2) = 0
                    End If
                Next

                ' Period_Value is reset so that the 出金 loop walks the same months in the same
                ' order as the 入金 loop. Without this reset, the second loop would start below the
                ' first and the rows would be misaligned.
                Period_Value = Start_Month

                SQL_Check_Statement = Month_SQL(2)
                Module_Main.RS = Module_Main.DB_Operate.QueryExt(SQL_Check_Statement)

                Period_Value = Period_Value + (Period_Count + 1)

                For j = 1 To Period_Count
                    Period_Value = Period_Value - 1
                    Period_Name = Period_Value
                    Module_Main.RS.Filter = "月=" & Period_Name
                    If Not Module_Main.RS.EOF Then
                        Balance_Array_1(j, 3) = Module_Main.RS.Fields(1).Value
                    Else
                        Balance_Array_1(j, 3) = 0
                    End If
                Next

                For j = 1 To Period_Count
                    Balance_Array_1(j, 4) = Balance_Array_1(j, 2) - Balance_Array_1(j, 3)
                Next

            ElseIf Rdo_Day.Checked Then

                ' The day branch always has 31 rows, 31日 down to 1日, each filtered on 日.
                Period_Count = 31

                ReDim Balance_Array_1(Period_Count, 4)

                SQL_Check_Statement = Day_SQL(1)
                Module_Main.RS = Module_Main.DB_Operate.QueryExt(SQL_Check_Statement)

                For j = 1 To Period_Count
                    Period_Name = Period_Count - (j - 1)
                    Balance_Array_1(j, 1) = Period_Name & "日"
                    Module_Main.RS.Filter = "日=" & Period_Name
                    If Not Module_Main.RS.EOF Then
                        Balance_Array_1(j, 2) = Module_Main.RS.Fields(1).Value
                    Else
                        Balance_Array_1(j, 2) = 0
                    End If
                Next

                SQL_Check_Statement = Day_SQL(2)
                Module_Main.RS = Module_Main.DB_Operate.QueryExt(SQL_Check_Statement)

                For j = 1 To Period_Count
                    Period_Name = Period_Count - (j - 1)
                    Module_Main.RS.Filter = "日=" & Period_Name
                    If Not Module_Main.RS.EOF Then
                        Balance_Array_1(j, 3) = Module_Main.RS.Fields(1).Value
                    Else
                        Balance_Array_1(j, 3) = 0
                    End If
                Next

                For j = 1 To Period_Count
                    Balance_Array_1(j, 4) = Balance_Array_1(j, 2) - Balance_Array_1(j, 3)
                Next

            End If

            ' Only the recordset currently held in Module_Main.RS is closed here. From this point
            ' on, only Balance_Array_1 is used, so the connection is dropped before the grid and
            ' chart work starts.
            Module_Main.RS.Close()
            Module_Main.RS = Nothing
            Module_Main.DB_Operate.DbDisconnect()

            ReDim Select_Array(0, 4)
            Selected_Row_List = ""

            ' A period is kept when any of its three numeric columns is positive; multiplying by 1
            ' forces a numeric comparison. A row with 0 in, 0 out and balance 0 is dropped. A row
            ' with 0 in and 200 out is kept because of its 出金 column.
            For j = 1 To UBound(Balance_Array_1)
                For k = 2 To 4
                    If Balance_Array_1(j, k) * 1 > 0 Then
                        Selected_Row_List &= j & ","
                        ' One positive column is enough. Leaving the inner loop here stops the
                        ' same row number from being appended once for each positive column.
                        Exit For
                    End If
                Next
            Next

            ' Selected_Row_List ends with a comma, such as "1,3,". It is trimmed to "1,3" and
            ' split, and each listed row is copied, with all five columns, into Select_Array from
            ' row 1 onward. When no row is kept, Select_Array stays as the single empty row 0 set
            ' above.
            If Not Module_Function.Is_Empty(Selected_Row_List) Then

                Selected_Row_List = Mid(Selected_Row_List, 1, Len(Selected_Row_List) - 1)
                Condition_Year_Array = Split(Selected_Row_List, ",")

                ReDim Select_Array(UBound(Condition_Year_Array) + 1, 4)

                For j = 0 To UBound(Condition_Year_Array)
                    For I_1 = 0 To 4
                        ' Condition_Year_Array holds the row numbers as strings. They are
                        ' converted implicitly when used as the first index into Balance_Array_1.
                        Select_Array(j + 1, I_1) = Balance_Array_1(Condition_Year_Array(j), I_1)
                    Next
                Next

            End If

            With Data_Grid

                ' Row_Upper is the number of kept periods, and Column_Upper is 3. This gives four
                ' grid columns, period, 入金, 出金 and 残高, which map to Select_Array columns 1 to 4.
                Row_Upper = UBound(Select_Array, 1)
                Column_Upper = UBound(Select_Array, 2) - 1

                ReDim Chart_Data_Array(Row_Upper, Column_Upper)

                .RowCount = Row_Upper
                .ColumnCount = Column_Upper + 1

                .Columns(0).HeaderCell.Value = "期間"
                .Columns(1).HeaderCell.Value = "入金"
                .Columns(2).HeaderCell.Value = "出金"
                .Columns(3).HeaderCell.Value = "残高"

                ' The headers are stored in row 0 of Chart_Data_Array so that they later become
                ' the series names.
                For j = 0 To .ColumnCount - 1
                    Chart_Data_Array(0, j) = .Columns(j).HeaderCell.Value
                Next

                For j = 0 To .RowCount - 1
                    For i = 0 To .ColumnCount - 1

                        ' Grid row j takes Select_Array row j + 1, and grid column i takes column
                        ' i + 1, skipping the unused index 0 in both dimensions.
                        GridPointValue = Select_Array(j + 1, i + 1)

                        ' The label column (i = 0) keeps its text. Numeric values in the other
                        ' columns are converted to Double, so the grid and the chart both receive
                        ' numbers.
                        If IsNumeric(GridPointValue) And i >= 1 Then
                            GridPointValue = CDbl(GridPointValue)
                        End If

                        .Rows(j).Cells(i).Value = GridPointValue

                        ' The same value is written one row lower in Chart_Data_Array, beneath the
                        ' header row.
                        Chart_Data_Array(j + 1, i) = GridPointValue
                    Next
                Next

            End With

            With Module_Main.Grid_Setting

                ' The formatting helpers are applied to column 0, the period label, and separately
                ' to columns 1 to ColumnCount - 1, the numeric columns.
                .Set_Display_Column_Width(Data_Grid, 0, 80)
                .Get_Sum_At_End_Row(Data_Grid, 1, Data_Grid.ColumnCount - 1)

                For j = 1 To Data_Grid.ColumnCount - 1
                    .Set_Display_Column_Width(Data_Grid, j, 100)
                Next

                For j = 1 To Data_Grid.ColumnCount - 1
                    .DataGridViewColFormat(Data_Grid, "#,##0", j, -1)
                Next

                .DataGridViewFormatSetting(Data_Grid, "0", False, -1, "N0")
                .Data_Table_Set_Format_CRB_For_Cell(Data_Grid, "残高", 0, False)
                .Set_Number_Right_Display(Data_Grid, 1, Data_Grid.ColumnCount - 1)
                ' Column 3 is the 入金 minus 出金 column, the only one computed as a difference.
                .setFuValueCellColorDataTable(Data_Grid, 3, -1, "Red")

            End With

            ' A grid with a single row is treated as having nothing to chart. Every chart area and
            ' title is removed, and the handler ends before any series is built. Remove_Count is
            ' read once, because Count drops with each RemoveAt(0).
            If Data_Grid.RowCount = 1 Then

                Remove_Count = Chart1.ChartAreas.Count
                For j = 0 To Remove_Count - 1
                    Chart1.ChartAreas.RemoveAt(0)
                Next

                Remove_Count = Chart1.Titles.Count
                For j = 0 To Remove_Count - 1
                    Chart1.Titles.RemoveAt(0)
                Next

                Exit Sub
            End If

            With Chart1

                ' Data_Row_Upper equals the number of kept periods. Index 0 of each array below is
                ' the header row, and indexes 1 onward hold the data.
                Data_Row_Upper = UBound(Chart_Data_Array, 1)

                ReDim X_Values(Data_Row_Upper)
                ReDim Values_1(Data_Row_Upper)
                ReDim Values_2(Data_Row_Upper)
                ReDim Values_3(Data_Row_Upper)

                For j = 0 To Data_Row_Upper
                    X_Values(j) = Chart_Data_Array(j, 0)
                    Values_1(j) = Chart_Data_Array(j, 1)
                    Values_2(j) = Chart_Data_Array(j, 2)
                    Values_3(j) = Chart_Data_Array(j, 3)
                Next

                ' The series names are the headers 入金, 出金 and 残高 taken from row 0.
                ReDim Series_Names(2)
                Series_Names(0) = Chart_Data_Array(0, 1)
                Series_Names(1) = Chart_Data_Array(0, 2)
                Series_Names(2) = Chart_Data_Array(0, 3)

                ' Chart areas, titles, series and legends are each cleared before being rebuilt,
                ' so repeated clicks do not stack old elements on the chart.
                .ChartAreas.Clear()

                tmpSeriesFont = New System.Drawing.Font("Arial", 10, FontStyle.Bold)

                ChartArea_0 = New ChartArea("ChartArea1")

                If Chk_3D.Checked Then
                    Enable_3D = True
                Else
                    Enable_3D = False
                End If

                .ChartAreas.Add(ChartArea_0)

                ' Color.FromName("Control") resolves the system control colour by its known-colour
                ' name.
                .BackColor = Color.FromName("Control")
                .BackSecondaryColor = Color.White
                .BackImageTransparentColor = Color.White
                .BorderlineColor = Color.ForestGreen
                .BorderlineDashStyle = ChartDashStyle.Solid
                .BorderlineWidth = 2

                tmpColor = Color.FromName("AliceBlue")
                tmpGradientStyle = GradientStyle.HorizontalCenter

                ' Pie areas get a transparent background with no gradient. The other chart types
                ' use an AliceBlue background with a horizontal-centre gradient.
                If Rdo_Pie_Chart.Checked Then
                    tmpColor = Color.Transparent
                    tmpGradientStyle = GradientStyle.None
                End If

                .ChartAreas("ChartArea1").BackColor = tmpColor
                .ChartAreas("ChartArea1").BackGradientStyle = tmpGradientStyle
                .ChartAreas("ChartArea1").AxisX.IsMarginVisible = True
                .ChartAreas("ChartArea1").Area3DStyle.Enable3D = Enable_3D
                .ChartAreas("ChartArea1").AxisX.IsLabelAutoFit = False

                .Titles.Clear()

                tmpChartFont = New System.Drawing.Font("Arial", 16, FontStyle.Bold)

                ' In pie mode this title is renamed to 入金 and docked in ChartArea1, where it
                ' becomes the caption of the first pie.
                tmpTitle = New Title("収支比較", Docking.Top, tmpChartFont, Color.Red)
                .Titles.Add(tmpTitle)

                If Rdo_Pie_Chart.Checked Then

                    tmpTitle.Text = "入金"
                    tmpTitle.IsDockedInsideChartArea = True
                    tmpTitle.DockedToChartArea = "ChartArea1"

                    ' Pie mode builds three areas, one for each series. Each area gets the same
                    ' background, gradient and 3D setting as ChartArea1.
                    ChartArea_1 = New ChartArea("ChartArea2")
                    .ChartAreas.Add(ChartArea_1)

                    .ChartAreas("ChartArea2").BackColor = tmpColor
                    .ChartAreas("ChartArea2").BackGradientStyle = tmpGradientStyle
                    .ChartAreas("ChartArea2").AxisX.IsMarginVisible = True
                    .ChartAreas("ChartArea2").Area3DStyle.Enable3D = Enable_3D
                    .ChartAreas("ChartArea2").AlignmentOrientation = AreaAlignmentOrientations.Vertical

                    tmpTitle_1 = New Title("出金", Docking.Top, tmpChartFont, Color.Red)
                    .Titles.Add(tmpTitle_1)
                    tmpTitle_1.IsDockedInsideChartArea = True
                    tmpTitle_1.DockedToChartArea = "ChartArea2"

                    .ChartAreas("ChartArea2").AlignmentOrientation = AreaAlignmentOrientations.Horizontal

                    ChartArea_2 = New ChartArea("ChartArea3")
                    .ChartAreas.Add(ChartArea_2)

                    .ChartAreas("ChartArea3").BackColor = tmpColor
                    .ChartAreas("ChartArea3").BackGradientStyle = tmpGradientStyle
                    .ChartAreas("ChartArea3").AxisX.IsMarginVisible = True
                    .ChartAreas("ChartArea3").Area3DStyle.Enable3D = Enable_3D
                    .ChartAreas("ChartArea3").AlignmentOrientation = AreaAlignmentOrientations.Vertical

                    tmpTitle_2 = New Title("残高", Docking.Top, tmpChartFont, Color.Red)
                    .Titles.Add(tmpTitle_2)
                    tmpTitle_2.IsDockedInsideChartArea = True
                    tmpTitle_2.DockedToChartArea = "ChartArea3"

                    .ChartAreas("ChartArea3").AlignmentOrientation = AreaAlignmentOrientations.Horizontal

                    ' Positions are percentages of the chart. The three areas are 32 wide, at X =
                    ' 1.5, 33.5 and 65.5, so each one starts where the previous one ends (1.5 + 32
                    ' = 33.5, 33.5 + 32 = 65.5) and the last ends at 97.5. Each title occupies the
                    ' top 10 of its area at the same X.
                    .ChartAreas("ChartArea1").Position.X = 1.5
                    .ChartAreas("ChartArea1").Position.Y = 5
                    .ChartAreas("ChartArea1").Position.Width = 32
                    .ChartAreas("ChartArea1").Position.Height = 90
                    .ChartAreas("ChartArea1").InnerPlotPosition.X = 1.5
                    .ChartAreas("ChartArea1").InnerPlotPosition.Y = 20
                    .ChartAreas("ChartArea1").InnerPlotPosition.Width = 80
                    .ChartAreas("ChartArea1").InnerPlotPosition.Height = 80

                    tmpTitle.Position.Auto = False
                    tmpTitle.Position.X = 1.5
                    tmpTitle.Position.Y = 5
                    tmpTitle.Position.Width = 32
                    tmpTitle.Position.Height = 10

                    .ChartAreas("ChartArea2").Position.X = 33.5
                    .ChartAreas("ChartArea2").Position.Y = 5
                    .ChartAreas("ChartArea2").Position.Width = 32
                    .ChartAreas("ChartArea2").Position.Height = 90
                    .ChartAreas("ChartArea2").InnerPlotPosition.X = 1.5
                    .ChartAreas("ChartArea2").InnerPlotPosition.Y = 20
                    .ChartAreas("ChartArea2").InnerPlotPosition.Width = 80
                    .ChartAreas("ChartArea2").InnerPlotPosition.Height = 80

                    tmpTitle_1.Position.X = 33.5
                    tmpTitle_1.Position.Y = 5
                    tmpTitle_1.Position.Width = 32
                    tmpTitle_1.Position.Height = 10

                    .ChartAreas("ChartArea3").Position.X = 65.5
                    .ChartAreas("ChartArea3").Position.Y = 5
                    .ChartAreas("ChartArea3").Position.Width = 32
                    .ChartAreas("ChartArea3").Position.Height = 90
                    .ChartAreas("ChartArea3").InnerPlotPosition.X = 1.5
                    .ChartAreas("ChartArea3").InnerPlotPosition.Y = 20
                    .ChartAreas("ChartArea3").InnerPlotPosition.Width = 80
                    .ChartAreas("ChartArea3").InnerPlotPosition.Height = 80

                    tmpTitle_2.Position.X = 65.5
                    tmpTitle_2.Position.Y = 5
                    tmpTitle_2.Position.Width = 32
                    tmpTitle_2.Position.Height = 10

                End If

                ' All three series share the chart type chosen below, and their names come from
                ' Series_Names.
                .Series.Clear()

                MySeries1 = New Series(CStr(Series_Names(0)))
                MySeries2 = New Series(CStr(Series_Names(1)))
                MySeries3 = New Series(CStr(Series_Names(2)))

                If Rdo_Line_Chart.Checked Then

                    ' Line mode draws smooth spline curves 4 pixels wide, in red, blue and green.
                    Series_Chart_Type = SeriesChartType.Spline

                    With MySeries1
                        .BorderWidth = 4
                        .Color = Color.Red
                    End With

                    With MySeries2
                        .BorderWidth = 4
                        .Color = Color.Blue
                    End With

                    With MySeries3
                        .BorderWidth = 4
                        .Color = Color.Green
                    End With

                ElseIf Rdo_Pie_Chart.Checked Then

                    ' Each pie series is bound to its own area, so each pie shows one measure
                    ' split across the kept periods.
                    Series_Chart_Type = SeriesChartType.Pie

                    With MySeries1
                        .BorderWidth = 1
                        .Color = Color.SkyBlue
                        .ChartArea = "ChartArea1"
                    End With

                    With MySeries2
                        .BorderWidth = 1
                        .Color = Color.Green
                        .ChartArea = "ChartArea2"
                    End With

                    With MySeries3
                        .BorderWidth = 1
                        .Color = Color.Pink
                        .ChartArea = "ChartArea3"
                    End With

                    ' PieLabelStyle, PieDrawingStyle and DrawingStyle are custom properties of the
                    ' charting library, set through the series indexer.
                    MySeries1("PieLabelStyle") = "Inside"
                    MySeries1("PieDrawingStyle") = "Concave"
                    MySeries2("PieLabelStyle") = "Inside"
                    MySeries2("PieDrawingStyle") = "Concave"
                    MySeries3("PieLabelStyle") = "Inside"
                    MySeries3("PieDrawingStyle") = "Concave"

                Else

                    ' Any selection other than line or pie falls back to columns drawn with the
                    ' Cylinder style.
                    Series_Chart_Type = SeriesChartType.Column

                    MySeries1("DrawingStyle") = "Cylinder"
                    MySeries2("DrawingStyle") = "Cylinder"
                    MySeries3("DrawingStyle") = "Cylinder"

                    With MySeries1
                        .BorderWidth = 1
                        .Color = Color.YellowGreen
                    End With

                    With MySeries2
                        .BorderWidth = 1
                        .Color = Color.Blue
                    End With

                    With MySeries3
                        .BorderWidth = 1
                        .Color = Color.Purple
                    End With

                End If

                ' Cursor selection, zoom and the inside scrollbar let the user select and zoom
                ' into a range of the X axis. They are set only on ChartArea1 and are left out in
                ' pie mode.
                If Not Rdo_Pie_Chart.Checked Then
                    .ChartAreas("ChartArea1").CursorX.IsUserEnabled = True
                    .ChartAreas("ChartArea1").CursorX.IsUserSelectionEnabled = True
                    .ChartAreas("ChartArea1").AxisX.ScaleView.Zoomable = True
                    .ChartAreas("ChartArea1").AxisX.ScrollBar.IsPositionedInside = True
                    .ChartAreas("ChartArea1").AxisX.ScrollBar.BackColor = Color.White
                    .ChartAreas("ChartArea1").AxisX.ScrollBar.ButtonColor = Color.LightGreen
                    .ChartAreas("ChartArea1").AxisX.ScrollBar.LineColor = Color.DarkGreen
                End If

                ' Every series uses the chosen chart type and shows its values as red labels in
                ' the bold Arial 10 font created above.
                With MySeries1
                    .ChartType = Series_Chart_Type
                    .XValueType = ChartValueType.Auto
                    .Font = tmpSeriesFont
                    .IsValueShownAsLabel = True
                    .LabelForeColor = Color.Red
                    .IsVisibleInLegend = True
                End With

                With MySeries2
                    .ChartType = Series_Chart_Type
                    .XValueType = ChartValueType.Auto
                    .Font = tmpSeriesFont
                    .IsValueShownAsLabel = True
                    .LabelForeColor = Color.Red
                    .IsVisibleInLegend = True
                End With

                With MySeries3
                    .ChartType = Series_Chart_Type
                    .XValueType = ChartValueType.Auto
                    .Font = tmpSeriesFont
                    .IsValueShownAsLabel = True
                    .LabelForeColor = Color.Red
                    .IsVisibleInLegend = True
                End With

                tmpLegend = New Legend("Legend1")
                tmpLegend_1 = New Legend("Legend2")
                tmpLegend_2 = New Legend("Legend3")

                tmpChartFont_1 = New System.Drawing.Font("Arial", 9, FontStyle.Regular)

                ' Pie mode gets one legend per area, each docked inside its own area at X = 25,
                ' 58.5 and 89. The other modes share Legend1, docked to the right of ChartArea1 as
                ' a column.
                If Rdo_Pie_Chart.Checked Then

                    .Legends.Clear()
                    .Legends.Add(tmpLegend)
                    .Legends.Add(tmpLegend_1)
                    .Legends.Add(tmpLegend_2)

                    MySeries1.Legend = "Legend1"
                    MySeries2.Legend = "Legend2"
                    MySeries3.Legend = "Legend3"

                    tmpLegend.IsDockedInsideChartArea = True
                    tmpLegend.DockedToChartArea = "ChartArea1"
                    tmpLegend.BackColor = Color.Transparent
                    tmpLegend.Position.X = 25
                    tmpLegend.Position.Y = 10
                    tmpLegend.Position.Width = 8
                    tmpLegend.Position.Height = 80
                    tmpLegend.Font = tmpChartFont_1

                    tmpLegend_1.IsDockedInsideChartArea = True
                    tmpLegend_1.DockedToChartArea = "ChartArea2"
                    tmpLegend_1.Alignment = StringAlignment.Near
                    tmpLegend_1.BackColor = Color.Transparent
                    tmpLegend_1.Position.X = 58.5
                    tmpLegend_1.Position.Y = 10
                    tmpLegend_1.Position.Width = 8
                    tmpLegend_1.Position.Height = 80
                    tmpLegend_1.Font = tmpChartFont_1

                    tmpLegend_2.IsDockedInsideChartArea = True
                    tmpLegend_2.DockedToChartArea = "ChartArea3"
                    tmpLegend_2.Alignment = StringAlignment.Near
                    tmpLegend_2.BackColor = Color.Transparent
                    tmpLegend_2.Position.X = 89
                    tmpLegend_2.Position.Y = 10
                    tmpLegend_2.Position.Width = 8
                    tmpLegend_2.Position.Height = 80
                    tmpLegend_2.Font = tmpChartFont_1

                Else

                    .Legends.Clear()
                    .Legends.Add(tmpLegend)

                    MySeries1.Legend = "Legend1"
                    MySeries2.Legend = "Legend1"
                    MySeries3.Legend = "Legend1"

                    tmpLegend.IsDockedInsideChartArea = True
                    tmpLegend.DockedToChartArea = "ChartArea1"
                    tmpLegend.LegendStyle = LegendStyle.Column
                    tmpLegend.Docking = Docking.Right
                    tmpLegend.Alignment = StringAlignment.Near
                    tmpLegend.InsideChartArea = "ChartArea1"
                    tmpLegend.BackColor = Color.Transparent

                End If

                ' Points start at index 1 to skip the header row. Each X value is the period
                ' label, such as 12年度, and each Y value is the matching grid number.
                For j = 1 To Data_Row_Upper
                    MySeries1.Points.AddXY(X_Values(j), Values_1(j))
                    MySeries2.Points.AddXY(X_Values(j), Values_2(j))
                    MySeries3.Points.AddXY(X_Values(j), Values_3(j))
                Next

                .Series.Add(MySeries1)
                .Series.Add(MySeries2)
                .Series.Add(MySeries3)

                ' N0 shows the labels as whole numbers with group separators, matching the grid's
                ' #,##0 format.
                MySeries1.LabelFormat = "N0"
                MySeries2.LabelFormat = "N0"
                MySeries3.LabelFormat = "N0"

                ' #SERIESNAME, #VALX and #VAL{N0} are charting keywords replaced for each point
                ' with the series name, the X label and the value in N0 format. The label tooltip
                ' leaves out the series name.
                ToolTip_Text = "#SERIESNAME #VALX: #VAL{N0}"
                Label_ToolTip_Text = "#VALX: #VAL{N0}"

                With MySeries1
                    .ToolTip = ToolTip_Text
                    ' Legend tooltips are set only in pie mode.
                    If Rdo_Pie_Chart.Checked Then
                        .LegendToolTip = ToolTip_Text
                    End If
                    .LabelToolTip = Label_ToolTip_Text
                End With

                With MySeries2
                    .ToolTip = ToolTip_Text
                    If Rdo_Pie_Chart.Checked Then
                        .LegendToolTip = ToolTip_Text
                    End If
                    .LabelToolTip = Label_ToolTip_Text
                End With

                With MySeries3
                    .ToolTip = ToolTip_Text
                    If Rdo_Pie_Chart.Checked Then
                        .LegendToolTip = ToolTip_Text
                    End If
                    .LabelToolTip = Label_ToolTip_Text
                End With

            End With

        Catch ex As Exception
            ' Any error is reported in a message box. The recordset is closed only if it exists
            ' and its State is not 0, meaning not already closed. The connection is then dropped
            ' and the handler ends.
            MsgBox("Error chart: " & ex.Message, MsgBoxStyle.Exclamation, "Error Message")

            If Module_Main.RS IsNot Nothing AndAlso Module_Main.RS.State <> 0 Then
                Module_Main.RS.Close()
                Module_Main.RS = Nothing
            End If
            Module_Main.DB_Operate.DbDisconnect()

            Exit Sub

        End Try

    End Sub

End Class
