' Builds a withdrawal summary from two database queries and shows it both in the DataView grid and
' in the DataPivotChart. The first query returns detail rows, which are copied into an in-memory
' array. The second query returns one group key per row for the grouping chosen by the radio
' buttons. Amounts from the detail rows are then summed under each key, split by whether column 3
' is empty. The grid gets a totals row. The chart is rebuilt either as one series
' (transfer-account grouping) or as three series: columns, splines, or three side-by-side pies.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_Bank_Withdraw_Analysis
    Inherits System.Windows.Forms.Form

    '================================================!!!!!
    Private Sub Show_Withdraw_Analysis(Optional ByVal d As String = "")
        '================================================!!!!!
        Dim series1Values() As Object
        Dim series2Values() As Object
        Dim series3Values() As Object
        Dim lastIndex As Object
        Dim xValues() As Object
        Dim seriesNames() As Object
        Dim lastField As Object
        Dim grid As Object
        Dim i As Object
        Dim j As Object
        Dim lastRow As Object
        Dim lastSourceRow As Object
        Dim firstQuery As Object
        Dim secondQuery As Object
        Dim sourceData(,) As Object
        Dim keyColumn As Integer
        Dim sumColumn1 As Double
        Dim sumColumn2 As Double
        Dim sumColumn3 As Double
        Dim areaColor As Color
        Dim areaGradient As GradientStyle
        Dim cellValue As Object
        Dim totalLabel As Object
        Dim firstColumnWidth As Integer
        Dim itemCount As Integer
        Dim chartType As Object
        Dim singleChartType As Object
        Dim areaCount As Object
        Dim enable3D As Boolean
        Dim singleEnable3D As Boolean
        Dim labelFont As Font
        Dim titleFont As Font
        Dim legendFont As Font
        Dim singleLabelFont As Font
        Dim singleTitleFont As Font
        Dim areaMain As ChartArea
        Dim areaSecond As ChartArea
        Dim areaThird As ChartArea
        Dim singleArea As ChartArea
        Dim titleMain As Title
        Dim titleSecond As Title
        Dim titleThird As Title
        Dim singleTitle As Title
        Dim legendMain As Legend
        Dim legendSecond As Legend
        Dim legendThird As Legend
        Dim singleLegend As Legend
        Dim series1 As Series
        Dim series2 As Series
        Dim series3 As Series
        Dim singleSeries As Series
        Dim toolTipText As String
        Dim labelToolTipText As String
        Dim singleToolTip As String
        Dim singleLabelToolTip As String
        Dim fieldStart As Object

        Dim startIndex As Integer = 0
        ' Four header cells, one per tableData column: group key, first amount, second amount,
        ' difference.
        Dim headers(3) As Object
        Dim filterText As Object = ""
        Dim orderText As Object = ""
        Dim nameText As Object = ""
        Dim periodText As Object = ""
        Dim reportType As Object = 1

        DataViewTable()

        ' Starts as a single empty row. If the first query returns no rows, UBound and the
        ' empty-row test further down still have a valid row 0 to work on.
        Dim tableData(0, 3) As Object
        Dim viewMode As Object
        If rbBiscuit.Checked Then
            viewMode = 2
        ElseIf rbCurve.Checked Then
            viewMode = 3
        Else
            viewMode = 1
        End If

        ' Any exception thrown from here to the end, including database, conversion or chart
        ' errors, goes to the message box in the Catch block.
        Try
            ' Maps the selected grouping to reportType 1 to 8, with 1 as the fallback when no
            ' other button is checked. The later Select Case, the grid column count and the choice
            ' between the single-series and three-series chart all branch on this value.
            If rbBankNameAnalysis.Checked Then
                reportType = 5
            ElseIf rbSaveTypeAnalysis.Checked Then
                reportType = 2
            ElseIf rbCardNoAnalysis.Checked Then
                reportType = 3
            ElseIf rbCardTypeAnalysis.Checked Then
                reportType = 4
            ElseIf rbFamilyMemberAnalysis.Checked Then
                reportType = 6
            ElseIf rbTransferAccountNoAnalysis.Checked Then
                reportType = 7
            ElseIf rbOperateTypeAnalysis.Checked Then
                reportType = 8
            Else
                reportType = 1
            End If

            grid = DataView
            ' Both queries use the same SQL text from GetSqlStr with the Get_Bank_Statistic filter
            ' appended. As a result, the detail rows and the group keys cover the same selection.
            firstQuery = String.Concat(Public_Main.GetSqlStr("BankWithdrawAnalysis"), Get_Bank_Statistic())
            ' The shared recordset is replaced again by the second query below. All detail rows
            ' must therefore be copied into sourceData before that happens.
            SharedState.GlobalDefinitions.Rs = SharedState.GlobalDefinitions.DatabaseLink.QueryExt(CStr(firstQuery))

            If Not SharedState.GlobalDefinitions.Rs.EOF Then
                ' RecordCount minus one is used as the upper bound of the array. A recordset with
                ' three rows gives sourceData indexes 0 to 2.
                lastRow = SharedState.GlobalDefinitions.Rs.RecordCount - 1
                lastField = SharedState.GlobalDefinitions.Rs.Fields.Count - 1
                ReDim sourceData(lastRow, lastField)

                With SharedState.GlobalDefinitions.BankSaveInfo
                    For i = 0 To lastRow
                        j = 1
                        fieldStart = 1
                        ' j counts fields from 1, while field and array indexes use j - 1. The
                        ' loop therefore copies fields 0 through lastField.
                        Do While j <= lastField + 1
                            sourceData(i, j - 1) = SharedState.GlobalDefinitions.Rs.Fields(j - 1).Value
                            If AppModules.AppFunctions.IsEmptyOrDbNull(sourceData(i, j - 1)) Then
                                ' The tests of column 3 against an empty string rely on this
                                ' step. Any value flagged by IsEmptyOrDbNull is stored as an empty
                                ' string in every column.
                                sourceData(i, j - 1) = ""
                            End If
                            j = j + 1
                        Loop
                        ' Advances to the next detail row. The outer For loop does not check EOF,
                        ' so it relies on RecordCount matching the number of rows.
                        SharedState.GlobalDefinitions.Rs.MoveNext()
                    Next
                End With

                ' Repeats the reportType choice and also picks keyColumn. This is the sourceData
                ' column whose value is compared with each group key from the second query, for
                ' example column 9 for bank name or column 3 for transfer account.
                If rbBankNameAnalysis.Checked Then
                    reportType = 5
                    keyColumn = 9
                    secondQuery = String.Concat(Public_Main.GetSqlStr("BankWithdrawAnalysisGroup5"), Get_Bank_Statistic())
                ElseIf rbSaveTypeAnalysis.Checked Then
                    reportType = 2
                    keyColumn = 5
                    secondQuery = String.Concat(Public_Main.GetSqlStr("BankWithdrawAnalysisGroup2"), Get_Bank_Statistic())
                ElseIf rbCardNoAnalysis.Checked Then
                    reportType = 3
                    keyColumn = 7
                    secondQuery = String.Concat(Public_Main.GetSqlStr("BankWithdrawAnalysisGroup3"), Get_Bank_Statistic())
                ElseIf rbCardTypeAnalysis.Checked Then
                    reportType = 4
                    keyColumn = 8
                    secondQuery = String.Concat(Public_Main.GetSqlStr("BankWithdrawAnalysisGroup4"), Get_Bank_Statistic())
                ElseIf rbFamilyMemberAnalysis.Checked Then
                    reportType = 6
                    keyColumn = 17
                    secondQuery = String.Concat(Public_Main.GetSqlStr("BankWithdrawAnalysisGroup6"), Get_Bank_Statistic())
                ElseIf rbTransferAccountNoAnalysis.Checked Then
                    reportType = 7
                    keyColumn = 3
                    secondQuery = String.Concat(Public_Main.GetSqlStr("BankWithdrawAnalysisGroup7"), Get_Bank_Statistic())
                ElseIf rbOperateTypeAnalysis.Checked Then
                    reportType = 8
                    keyColumn = 13
                    secondQuery = String.Concat(Public_Main.GetSqlStr("BankWithdrawAnalysisGroup8"), Get_Bank_Statistic())
                Else
                    reportType = 1
                    keyColumn = 1
                    secondQuery = String.Concat(Public_Main.GetSqlStr("BankWithdrawAnalysisGroup1"), Get_Bank_Statistic())
                End If

                ' Field 0 of each row of this second result is taken as a group key. Every group
                ' key row is then matched against every detail row, so the work grows as groups
                ' times detail rows.
                SharedState.GlobalDefinitions.Rs = SharedState.GlobalDefinitions.DatabaseLink.QueryExt(CStr(secondQuery))
                lastRow = SharedState.GlobalDefinitions.Rs.RecordCount - 1
                lastSourceRow = UBound(sourceData, 1)
                ' One tableData row per group key. Columns are key, first amount, second amount,
                ' difference. Columns 1 to 3 start as Nothing, and late-bound += treats Nothing as
                ' zero on the first addition.
                ReDim tableData(lastRow, 3)

                For i = 0 To lastRow
                    If reportType = 1 Then
                        ' In month mode the key is forced to a string so it compares like the
                        ' month string built in the inner loop.
                        tableData(i, 0) = SharedState.GlobalDefinitions.Rs.Fields(0).Value & ""
                    Else
                        tableData(i, 0) = SharedState.GlobalDefinitions.Rs.Fields(0).Value
                        If AppModules.AppFunctions.IsEmptyOrDbNull(tableData(i, 0)) Then
                            tableData(i, 0) = ""
                        End If
                    End If

                    ' Every detail row is scanned for each group. Column 16 of the detail row is
                    ' the amount that gets added.
                    For j = 0 To lastSourceRow
                        If reportType = 1 Then
                            ' Month mode reads a date from detail column 1 and compares only its
                            ' month number. A date in March becomes "3" and matches the key "3".
                            ' Rows from the same month of different years therefore add into the
                            ' same group.
                            If tableData(i, 0) = CStr(Month(CDate(sourceData(j, keyColumn)))) & "" Then
                                ' An empty column 3 sends the amount to tableData column 1,
                                ' otherwise to column 2. Column 3 of tableData is recomputed after
                                ' each match. With 500 and 200 added to columns 1 and 2, the
                                ' difference is 300.
                                If sourceData(j, 3) = "" Then
                                    tableData(i, 1) += sourceData(j, 16)
                                Else
                                    tableData(i, 2) += sourceData(j, 16)
                                End If
                                tableData(i, 3) = tableData(i, 1) - tableData(i, 2)
                            End If
                        ElseIf reportType = 7 Then
                            ' Transfer-account mode has no split. Every matching amount goes into
                            ' column 1, and columns 2 and 3 are left as Nothing.
                            If tableData(i, 0) = sourceData(j, keyColumn) Then
                                tableData(i, 1) += sourceData(j, 16)
                            End If
                        Else
                            If tableData(i, 0) = sourceData(j, keyColumn) Then
                                If sourceData(j, 3) = "" Then
                                    tableData(i, 1) += sourceData(j, 16)
                                Else
                                    tableData(i, 2) += sourceData(j, 16)
                                End If
                                tableData(i, 3) = tableData(i, 1) - tableData(i, 2)
                            End If
                        End If
                    Next

                    ' Advances the group-key recordset in step with i. Row i of tableData always
                    ' holds the key read from record i.
                    SharedState.GlobalDefinitions.Rs.MoveNext()
                Next

                ' Closing, clearing and disconnecting happen only when the first query returned
                ' rows. On an empty first result, none of these three steps run.
                SharedState.GlobalDefinitions.Rs.Close()
                SharedState.GlobalDefinitions.Rs = Nothing
                SharedState.GlobalDefinitions.DatabaseLink.DbDisconnect()
            End If

            ' The first header names the grouping. No Case exists for other values, but reportType
            ' is only ever set to 1 through 8.
            Select Case reportType
                Case 1
                    headers(0) = "月份"
                Case 2
                    headers(0) = "存款类型"
                Case 3
                    headers(0) = "卡号"
                Case 4
                    headers(0) = "卡类型"
                Case 5
                    headers(0) = "银行名称"
                Case 6
                    headers(0) = "家庭成员"
                Case 7
                    headers(0) = "转账账号"
                Case 8
                    headers(0) = "存取类型"
            End Select

            ' Transfer-account mode labels its single amount column with a different word from the
            ' cash label used by the other modes.
            If reportType <> 7 Then
                headers(1) = "现金"
            Else
                headers(1) = "金额"
            End If
            headers(2) = "转账"
            headers(3) = "差额"

            With grid
                ' One grid row per group.
                .RowCount = UBound(tableData, 1) + 1
                If reportType <> 7 Then
                    ' Four columns normally. For reportType 7 the count is UBound 3 minus 1,
                    ' giving 2 columns, so only the key and the single amount are shown.
                    .ColumnCount = UBound(tableData, 2) + 1
                Else
                    .ColumnCount = UBound(tableData, 2) - 1
                End If

                ' Catches the case where no data was loaded: one row whose key and first amount
                ' are both still empty. The grid is emptied, so the totals row added below becomes
                ' its only row.
                If .RowCount < 2 And AppModules.AppFunctions.IsEmptyOrDbNull(tableData(0, 0)) And AppModules.AppFunctions.IsEmptyOrDbNull(tableData(0, 1)) Then
                    .RowCount = 0
                End If

                For i = 0 To UBound(tableData, 1)
                    ' Replaces every remaining Nothing or empty cell with "" in the key column and
                    ' 0 in the amount columns. This runs before the grid and the chart read the
                    ' array, so the sums and chart points see numbers.
                    For j = 0 To UBound(tableData, 2)
                        If AppModules.AppFunctions.IsEmptyOrDbNull(tableData(i, j)) Then
                            If j = 0 Then
                                tableData(i, j) = ""
                            Else
                                tableData(i, j) = 0
                            End If
                        End If
                    Next
                Next

                ' Only the first ColumnCount headers are used. In transfer-account mode that is
                ' headers 0 and 1.
                For j = 0 To .ColumnCount - 1
                    .Columns(j).HeaderCell.Value = headers(j)
                Next

                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        cellValue = tableData(i, j)
                        ' Numeric values in the amount columns are stored as Double. This lets the
                        ' later sums and the number formatting treat them as numbers. Column 0 is
                        ' kept as-is, even when a key such as a month or card number looks
                        ' numeric.
                        If IsNumeric(cellValue) And j >= 1 Then
                            cellValue = CDbl(cellValue)
                        End If
                        .Rows(i).Cells(j).Value = cellValue
                    Next
                Next
            End With

            ' DataView is the same control as grid, assigned at the start.
            With DataView
                ' Sums the displayed amount columns over the data rows, before the totals row is
                ' added. For reportType 7 only column 1 exists, so only sumColumn1 is accumulated.
                For i = 0 To .RowCount - 1
                    .Rows(i).Cells(0).Style.ForeColor = Color.Black
                    ' This is set on each pass, but the centered alignment set after the loop is
                    ' the value column 0 finally keeps.
                    .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    sumColumn1 += .Rows(i).Cells(1).Value
                    If reportType <> 7 Then
                        sumColumn2 += .Rows(i).Cells(2).Value
                        sumColumn3 += .Rows(i).Cells(3).Value
                    End If
                Next

                ' Appends one extra row for the totals. From here on, the last grid row is the
                ' totals row and not a group.
                .RowCount += 1
                If reportType <> 7 Then
                    totalLabel = "合计"
                Else
                    totalLabel = "合计"
                End If
                .Rows(.RowCount - 1).Cells(0).Value = totalLabel
                ' Runs after the data loop, so column 0 ends up centered for all rows.
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' Writes the sums computed above. With two groups whose cash amounts are 500 and
                ' 300, this cell gets 800.
                .Rows(.RowCount - 1).Cells(1).Value = sumColumn1
                If reportType <> 7 Then
                    .Rows(.RowCount - 1).Cells(2).Value = sumColumn2
                    .Rows(.RowCount - 1).Cells(3).Value = sumColumn3
                End If
            End With

            With SharedState.GlobalDefinitions.DataGridViewSetting
                ' Formatting is applied after the totals row exists, so the helper calls below see
                ' it as well.
                .DataGridViewFormatSetting(grid, "Frm_Bank_Withdraw_Analysis", False, -1, "宋体")
                firstColumnWidth = 110
                ' Card numbers (3) and operate type (8) get a wider first column, 150 instead of
                ' 110. Every amount column is 100 wide.
                If reportType = 3 Or reportType = 8 Then
                    firstColumnWidth = 150
                End If
                .Set_Display_Column_Width(grid, 0, firstColumnWidth)
                For i = 1 To grid.ColumnCount - 1
                    ' Every column after the key gets the two-decimal, thousands-separated format.
                    ' With four columns that is columns 1 to 3.
                    .DataGridViewColFormat(grid, "#,##0.00", i, -1)
                    .Set_Display_Column_Width(grid, i, 100)
                Next
                .Set_Number_Right_Display(grid, 1, grid.ColumnCount - 1)
                .Data_Table_Set_Format_CRB_For_Cell(grid, "合计", 0, False)
                .Data_Table_Set_Format_CRB_For_Cell(grid, "合计", 0, False)
                ' Applied to the last grid column, which is the difference column normally and the
                ' single amount column in transfer-account mode.
                .setFuValueCellColorDataTable(grid, grid.ColumnCount - 1, -1, "Red")
            End With

            'Нет данных - очищаем диаграмму
            If grid.RowCount = 1 Then
                With DataPivotChart
                    ' The count is read once before removal, and index 0 is removed that many
                    ' times. Reading Count inside the loop would stop early, because it shrinks on
                    ' every removal.
                    itemCount = .ChartAreas.Count
                    For i = 0 To itemCount - 1
                        .ChartAreas.RemoveAt(0)
                    Next
                    itemCount = .Titles.Count
                    For i = 0 To itemCount - 1
                        .Titles.RemoveAt(0)
                    Next
                End With
                ' Leaves without touching any series, so only the chart areas and titles are
                ' cleared in the no-data case.
                Exit Sub
            End If

            ' Non-pie charts get a white area with a horizontal-center gradient. Pie mode uses a
            ' transparent area without a gradient.
            areaColor = Color.FromName("White")
            areaGradient = GradientStyle.HorizontalCenter
            If rbBiscuit.Checked Then
                areaColor = Color.Transparent
                areaGradient = GradientStyle.None
            End If

            ' Transfer-account mode has one amount per group, so it builds one chart area with one
            ' series. The other modes build three series below.
            If reportType = 7 Then
                With DataPivotChart
                    areaCount = .ChartAreas.Count
                    ' Removes every existing area by index 0. The Clear call below then has
                    ' nothing left to clear.
                    For i = 1 To areaCount
                        .ChartAreas.RemoveAt(0)
                    Next

                    ' Copies the key and amount columns of tableData into parallel arrays indexed
                    ' from 0 to the last group.
                    lastIndex = UBound(tableData, 1)
                    ReDim xValues(lastIndex)
                    ReDim series1Values(lastIndex)
                    For i = 0 To lastIndex
                        xValues(i) = tableData(i, 0)
                        series1Values(i) = tableData(i, 1)
                    Next

                    ReDim seriesNames(0)
                    ' The series is named after the amount header, so its name matches the grid
                    ' column.
                    seriesNames(0) = headers(1)

                    .ChartAreas.Clear()
                    singleLabelFont = New Font("宋体", 10, FontStyle.Bold)
                    singleArea = New ChartArea("Area1")
                    If rb3D.Checked Then
                        singleEnable3D = True
                    Else
                        singleEnable3D = False
                    End If
                    .ChartAreas.Add(singleArea)
                    .BackColor = Color.FromName("WhiteSmoke")
                    .BackSecondaryColor = Color.White
                    .BackImageTransparentColor = Color.White
                    .BorderlineColor = Color.ForestGreen
                    .BorderlineDashStyle = ChartDashStyle.Solid
                    .BorderlineWidth = 2
                    .ChartAreas("Area1").BackColor = areaColor
                    .ChartAreas("Area1").BackGradientStyle = areaGradient
                    .ChartAreas("Area1").AxisX.IsMarginVisible = True
                    ' The 3D flag comes from rb3D and is independent of the chosen chart type.
                    .ChartAreas("Area1").Area3DStyle.Enable3D = singleEnable3D
                    .Palette = ChartColorPalette.BrightPastel

                    .Titles.Clear()
                    singleTitleFont = New Font("宋体", 16, FontStyle.Bold)
                    singleTitle = New Title("取款分析", Docking.Top, singleTitleFont, Color.Red)
                    .Titles.Add(singleTitle)

                    .Series.Clear()
                    singleSeries = New Series(CStr(seriesNames(0)))
                    ' Spline and column modes hide this series from the legend. Only pie mode
                    ' shows it, where each slice gets its own legend entry.
                    If rbCurve.Checked Then
                        singleChartType = SeriesChartType.Spline
                        singleSeries.BorderWidth = 4
                        singleSeries.Color = Color.Red
                        singleSeries.IsVisibleInLegend = False
                    ElseIf rbBiscuit.Checked Then
                        singleChartType = SeriesChartType.Pie
                        singleSeries.BorderWidth = 1
                        singleSeries.Color = Color.SkyBlue
                        singleSeries.IsVisibleInLegend = True
                        ' Chart-library custom properties for pie slices: labels drawn outside the
                        ' pie and a concave shading style.
                        singleSeries("PieLabelStyle") = "Outside"
                        singleSeries("PieDrawingStyle") = "Concave"
                    Else
                        singleChartType = SeriesChartType.Column
                        ' Custom property giving each column a cylinder look.
                        singleSeries("DrawingStyle") = "Cylinder"
                        singleSeries.BorderWidth = 1
                        singleSeries.Color = Color.YellowGreen
                        singleSeries.IsVisibleInLegend = False
                    End If
                    singleSeries.ChartType = singleChartType
                    singleSeries.XValueType = ChartValueType.Auto
                    singleSeries.Font = singleLabelFont
                    ' Every point shows its value as a label in red, using the bold label font.
                    singleSeries.IsValueShownAsLabel = True
                    singleSeries.LabelForeColor = Color.Red

                    singleLegend = New Legend("Legend1")
                    .Legends.Clear()
                    .Legends.Add(singleLegend)
                    singleSeries.Legend = "Legend1"
                    singleLegend.IsDockedInsideChartArea = False
                    ' The legend stays outside the plot area but is tied to Area1 for layout.
                    singleLegend.DockedToChartArea = "Area1"
                    singleLegend.Alignment = StringAlignment.Near
                    singleLegend.BackColor = Color.Transparent

                    ' Cursor selection, zooming and the inside scrollbar apply to the X axis,
                    ' which pie charts do not use. They are therefore enabled only for column and
                    ' spline modes.
                    If Not rbBiscuit.Checked Then
                        .ChartAreas("Area1").CursorX.IsUserEnabled = True
                        .ChartAreas("Area1").CursorX.IsUserSelectionEnabled = True
                        .ChartAreas("Area1").AxisX.ScaleView.Zoomable = True
                        .ChartAreas("Area1").AxisX.ScrollBar.IsPositionedInside = True
                        .ChartAreas("Area1").AxisX.ScrollBar.BackColor = Color.White
                        .ChartAreas("Area1").AxisX.ScrollBar.ButtonColor = Color.LightGreen
                        .ChartAreas("Area1").AxisX.ScrollBar.LineColor = Color.DarkGreen
                    End If

                    For i = 0 To lastIndex
                        ' One point per group, with the group key as the X value and its amount as
                        ' Y. The order follows the rows of the second query.
                        singleSeries.Points.AddXY(xValues(i), series1Values(i))
                    Next
                    .Series.Add(singleSeries)
                    singleSeries.LabelFormat = ""

                    ' Tooltips are cleared rather than left from an earlier render. Both branches
                    ' set the same empty text.
                    singleToolTip = ""
                    singleLabelToolTip = ""
                    If reportType = 7 Then
                        singleToolTip = ""
                        singleLabelToolTip = ""
                    End If
                    With singleSeries
                        .ToolTip = singleToolTip
                        ' The legend tooltip is assigned only in pie mode, the only mode where
                        ' this series is visible in the legend.
                        If rbBiscuit.Checked Then
                            .LegendToolTip = singleToolTip
                        End If
                        .LabelToolTip = singleLabelToolTip
                    End With
                End With
            Else
                With DataPivotChart
                    ' Three parallel value arrays share one X array. Point k of every series then
                    ' refers to the same group.
                    lastIndex = UBound(tableData, 1)
                    ReDim xValues(lastIndex)
                    ReDim series1Values(lastIndex)
                    ReDim series2Values(lastIndex)
                    ReDim series3Values(lastIndex)
                    For i = 0 To lastIndex
                        xValues(i) = tableData(i, 0)
                        series1Values(i) = tableData(i, 1)
                        series2Values(i) = tableData(i, 2)
                        series3Values(i) = tableData(i, 3)
                    Next

                    ' Series names come from headers 1 to 3, so the legend entries match the grid
                    ' columns.
                    ReDim seriesNames(2)
                    seriesNames(0) = headers(1)
                    seriesNames(1) = headers(2)
                    seriesNames(2) = headers(3)

                    .ChartAreas.Clear()
                    labelFont = New Font("宋体", 10, FontStyle.Bold)
                    areaMain = New ChartArea("Area1")
                    If rb3D.Checked Then
                        enable3D = True
                    Else
                        enable3D = False
                    End If
                    .ChartAreas.Add(areaMain)
                    .BackColor = Color.FromName("WhiteSmoke")
                    .BackSecondaryColor = Color.White
                    .BackImageTransparentColor = Color.White
                    .BorderlineColor = Color.ForestGreen
                    .BorderlineDashStyle = ChartDashStyle.Solid
                    .BorderlineWidth = 2
                    .ChartAreas("Area1").BackColor = areaColor
                    .ChartAreas("Area1").BackGradientStyle = areaGradient
                    .ChartAreas("Area1").AxisX.IsMarginVisible = True
                    .ChartAreas("Area1").Area3DStyle.Enable3D = enable3D
                    ' Turns off automatic label fitting on the X axis. Labels are not rotated or
                    ' staggered to fit.
                    .ChartAreas("Area1").AxisX.IsLabelAutoFit = False

                    .Titles.Clear()
                    titleFont = New Font("宋体", 16, FontStyle.Bold)
                    titleMain = New Title("取款分析", Docking.Top, titleFont, Color.Red)
                    .Titles.Add(titleMain)

                    ' Pie mode needs one pie per series. It therefore adds Area2 and Area3, and
                    ' each of the three titles is docked into its own area and renamed after its
                    ' amount column.
                    If rbBiscuit.Checked Then
                        titleMain.Text = "现金"
                        titleMain.IsDockedInsideChartArea = True
                        titleMain.DockedToChartArea = "Area1"

                        areaSecond = New ChartArea("Area2")
                        .ChartAreas.Add(areaSecond)
                        .ChartAreas("Area2").BackColor = areaColor
                        .ChartAreas("Area2").BackGradientStyle = areaGradient
                        .ChartAreas("Area2").AxisX.IsMarginVisible = True
                        .ChartAreas("Area2").Area3DStyle.Enable3D = enable3D
                        ' Two orientation values are assigned to Area2 in turn. Area2 keeps the
                        ' last value assigned, Horizontal, and Area3 does the same below.
                        .ChartAreas("Area2").AlignmentOrientation = AreaAlignmentOrientations.Vertical
                        titleSecond = New Title("转账", Docking.Top, titleFont, Color.Red)
                        .Titles.Add(titleSecond)
                        titleSecond.IsDockedInsideChartArea = True
                        titleSecond.DockedToChartArea = "Area2"
                        .ChartAreas("Area2").AlignmentOrientation = AreaAlignmentOrientations.Horizontal

                        areaThird = New ChartArea("Area3")
                        .ChartAreas.Add(areaThird)
                        .ChartAreas("Area3").BackColor = areaColor
                        .ChartAreas("Area3").BackGradientStyle = areaGradient
                        .ChartAreas("Area3").AxisX.IsMarginVisible = True
                        .ChartAreas("Area3").Area3DStyle.Enable3D = enable3D
                        .ChartAreas("Area3").AlignmentOrientation = AreaAlignmentOrientations.Vertical
                        titleThird = New Title("差额", Docking.Top, titleFont, Color.Red)
                        .Titles.Add(titleThird)
                        titleThird.IsDockedInsideChartArea = True
                        titleThird.DockedToChartArea = "Area3"
                        .ChartAreas("Area3").AlignmentOrientation = AreaAlignmentOrientations.Horizontal

                        ' Positions are percentages of the chart. Each pie area is 32 wide,
                        ' starting at 1.5, 33.5 and 65.5, which leaves the three areas side by
                        ' side from 1.5 to 97.5. The inner plot takes 80 by 80 percent of each
                        ' area, starting 20 percent down to leave room for the title.
                        .ChartAreas("Area1").Position.X = 1.5
                        .ChartAreas("Area1").Position.Y = 5
                        .ChartAreas("Area1").Position.Width = 32
                        .ChartAreas("Area1").Position.Height = 90
                        .ChartAreas("Area1").InnerPlotPosition.X = 1.5
                        .ChartAreas("Area1").InnerPlotPosition.Y = 20
                        .ChartAreas("Area1").InnerPlotPosition.Width = 80
                        .ChartAreas("Area1").InnerPlotPosition.Height = 80
                        ' Only the first title turns off automatic positioning before its position
                        ' is set. The other two titles get coordinates without this call.
                        titleMain.Position.Auto = False
                        titleMain.Position.X = 1.5
                        titleMain.Position.Y = 5
                        titleMain.Position.Width = 32
                        titleMain.Position.Height = 10

                        .ChartAreas("Area2").Position.X = 33.5
                        .ChartAreas("Area2").Position.Y = 5
                        .ChartAreas("Area2").Position.Width = 32
                        .ChartAreas("Area2").Position.Height = 90
                        .ChartAreas("Area2").InnerPlotPosition.X = 1.5
                        .ChartAreas("Area2").InnerPlotPosition.Y = 20
                        .ChartAreas("Area2").InnerPlotPosition.Width = 80
                        .ChartAreas("Area2").InnerPlotPosition.Height = 80
                        ' The title uses the same X and width as its area, so it sits centered
                        ' over that pie.
                        titleSecond.Position.X = 33.5
                        titleSecond.Position.Y = 5
                        titleSecond.Position.Width = 32
                        titleSecond.Position.Height = 10

                        .ChartAreas("Area3").Position.X = 65.5
                        .ChartAreas("Area3").Position.Y = 5
                        .ChartAreas("Area3").Position.Width = 32
                        .ChartAreas("Area3").Position.Height = 90
                        .ChartAreas("Area3").InnerPlotPosition.X = 1.5
                        .ChartAreas("Area3").InnerPlotPosition.Y = 20
                        .ChartAreas("Area3").InnerPlotPosition.Width = 80
                        .ChartAreas("Area3").InnerPlotPosition.Height = 80
                        titleThird.Position.X = 65.5
                        titleThird.Position.Y = 5
                        titleThird.Position.Width = 32
                        titleThird.Position.Height = 10
                    End If

                    .Series.Clear()
                    series1 = New Series(CStr(seriesNames(0)))
                    series2 = New Series(CStr(seriesNames(1)))
                    series3 = New Series(CStr(seriesNames(2)))

                    ' All three series share one chart type, taken from the checked radio button.
                    ' Only the colors differ per series.
                    If rbCurve.Checked Then
                        chartType = SeriesChartType.Spline
                        With series1
                            .BorderWidth = 4
                            .Color = Color.Red
                        End With
                        With series2
                            .BorderWidth = 4
                            .Color = Color.Blue
                        End With
                        With series3
                            .BorderWidth = 4
                            .Color = Color.Green
                        End With
                    ElseIf rbBiscuit.Checked Then
                        chartType = SeriesChartType.Pie
                        With series1
                            .BorderWidth = 1
                            .Color = Color.SkyBlue
                            ' Binding each series to its own area is what makes three separate
                            ' pies. Without it, all three series would be drawn in the default
                            ' area.
                            .ChartArea = "Area1"
                        End With
                        With series2
                            .BorderWidth = 1
                            .Color = Color.Green
                            .ChartArea = "Area2"
                        End With
                        With series3
                            .BorderWidth = 1
                            .Color = Color.Pink
                            .ChartArea = "Area3"
                        End With
                        ' Same pie label and shading properties as in the single-series branch,
                        ' applied to each of the three pies.
                        series1("PieLabelStyle") = "Outside"
                        series1("PieDrawingStyle") = "Concave"
                        series2("PieLabelStyle") = "Outside"
                        series2("PieDrawingStyle") = "Concave"
                        series3("PieLabelStyle") = "Outside"
                        series3("PieDrawingStyle") = "Concave"
                    Else
                        chartType = SeriesChartType.Column
                        series1("DrawingStyle") = "Cylinder"
                        series2("DrawingStyle") = "Cylinder"
                        series3("DrawingStyle") = "Cylinder"
                        With series1
                            .BorderWidth = 1
                            .Color = Color.YellowGreen
                        End With
                        With series2
                            .BorderWidth = 1
                            .Color = Color.Blue
                        End With
                        With series3
                            .BorderWidth = 1
                            .Color = Color.Purple
                        End With
                    End If

                    ' Zoom and scroll are set on Area1 only, the single area used outside pie
                    ' mode.
                    If Not rbBiscuit.Checked Then
                        .ChartAreas("Area1").CursorX.IsUserEnabled = True
                        .ChartAreas("Area1").CursorX.IsUserSelectionEnabled = True
                        .ChartAreas("Area1").AxisX.ScaleView.Zoomable = True
                        .ChartAreas("Area1").AxisX.ScrollBar.IsPositionedInside = True
                        .ChartAreas("Area1").AxisX.ScrollBar.BackColor = Color.White
                        .ChartAreas("Area1").AxisX.ScrollBar.ButtonColor = Color.LightGreen
                        .ChartAreas("Area1").AxisX.ScrollBar.LineColor = Color.DarkGreen
                    End If

                    ' All three series show red value labels and appear in the legend.
                    With series1
                        .ChartType = chartType
                        .XValueType = ChartValueType.Auto
                        .Font = labelFont
                        .IsValueShownAsLabel = True
                        .LabelForeColor = Color.Red
                        .IsVisibleInLegend = True
                    End With
                    With series2
                        .ChartType = chartType
                        .XValueType = ChartValueType.Auto
                        .Font = labelFont
                        .IsValueShownAsLabel = True
                        .LabelForeColor = Color.Red
                        .IsVisibleInLegend = True
                    End With
                    With series3
                        .ChartType = chartType
                        .XValueType = ChartValueType.Auto
                        .Font = labelFont
                        .IsValueShownAsLabel = True
                        .LabelForeColor = Color.Red
                        .IsVisibleInLegend = True
                    End With

                    legendMain = New Legend("Legend1")
                    legendSecond = New Legend("Legend2")
                    legendThird = New Legend("Legend3")
                    legendFont = New Font("宋体", 9, FontStyle.Regular)

                    ' Pie mode gives each pie its own legend, docked inside its area. Each legend
                    ' is 8 wide at X 25, 58.5 and 89, near the right edge of its pie area. The
                    ' other modes share a single column legend docked to the right inside Area1.
                    If rbBiscuit.Checked Then
                        .Legends.Clear()
                        .Legends.Add(legendMain)
                        .Legends.Add(legendSecond)
                        .Legends.Add(legendThird)
                        series1.Legend = "Legend1"
                        series2.Legend = "Legend2"
                        series3.Legend = "Legend3"

                        legendMain.IsDockedInsideChartArea = True
                        legendMain.DockedToChartArea = "Area1"
                        legendMain.BackColor = Color.Transparent
                        legendMain.Position.X = 25
                        legendMain.Position.Y = 10
                        legendMain.Position.Width = 8
                        legendMain.Position.Height = 80
                        legendMain.Font = legendFont

                        legendSecond.IsDockedInsideChartArea = True
                        legendSecond.DockedToChartArea = "Area2"
                        legendSecond.Alignment = StringAlignment.Near
                        legendSecond.BackColor = Color.Transparent
                        legendSecond.Position.X = 58.5
                        legendSecond.Position.Y = 10
                        legendSecond.Position.Width = 8
                        legendSecond.Position.Height = 80
                        legendSecond.Font = legendFont

                        legendThird.IsDockedInsideChartArea = True
                        legendThird.DockedToChartArea = "Area3"
                        legendThird.Alignment = StringAlignment.Near
                        legendThird.BackColor = Color.Transparent
                        legendThird.Position.X = 89
                        legendThird.Position.Y = 10
                        legendThird.Position.Width = 8
                        legendThird.Position.Height = 80
                        legendThird.Font = legendFont
                    Else
                        .Legends.Clear()
                        .Legends.Add(legendMain)
                        series1.Legend = "Legend1"
                        series2.Legend = "Legend1"
                        series3.Legend = "Legend1"
                        legendMain.IsDockedInsideChartArea = True
                        legendMain.DockedToChartArea = "Area1"
                        legendMain.LegendStyle = LegendStyle.Column
                        legendMain.Docking = Docking.Right
                        legendMain.Alignment = StringAlignment.Near
                        legendMain.InsideChartArea = "Area1"
                        legendMain.BackColor = Color.Transparent
                    End If

                    ' Point k of each series uses the same X key. Series 1 takes column 1, series
                    ' 2 column 2 and series 3 the difference column.
                    For i = 0 To lastIndex
                        series1.Points.AddXY(xValues(i), series1Values(i))
                        series2.Points.AddXY(xValues(i), series2Values(i))
                        series3.Points.AddXY(xValues(i), series3Values(i))
                    Next

                    ' Series are added in column order. The legend therefore lists them in the
                    ' same order as the grid columns.
                    .Series.Add(series1)
                    .Series.Add(series2)
                    .Series.Add(series3)
                    series1.LabelFormat = ""
                    series2.LabelFormat = ""
                    series3.LabelFormat = ""

                    ' All tooltips are set to empty text. The legend tooltip is set only in pie
                    ' mode, matching the single-series branch.
                    toolTipText = ""
                    labelToolTipText = ""
                    With series1
                        .ToolTip = toolTipText
                        If rbBiscuit.Checked Then
                            .LegendToolTip = toolTipText
                        End If
                        .LabelToolTip = labelToolTipText
                    End With
                    With series2
                        .ToolTip = toolTipText
                        If rbBiscuit.Checked Then
                            .LegendToolTip = toolTipText
                        End If
                        .LabelToolTip = labelToolTipText
                    End With
                    With series3
                        .ToolTip = toolTipText
                        If rbBiscuit.Checked Then
                            .LegendToolTip = toolTipText
                        End If
                        .LabelToolTip = labelToolTipText
                    End With
                End With
            End If
        Catch ex As Exception
            ' Shows only the exception message with an exclamation icon and an empty caption. The
            ' method then ends, and the grid and chart keep whatever state they had reached when
            ' the error occurred.
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

End Class
