' Toggles a marker string in the CustomProperties of one point of Chart1 as the mouse moves, when
' Ck_ShowLabels is checked. The handler hit-tests Chart1 at the mouse position and picks
' Series(2), Series(1) or Series(0) by the string form of the hit chart area or series. It then
' clears that series and marks the hovered point, or leaves the series unmarked if that point was
' already marked.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Drawing2D

Partial Public Class Frm_Finance_Budget_Analysis
    Inherits System.Windows.Forms.Form

    Private Sub Chart1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView3.MouseMove
        Dim IsShowLabel As Boolean
        Dim Chart1XySeries As Object
        Dim thisDataPoint As DataPoint
        Dim result As HitTestResult
        result = Chart1.HitTest(e.X, e.Y)

        ' With the box unchecked, markers already set stay as they are.
        If Not Ck_ShowLabels.Checked Then Exit Sub

        ' A negative PointIndex means no point lies under the cursor, so this guards the
        ' Points(result.PointIndex) lookups below.
        If result.PointIndex < 0 Then Exit Sub

        ' The hit chart area is tried first, and the hit series only when no area is reported.
        Chart1XySeries = result.ChartArea
        If Chart1XySeries Is Nothing Then
            Chart1XySeries = result.Series
        End If
        If result.PointIndex < 0 Then Exit Sub
        If Chart1XySeries Is Nothing Then Exit Sub

        If Chart1XySeries.ToString = "批   复" Or Chart1XySeries.ToString = "批   复数" Then
            ' The hovered point's current marker is read before the clearing loop below wipes it.
            ' For example, if point 3 is already marked, IsShowLabel becomes True, every point is
            ' cleared and the sub exits, so the next move over point 3 marks it again.
            If Chart1.Series(2).Points(result.PointIndex).CustomProperties = "年度预算批复数" Then
                IsShowLabel = True
            Else
                IsShowLabel = False
            End If
            ' Clearing every point first leaves at most one marked point in this series.
            For Each thisDataPoint In Chart1.Series(2).Points
                thisDataPoint.CustomProperties = ""
            Next
            If IsShowLabel Then Exit Sub

            ' Only a data point or legend item hit sets the marker; any other element leaves the
            ' series fully cleared.
            If result.ChartElementType = ChartElementType.DataPoint Then
                '显示标签
                thisDataPoint = Chart1.Series(2).Points(result.PointIndex)
                thisDataPoint.CustomProperties = "年度预算批复数"
            End If
            If result.ChartElementType = ChartElementType.LegendItem Then
                thisDataPoint = Chart1.Series(2).Points(result.PointIndex)
                thisDataPoint.CustomProperties = "年度预算批复数"
            End If

        ElseIf Chart1XySeries.ToString = "日均出院费用" Or Chart1XySeries.ToString = "平均住院费用" Then
            ' Same toggle as above, applied to Series(1) with its own marker string.
            If Chart1.Series(1).Points(result.PointIndex).CustomProperties = "年度累计预算数" Then
                IsShowLabel = True
            Else
                IsShowLabel = False
            End If
            For Each thisDataPoint In Chart1.Series(1).Points
                thisDataPoint.CustomProperties = ""
            Next
            If IsShowLabel Then Exit Sub

            If result.ChartElementType = ChartElementType.DataPoint Then
                '显示标签
                thisDataPoint = Chart1.Series(1).Points(result.PointIndex)
                thisDataPoint.CustomProperties = "年度累计预算数"
            End If
            If result.ChartElementType = ChartElementType.LegendItem Then
                thisDataPoint = Chart1.Series(1).Points(result.PointIndex)
                thisDataPoint.CustomProperties = "年度累计预算数"
            End If

        Else
            ' Any other hit string falls through to Series(0).
            If Chart1.Series(0).Points(result.PointIndex).CustomProperties = "年度执行累计数" Then
                IsShowLabel = True
            Else
                IsShowLabel = False
            End If
            For Each thisDataPoint In Chart1.Series(0).Points
                thisDataPoint.CustomProperties = ""
            Next
            If IsShowLabel Then Exit Sub

            If result.ChartElementType = ChartElementType.DataPoint Then
                '显示标签
                thisDataPoint = Chart1.Series(0).Points(result.PointIndex)
                thisDataPoint.CustomProperties = "年度执行累计数"
            End If
            If result.ChartElementType = ChartElementType.LegendItem Then
                thisDataPoint = Chart1.Series(0).Points(result.PointIndex)
                thisDataPoint.CustomProperties = "年度执行累计数"
            End If
        End If
    End Sub
End Class
