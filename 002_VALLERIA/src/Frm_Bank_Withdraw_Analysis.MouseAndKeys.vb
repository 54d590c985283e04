' Gives the chart on this form two modes of interaction, switched by CheckBox1. When it is
' checked, mouse movement highlights the data point under the pointer in one of three series. When
' it is unchecked, the arrow keys move or extend the X cursor, Return zooms to the selection, and
' Backspace steps back one zoom level. The field cnt holds the cursor's X position after a focus
' change or a zoom. A tooltip handler labels chart elements, and a grid double-click passes the
' grid and chart to 筛选网格.双击赋值.
Partial Class Frm_Bank_Withdraw_Analysis
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Last recorded X position of the "ChartArea" cursor. It is written on mouse leave, after a
    ''' zoom and after a zoom reset.
    ''' </summary>
    Dim cnt As Double

    Private Sub Frm_Bank_Withdraw_Analysis_MouseMove(sender As Object, e As MouseEventArgs)
        Dim p As DataVisualization.Charting.DataPoint
        Dim hover As Object
        ' The hit test runs before the mode checks below, so it happens on every move, even when
        ' highlighting is off.
        Dim hti As DataVisualization.Charting.HitTestResult = Chart1.HitTest(e.X, e.Y)

        If Not CheckBox1.Checked Then Exit Sub
        If Chart1.Series.Count < 1 Then Exit Sub

        ' The chart area name is tried first and the series name only as a fallback. The Name
        ' lookups are late-bound because hover is declared As Object.
        hover = hti.ChartArea
        If hover Is Nothing Then hover = hti.Series
        If hover Is Nothing Then Exit Sub
        If hti.PointIndex < 0 Then Exit Sub

        ' The hovered name picks the series to restyle: these two names use series 2, "武"/"文" use
        ' series 1, and any other name uses series 0.
        If hover.Name = "铜片金叶子" Or hover.Name = "金吊子" Then
            ' Every point in the series is reset to plain style first, so at most one point in it
            ' stays highlighted.
            For Each p In Chart1.Series(2).Points
                p.BackSecondaryColor = Color.Black
                p.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.None
                p.BorderWidth = 1
            Next

            ' Only data points and legend items get the hand cursor and the hatched,
            ' thicker-bordered highlight; any other element restores the default cursor.
            If hti.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint Or hti.ChartElementType = DataVisualization.Charting.ChartElementType.LegendItem Then
                Me.Cursor = Cursors.Hand
                ' hti.PointIndex comes from the hit element but is used as an index into the
                ' chosen series.
                p = Chart1.Series(2).Points(hti.PointIndex)
                p.BackSecondaryColor = Color.White
                p.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.Percent25
                p.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If

        ElseIf hover.Name = "武" Or hover.Name = "文" Then
            For Each p In Chart1.Series(1).Points
                p.BackSecondaryColor = Color.Black
                p.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.None
                p.BorderWidth = 1
            Next

            If hti.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint Or hti.ChartElementType = DataVisualization.Charting.ChartElementType.LegendItem Then
                Me.Cursor = Cursors.Hand
                p = Chart1.Series(1).Points(hti.PointIndex)
                p.BackSecondaryColor = Color.White
                p.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.Percent25
                p.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If

        Else
            For Each p In Chart1.Series(0).Points
                p.BackSecondaryColor = Color.Black
                p.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.None
                p.BorderWidth = 1
            Next

            If hti.ChartElementType = DataVisualization.Charting.ChartElementType.DataPoint Or hti.ChartElementType = DataVisualization.Charting.ChartElementType.LegendItem Then
                Me.Cursor = Cursors.Hand
                p = Chart1.Series(0).Points(hti.PointIndex)
                p.BackSecondaryColor = Color.White
                p.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.Percent25
                p.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    Private Sub Frm_Bank_Withdraw_Analysis_MouseLeave(sender As Object, e As EventArgs)
        ' Keyboard navigation applies only when CheckBox1 is unchecked, the opposite of the
        ' hover-highlight mode.
        If CheckBox1.Checked Then Exit Sub
        ' IndexOf returns -1 when no area has this name, so the indexer below is never reached
        ' without it.
        If Chart1.ChartAreas.IndexOf("ChartArea") = -1 Then Exit Sub
        Chart1.Focus()
        cnt = Chart1.ChartAreas("ChartArea").CursorX.Position
    End Sub

    Private Sub Frm_Bank_Withdraw_Analysis_KeyUp(sender As Object, e As KeyEventArgs)
        Dim selectEnd As Double
        Dim selectBegin As Double

        If CheckBox1.Checked Then Exit Sub

        ' Shift plus an arrow is sent to SelectByKey, and a plain arrow to MoveCursorByKey.
        If e.KeyCode = Keys.Right Or e.KeyCode = Keys.Left Then
            If e.Shift Then
                SelectByKey(e)
            Else
                MoveCursorByKey(e)
            End If

        ElseIf e.KeyCode = Keys.Return Then
            ' Selections made right-to-left have SelectionStart greater than SelectionEnd, so the
            ' two are swapped. For example, Start 12 and End 5 give a zoom from 5 with size 7.
            If Chart1.ChartAreas("ChartArea").CursorX.SelectionStart > Chart1.ChartAreas("ChartArea").CursorX.SelectionEnd Then
                selectBegin = Chart1.ChartAreas("ChartArea").CursorX.SelectionEnd
                selectEnd = Chart1.ChartAreas("ChartArea").CursorX.SelectionStart
            Else
                selectEnd = Chart1.ChartAreas("ChartArea").CursorX.SelectionEnd
                selectBegin = Chart1.ChartAreas("ChartArea").CursorX.SelectionStart
            End If

            ' An empty selection (equal ends) or a cleared one (NaN) gives no zoom range.
            If selectBegin = selectEnd OrElse Double.IsNaN(selectBegin) OrElse Double.IsNaN(selectEnd) Then Exit Sub

            ' The final True saves the current view to the zoom history, which is what lets
            ' ZoomReset(1) under Backspace undo a single zoom.
            Chart1.ChartAreas("ChartArea").AxisX.ScaleView.Zoom(selectBegin, selectEnd - selectBegin, DataVisualization.Charting.DateTimeIntervalType.Number, True)
            cnt = Chart1.ChartAreas("ChartArea").CursorX.Position
            ' Setting both ends to NaN clears the highlighted selection, so a second Return does
            ' nothing until a new range is selected.
            Chart1.ChartAreas("ChartArea").CursorX.SelectionStart = Double.NaN
            Chart1.ChartAreas("ChartArea").CursorX.SelectionEnd = Double.NaN

        ElseIf e.KeyCode = Keys.Back Then
            ' Undoes one saved zoom level rather than returning to the full view.
            Chart1.ChartAreas("ChartArea").AxisX.ScaleView.ZoomReset(1)
            cnt = Chart1.ChartAreas("ChartArea").CursorX.Position
            Chart1.ChartAreas("ChartArea").CursorX.SelectionStart = Double.NaN
            Chart1.ChartAreas("ChartArea").CursorX.SelectionEnd = Double.NaN
        End If
    End Sub

    Private Sub Frm_Bank_Withdraw_Analysis_ToolTip(sender As Object, e As DataVisualization.Charting.ToolTipEventArgs)
        Dim name As Object

        With e
            ' Each listed element type gets a fixed Chinese label; any other type keeps the
            ' tooltip text it already had.
            Select Case .HitTestResult.ChartElementType
                Case DataVisualization.Charting.ChartElementType.PlottingArea
                    .Text = "背景"
                Case DataVisualization.Charting.ChartElementType.Axis
                    .Text = "坐标轴"
                Case DataVisualization.Charting.ChartElementType.TickMarks
                    name = .HitTestResult.Axis.Name
                    ' Only the first character of the axis name decides the label; names starting
                    ' with anything other than X, Y or Z leave the text unchanged.
                    name = Strings.Left(name, 1)
                    Select Case name
                        Case "X"
                            .Text = "横轴"
                        Case "Y"
                            .Text = "纵轴"
                        Case "Z"
                            .Text = "副轴"
                    End Select
                Case DataVisualization.Charting.ChartElementType.Gridlines
                    .Text = "网格"
                Case DataVisualization.Charting.ChartElementType.StripLines
                    .Text = "分隔线"
                Case DataVisualization.Charting.ChartElementType.ScrollBarSmallDecrement
                    .Text = "向左滚动"
                Case DataVisualization.Charting.ChartElementType.ScrollBarSmallIncrement
                    .Text = "向右滚动"
                Case DataVisualization.Charting.ChartElementType.ScrollBarLargeDecrement
                    .Text = "向左翻页"
                Case DataVisualization.Charting.ChartElementType.ScrollBarLargeIncrement
                    .Text = "向右翻页"
                Case DataVisualization.Charting.ChartElementType.ScrollBarZoomReset
                    .Text = "重置缩放"
                Case DataVisualization.Charting.ChartElementType.DataPoint
                    .Text = "数据点"
                Case DataVisualization.Charting.ChartElementType.LegendArea
                    .Text = "图例"
                Case DataVisualization.Charting.ChartElementType.LegendTitle
                    .Text = "标题"
            End Select
        End With
    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs)
        筛选网格.双击赋值(DataGridView1, Chart1)
    End Sub
End Class
