' Mouse handlers for the income analysis chart act only while CheckBox1 is checked, hit-test the
' chart at the pointer and work on the first series. One handler resets every point's hatch and
' border, then highlights the data point or legend item under the pointer. The other clears every
' point's CustomProperties, then tags the hit point "Null", unless it was already tagged "結餘". The
' output button hands Panel1 and the chart to ChartHelper.ProcessChart.
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Frm_Income_Analysis
    Inherits System.Windows.Forms.Form
#Region "鼠标-收入分析 series移到上面 移除"


    Private Sub sr_mousemove_leave(ByVal d As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim result As HitTestResult = chart.HitTest(e.X, e.Y)

        If Not CheckBox1.Checked Then

            Exit Sub

        End If

        If result.PointIndex < 0 Then

            Exit Sub

        End If

        Dim ChartAreaback As Object = result.ChartArea

        If ChartAreaback Is Nothing Then

            ChartAreaback = result.Series

        End If

        If result.PointIndex < 0 Then

            Exit Sub

        End If

        If ChartAreaback Is Nothing Then

            Exit Sub

        End If

        Dim data As Boolean

        ' The tag is read before the loop below clears it. A point already tagged "結餘" therefore
        ' makes the handler wipe every tag and return, so no point ends up tagged.
        If (chart.Series(0).Points(result.PointIndex).CustomProperties = "結餘") Then

            data = True

        Else

            data = False

        End If

        For Each vas As DataPoint In chart.Series(0).Points

            vas.CustomProperties = ""

        Next

        If data = True Then

            Exit Sub

        End If

        Dim point As DataPoint

        ' Series 0 is indexed by the hit PointIndex, so the tag lands on the first series' point
        ' with that index.
        If result.ChartElementType = ChartElementType.DataPoint Then

            point = chart.Series(0).Points(result.PointIndex)
            point.CustomProperties = "Null"

        End If

        If result.ChartElementType = ChartElementType.LegendItem Then

            point = chart.Series(0).Points(result.PointIndex)
            point.CustomProperties = "Null"

        End If

    End Sub

    Private Sub sr_mousemove(ByVal d As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim result As HitTestResult = chart.HitTest(e.X, e.Y)

        If Not CheckBox1.Checked Then

            Exit Sub

        End If

        If chart.Series.Count < 1 Then

            Exit Sub

        End If

        Dim ChartAreaback As Object = result.ChartArea

        If ChartAreaback Is Nothing Then

            ChartAreaback = result.Series

        End If

        If ChartAreaback Is Nothing Then

            Exit Sub

        End If

        If result.PointIndex < 0 Then

            Exit Sub

        End If

        Dim point As DataPoint

        ' Every point goes back to the plain style first, so only one point stays highlighted as
        ' the pointer moves from point to point.
        For Each point In chart.Series(0).Points

            point.BackSecondaryColor = Color.Black
            point.BackHatchStyle = ChartHatchStyle.None
            point.BorderWidth = 1

        Next

        ' Any other hit, such as the plot area, leaves all points plain and restores the default
        ' cursor.
        If result.ChartElementType = ChartElementType.DataPoint Or result.ChartElementType = ChartElementType.LegendItem Then

            Me.Cursor = Cursors.Hand

            point = chart.Series(0).Points(result.PointIndex)
            point.BackSecondaryColor = Color.White
            point.BackHatchStyle = ChartHatchStyle.Percent25
            point.BorderWidth = 2

        Else

            Me.Cursor = Cursors.Default

        End If

    End Sub

    Private Sub Chart_Process_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles cmdOutputChart.Click
        ChartHelper.ProcessChart(Panel1, chart)
    End Sub

#End Region


End Class
