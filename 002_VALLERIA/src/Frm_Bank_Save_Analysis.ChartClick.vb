' Handles mouse clicks on Chart1 so that, while chkSelect is checked, a click on a data point or
' legend item marks one point in one of the chart's first three series through its
' CustomProperties. The hit test finds the clicked element. Property reads by name on the hit
' chart area, or on the hit series when there is no area, decide which series is used. Every point
' of that series is cleared before at most one is marked again, so each series holds at most one
' mark.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_Bank_Save_Analysis
    Inherits System.Windows.Forms.Form

    Private Sub Chart1_MouseClick(sender As Object, e As MouseEventArgs)
        Dim flag As Boolean
        Dim dataPoint As DataPoint
        Dim chartObject As Object

        '获取鼠标点击在图表中的位置，坐标从左上角为(0,0)
        Dim result As HitTestResult = Chart1.HitTest(e.X, e.Y)

        If Not chkSelect.Checked Then
            Return
        End If

        ' A negative PointIndex means the click hit no data point, so nothing changes.
        If result.PointIndex < 0 Then
            Return
        End If

        ' The chart area is tried first and the series only when no area was hit. If both are
        ' absent, the method returns below.
        chartObject = result.ChartArea
        If chartObject Is Nothing Then
            chartObject = result.Series
        End If

        If result.PointIndex < 0 Then
            Return
        End If

        If chartObject Is Nothing Then
            Return
        End If

        ' Property names and expected values come from the numbered text lookup and are read at
        ' run time. VB's Or evaluates both reads, so the object must expose both properties. A
        ' match here uses Series(2), the next test uses Series(1), and any other case uses
        ' Series(0).
        If CallByName(chartObject, StringLookup.HiddenStringTable.GetHiddenText(301952), CallType.Get) = StringLookup.HiddenStringTable.GetHiddenText(301964) Or CallByName(chartObject, StringLookup.HiddenStringTable.GetHiddenText(301982), CallType.Get) = StringLookup.HiddenStringTable.GetHiddenText(301994) Then

            '根据点击的点是否已经是选中状态，判断本次是选中还是取消
            If Chart1.Series(2).Points(result.PointIndex).CustomProperties = StringLookup.HiddenStringTable.GetHiddenText(302258) Then
                ' flag records that the clicked point already matched the lookup text, so the
                ' click ends once the series is cleared.
                flag = True
            Else
                flag = False
            End If

            '先复位
            For Each dataPoint In Chart1.Series(2).Points
                ' Clearing every point first keeps at most one marked point in the series.
                dataPoint.CustomProperties = ""
            Next

            If flag Then
                Return
            End If

            ' PointIndex indexes the chosen series directly, so it needs at least PointIndex+1
            ' points. For example, PointIndex 3 marks the fourth point.
            If result.ChartElementType = ChartElementType.DataPoint Then
                dataPoint = Chart1.Series(2).Points(result.PointIndex)
                dataPoint.CustomProperties = StringLookup.HiddenStringTable.GetHiddenText(302288)
            End If

            ' A legend item hit stores different lookup text than a data point hit. Any other
            ' element type leaves the series fully cleared.
            If result.ChartElementType = ChartElementType.LegendItem Then
                dataPoint = Chart1.Series(2).Points(result.PointIndex)
                dataPoint.CustomProperties = StringLookup.HiddenStringTable.GetHiddenText(302322)
            End If

        ElseIf CallByName(chartObject, StringLookup.HiddenStringTable.GetHiddenText(302006), CallType.Get) = StringLookup.HiddenStringTable.GetHiddenText(302018) Or CallByName(chartObject, StringLookup.HiddenStringTable.GetHiddenText(302036), CallType.Get) = StringLookup.HiddenStringTable.GetHiddenText(302048) Then

            ' Same check, clear and mark steps as above, applied to Series(1).
            If Chart1.Series(1).Points(result.PointIndex).CustomProperties = StringLookup.HiddenStringTable.GetHiddenText(302160) Then
                flag = True
            Else
                flag = False
            End If

            '先复位
            For Each dataPoint In Chart1.Series(1).Points
                dataPoint.CustomProperties = ""
            Next

            If flag Then
                Return
            End If

            If result.ChartElementType = ChartElementType.DataPoint Then
                dataPoint = Chart1.Series(1).Points(result.PointIndex)
                dataPoint.CustomProperties = StringLookup.HiddenStringTable.GetHiddenText(302190)
            End If

            If result.ChartElementType = ChartElementType.LegendItem Then
                dataPoint = Chart1.Series(1).Points(result.PointIndex)
                dataPoint.CustomProperties = StringLookup.HiddenStringTable.GetHiddenText(302224)
            End If

        Else

            ' Any other chart object falls through to this branch, which applies the same steps to
            ' Series(0).
            If Chart1.Series(0).Points(result.PointIndex).CustomProperties = StringLookup.HiddenStringTable.GetHiddenText(302062) Then
                flag = True
            Else
                flag = False
            End If

            '先复位
            For Each dataPoint In Chart1.Series(0).Points
                dataPoint.CustomProperties = ""
            Next

            If flag Then
                Return
            End If

            If result.ChartElementType = ChartElementType.DataPoint Then
                dataPoint = Chart1.Series(0).Points(result.PointIndex)
                dataPoint.CustomProperties = StringLookup.HiddenStringTable.GetHiddenText(302092)
            End If

            If result.ChartElementType = ChartElementType.LegendItem Then
                dataPoint = Chart1.Series(0).Points(result.PointIndex)
                dataPoint.CustomProperties = StringLookup.HiddenStringTable.GetHiddenText(302126)
            End If

        End If

    End Sub

End Class
