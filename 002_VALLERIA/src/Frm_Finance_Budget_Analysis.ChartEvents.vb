' Handles mouse, keyboard and tooltip interaction for Chart1, and printing of the chart.
' ToolStripMenuItem4's check state switches between two modes. When it is checked, moving the
' mouse highlights the hovered data point of one of three series. When it is unchecked, the
' mouse-down and key handlers drive ChartArea1's X cursor, range selection and zoom. ChartCursorX
' is shared state, refreshed from the cursor position after focusing, zooming or resetting.
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class Frm_Finance_Budget_Analysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Last read X cursor position of ChartArea1; written on mouse down, after a keyboard zoom and
    ''' after a zoom reset.
    ''' </summary>
    Private ChartCursorX As Double

    ''' <summary>
    ''' Active only when ToolStripMenuItem4 is checked and the chart has a series. Every point of
    ''' the matching series is restored to plain style before the hovered one is hatched, so at most
    ''' one point in that series stays highlighted. Example: hovering point 4 in ChartArea2 resets
    ''' all Series(1) points, then hatches Series(1).Points(4) with a width-2 border.
    ''' </summary>
    Private Sub Chart1_MouseMove_7(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim pos As HitTestResult = Chart1.HitTest(e.X, e.Y)
        Dim pnt As DataPoint
        Dim oDA As Object

        If Not ToolStripMenuItem4.Checked Then
            Exit Sub
        End If
        If Chart1.Series.Count < 1 Then
            Exit Sub
        End If

        ' Prefers the hit chart area's name and falls back to the series. With neither, or with no
        ' point index (-1), nothing changes, so the current highlight and cursor stay as they are.
        oDA = pos.ChartArea
        If oDA Is Nothing Then
            oDA = pos.Series
        End If
        If oDA Is Nothing Then
            Exit Sub
        End If
        If pos.PointIndex < 0 Then
            Exit Sub
        End If

        ' oDA is typed Object, so Name is resolved by late binding at run time. Area or series 3
        ' maps to Series(2), 2 maps to Series(1), and anything else maps to Series(0).
        If oDA.Name = "ChartArea3" Or oDA.Name = "Series3" Then
            '将其他的数据点恢复原来的样式
            For Each pnt In Chart1.Series(2).Points
                pnt.BackSecondaryColor = Color.Black
                pnt.BackHatchStyle = ChartHatchStyle.None
                pnt.BorderWidth = 1
            Next
            '对鼠标所点击到的点进行处理
            If pos.ChartElementType = ChartElementType.DataPoint Or pos.ChartElementType = ChartElementType.LegendItem Then
                Me.Cursor = Cursors.Hand
                pnt = Chart1.Series(2).Points(pos.PointIndex)
                pnt.BackSecondaryColor = Color.White
                pnt.BackHatchStyle = ChartHatchStyle.Percent25
                pnt.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If
        ElseIf oDA.Name = "ChartArea2" Or oDA.Name = "Series2" Then
            '将其他的数据点恢复原来的样式
            For Each pnt In Chart1.Series(1).Points
                pnt.BackSecondaryColor = Color.Black
                pnt.BackHatchStyle = ChartHatchStyle.None
                pnt.BorderWidth = 1
            Next
            '对鼠标所点击到的点进行处理
            If pos.ChartElementType = ChartElementType.DataPoint Or pos.ChartElementType = ChartElementType.LegendItem Then
                Me.Cursor = Cursors.Hand
                pnt = Chart1.Series(1).Points(pos.PointIndex)
                pnt.BackSecondaryColor = Color.White
                pnt.BackHatchStyle = ChartHatchStyle.Percent25
                pnt.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If
        Else
            '将其他的数据点恢复原来的样式
            For Each pnt In Chart1.Series(0).Points
                pnt.BackSecondaryColor = Color.Black
                pnt.BackHatchStyle = ChartHatchStyle.None
                pnt.BorderWidth = 1
            Next
            '对鼠标所点击到的点进行处理
            If pos.ChartElementType = ChartElementType.DataPoint Or pos.ChartElementType = ChartElementType.LegendItem Then
                Me.Cursor = Cursors.Hand
                pnt = Chart1.Series(0).Points(pos.PointIndex)
                pnt.BackSecondaryColor = Color.White
                pnt.BackHatchStyle = ChartHatchStyle.Percent25
                pnt.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only when hover highlighting is off and ChartArea1 exists. It moves focus to the chart
    ''' so keyboard handling can follow, then records the current X cursor position.
    ''' </summary>
    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView3.MouseDown
        If ToolStripMenuItem4.Checked = True Then
            Exit Sub
        End If
        If Chart1.ChartAreas.IndexOf("ChartArea1") = -1 Then
            Exit Sub
        End If

        Chart1.Focus()
        ChartCursorX = Chart1.ChartAreas("ChartArea1").CursorX.Position
    End Sub

    Private Sub Chart1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView3.KeyDown
        Dim pk As Boolean
        Dim pos As Double
        Dim pos2 As Double
        Dim isShift As Boolean

        ' Keys are ignored in hover-highlight mode.
        pk = ToolStripMenuItem4.Checked
        If pk = True Then Exit Sub

        'keycode：按键值，keyeventargs事件参数类
        pk = e.KeyCode = Keys.Right Or e.KeyCode = Keys.Left
        ' Left/Right with Shift goes to SelectRange, and without Shift to MoveCursor; both receive
        ' the key event arguments.
        If pk = True Then
            isShift = e.Shift
            If isShift = True Then
                SelectRange(e)
            Else
                MoveCursor(e)
            End If
        Else
            isShift = e.KeyCode = Keys.Return
            If isShift = True Then
                ' Orders the selection so pos2 is the lower bound and pos the upper, which gives
                ' Zoom a positive size. Example: start 8 and end 3 give pos2 = 3 and pos = 8,
                ' zooming to a view from 3 with size 5.
                pk = Chart1.ChartAreas("ChartArea1").CursorX.SelectionStart > Chart1.ChartAreas("ChartArea1").CursorX.SelectionEnd
                If pk = True Then
                    pos2 = Chart1.ChartAreas("ChartArea1").CursorX.SelectionEnd
                    pos = Chart1.ChartAreas("ChartArea1").CursorX.SelectionStart
                Else
                    pos = Chart1.ChartAreas("ChartArea1").CursorX.SelectionEnd
                    pos2 = Chart1.ChartAreas("ChartArea1").CursorX.SelectionStart
                End If
                ' An empty selection (equal bounds) or an unset one (NaN) leaves the view
                ' untouched.
                isShift = pos2 = pos Or Double.IsNaN(pos) Or Double.IsNaN(pos2)
                If isShift = True Then Exit Sub
                'zoom方法，控制图表放缩比例,ZoomReset（）放到原来的比例
                Chart1.ChartAreas("ChartArea1").AxisX.ScaleView.Zoom(pos2, (pos - pos2), DateTimeIntervalType.Number, True)
                ChartCursorX = Chart1.ChartAreas("ChartArea1").CursorX.Position
                ' Clearing both selection ends with NaN removes the selection, so a second Return
                ' press does nothing until a new range is chosen.
                Chart1.ChartAreas("ChartArea1").CursorX.SelectionStart = Double.NaN
                Chart1.ChartAreas("ChartArea1").CursorX.SelectionEnd = Double.NaN
            Else
                isShift = e.KeyCode = Keys.Back
                If isShift = True Then
                    ' Undoes one level of the zoom history, stepping back to the previous view
                    ' rather than the full range.
                    Chart1.ChartAreas("ChartArea1").AxisX.ScaleView.ZoomReset(1)
                    ChartCursorX = Chart1.ChartAreas("ChartArea1").CursorX.Position
                    Chart1.ChartAreas("ChartArea1").CursorX.SelectionStart = Double.NaN
                    Chart1.ChartAreas("ChartArea1").CursorX.SelectionEnd = Double.NaN
                End If
            End If
        End If
    End Sub

    Private Sub Chart1_GetToolTipText(ByVal sender As Object, ByVal e As System.Windows.Forms.DataVisualization.Charting.ToolTipEventArgs) Handles DataGridView3.GetToolTipText
        ' Element types not listed leave e.Text as supplied.
        Select Case e.HitTestResult.ChartElementType
            Case ChartElementType.Title
                e.Text = "标题"
            Case ChartElementType.PlottingArea
                e.Text = "绘图区"
            Case ChartElementType.Axis
                Dim axisName As Object = e.HitTestResult.Axis.Name
                ' Only the first character of the axis name decides the label, so any axis whose
                ' name starts with X, Y or Z gets the matching text; other names leave the text
                ' unset.
                axisName = Strings.Left(CStr(axisName), 1)
                Select Case axisName
                    Case "Y"
                        e.Text = "开支数据"
                    Case "X"
                        e.Text = "科室"
                    Case "Z"
                        e.Text = "坐标"
                End Select
            Case ChartElementType.TickMarks
                e.Text = "刻度标记"
            Case ChartElementType.Gridlines
                e.Text = "网格线"
            Case ChartElementType.StripLines
                e.Text = "条形线"
            Case ChartElementType.ScrollBarThumbTracker
                e.Text = "滚动条"
            Case ChartElementType.ScrollBarSmallDecrement
                e.Text = "向左滚动"
            Case ChartElementType.ScrollBarSmallIncrement
                e.Text = "向右滚动"
            Case ChartElementType.ScrollBarLargeDecrement
                e.Text = "向左翻页"
            Case ChartElementType.ScrollBarLargeIncrement
                e.Text = "向右翻页"
            Case ChartElementType.ScrollBarZoomReset
                e.Text = "恢复缩放"
            Case ChartElementType.LegendArea
                e.Text = "图例"
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ltd.Click
        ' Sends Chart1 together with PrintDocument1 to rtbPrint.Print.
        rtbPrint.Print(PrintDocument1, Chart1)
    End Sub

End Class
