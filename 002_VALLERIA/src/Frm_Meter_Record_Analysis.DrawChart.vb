' Builds a per-group summary of the records that match the current query condition. It shows the
' summary in DataGridView1 and draws it in Chart1 as columns, splines or two side-by-side pies,
' depending on the radio buttons. The group keys come from a SQL query chosen by the grouping
' mode. For each key, columns 11 and 12 of the source array are summed. The grid and the chart
' both read the same dataArray, so they show the same totals. If a late-bound grid count reads
' zero, the chart's areas and titles are removed and drawing stops.
Imports PublicFunc.PublicFuncCommon
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Frm_Meter_Record_Analysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills dataArray as rows of (key, sum of source column 11, sum of source column 12), pushes
    ''' it into the grid, then rebuilds Chart1's areas, titles, series and legends from scratch. Any
    ''' exception is caught and reported in a message box, so a failure can leave the chart partly
    ''' rebuilt.
    ''' </summary>
    Private Sub DrawProductBarInfo(Optional ByVal d As String = "")
        Dim yValues1() As Object, yValues2() As Object
        Dim upperIndex As Object
        Dim xValues() As Object, seriesNames() As Object
        Dim dataArray(,) As Object
        Dim i As Object
        Dim lastRow As Object, lastSource As Object, sql As Object
        Dim sourceData(,) As Object
        Dim keyColumn As Integer
        Dim oilTable() As Object
        Dim firstTable() As Object
        Dim cellValue As Object
        Dim lastColumn As Object
        Dim areaCount As Integer
        Dim seriesType As Object
        Dim legend1 As Legend, legend2 As Legend
        Dim enable3D As Boolean
        Dim chartArea1 As ChartArea, chartArea2 As ChartArea
        Dim labelFont As Font, titleFont As Font, legendFont As Font
        Dim series1 As Series, series2 As Series
        Dim title1 As Title, title2 As Title
        Dim toolTipText As String, labelToolTipText As String
        Dim areaColor As Color
        Dim gradient As GradientStyle
        Dim chartStyle As Object
        Dim dgv As Object
        Dim headers(2) As Object
        Dim j As Integer = 1
        Dim startIndex As Integer = 1
        Dim text1 As Object = ""
        Dim text2 As Object = ""
        Dim text3 As Object = ""
        Dim text4 As Object = ""
        Dim groupMode As Object = 1
        DataViewTable()
        ' Starts dataArray with one row of three columns. If sourceData turns out to be empty,
        ' this row stays unset and is what reaches the grid code below.
        ReDim dataArray(0, 2)
        If RadioButtonPie.Checked Then
            chartStyle = 2
        ElseIf RadioButtonLine.Checked Then
            chartStyle = 3
        Else
            chartStyle = 1
        End If
        Try
            dgv = DataGridView1
            ' getOilTableArray returns a two-element array. Element 1 is a two-dimensional array
            ' of source rows. Only element 1 is used by the grouping code.
            oilTable = PublicVar.OilTable.getOilTableArray(GetQueryCondition())
            firstTable = oilTable(0)
            sourceData = oilTable(1)
            ' With no source rows, the grouping query is skipped, groupMode keeps its default of
            ' 1, and dataArray keeps its single unset row.
            If Not (sourceData.Length < 1) Then
                ' The mode chooses both the SQL text for the distinct group keys and the
                ' sourceData column that is compared against those keys: column 7 for mode 2,
                ' column 3 for mode 3, column 2 otherwise. All three queries end with the same
                ' query condition used for sourceData.
                If RadioButtonMode2.Checked Then
                    groupMode = 2
                    keyColumn = 7
                    sql = BuildSql(StringTable.GetText(603344)) & GetQueryCondition()
                ElseIf RadioButtonMode3.Checked Then
                    groupMode = 3
                    keyColumn = 3
                    sql = BuildSql(StringTable.GetText(603422)) & GetQueryCondition()
                Else
                    groupMode = 1
                    keyColumn = 2
                    sql = BuildSql(StringTable.GetText(603494)) & GetQueryCondition()
                End If
                PublicVar.Rs = PublicVar.Conn.QueryExt(CStr(sql))
                ' dataArray gets one row per record returned by the key query, so the record count
                ' fixes the number of output rows. For example, 4 records give lastRow = 3 and a
                ' 4×3 array.
                lastRow = PublicVar.Rs.RecordCount - 1
                lastSource = UBound(sourceData, 1)
                ReDim dataArray(lastRow, 2)
                For i = 0 To lastRow
                    ' In mode 2 each key is stored as text: the field value with a fixed
                    ' string-table suffix appended. The matching step below builds the same kind
                    ' of text from the source column before comparing.
                    If groupMode = 2 Then
                        dataArray(i, 0) = PublicVar.Rs.Fields(0).Value & StringTable.GetText(603566)
                    Else
                        dataArray(i, 0) = PublicVar.Rs.Fields(0).Value
                        If IsNullValue(dataArray(i, 0)) Then dataArray(i, 0) = ""
                    End If
                    ' Advances the recordset once per output row. The EOF guard stops MoveNext
                    ' from running past the last record if the record count is larger than the
                    ' records actually read.
                    If Not PublicVar.Rs.EOF Then PublicVar.Rs.MoveNext()
                Next
                ' Compares every key against every source row, so the cost is key count times
                ' source row count. A source row that matches no key adds to no total, and one
                ' that matches a key adds to that key's totals.
                For i = 0 To lastRow
                    For j = 0 To lastSource
                        If groupMode = 2 Then
                            ' Builds the compare text from DatePart of the column-7 value, using
                            ' an interval taken from the string table, plus another suffix. This
                            ' only matches when it produces exactly the text stored for the key
                            ' above.
                            If dataArray(i, 0) = DatePart(StringTable.GetText(603574), sourceData(j, keyColumn)) & StringTable.GetText(603580) Then
                                ' The total cells start as Nothing, and VB's late-bound addition
                                ' treats Nothing as zero. For example, two matching rows with
                                ' column-11 values 3 and 4 leave dataArray(i, 1) = 7. A key with
                                ' no matches keeps Nothing, which the grid loop below shows as an
                                ' empty string.
                                dataArray(i, 1) += sourceData(j, 11)
                                dataArray(i, 2) += sourceData(j, 12)
                            End If
                        Else
                            If dataArray(i, 0) = sourceData(j, keyColumn) Then
                                dataArray(i, 1) += sourceData(j, 11)
                                dataArray(i, 2) += sourceData(j, 12)
                            End If
                        End If
                    Next
                Next
            End If
            ' Only the first header depends on the grouping mode. The two total columns always
            ' have the same headers, which are reused later as the series names.
            Select Case groupMode
                Case 1
                    headers(0) = StringTable.GetText(603588)
                Case 2
                    headers(0) = StringTable.GetText(603598)
                Case 3
                    headers(0) = StringTable.GetText(603606)
            End Select
            headers(1) = StringTable.GetText(603614)
            headers(2) = StringTable.GetText(603624)

            ' Sets grid properties through late binding to the row and column counts of dataArray,
            ' each upper bound plus one. For example, dataArray(4, 2) gives 5 and 3.
            CallByName(dgv, StringTable.GetText(603632), CallType.Let, UBound(dataArray, 1) + 1)
            CallByName(dgv, StringTable.GetText(603652), CallType.Let, UBound(dataArray, 2) + 1)
            ' When sourceData was empty, dataArray(0, 0) is still unset, so this test catches that
            ' single placeholder row.
            If CallByName(dgv, StringTable.GetText(603678), CallType.Get) < 2 And IsNullValue(dataArray(0, 0)) Then
                CallByName(dgv, StringTable.GetText(603698), CallType.Let, 0)
            End If
            ' Copies headers(j) into each grid column. headers only has indexes 0 to 2, so the
            ' count read here must not be more than three.
            For j = 0 To CallByName(dgv, StringTable.GetText(603718), CallType.Get) - 1
                CallByName(CallByName(CallByName(dgv, StringTable.GetText(603744), CallType.Get, j), StringTable.GetText(603762), CallType.Get), StringTable.GetText(603786), CallType.Let, headers(j))
            Next
            For i = 0 To CallByName(dgv, StringTable.GetText(603800), CallType.Get) - 1
                For j = 0 To CallByName(dgv, StringTable.GetText(603820), CallType.Get) - 1
                    cellValue = dataArray(i, j)
                    ' Null cells become an empty string. Numeric values in the total columns (j ≥
                    ' 1) are converted to Double, while the key column keeps its original value
                    ' even if it looks numeric.
                    If IsNullValue(cellValue) Then cellValue = ""
                    If IsNumeric(cellValue) And j >= 1 Then cellValue = CDbl(cellValue)
                    CallByName(CallByName(CallByName(dgv, StringTable.GetText(603846), CallType.Get, i), StringTable.GetText(603858), CallType.Get, j), StringTable.GetText(603872), CallType.Let, cellValue)
                Next
            Next

            ' Fills LabelSummary from GetSummary after the grid has been loaded.
            LabelSummary.Text = CStr(GetSummary())
            With PublicVar.DgvSetting
                ' Applies grid formatting through the shared DgvSetting helper. The key column
                ' gets width 160 and the last column gets width 100. Columns from 1 to the last
                ' are set by Set_Number_Right_Display.
                .DataGridViewFormatSetting(dgv, StringTable.GetText(603886), False, -1, StringTable.GetText(603918))
                .Set_Display_Column_Width(dgv, 0, 160)
                lastColumn = CallByName(dgv, StringTable.GetText(603926), CallType.Get) - 1
                .DataGridViewColFormat(dgv, StringTable.GetText(603952), lastColumn, -1)
                .Set_Display_Column_Width(dgv, lastColumn, 100)
                .Set_Number_Right_Display(dgv, 1, CallByName(dgv, StringTable.GetText(603972), CallType.Get) - 1)
            End With

            ' When this count is zero, the chart's areas and titles are emptied by removing index
            ' 0 repeatedly, once per item counted beforehand. Series and legends are left as they
            ' were, and nothing is drawn.
            If CallByName(dgv, StringTable.GetText(603998), CallType.Get) = 0 Then
                areaCount = Chart1.ChartAreas.Count
                For i = 0 To areaCount - 1
                    Chart1.ChartAreas.RemoveAt(0)
                Next
                areaCount = Chart1.Titles.Count
                For i = 0 To areaCount - 1
                    Chart1.Titles.RemoveAt(0)
                Next
                Exit Sub
            End If

            With Chart1
                ' Splits dataArray into separate x and y arrays with the same upper bound, so
                ' point i of each series comes from row i of the grid data.
                upperIndex = UBound(dataArray, 1)
                ReDim xValues(upperIndex)
                ReDim yValues1(upperIndex)
                ReDim yValues2(upperIndex)
                For i = 0 To upperIndex
                    xValues(i) = dataArray(i, 0)
                    yValues1(i) = dataArray(i, 1)
                    yValues2(i) = dataArray(i, 2)
                Next
                ReDim seriesNames(1)
                seriesNames(0) = headers(1)
                seriesNames(1) = headers(2)

                ' Clears the chart areas each time the chart is drawn. Every later lookup of an
                ' area by name depends on the names given to the areas created here and below.
                .ChartAreas.Clear()
                labelFont = New Font(StringTable.GetText(604018), 10.0!, FontStyle.Bold)
                chartArea1 = New ChartArea(StringTable.GetText(604026))
                If CheckBox3D.Checked Then
                    enable3D = True
                Else
                    enable3D = False
                End If
                .ChartAreas.Add(chartArea1)
                .BackColor = Color.FromName(StringTable.GetText(604042))
                .BackSecondaryColor = Color.White
                .BackImageTransparentColor = Color.White
                .BorderlineColor = Color.ForestGreen
                .BorderlineDashStyle = ChartDashStyle.Solid
                .BorderlineWidth = 2
                areaColor = Color.FromName(StringTable.GetText(604060))
                gradient = GradientStyle.HorizontalCenter
                ' Pie charts get a transparent, ungradiented area background. The other chart
                ' types use the named colour with a horizontal-centre gradient.
                If RadioButtonPie.Checked Then
                    areaColor = Color.Transparent
                    gradient = GradientStyle.None
                End If
                .ChartAreas(StringTable.GetText(604110)).BackColor = areaColor
                .ChartAreas(StringTable.GetText(604126)).BackGradientStyle = gradient
                .ChartAreas(StringTable.GetText(604142)).AxisX.IsMarginVisible = True
                .ChartAreas(StringTable.GetText(604158)).Area3DStyle.Enable3D = enable3D
                .ChartAreas(StringTable.GetText(604174)).AxisX.IsLabelAutoFit = False
                .Titles.Clear()
                titleFont = New Font(StringTable.GetText(604190), 16.0!, FontStyle.Bold)
                title1 = New Title(StringTable.GetText(604198), Docking.Top, titleFont, Color.Red)
                .Titles.Add(title1)
                ' A pie area shows a single series, so pie mode adds a second area. It places the
                ' two areas side by side, each with its own docked title. Positions are
                ' percentages of the chart: the first area spans X 1.5 to 49.5 and the second
                ' spans X 49.5 to 97.5, both 90 high from Y 5. Each title uses the same X and
                ' width as its area with a height of 10.
                If RadioButtonPie.Checked Then
                    title1.Text = StringTable.GetText(604216)
                    title1.IsDockedInsideChartArea = True
                    title1.DockedToChartArea = StringTable.GetText(604226)
                    chartArea2 = New ChartArea(StringTable.GetText(604242))
                    .ChartAreas.Add(chartArea2)
                    .ChartAreas(StringTable.GetText(604260)).BackColor = areaColor
                    .ChartAreas(StringTable.GetText(604278)).BackGradientStyle = gradient
                    .ChartAreas(StringTable.GetText(604296)).AxisX.IsMarginVisible = True
                    .ChartAreas(StringTable.GetText(604314)).Area3DStyle.Enable3D = enable3D
                    .ChartAreas(StringTable.GetText(604332)).AlignmentOrientation = AreaAlignmentOrientations.Vertical
                    title2 = New Title(StringTable.GetText(604350), Docking.Top, titleFont, Color.Red)
                    .Titles.Add(title2)
                    title2.IsDockedInsideChartArea = True
                    title2.DockedToChartArea = StringTable.GetText(604358)
                    .ChartAreas(StringTable.GetText(604376)).AlignmentOrientation = AreaAlignmentOrientations.Horizontal
                    .ChartAreas(StringTable.GetText(604394)).Position.X = 1.5!
                    .ChartAreas(StringTable.GetText(604410)).Position.Y = 5.0!
                    .ChartAreas(StringTable.GetText(604426)).Position.Width = 48.0!
                    .ChartAreas(StringTable.GetText(604442)).Position.Height = 90.0!
                    .ChartAreas(StringTable.GetText(604458)).InnerPlotPosition.X = 1.5!
                    .ChartAreas(StringTable.GetText(604474)).InnerPlotPosition.Y = 20.0!
                    .ChartAreas(StringTable.GetText(604490)).InnerPlotPosition.Width = 80.0!
                    .ChartAreas(StringTable.GetText(604506)).InnerPlotPosition.Height = 80.0!
                    ' Turns off automatic placement of the first title so that the manual X, Y,
                    ' Width and Height values below take effect.
                    title1.Position.Auto = False
                    title1.Position.X = 1.5!
                    title1.Position.Y = 5.0!
                    title1.Position.Width = 48.0!
                    title1.Position.Height = 10.0!
                    .ChartAreas(StringTable.GetText(604522)).Position.X = 49.5!
                    .ChartAreas(StringTable.GetText(604540)).Position.Y = 5.0!
                    .ChartAreas(StringTable.GetText(604558)).Position.Width = 48.0!
                    .ChartAreas(StringTable.GetText(604576)).Position.Height = 90.0!
                    .ChartAreas(StringTable.GetText(604594)).InnerPlotPosition.X = 1.5!
                    .ChartAreas(StringTable.GetText(604612)).InnerPlotPosition.Y = 20.0!
                    .ChartAreas(StringTable.GetText(604630)).InnerPlotPosition.Width = 80.0!
                    .ChartAreas(StringTable.GetText(604648)).InnerPlotPosition.Height = 80.0!
                    title2.Position.X = 49.5!
                    title2.Position.Y = 5.0!
                    title2.Position.Width = 48.0!
                    title2.Position.Height = 10.0!
                End If

                .Series.Clear()
                series1 = New Series(CStr(seriesNames(0)))
                series2 = New Series(CStr(seriesNames(1)))
                ' Chooses the series type and styling from the radio buttons: spline lines with
                ' width 4, pies placed each in their own area, or columns by default. Pie and
                ' column series also get named custom properties through the series indexer.
                If RadioButtonLine.Checked Then
                    seriesType = SeriesChartType.Spline
                    With series1
                        .BorderWidth = 4
                        .Color = Color.Red
                    End With
                    With series2
                        .BorderWidth = 4
                        .Color = Color.Blue
                    End With
                ElseIf RadioButtonPie.Checked Then
                    seriesType = SeriesChartType.Pie
                    With series1
                        .BorderWidth = 1
                        .Color = Color.SkyBlue
                        .ChartArea = StringTable.GetText(604666)
                    End With
                    With series2
                        .BorderWidth = 1
                        .Color = Color.Green
                        .ChartArea = StringTable.GetText(604682)
                    End With
                    series1(StringTable.GetText(604700)) = StringTable.GetText(604730)
                    series1(StringTable.GetText(604746)) = StringTable.GetText(604780)
                    series2(StringTable.GetText(604798)) = StringTable.GetText(604828)
                    series2(StringTable.GetText(604844)) = StringTable.GetText(604878)
                Else
                    seriesType = SeriesChartType.Column
                    series1(StringTable.GetText(604896)) = StringTable.GetText(604924)
                    series2(StringTable.GetText(604944)) = StringTable.GetText(604972)
                    With series1
                        .BorderWidth = 1
                        .Color = Color.YellowGreen
                    End With
                    With series2
                        .BorderWidth = 1
                        .Color = Color.Blue
                    End With
                End If
                ' Cursor selection, zooming and the inside scrollbar are set only on the first
                ' area, and only for the line and column modes.
                If Not RadioButtonPie.Checked Then
                    .ChartAreas(StringTable.GetText(604992)).CursorX.IsUserEnabled = True
                    .ChartAreas(StringTable.GetText(605008)).CursorX.IsUserSelectionEnabled = True
                    .ChartAreas(StringTable.GetText(605024)).AxisX.ScaleView.Zoomable = True
                    .ChartAreas(StringTable.GetText(605040)).AxisX.ScrollBar.IsPositionedInside = True
                    .ChartAreas(StringTable.GetText(605056)).AxisX.ScrollBar.BackColor = Color.White
                    .ChartAreas(StringTable.GetText(605072)).AxisX.ScrollBar.ButtonColor = Color.LightGreen
                    .ChartAreas(StringTable.GetText(605088)).AxisX.ScrollBar.LineColor = Color.DarkGreen
                End If
                ' Both series share the same type, label font and red value labels, so the two
                ' totals are drawn the same way apart from colour.
                With series1
                    .ChartType = seriesType
                    .XValueType = ChartValueType.Auto
                    .Font = labelFont
                    .IsValueShownAsLabel = True
                    .LabelForeColor = Color.Red
                    .IsVisibleInLegend = True
                End With
                With series2
                    .ChartType = seriesType
                    .XValueType = ChartValueType.Auto
                    .Font = labelFont
                    .IsValueShownAsLabel = True
                    .LabelForeColor = Color.Red
                    .IsVisibleInLegend = True
                End With

                legend1 = New Legend(StringTable.GetText(605104))
                legend2 = New Legend(StringTable.GetText(605118))
                legendFont = New Font(StringTable.GetText(605134), 9.0!, FontStyle.Regular)
                ' Pie mode gives each series its own legend docked inside its own area, at X 35
                ' and X 85 (percent), so each legend sits on its own pie. The other modes use one
                ' column-style legend docked on the right for both series.
                If RadioButtonPie.Checked Then
                    .Legends.Clear()
                    .Legends.Add(legend1)
                    .Legends.Add(legend2)
                    series1.Legend = StringTable.GetText(605142)
                    series2.Legend = StringTable.GetText(605156)
                    legend1.IsDockedInsideChartArea = True
                    legend1.DockedToChartArea = StringTable.GetText(605172)
                    legend1.BackColor = Color.Transparent
                    legend1.Position.X = 35.0!
                    legend1.Position.Y = 10.0!
                    legend1.Position.Width = 8.0!
                    legend1.Position.Height = 80.0!
                    legend1.Font = legendFont
                    legend2.IsDockedInsideChartArea = True
                    legend2.DockedToChartArea = StringTable.GetText(605188)
                    legend2.Alignment = StringAlignment.Near
                    legend2.BackColor = Color.Transparent
                    legend2.Position.X = 85.0!
                    legend2.Position.Y = 10.0!
                    legend2.Position.Width = 8.0!
                    legend2.Position.Height = 80.0!
                    legend2.Font = legendFont
                Else
                    .Legends.Clear()
                    .Legends.Add(legend1)
                    series1.Legend = StringTable.GetText(605206)
                    series2.Legend = StringTable.GetText(605220)
                    legend1.IsDockedInsideChartArea = True
                    legend1.DockedToChartArea = StringTable.GetText(605234)
                    legend1.LegendStyle = LegendStyle.Column
                    legend1.Docking = Docking.Right
                    legend1.Alignment = StringAlignment.Near
                    legend1.InsideChartArea = ""
                    legend1.BackColor = Color.Transparent
                End If

                ' Adds the points before the series are added to the chart. Because of this, empty
                ' totals (Nothing) go in as they are rather than as zero.
                For i = 0 To upperIndex
                    series1.Points.AddXY(xValues(i), yValues1(i))
                    series2.Points.AddXY(xValues(i), yValues2(i))
                Next
                .Series.Add(series1)
                .Series.Add(series2)
                ' Only series2 gets a label format, and it is set after the series is attached to
                ' the chart.
                series2.LabelFormat = StringTable.GetText(605250)
                toolTipText = StringTable.GetText(605262)
                labelToolTipText = StringTable.GetText(605360)
                With series1
                    .ToolTip = toolTipText
                    ' Legend tooltips are only set in pie mode, where the legend shows one entry
                    ' per point instead of one per series.
                    If RadioButtonPie.Checked Then .LegendToolTip = toolTipText
                    .LabelToolTip = labelToolTipText
                End With
                With series2
                    .ToolTip = toolTipText
                    If RadioButtonPie.Checked Then .LegendToolTip = toolTipText
                    .LabelToolTip = labelToolTipText
                End With
            End With
        Catch ex As Exception
            ' Catches any failure in loading, grouping, the grid or the chart. It shows the
            ' exception text in an exclamation message box instead of rethrowing it.
            MsgBox("示功图数组出错！程序返回控制0x0018：" & ex.Message, MsgBoxStyle.Exclamation, "示功图分析计算软件")
        End Try
    End Sub
End Class
