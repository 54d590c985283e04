' Drives the interaction on Chart1, with ToolStrip_Check switching between two modes. When it is
' checked, moving the mouse highlights the data point under the pointer, and the chart area or
' series name decides which series is restyled. When it is unchecked, a click records the X cursor
' of the 图表_成本月均分析 area and focuses the chart. After that, arrow keys move the cursor or extend a
' selection, Enter zooms to the selection and Backspace undoes one zoom. m_Mouse_Down_Pos_X is
' refreshed after each of these steps. Tooltips return fixed text for each element type, and hover
' is handed to ChartElement.ChartMouseHover.
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Frm_Bank_Save_Analysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 放大鼠标的X坐标
    ''' </summary>
    Private m_Mouse_Down_Pos_X As Double

    ''' <summary>
    ''' The hit test runs first, but nothing is restyled unless ToolStrip_Check is checked, at least
    ''' one series exists, an area or series was hit and the hit carries a point index of zero or
    ''' more.
    ''' </summary>
    Private Sub Chart1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim p As DataPoint
        Dim m As Object
        Dim hti As HitTestResult
        Dim at As Boolean

        hti = Chart1.HitTest(e.X, e.Y)
        If Not Me.ToolStrip_Check.Checked Then Exit Sub
        If Chart1.Series.Count < 1 Then Exit Sub

        ' Uses the hit chart area when there is one and falls back to the hit series, so m.Name
        ' below may be either an area name or a series name; m is an Object, so Name is resolved
        ' late.
        m = hti.ChartArea
        If m Is Nothing Then
            m = hti.Series
        End If
        If m Is Nothing Then Exit Sub
        If hti.PointIndex < 0 Then Exit Sub

        ' Both of these names restyle Series(2), so this branch needs at least three series, while
        ' the guard above only ensures one.
        If m.Name = "图表_序时分析" Or m.Name = "图表_退休人员" Then
            ' Clears every point first, so only the point under the pointer stays highlighted as
            ' the mouse moves.
            For Each p In Chart1.Series(2).Points
                '将所有数据点恢复正常形状
                p.BackSecondaryColor = Color.Black
                p.BackHatchStyle = ChartHatchStyle.None
                p.BorderWidth = 1
            Next p

            ' Legend items count as hits as well as data points; anything else restores the
            ' default cursor and leaves all points plain.
            at = (hti.ChartElementType = ChartElementType.DataPoint) Or (hti.ChartElementType = ChartElementType.LegendItem)
            If at = True Then
                ' 如果鼠标进入数据点所在的区域, 鼠标的形状变为翘起的小手
                Me.Cursor = Cursors.Hand
                ' The hit's point index is applied to Series(2), so it must lie within that
                ' series' point count.
                p = Chart1.Series(2).Points(hti.PointIndex)
                '鼠标所在的点设为高亮
                p.BackSecondaryColor = Color.White
                p.BackHatchStyle = ChartHatchStyle.Percent25
                p.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If

        ElseIf m.Name = "图表_实际月均工资" Or m.Name = "图表_无补助月均工资" Then
            ' The salary areas restyle Series(1), using the same reset-then-highlight steps.
            For Each p In Chart1.Series(1).Points
                '将所有数据点恢复正常形状
                p.BackSecondaryColor = Color.Black
                p.BackHatchStyle = ChartHatchStyle.None
                p.BorderWidth = 1
            Next p

            at = (hti.ChartElementType = ChartElementType.DataPoint) Or (hti.ChartElementType = ChartElementType.LegendItem)
            If at = True Then
                Me.Cursor = Cursors.Hand
                p = Chart1.Series(1).Points(hti.PointIndex)
                '鼠标所在的点设为高亮
                p.BackSecondaryColor = Color.White
                p.BackHatchStyle = ChartHatchStyle.Percent25
                p.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If

        Else
            ' Any other area or series name falls back to Series(0).
            For Each p In Chart1.Series(0).Points
                '将所有数据点恢复正常形状
                p.BackSecondaryColor = Color.Black
                p.BackHatchStyle = ChartHatchStyle.None
                p.BorderWidth = 1
            Next p

            at = (hti.ChartElementType = ChartElementType.DataPoint) Or (hti.ChartElementType = ChartElementType.LegendItem)
            If at = True Then
                Me.Cursor = Cursors.Hand
                p = Chart1.Series(0).Points(hti.PointIndex)
                '鼠标所在的点设为高亮
                p.BackSecondaryColor = Color.White
                p.BackHatchStyle = ChartHatchStyle.Percent25
                p.BorderWidth = 2
            Else
                Me.Cursor = Cursors.Default
            End If
        End If

    End Sub

    ''' <summary>
    ''' Works only when ToolStrip_Check is unchecked and the 图表_成本月均分析 area exists; IndexOf returns
    ''' -1 when it does not.
    ''' </summary>
    Private Sub Chart1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.ToolStrip_Check.Checked = True Then Exit Sub

        If Me.Chart1.ChartAreas.IndexOf("图表_成本月均分析") = -1 Then
            Exit Sub
        End If

        ' Focusing the chart lets the following arrow, Enter and Backspace presses reach
        ' Chart1_KeyDown.
        Me.Chart1.Focus()
        '设置记住当前光标的X坐标
        Me.m_Mouse_Down_Pos_X = Me.Chart1.ChartAreas("图表_成本月均分析").CursorX.Position
    End Sub

    ''' <summary>
    ''' The Enter and Backspace branches look up the 图表_成本月均分析 area by name and do not check that it
    ''' exists first.
    ''' </summary>
    Private Sub Chart1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim b As Boolean
        Dim sastart As Double
        Dim saend As Double
        Dim blshift As Boolean

        b = Me.ToolStrip_Check.Checked
        If b = True Then Exit Sub

        ' Shift plus an arrow extends the selection and a plain arrow moves the cursor one step;
        ' both jobs are handed to the two helper methods.
        If e.KeyCode = Keys.Right Or e.KeyCode = Keys.Left Then
            '是否按下shift
            blshift = e.Shift
            If blshift = True Then
                '按下shift,继续扩展选择区域
                Chart_Extend_Selection(e)
            Else
                '单步移动
                Chart_Move_Cursor(e)
            End If

        ElseIf e.KeyCode = Keys.Enter Then
            '按选择区域放大
            b = Me.Chart1.ChartAreas("图表_成本月均分析").CursorX.SelectionStart > Me.Chart1.ChartAreas("图表_成本月均分析").CursorX.SelectionEnd
            ' A selection dragged leftward has Start above End, so the values are swapped: Start
            ' 12 and End 5 give sastart 5, saend 12 and a zoom width of 7.
            If b = True Then
                sastart = Me.Chart1.ChartAreas("图表_成本月均分析").CursorX.SelectionEnd
                saend = Me.Chart1.ChartAreas("图表_成本月均分析").CursorX.SelectionStart
            Else
                saend = Me.Chart1.ChartAreas("图表_成本月均分析").CursorX.SelectionEnd
                sastart = Me.Chart1.ChartAreas("图表_成本月均分析").CursorX.SelectionStart
            End If

            ' An empty selection (NaN, as left after the last zoom) or one of zero width leaves
            ' the view unchanged.
            If sastart = saend OrElse Double.IsNaN(sastart) OrElse Double.IsNaN(saend) Then Exit Sub

            ' Passing True saves the current view, so ZoomReset(1) on Backspace can return to it
            ' one level at a time.
            Me.Chart1.ChartAreas("图表_成本月均分析").AxisX.ScaleView.Zoom(sastart, saend - sastart, DateTimeIntervalType.Number, True)
            Me.m_Mouse_Down_Pos_X = Me.Chart1.ChartAreas("图表_成本月均分析").CursorX.Position
            '清空选择
            Me.Chart1.ChartAreas("图表_成本月均分析").CursorX.SelectionStart = Double.NaN
            ' Clearing the selection to NaN makes a repeated Enter do nothing until a new
            ' selection is made.
            Me.Chart1.ChartAreas("图表_成本月均分析").CursorX.SelectionEnd = Double.NaN

        ElseIf e.KeyCode = Keys.Back Then
            '还原缩放
            Me.Chart1.ChartAreas("图表_成本月均分析").AxisX.ScaleView.ZoomReset(1)
            ' Re-reads the cursor position after stepping back one saved zoom level.
            Me.m_Mouse_Down_Pos_X = Me.Chart1.ChartAreas("图表_成本月均分析").CursorX.Position
            '清空选择
            Me.Chart1.ChartAreas("图表_成本月均分析").CursorX.SelectionStart = Double.NaN
            Me.Chart1.ChartAreas("图表_成本月均分析").CursorX.SelectionEnd = Double.NaN
        End If
    End Sub

    ''' <summary>
    ''' Sets e.Text from the hit element type; element types without a case leave the tooltip text
    ''' as it was.
    ''' </summary>
    Private Sub Chart1_GetToolTipText(sender As Object, e As ToolTipEventArgs)
        Dim s As Object
        Dim m As Object

        Select Case e.HitTestResult.ChartElementType
            Case ChartElementType.Title
                e.Text = "图表标题"
            Case ChartElementType.PlottingArea
                e.Text = "保养台次"
            Case ChartElementType.Axis
                '表示鼠标移到坐标轴上
                s = e.HitTestResult.Axis.Name
                ' Only the first character of the axis name is tested, so a name starting with any
                ' letter other than X, Y or S gets no text.
                s = Strings.Left(s, 1)
                m = s
                If m = "X" Then
                    e.Text = "X轴"
                ElseIf m = "Y" Then
                    e.Text = "Y轴"
                ElseIf m = "S" Then
                    e.Text = "副轴"
                End If
            Case ChartElementType.TickMarks
                e.Text = "包含工时与背小时金额"
            Case ChartElementType.Gridlines
                e.Text = "人 数"
            Case ChartElementType.StripLines
                e.Text = "台次数"
            ' Axis labels, titles, data points and point labels set no text here.
            Case ChartElementType.AxisLabelImage, ChartElementType.AxisLabels, ChartElementType.AxisTitle

            Case ChartElementType.ScrollBarThumbTracker
                e.Text = "累积台次占累积台次上限"
            Case ChartElementType.ScrollBarSmallDecrement
                e.Text = "职工人数"
            Case ChartElementType.ScrollBarSmallIncrement
                e.Text = "月均工资"
            Case ChartElementType.ScrollBarLargeDecrement
                e.Text = "离退休人数"
            Case ChartElementType.ScrollBarLargeIncrement
                e.Text = "向后翻页"
            Case ChartElementType.ScrollBarZoomReset
                e.Text = "还原缩放"
            Case ChartElementType.DataPoint, ChartElementType.DataPointLabel

            Case ChartElementType.LegendArea
                e.Text = "图例"
        End Select
    End Sub

    ''' <summary>
    ''' Passes the form's tooltip and the chart to the shared hover routine.
    ''' </summary>
    Private Sub Chart1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call ChartElement.ChartMouseHover(Me.ToolTip_Chart, Me.Chart1)
    End Sub
End Class
