' Runs the payout analysis query, copies the result into the form's grid through late-bound
' property calls, and redraws DataPivotChart from the grid's first two columns. Load_Analysis_Data
' drives the whole path: status label, query, grid fill, grid formatting, a snapshot of the grid
' into a two-dimensional array, then the chart build. The radio buttons rbCurve, rbBiscuit and
' rb3D choose the series type and area styling, and an empty grid clears the chart instead of
' drawing it. The database link is disconnected once the recordset has been read, or from the
' error handler if the recordset is still open when an exception is raised.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_Payout_Analysis
    Inherits Form

    ''' <summary>
    ''' The optional d is passed unchanged to Get_Analysis_Sql, so the empty default yields whatever
    ''' query that method builds for no argument. Any exception in the body is caught and reported
    ''' in a message box rather than propagated to the caller.
    ''' </summary>
    Private Sub Load_Analysis_Data(Optional d As String = "")
        Dim yValues As Object() = Nothing
        Dim lastRow As Object = Nothing
        Dim xValues As Object() = Nothing
        Dim seriesNames As Object = Nothing
        Dim cells As Object(,) = Nothing
        Dim rst As ADODB.Recordset = Nothing
        Dim rowCount As Object = Nothing
        Dim colMax As Object = Nothing
        Dim sqlText As Object = Nothing
        Dim statusTalk As Object = Nothing
        Dim cellValue As Object = Nothing
        Dim colIndex As Object = Nothing
        Dim rowIndex As Object = Nothing
        Dim itemIndex As Object = Nothing
        Dim headerIndex As Object = Nothing
        Dim dataRow As Object = Nothing
        Dim dataCol As Object = Nothing
        Dim itemCount As Integer
        Dim removeIndex As Integer
        Dim titleIndex As Integer
        Dim chartType As Object = Nothing
        Dim legend As Legend = Nothing
        Dim enable3D As Boolean
        Dim area As ChartArea = Nothing
        Dim labelFont As Font = Nothing
        Dim titleFont As Font = Nothing
        Dim series As Series = Nothing
        Dim title As Title = Nothing
        Dim toolTipText As String = Nothing
        Dim labelToolTip As String = Nothing
        Dim areaBackColor As Color
        Dim areaGradient As GradientStyle
        Dim pointIndex As Object = Nothing
        Dim addIndex As Object = Nothing
        Dim payoutInfo As clsPayoutInfo = Nothing
        Dim table As Object = Nothing
        Dim gridSetting As clsDataGridViewSetting = Nothing
        Dim source As Object = Nothing
        Dim chart As Chart = Nothing
        Dim tipSeries As Series = Nothing
        Dim chartMode As Object
        Dim gridSource As Object

        ' A fresh Recordset starts closed, so if the query call fails the handler's State check
        ' skips Close and the disconnect.
        rst = New ADODB.Recordset
        DataViewTable()
        If rbBiscuit.Checked Then
            chartMode = 2
        ElseIf rbCurve.Checked Then
            chartMode = 3
        Else
            chartMode = 1
        End If

        Try
            gridSource = DataView
            payoutInfo = SharedState.GlobalDefinitions.PayoutInfo
            statusTalk = payoutInfo.Get_Analysis_On_Status_In_Payout_Analysis()
            ' The status text is shown only when it is neither empty nor DBNull; otherwise the
            ' label is blanked and hidden so a stale message from an earlier load does not remain.
            If Not AppModules.AppFunctions.IsEmptyOrDbNull(statusTalk) Then
                Label7.Text = CStr(statusTalk)
                Label7.Visible = True
            Else
                Label7.Text = ""
                Label7.Visible = False
            End If
            payoutInfo = Nothing

            sqlText = Get_Analysis_Sql(d)
            rst = SharedState.GlobalDefinitions.DatabaseLink.QueryExt(CStr(sqlText))
            ' Rows are ordered by the second field, with a looked-up suffix appended to the sort
            ' expression; the grid rows below are filled in this order.
            rst.Sort = rst.Fields(1).Name & StringLookup.HiddenStringTable.GetHiddenText(642274)
            ' Two grid properties are set from the record count and field count, and the loops
            ' below read their bounds back from the grid, so the grid's shape must match the
            ' recordset before any cell is written.
            CallByName(gridSource, StringLookup.HiddenStringTable.GetHiddenText(642288), CallType.Let, rst.RecordCount)
            CallByName(gridSource, StringLookup.HiddenStringTable.GetHiddenText(642308), CallType.Let, rst.Fields.Count)

            table = gridSource
            ' Each column's header text is taken from the matching field name, by column position.
            For colIndex = 0 To CallByName(table, StringLookup.HiddenStringTable.GetHiddenText(642334), CallType.Get) - 1
                CallByName(CallByName(CallByName(table, StringLookup.HiddenStringTable.GetHiddenText(642360), CallType.Get, colIndex), StringLookup.HiddenStringTable.GetHiddenText(642378), CallType.Get), StringLookup.HiddenStringTable.GetHiddenText(642402), CallType.Let, rst.Fields(colIndex).Name)
            Next
            ' The cursor moves forward once per outer pass, so grid row r receives the r-th record
            ' in sort order.
            For rowIndex = 0 To CallByName(table, StringLookup.HiddenStringTable.GetHiddenText(642416), CallType.Get) - 1
                For itemIndex = 0 To CallByName(table, StringLookup.HiddenStringTable.GetHiddenText(642436), CallType.Get) - 1
                    cellValue = rst.Fields(itemIndex).Value
                    ' Empty and DBNull values become an empty string so each cell receives a plain
                    ' value.
                    If AppModules.AppFunctions.IsEmptyOrDbNull(cellValue) Then
                        cellValue = ""
                    End If
                    ' Only columns from index 1 on are converted; column 0 keeps its raw value.
                    ' For example, a column 0 value of "07" stays "07", while "12.5" in column 2
                    ' becomes 12.5. An empty string is not numeric and stays empty.
                    If IsNumeric(cellValue) And itemIndex >= 1 Then
                        cellValue = CDbl(cellValue)
                    End If
                    CallByName(CallByName(CallByName(table, StringLookup.HiddenStringTable.GetHiddenText(642462), CallType.Get, rowIndex), StringLookup.HiddenStringTable.GetHiddenText(642474), CallType.Get, itemIndex), StringLookup.HiddenStringTable.GetHiddenText(642488), CallType.Let, cellValue)
                Next
                rst.MoveNext()
            Next
            table = Nothing

            ' The recordset is sorted again with another suffix and rewound before
            ' Get_Total_Amount runs, which happens while the recordset is still open and before
            ' the link is disconnected.
            rst.Sort = rst.Fields(1).Name & StringLookup.HiddenStringTable.GetHiddenText(642502)
            If Not rst.EOF Then
                rst.MoveFirst()
            End If
            LabelStatisticAnalysis.Text = CStr(Get_Total_Amount())
            ' After this point rst is Nothing, so the error handler cannot close or disconnect a
            ' second time.
            rst.Close()
            rst = Nothing
            SharedState.GlobalDefinitions.DatabaseLink.DbDisconnect()

            gridSetting = SharedState.GlobalDefinitions.DataGridViewSetting
            gridSetting.DataGridViewFormatSetting(gridSource, StringLookup.HiddenStringTable.GetHiddenText(642516), False, -1, StringLookup.HiddenStringTable.GetHiddenText(642550))
            gridSetting.DataGridViewColFormat(gridSource, StringLookup.HiddenStringTable.GetHiddenText(642558), 1, -1)
            gridSetting = Nothing

            source = gridSource
            rowCount = CallByName(source, StringLookup.HiddenStringTable.GetHiddenText(642578), CallType.Get)
            colMax = CallByName(source, StringLookup.HiddenStringTable.GetHiddenText(642598), CallType.Get) - 1
            ' Row 0 holds headers and rows 1 through rowCount hold data. For example, 3 grid rows
            ' and 2 columns give rowCount = 3 and colMax = 1, so cells spans (0..3, 0..1).
            ReDim cells(rowCount, colMax)
            For headerIndex = 0 To CallByName(source, StringLookup.HiddenStringTable.GetHiddenText(642624), CallType.Get) - 1
                cells(0, headerIndex) = CallByName(CallByName(CallByName(source, StringLookup.HiddenStringTable.GetHiddenText(642650), CallType.Get, headerIndex), StringLookup.HiddenStringTable.GetHiddenText(642668), CallType.Get), StringLookup.HiddenStringTable.GetHiddenText(642692), CallType.Get)
            Next
            ' Each grid row is written one row lower in the array, leaving row 0 for the headers
            ' copied above.
            For dataRow = 0 To CallByName(source, StringLookup.HiddenStringTable.GetHiddenText(642706), CallType.Get) - 1
                For dataCol = 0 To CallByName(source, StringLookup.HiddenStringTable.GetHiddenText(642726), CallType.Get) - 1
                    cells(dataRow + 1, dataCol) = CallByName(CallByName(CallByName(source, StringLookup.HiddenStringTable.GetHiddenText(642752), CallType.Get, dataRow), StringLookup.HiddenStringTable.GetHiddenText(642764), CallType.Get, dataCol), StringLookup.HiddenStringTable.GetHiddenText(642778), CallType.Get)
                Next
            Next
            source = Nothing

            ' When the grid has no rows, every chart area and title is removed by repeatedly
            ' deleting index 0, and the method returns; existing series and legends are left in
            ' place.
            If CallByName(gridSource, StringLookup.HiddenStringTable.GetHiddenText(642792), CallType.Get) = 0 Then
                itemCount = DataPivotChart.ChartAreas.Count
                For removeIndex = 0 To itemCount - 1
                    DataPivotChart.ChartAreas.RemoveAt(0)
                Next
                itemCount = DataPivotChart.Titles.Count
                For titleIndex = 0 To itemCount - 1
                    DataPivotChart.Titles.RemoveAt(0)
                Next
                Exit Sub
            End If

            chart = DataPivotChart
            ' lastRow is one less than the number of data rows. With rowCount = 3, UBound is 3 and
            ' lastRow is 2, so xValues and yValues hold three entries taken from array rows 1 to
            ' 3.
            lastRow = UBound(cells, 1) - 1
            ReDim xValues(lastRow)
            ReDim yValues(lastRow)
            For pointIndex = 1 To lastRow + 1
                xValues(pointIndex - 1) = cells(pointIndex, 0)
                yValues(pointIndex - 1) = cells(pointIndex, 1)
            Next
            ' The series is named after the header of column 1, so the query needs at least two
            ' columns; with only one, this index raises and the handler shows the error message.
            seriesNames = New Object(0) {}
            seriesNames(0) = cells(0, 1)

            ' Clearing first leaves exactly one chart area, the one created here, after each
            ' reload.
            chart.ChartAreas.Clear()
            labelFont = New Font(StringLookup.HiddenStringTable.GetHiddenText(642812), 10.0F, FontStyle.Bold)
            area = New ChartArea(StringLookup.HiddenStringTable.GetHiddenText(642820))
            If rb3D.Checked Then
                enable3D = True
            Else
                enable3D = False
            End If
            chart.ChartAreas.Add(area)
            chart.BackColor = Color.FromName(StringLookup.HiddenStringTable.GetHiddenText(642836))
            chart.BackSecondaryColor = Color.White
            chart.BackImageTransparentColor = Color.White
            chart.BorderlineColor = Color.ForestGreen
            chart.BorderlineDashStyle = ChartDashStyle.Solid
            chart.BorderlineWidth = 2
            areaBackColor = Color.FromName(StringLookup.HiddenStringTable.GetHiddenText(642854))
            areaGradient = GradientStyle.HorizontalCenter
            ' The transparent, gradient-free background, the missing zoom cursor and the
            ' legend tooltip all follow rbBiscuit alone. The series type checks rbCurve
            ' first, so if both are checked a spline is drawn with these pie-mode settings.
            If rbBiscuit.Checked Then
                areaBackColor = Color.Transparent
                areaGradient = GradientStyle.None
            End If
            ' The area styling is set after the area has been added, so the gradient or
            ' transparent background chosen above takes effect.
            chart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(642904)).BackColor = areaBackColor
            chart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(642920)).BackGradientStyle = areaGradient
            chart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(642936)).AxisX.IsMarginVisible = True
            chart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(642952)).Area3DStyle.Enable3D = enable3D
            chart.Palette = ChartColorPalette.BrightPastel
            chart.Titles.Clear()
            titleFont = New Font(StringLookup.HiddenStringTable.GetHiddenText(642968), 16.0F, FontStyle.Bold)
            title = New Title(StringLookup.HiddenStringTable.GetHiddenText(642976), Docking.Top, titleFont, Color.Red)
            chart.Titles.Add(title)
            chart.Series.Clear()

            ' rbCurve is tested before rbBiscuit, and Column is the fallback when neither is
            ' checked.
            series = New Series(CStr(seriesNames(0)))
            If rbCurve.Checked Then
                chartType = SeriesChartType.Spline
                series.BorderWidth = 4
                series.Color = Color.Red
                series.IsVisibleInLegend = False
            ElseIf rbBiscuit.Checked Then
                chartType = SeriesChartType.Pie
                series.BorderWidth = 1
                series.Color = Color.SkyBlue
                series.IsVisibleInLegend = True
                ' Pie mode also sets two custom series properties through the indexer, using
                ' looked-up names and values.
                series(StringLookup.HiddenStringTable.GetHiddenText(642994)) = StringLookup.HiddenStringTable.GetHiddenText(643024)
                series(StringLookup.HiddenStringTable.GetHiddenText(643040)) = StringLookup.HiddenStringTable.GetHiddenText(643074)
            Else
                chartType = SeriesChartType.Column
                series(StringLookup.HiddenStringTable.GetHiddenText(643092)) = StringLookup.HiddenStringTable.GetHiddenText(643120)
                series.BorderWidth = 1
                series.Color = Color.YellowGreen
                series.IsVisibleInLegend = False
            End If
            series.ChartType = chartType
            series.XValueType = ChartValueType.Auto
            series.Font = labelFont
            series.IsValueShownAsLabel = True
            series.LabelForeColor = Color.Red

            ' Legends are rebuilt each load and the series is tied to the new legend by name; the
            ' legend is docked outside the area and aligned near.
            legend = New Legend(StringLookup.HiddenStringTable.GetHiddenText(643140))
            chart.Legends.Clear()
            chart.Legends.Add(legend)
            series.Legend = StringLookup.HiddenStringTable.GetHiddenText(643154)
            legend.IsDockedInsideChartArea = False
            legend.DockedToChartArea = StringLookup.HiddenStringTable.GetHiddenText(643168)
            legend.Alignment = StringAlignment.Near
            legend.BackColor = Color.Transparent

            ' The user cursor, selection, zoom and inside scrollbar are enabled for the column and
            ' spline modes only.
            If Not rbBiscuit.Checked Then
                chart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(643184)).CursorX.IsUserEnabled = True
                chart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(643200)).CursorX.IsUserSelectionEnabled = True
                chart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(643216)).AxisX.ScaleView.Zoomable = True
                chart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(643232)).AxisX.ScrollBar.IsPositionedInside = True
                chart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(643248)).AxisX.ScrollBar.BackColor = Color.White
                chart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(643264)).AxisX.ScrollBar.ButtonColor = Color.LightGreen
                chart.ChartAreas(StringLookup.HiddenStringTable.GetHiddenText(643280)).AxisX.ScrollBar.LineColor = Color.DarkGreen
            End If

            ' Points are added in grid order, pairing column 0 as X with column 1 as Y.
            For addIndex = 1 To lastRow + 1
                series.Points.AddXY(xValues(addIndex - 1), yValues(addIndex - 1))
            Next
            chart.Series.Add(series)
            ' The label format and tooltips are applied after the series is added, using looked-up
            ' format and tooltip texts.
            series.LabelFormat = StringLookup.HiddenStringTable.GetHiddenText(643296)
            toolTipText = StringLookup.HiddenStringTable.GetHiddenText(643308)
            labelToolTip = StringLookup.HiddenStringTable.GetHiddenText(643380)
            tipSeries = series
            tipSeries.ToolTip = toolTipText
            ' Only the pie mode gets a legend tooltip, because the other two modes hide the series
            ' from the legend.
            If rbBiscuit.Checked Then
                tipSeries.LegendToolTip = toolTipText
            End If
            tipSeries.LabelToolTip = labelToolTip
            tipSeries = Nothing
            chart = Nothing
        Catch ex As Exception
            ' Cleanup runs only when the recordset still exists and is open. Once rst has been set
            ' to Nothing after the normal close, the handler skips both Close and the disconnect,
            ' since the normal path has already done them.
            If rst IsNot Nothing AndAlso rst.State <> ADODB.ObjectStateEnum.adStateClosed Then
                rst.Close()
                rst = Nothing
                SharedState.GlobalDefinitions.DatabaseLink.DbDisconnect()
            End If
            ' The exception's own message is appended to a looked-up prefix and shown as an
            ' exclamation box.
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(643430) & ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(643466))
        End Try
    End Sub
End Class
