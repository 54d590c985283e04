' Handles mouse and keyboard events on DataPivotChart, whose behaviour depends on the
' chkReadingMode check box. With the box cleared, arrow keys hand off to chartCursorMove or
' chartCursorSelect, Enter zooms the X axis to the cursor selection, and Backspace steps the zoom
' back. With the box checked, clicking a data point or legend item highlights one point in the
' series tied to the clicked area. ChartCursorX is shared state: it stores the CursorX position
' after each zoom, zoom reset or cursor move. Tooltips and the cmdOutputChart reset button work in
' either mode.
Partial Public Class Frm_Meter_Record_Analysis
    Inherits System.Windows.Forms.Form

    '----------多体发电机组组态 数据请求分析 start  ---曲线控件------------------
    Dim ChartCursorX As Double
    ''' <summary>
    ''' Passes lMYMZtv4kfY and the chart to FormRoutines.ResetChartZoom whenever cmdOutputChart is
    ''' clicked.
    ''' </summary>
    Private Sub ResetChart(d As Object, e As EventArgs) Handles cmdOutputChart.Click
        '图标重置
        FormManagement.FormRoutines.ResetChartZoom(lMYMZtv4kfY, DataPivotChart)
    End Sub
#Region "曲线图"
    Private Sub Chart_KeyDown(ByVal d As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataPivotChart.KeyDown
        Dim b As Double
        Dim a As Double
        Dim lngshilei As Boolean
        Dim PanningShift As Boolean

        ' Keyboard navigation only applies when reading mode is off; Chart_MouseDown is the
        ' reverse and only acts when it is on.
        lngshilei = chkReadingMode.Checked
        If lngshilei Then
            Exit Sub
        End If

        lngshilei = (e.KeyCode = Keys.Right Or e.KeyCode = Keys.Left)

        If lngshilei Then
            PanningShift = e.Shift
            ' Shift plus an arrow goes to chartCursorSelect; a plain arrow goes to
            ' chartCursorMove.
            If PanningShift Then
                Call chartCursorSelect(e)
            Else
                Call chartCursorMove(e)
            End If
        ElseIf e.KeyCode = Keys.Return Then
            ' The selection can be dragged either way, so the smaller end becomes a and the larger
            ' becomes b. For example, SelectionStart 50 and SelectionEnd 20 give a = 20 and b =
            ' 50, which zooms to a view starting at 20 with size 30.
            If DataPivotChart.ChartAreas("ChartArea1").CursorX.SelectionStart > DataPivotChart.ChartAreas("ChartArea1").CursorX.SelectionEnd Then
                a = DataPivotChart.ChartAreas("ChartArea1").CursorX.SelectionEnd
                b = DataPivotChart.ChartAreas("ChartArea1").CursorX.SelectionStart
            Else
                b = DataPivotChart.ChartAreas("ChartArea1").CursorX.SelectionEnd
                a = DataPivotChart.ChartAreas("ChartArea1").CursorX.SelectionStart
            End If
            ' An empty selection (equal ends) or a cleared one (NaN ends) gives no range to zoom
            ' into, so Enter does nothing.
            If a = b OrElse Double.IsNaN(a) OrElse Double.IsNaN(b) Then
                Exit Sub
            End If
            DataPivotChart.ChartAreas("ChartArea1").AxisX.ScaleView.Zoom(a, b - a, DataVisualization.Charting.DateTimeIntervalType.Number, True)
            ChartCursorX = DataPivotChart.ChartAreas("ChartArea1").CursorX.Position
            ' The selection is cleared after zooming so that a second Enter does not zoom again to
            ' the same range.
            DataPivotChart.ChartAreas("ChartArea1").CursorX.SelectionStart = Double.NaN
            DataPivotChart.ChartAreas("ChartArea1").CursorX.SelectionEnd = Double.NaN
        ElseIf e.KeyCode = Keys.Back Then
            ' ZoomReset(1) undoes only the most recent zoom level, so repeated Backspace presses
            ' walk back one level at a time.
            DataPivotChart.ChartAreas("ChartArea1").AxisX.ScaleView.ZoomReset(1)
            ChartCursorX = DataPivotChart.ChartAreas("ChartArea1").CursorX.Position
            DataPivotChart.ChartAreas("ChartArea1").CursorX.SelectionStart = Double.NaN
            DataPivotChart.ChartAreas("ChartArea1").CursorX.SelectionEnd = Double.NaN
        End If
    End Sub

    Private Sub Chart_CursorPositionChanged(ByVal d As Object, ByVal e As System.EventArgs) Handles DataPivotChart.CursorPositionChanged

        Dim esc_key As Boolean
        esc_key = chkReadingMode.Checked
        If esc_key Then
            Exit Sub
        End If
        With DataPivotChart
            ' IndexOf returns -1 when no area named ChartArea1 exists; the check avoids the
            ' exception that indexing by a missing name would throw.
            esc_key = (.ChartAreas.IndexOf("ChartArea1") = -1)

            If Not esc_key Then
                ' Focus is moved to the chart so that the following arrow, Enter and Backspace
                ' presses reach Chart_KeyDown.
                .Focus()
                '将CursorX的当前位置赋值在变量中，键盘操作时，查看选择的X轴信息
                ChartCursorX = DataPivotChart.ChartAreas("ChartArea1").CursorX.Position
            End If
        End With
    End Sub

    '多个图表，注意各函数中定位的图表名称
    Private Sub Chart_MouseDown(d As Object, e As System.Windows.Forms.MouseEventArgs) Handles DataPivotChart.MouseDown
        Dim l As DataVisualization.Charting.DataPoint    '点击的曲线上的点
        Dim m As Object
        Dim n As DataVisualization.Charting.HitTestResult
        ' The hit test runs before the mode checks, so it happens on every click, although its
        ' result is only used in reading mode.
        n = DataPivotChart.HitTest(e.X, e.Y)      '点击坐标

        If Not chkReadingMode.Checked Then
            Exit Sub
        End If
        If DataPivotChart.Series.Count < 1 Then
            Exit Sub
        End If

        ' m is declared as Object so that both a ChartArea and a Series can be held in it; their
        ' Name is then read late-bound. The chart area is preferred, and the series is used only
        ' when no area was hit.
        m = n.ChartArea
        If m Is Nothing Then
            m = n.Series
        End If
        If m Is Nothing Then
            Exit Sub
        End If
        ' A negative PointIndex means the click did not land on a point, so no highlight changes.
        If n.PointIndex < 0 Then
            Exit Sub
        End If

        ' The area name or series name chooses the series: ChartArea3 or s3 uses Series(2),
        ' ChartArea2 or s2 uses Series(1), and anything else falls back to Series(0).
        If m.Name = "ChartArea3" Or m.Name = "s3" Then
            '遍历曲线中所有值，先全部恢复，再将选中的点填充
            For Each l In DataPivotChart.Series(2).Points
                l.BackSecondaryColor = Color.Black
                l.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.None
                l.BorderWidth = 1
            Next
            '判断是否单击到曲线中的值，单击到值才相应
            If n.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint Or n.ChartElementType = DataVisualization.Charting.ChartElementType.LegendItem Then
                Me.Cursor = Cursors.Hand
                ' PointIndex from the hit test is used directly as the index into this series'
                ' Points.
                l = DataPivotChart.Series(2).Points(n.PointIndex)
                l.BackSecondaryColor = Color.White
                l.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.Percent25
                l.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If
        ElseIf m.Name = "ChartArea2" Or m.Name = "s2" Then
            For Each l In DataPivotChart.Series(1).Points
                l.BackSecondaryColor = Color.Black
                l.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.None
                l.BorderWidth = 1
            Next
            If n.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint Or n.ChartElementType = DataVisualization.Charting.ChartElementType.LegendItem Then
                Me.Cursor = Cursors.Hand
                l = DataPivotChart.Series(1).Points(n.PointIndex)
                l.BackSecondaryColor = Color.White
                l.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.Percent25
                l.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If
        Else
            For Each l In DataPivotChart.Series(0).Points
                l.BackSecondaryColor = Color.Black
                l.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.None
                l.BorderWidth = 1
            Next
            If n.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint Or n.ChartElementType = DataVisualization.Charting.ChartElementType.LegendItem Then
                Me.Cursor = Cursors.Hand
                l = DataPivotChart.Series(0).Points(n.PointIndex)
                l.BackSecondaryColor = Color.White
                l.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.Percent25
                l.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    Private Sub Chart_GetToolTipText(d As Object, e As DataVisualization.Charting.ToolTipEventArgs) Handles DataPivotChart.GetToolTipText
        Dim sMainDataType As Object
        Dim sAxisOrSeries As Object
        Dim iElementType As Integer

        ' Subtracting 1 from the ChartElementType value shifts the enum down by one. For example,
        ' ChartElementType.Title becomes case 0 and ChartElementType.Axis becomes case 2.
        iElementType = CInt(e.HitTestResult.ChartElementType) - 1
        Select Case iElementType
            Case 2
                sMainDataType = e.HitTestResult.Axis.Name
                ' Only the first letter of the axis name is used to pick the tooltip text.
                sMainDataType = Strings.Left(CStr(sMainDataType), 1)
                sAxisOrSeries = sMainDataType
                If sAxisOrSeries = "X" Then
                    e.Text = "X axis"
                ElseIf sAxisOrSeries = "Y" Then
                    e.Text = "Y axis"
                ElseIf sAxisOrSeries = "S" Then
                    e.Text = "Secondary axis"
                End If
            Case 12
                e.Text = "Scroll back one page"
            Case 13
                e.Text = "Scroll forward one page"
            Case 10
                e.Text = "Scroll back"
            Case 11
                e.Text = "Scroll forward"
            Case 9
                e.Text = "Drag to scroll"
            Case 14
                e.Text = "Reset zoom"
            Case 4
                e.Text = "Gridlines"
            Case 17
                e.Text = "Legend"
            Case 1
                e.Text = "PlottingArea says, 'Use chart menu to export Excel'."
            Case 5
                e.Text = "Strip lines"
            Case 3
                e.Text = "Tick marks"
            Case 0
                ' Element types not listed here leave e.Text unchanged.
                e.Text = "Title"
        End Select
    End Sub

#End Region
    '----------多体发电机组组态 数据请求分析 end  -------------

End Class
