' Drives keyboard zooming and mouse highlighting or selection on chart1, plus a refresh button
' that rebuilds the chart. ChkIsInZoomState decides which input applies: the key handler works
' only when it is unchecked, and both mouse handlers work only when it is checked. Zooming uses
' the X cursor's selection range on the chart area named by _Declare.ChartArea. Mouse selection
' and hover look only at points of Series(0), marking them through CustomProperties and hatch
' styling.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_Payout_Analysis
    Inherits Form

    ''' <summary>
    ''' Holds the X cursor position, saved after each Enter zoom or Backspace reset.
    ''' </summary>
    Private LastPos As Double

    Private Sub chart1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Dim SelectionStart As Double
        Dim SelectionEnd As Double

        If Me.ChkIsInZoomState.Checked Then Exit Sub

        ' Shift with an arrow key goes to ExpandSelection, and a plain arrow goes to MoveCursor;
        ' both get the key arguments.
        If e.KeyCode = Keys.Right Or e.KeyCode = Keys.Left Then
            If e.Shift Then
                ExpandSelection(e)
            Else
                MoveCursor(e)
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Puts the smaller end first, so a selection dragged right to left (start 8, end 3)
            ' zooms from 3 with width 5.
            If Me.chart1.ChartAreas(_Declare.ChartArea).CursorX.SelectionStart > _
            Me.chart1.ChartAreas(_Declare.ChartArea).CursorX.SelectionEnd Then
                SelectionStart = _
                Me.chart1.ChartAreas(_Declare.ChartArea).CursorX.SelectionEnd
                SelectionEnd = _
                Me.chart1.ChartAreas(_Declare.ChartArea).CursorX.SelectionStart
            Else
                SelectionEnd = _
                Me.chart1.ChartAreas(_Declare.ChartArea).CursorX.SelectionEnd
                SelectionStart = _
                Me.chart1.ChartAreas(_Declare.ChartArea).CursorX.SelectionStart
            End If
            ' NaN means there is no selection, and equal ends would give a zoom of zero width.
            If Double.IsNaN(SelectionStart) OrElse Double.IsNaN(SelectionEnd) OrElse SelectionStart = SelectionEnd Then Exit Sub
            ' The final True saves the current view, so a later ZoomReset(1) can step back one
            ' level.
            Me.chart1.ChartAreas(_Declare.ChartArea).AxisX.ScaleView.Zoom(SelectionStart, SelectionEnd - SelectionStart, DateTimeIntervalType.Number, True)
            LastPos = Me.chart1.ChartAreas(_Declare.ChartArea).CursorX.Position
            ' Clearing both ends to NaN makes a second Enter without a new selection exit at the
            ' NaN check.
            Me.chart1.ChartAreas(_Declare.ChartArea).CursorX.SelectionStart = _
            Double.NaN
            Me.chart1.ChartAreas(_Declare.ChartArea).CursorX.SelectionEnd = _
            Double.NaN
        ElseIf e.KeyCode = Keys.Back Then
            ' ZoomReset(1) undoes one saved zoom level, not all of them.
            Me.chart1.ChartAreas(_Declare.ChartArea).AxisX.ScaleView.ZoomReset(1)
            LastPos = Me.chart1.ChartAreas(_Declare.ChartArea).CursorX.Position
            Me.chart1.ChartAreas(_Declare.ChartArea).CursorX.SelectionStart = _
            Double.NaN
            Me.chart1.ChartAreas(_Declare.ChartArea).CursorX.SelectionEnd = _
            Double.NaN
        End If
    End Sub


    Private Sub chart1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DataPivotChart.MouseDown
        Dim IsSelected As Boolean
        Dim D As System.Windows.Forms.DataVisualization.Charting.DataPoint
        Dim chart_area As Object
        Dim htr As HitTestResult = Me.chart1.HitTest(e.X, e.Y)

        If Not Me.ChkIsInZoomState.Checked Then Exit Sub
        If htr.PointIndex < 0 Then Exit Sub

        chart_area = htr.ChartArea
        If chart_area Is Nothing Then chart_area = htr.Series
        If htr.PointIndex < 0 Then Exit Sub
        If chart_area Is Nothing Then Exit Sub

        ' Checks whether the clicked point was already marked before every mark is cleared; if it
        ' was, the method exits with the point left unmarked, so a second click deselects it.
        If Me.chart1.Series(0).Points(htr.PointIndex).CustomProperties = _
        "当前点" Then
            IsSelected = True
        Else
            IsSelected = False
        End If

        '将其原来选中的取消
        For Each D In Me.chart1.Series(0).Points
            D.CustomProperties = ""
        Next

        If IsSelected Then Exit Sub

        ' A hit on the point itself and a hit on its legend item write different property strings.
        If htr.ChartElementType = ChartElementType.DataPoint Then
            D = Me.chart1.Series(0).Points(htr.PointIndex)
            D.CustomProperties = MakeNumberOrPensent & PointSalectFlag '将其变为选中
        End If

        If htr.ChartElementType = ChartElementType.LegendItem Then
            D = Me.chart1.Series(0).Points(htr.PointIndex)
            D.CustomProperties = BePoint & PointSalectFlag '将其变为选中
        End If
    End Sub


    Private Sub chart1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DataPivotChart.MouseMove
        Dim D As System.Windows.Forms.DataVisualization.Charting.DataPoint
        Dim bb As Object
        Dim htr As HitTestResult = Me.chart1.HitTest(e.X, e.Y)

        If Not Me.ChkIsInZoomState.Checked Then Exit Sub
        If Me.chart1.Series.Count < 1 Then Exit Sub

        bb = htr.ChartArea
        If bb Is Nothing Then bb = htr.Series
        If bb Is Nothing Then Exit Sub

        If htr.PointIndex < 0 Then Exit Sub

        ' Clears the styling on every point before the hovered one is styled, so at most one point
        ' looks highlighted.
        For Each D In Me.chart1.Series(0).Points
            D.BackSecondaryColor = Color.Black
            D.BackHatchStyle = ChartHatchStyle.None
            D.BorderWidth = 1
        Next

        If htr.ChartElementType = ChartElementType.DataPoint Or _
        htr.ChartElementType = ChartElementType.LegendItem Then
            Me.Cursor = Cursors.Hand
            D = Me.chart1.Series(0).Points(htr.PointIndex)
            D.BackSecondaryColor = Color.White
            D.BackHatchStyle = ChartHatchStyle.Percent25
            D.BorderWidth = 2
        Else
            ' Reached when the mouse is over a point index but not on a data point or legend item.
            Me.Cursor = Cursors.Default
        End If
    End Sub


    '刷新图
    Private Sub BtnRefreshFull_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Rebuilds chart1 from the rows in DataGridView1.
        _Function.UpdateChart2(Me.DataGridView1, Me.chart1)
    End Sub


End Class
