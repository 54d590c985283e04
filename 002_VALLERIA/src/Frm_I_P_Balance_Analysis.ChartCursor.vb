' Runs the balance chart's keyboard cursor navigation, keyboard zoom, tooltips, close handling and
' export. Clearing the lock checkbox gives the chart focus, and arrow keys then either move the
' cursor or extend the selection. Return zooms to the selected range and Backspace steps back one
' zoom level. lastCursorX is updated after an unlock, a zoom or a zoom reset.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Class Frm_I_P_Balance_Analysis
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the cursor X position captured on unlock and after each zoom or zoom reset.
    ''' </summary>
    Private lastCursorX As Double

    Private Sub chkCursorLock_CheckedChanged(ByVal d As Object, ByVal e As System.EventArgs) Handles chkCursorLock.CheckedChanged
        If Not chkCursorLock.Checked Then
            ' IndexOf returns -1 when the area is missing, so the focus and capture only happen if
            ' the area exists.
            If Not chtBalance.ChartAreas.IndexOf("ChartArea2011") = -1 Then

                ' Focusing the chart lets the arrow, Return and Backspace keys reach it.
                chtBalance.Focus()
                lastCursorX = chtBalance.ChartAreas("ChartArea2011").CursorX.Position
            End If
        End If
    End Sub
    Private Sub chtBalance_KeyDown(ByVal d As Object, ByVal e As System.Windows.Forms.KeyEventArgs)


        Dim end1 As Double
        Dim start1 As Double

        ' While the cursor is locked, every key is ignored.
        If Not chkCursorLock.Checked Then

            If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then

                ' Shift with an arrow key widens the selection, and a plain arrow key moves the
                ' cursor.
                If e.Shift Then

                    ExtendCursorSelection(e)
                Else

                    MoveCursorByKey(e)
                End If

            ElseIf e.KeyCode = Keys.Return Then

                ' Puts the two selection edges in order so start1 is the lower one. For example, a
                ' start of 40 and an end of 10 give start1 10 and end1 40, so the zoom width is
                ' 30.
                If chtBalance.ChartAreas("ChartArea14").CursorX.SelectionStart > chtBalance.ChartAreas("ChartArea13").CursorX.SelectionEnd Then

                    start1 = chtBalance.ChartAreas("ChartArea13").CursorX.SelectionEnd
                    end1 = chtBalance.ChartAreas("ChartArea14").CursorX.SelectionStart
                Else

                    end1 = chtBalance.ChartAreas("ChartArea13").CursorX.SelectionEnd
                    start1 = chtBalance.ChartAreas("ChartArea14").CursorX.SelectionStart
                End If

                ' An unset (NaN) or zero-width selection is skipped, so no zoom happens.
                If Not start1 = end1 AndAlso Not Double.IsNaN(start1) AndAlso Not Double.IsNaN(end1) Then

                    ' Passing True for saveState pushes the current view onto the zoom history,
                    ' which lets Backspace restore it.
                    chtBalance.ChartAreas("ChartArea17").AxisX.ScaleView.Zoom(start1, end1 - start1, DateTimeIntervalType.Number, True)
                    lastCursorX = chtBalance.ChartAreas("ChartArea16").CursorX.Position
                    ' Setting the edges to NaN clears the highlighted range once the zoom has been
                    ' applied.
                    chtBalance.ChartAreas("ChartArea171").CursorX.SelectionStart = Double.NaN
                    chtBalance.ChartAreas("ChartArea174").CursorX.SelectionEnd = Double.NaN
                End If

            ElseIf e.KeyCode = Keys.Back Then

                ' ZoomReset(1) pops a single saved view, so each press undoes one zoom.
                chtBalance.ChartAreas("ChartArea21").AxisX.ScaleView.ZoomReset(1)
                lastCursorX = chtBalance.ChartAreas("ChartArea16").CursorX.Position
                chtBalance.ChartAreas("ChartArea171").CursorX.SelectionStart = Double.NaN
                chtBalance.ChartAreas("ChartArea177").CursorX.SelectionEnd = Double.NaN
            End If
        End If
    End Sub
    Private Sub chtBalance_GetToolTipText(ByVal d As Object, ByVal e As System.Windows.Forms.DataVisualization.Charting.ToolTipEventArgs) Handles DataPivotChart.GetToolTipText

        Dim v As Object

        Select Case e.HitTestResult.ChartElementType
            Case ChartElementType.Axis
                v = e.HitTestResult.Axis.Name
                ' Only the first letter of the axis name picks the text, so an axis starting with
                ' "B" shows "Bar Chart". Letters that aren't listed leave the text unchanged.
                v = Strings.Left(v, 1)


                Select Case v
                    Case "A"
                        e.Text = ""
                    Case "B"
                        e.Text = "Bar Chart"
                    Case "C"
                        e.Text = "Over Sampling Chart"
                End Select

            Case ChartElementType.ScrollBarLargeDecrement
                e.Text = ""
            Case ChartElementType.ScrollBarLargeIncrement
                e.Text = ""
            Case ChartElementType.ScrollBarSmallDecrement
                e.Text = ""
            Case ChartElementType.ScrollBarSmallIncrement
                e.Text = ""
            Case ChartElementType.ScrollBarThumbTracker
                e.Text = ""
            Case ChartElementType.ScrollBarZoomReset
                e.Text = ""
            Case ChartElementType.Gridlines
                e.Text = ""
            Case ChartElementType.LegendArea
                e.Text = "Legend"
            Case ChartElementType.PlottingArea
                e.Text = ""
            Case ChartElementType.StripLines
                e.Text = ""
            Case ChartElementType.TickMarks
                e.Text = ""
            Case ChartElementType.Title
                e.Text = ""
        End Select
    End Sub
    Private Sub Frm_I_P_Balance_Analysis_FormClosed(ByVal d As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Logs the close event before deciding whether to show the main form again.
        Common.GlobalVars.FormRecorder.Insert(Common.GlobalVars.FormRecorder.Get_module_name(Me.Name), "FormClosed.ac")

        If Common.GlobalVars.ReturnToMainOnClose Then
            Common.MainFormHelper.ShowMainForm()
        End If

    End Sub
    Private Sub btnExportChart_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles cmdOutputChart.Click


        ' Export is passed both the containing panel and the chart.
        Common.ChartHelper.ExportChart(pnlChart, chtBalance)

    End Sub

End Class
