' Handles mouse and keyboard input on the analysis chart, with the crosshair checkbox switching
' between two modes. While it is checked, mouse movement hit-tests the chart and highlights the
' data point under the pointer with a hatch and a thicker border, clearing the rest of that
' series. While it is unchecked, cursor changes focus the chart so it receives keys. Arrow keys
' then move the X cursor or extend a selection, Enter zooms the X axis to the selection, and
' Backspace steps back one zoom. The keyboard path needs a chart area named "chart", and
' LastCursorX records the X cursor position after each of these changes.
#Region "Imports..."
Imports System.Windows.Forms.DataVisualization.Charting
#End Region

Partial Public Class Frm_FixedAssets_Analysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Written from CursorX.Position of the "chart" area after a cursor change, a zoom and a zoom
    ''' reset.
    ''' </summary>
    Private LastCursorX As Double 'X軸 最後滑鼠, 上一次滑鼠 (A)

#Region "Cursor status 游標狀態"

#Region "Crosshair 十字線"

    Private Sub Chart_Analysis_MouseMove(d As Object, e As MouseEventArgs)   '滑鼠移動 => 標示資料點 Handles DataPivotChart.MouseMove

        Dim pt As DataPoint
        Dim element As Object
        Dim hit As HitTestResult

        hit = Chart_Analysis.HitTest(e.X, e.Y)

        ' Highlighting runs only in crosshair mode, the opposite of the two keyboard-side handlers
        ' below, which exit when the box is checked.
        If Not chk_Crosshair.Checked Then Exit Sub

        If Chart_Analysis.Series.Count < 1 Then Exit Sub

        ' The chart area is preferred and the series is the fallback; with neither under the
        ' pointer there is nothing to highlight.
        element = hit.ChartArea
        If element Is Nothing Then element = hit.Series
        If element Is Nothing Then Exit Sub

        ' Off any point, the highlighted series are reset and the cursor shape restored before
        ' the handler exits.
        If hit.PointIndex < 0 Then
            ' Only the first four series are reset: with two series the loop runs i = 0 to 1, and
            ' with six it stops at i = 3.
            For i As Integer = 0 To Math.Min(3, Chart_Analysis.Series.Count - 1)
                For Each pt In Chart_Analysis.Series(i).Points
                    pt.BackSecondaryColor = Color.Black
                    pt.BackHatchStyle = ChartHatchStyle.None
                    pt.BorderWidth = 1
                Next
            Next
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The hit element's name picks which of series 3, 2, 1 or 0 is refreshed. Each branch
        ' first clears every point of that series so that only one point stays marked, then marks
        ' the point at hit.PointIndex only when the pointer is over a data point or a legend item.
        If element.Name = "" Or element.Name = "" Then

            For Each pt In Chart_Analysis.Series(3).Points
                pt.BackSecondaryColor = Color.Black
                pt.BackHatchStyle = ChartHatchStyle.None
                pt.BorderWidth = 1
            Next

            If hit.ChartElementType = ChartElementType.DataPoint Or hit.ChartElementType = ChartElementType.LegendItem Then
                ' The hand cursor marks the point as under the pointer; any other element type
                ' restores the default cursor.
                Me.Cursor = Cursors.Hand
                pt = Chart_Analysis.Series(3).Points(hit.PointIndex)
                pt.BackSecondaryColor = Color.White
                pt.BackHatchStyle = ChartHatchStyle.Percent25
                pt.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If

        ElseIf element.Name = "" Or element.Name = "" Then

            For Each pt In Chart_Analysis.Series(2).Points
                pt.BackSecondaryColor = Color.Black
                pt.BackHatchStyle = ChartHatchStyle.None
                pt.BorderWidth = 1
            Next

            If hit.ChartElementType = ChartElementType.DataPoint Or hit.ChartElementType = ChartElementType.LegendItem Then
                Me.Cursor = Cursors.Hand
                pt = Chart_Analysis.Series(2).Points(hit.PointIndex)
                pt.BackSecondaryColor = Color.White
                pt.BackHatchStyle = ChartHatchStyle.Percent25
                pt.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If

        ElseIf element.Name = "" Or element.Name = "" Then

            For Each pt In Chart_Analysis.Series(1).Points
                pt.BackSecondaryColor = Color.Black
                pt.BackHatchStyle = ChartHatchStyle.None
                pt.BorderWidth = 1
            Next

            If hit.ChartElementType = ChartElementType.DataPoint Or hit.ChartElementType = ChartElementType.LegendItem Then
                Me.Cursor = Cursors.Hand
                pt = Chart_Analysis.Series(1).Points(hit.PointIndex)
                pt.BackSecondaryColor = Color.White
                pt.BackHatchStyle = ChartHatchStyle.Percent25
                pt.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If

        Else

            For Each pt In Chart_Analysis.Series(0).Points
                pt.BackSecondaryColor = Color.Black
                pt.BackHatchStyle = ChartHatchStyle.None
                pt.BorderWidth = 1
            Next

            If hit.ChartElementType = ChartElementType.DataPoint Or hit.ChartElementType = ChartElementType.LegendItem Then
                Me.Cursor = Cursors.Hand
                pt = Chart_Analysis.Series(0).Points(hit.PointIndex)
                pt.BackSecondaryColor = Color.White
                pt.BackHatchStyle = ChartHatchStyle.Percent25
                pt.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If

        End If

    End Sub

    Private Sub Chart_Analysis_CursorPositionChanged(d As Object, e As EventArgs)   'If Crosshair 核取方塊 是未勾選 Then Handles DataPivotChart.CursorPositionChanged

        ' Keyboard cursor mode is active only while the crosshair box is unchecked.
        If chk_Crosshair.Checked Then Exit Sub

        If Chart_Analysis.ChartAreas.IndexOf("chart") = -1 Then Exit Sub '無法看出是哪一個圖表區時退出 Sub

        ' Focus is moved to the chart so that the arrow, Enter and Backspace keys reach
        ' Chart_Analysis_KeyDown.
        Chart_Analysis.Focus()   '聚焦到 Crosshair 十字線

        LastCursorX = Chart_Analysis.ChartAreas("chart").CursorX.Position 'KeyDown事件的 X 軸最後滑鼠位置

    End Sub

    Private Sub Chart_Analysis_KeyDown(d As Object, e As KeyEventArgs)   '鍵盤操作 Handles DataPivotChart.KeyDown

        Dim selEnd As Double
        Dim selStart As Double

        If chk_Crosshair.Checked Then Exit Sub

        If e.KeyCode = Keys.Right Or e.KeyCode = Keys.Left Then   '右鍵 或 左鍵

            ' Shift with an arrow extends the selection, while a plain arrow only moves the
            ' cursor.
            If e.Shift Then
                SelectRangeByKey(e)
            Else
                MoveCursorByKey(e)
            End If

        ElseIf e.KeyCode = Keys.Return Then

            With Chart_Analysis.ChartAreas("chart").CursorX    '圖表區 X 軸

                ' A selection dragged leftwards has Start above End, so the two are swapped: Start
                ' 8 and End 3 become selStart 3 and selEnd 8, giving a zoom from 3 with size 5.
                If .SelectionStart > .SelectionEnd Then
                    selStart = .SelectionEnd
                    selEnd = .SelectionStart
                Else
                    selEnd = .SelectionEnd
                    selStart = .SelectionStart
                End If

            End With

            ' An empty or cleared selection leaves the view unchanged.
            If selStart = selEnd OrElse Double.IsNaN(selStart) OrElse Double.IsNaN(selEnd) Then Exit Sub

            ' Passing True saves the current view, so Backspace's ZoomReset(1) can return to it.
            Chart_Analysis.ChartAreas("chart").AxisX.ScaleView.Zoom(selStart, selEnd - selStart, DateTimeIntervalType.Number, True)   'X 軸縮放到選定範圍

            LastCursorX = Chart_Analysis.ChartAreas("chart").CursorX.Position
            ' Clearing the selection to NaN makes a second Enter exit at the NaN check until a new
            ' range is selected.
            Chart_Analysis.ChartAreas("chart").CursorX.SelectionStart = Double.NaN '選定開始 = 空值
            Chart_Analysis.ChartAreas("chart").CursorX.SelectionEnd = Double.NaN '選定結束 = 空值

        ElseIf e.KeyCode = Keys.Back Then

            ' Undoes one saved zoom step rather than every zoom at once.
            Chart_Analysis.ChartAreas("chart").AxisX.ScaleView.ZoomReset(1)   'X 軸縮放到完全顯示

            LastCursorX = Chart_Analysis.ChartAreas("chart").CursorX.Position
            Chart_Analysis.ChartAreas("chart").CursorX.SelectionStart = Double.NaN '選定開始 = 空值
            Chart_Analysis.ChartAreas("chart").CursorX.SelectionEnd = Double.NaN '選定結束 = 空值

        End If

    End Sub

#End Region

#End Region

End Class
