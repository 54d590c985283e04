' Handles the fixed-asset analysis window's own events. When the window is shown, it focuses the
' date input. When it closes, it writes a log entry and may refresh the main form. A click on the
' chart toggles one selected data point in a bar chart series. The selection is kept only in each
' point's CustomProperties string, which is set to "Selected=True" or cleared.
Imports System.Data.SqlClient
Imports rtbPrint
Imports System.Enum
Imports System.Math
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Frm_FixedAssets_Analysis
    Inherits System.Windows.Forms.Form

    Private Sub Frm_FixedAssets_Analysis_Shown(d As Object, e As EventArgs) Handles Me.Shown
        Get_Datetime.Focus()
    End Sub
    Private Sub Frm_FixedAssets_Analysis_FormClosed(d As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The log entry is written before the refresh check, so it is recorded on every close,
        ' even when nothing changed.
        SaveLog.Insert(SaveLog.Get_module_name(Me.Name), "折旧分析")
        ' RefreshMainForm runs only if NeedRefresh was set to True before the window closed.
        If Not NeedRefresh Then Return
        RefreshMainForm()
    End Sub

    ''' <summary>
    ''' Clicks arrive from DataPivotChart, but the hit test uses BarChart's coordinates.
    ''' </summary>
    Private Sub SelectChart(d As Object, e As MouseEventArgs) Handles DataPivotChart.MouseClick
        Dim result As DataVisualization.Charting.HitTestResult = BarChart.HitTest(e.X, e.Y)
        ' Selection works only while D_Asset_fal_check is checked, although the hit test has
        ' already run.
        If Not D_Asset_fal_check.Checked Then Return
        ' A negative PointIndex means the click hit no point, so the selection stays unchanged.
        If result.PointIndex < 0 Then Return
        Dim P1 As DataVisualization.Charting.DataPoint
        Dim isChange As Boolean
        ' Declared as Object so that Name binds late, on a ChartArea or, as a fallback, a Series.
        Dim area As Object = result.ChartArea
        If area Is Nothing Then area = result.Series
        If result.PointIndex < 0 Then Return
        If area Is Nothing Then Return

        ' The name checks choose which series to toggle: series 3, 2 or 1 in that order, otherwise
        ' series 0. Every branch runs the same steps.
        If area.Name = "" Or area.Name = "" Then
            ' Clicking a point that is already selected deselects it. For example, if point 2
            ' holds Selected=True, isChange is True, all points are cleared and the method returns
            ' with none selected.
            If BarChart.Series(3).Points(result.PointIndex).CustomProperties = "Selected=True" Then
                isChange = True
            Else
                isChange = False
            End If
            ' Clearing every point first keeps at most one point selected per series. It also
            ' removes any other custom properties on those points.
            For Each P1 In BarChart.Series(3).Points : P1.CustomProperties = "" : Next
            If isChange Then Return
            ' Data point hits and legend item hits both mark the point at PointIndex. For example,
            ' clicking point 4 while point 1 was selected leaves only point 4 marked.
            If result.ChartElementType = ChartElementType.DataPoint Then
                P1 = BarChart.Series(3).Points(result.PointIndex)
                P1.CustomProperties = "Selected=True"
            End If
            If result.ChartElementType = ChartElementType.LegendItem Then
                P1 = BarChart.Series(3).Points(result.PointIndex)
                P1.CustomProperties = "Selected=True"
            End If
        ElseIf area.Name = "" Or area.Name = "" Then
            If BarChart.Series(2).Points(result.PointIndex).CustomProperties = "Selected=True" Then
                isChange = True
            Else
                isChange = False
            End If
            For Each P1 In BarChart.Series(2).Points : P1.CustomProperties = "" : Next
            If isChange Then Return
            If result.ChartElementType = ChartElementType.DataPoint Then
                P1 = BarChart.Series(2).Points(result.PointIndex)
                P1.CustomProperties = "Selected=True"
            End If
            If result.ChartElementType = ChartElementType.LegendItem Then
                P1 = BarChart.Series(2).Points(result.PointIndex)
                P1.CustomProperties = "Selected=True"
            End If
        ElseIf area.Name = "" Or area.Name = "" Then
            If BarChart.Series(1).Points(result.PointIndex).CustomProperties = "Selected=True" Then
                isChange = True
            Else
                isChange = False
            End If
            For Each P1 In BarChart.Series(1).Points : P1.CustomProperties = "" : Next
            If isChange Then Return
            If result.ChartElementType = ChartElementType.DataPoint Then
                P1 = BarChart.Series(1).Points(result.PointIndex)
                P1.CustomProperties = "Selected=True"
            End If
            If result.ChartElementType = ChartElementType.LegendItem Then
                P1 = BarChart.Series(1).Points(result.PointIndex)
                P1.CustomProperties = "Selected=True"
            End If
        Else
            ' The fallback branch also runs when the area or series name matches none of the
            ' earlier checks.
            If BarChart.Series(0).Points(result.PointIndex).CustomProperties = "Selected=True" Then
                isChange = True
            Else
                isChange = False
            End If
            For Each P1 In BarChart.Series(0).Points : P1.CustomProperties = "" : Next
            If isChange Then Return
            If result.ChartElementType = ChartElementType.DataPoint Then
                P1 = BarChart.Series(0).Points(result.PointIndex)
                P1.CustomProperties = "Selected=True"
            End If
            If result.ChartElementType = ChartElementType.LegendItem Then
                P1 = BarChart.Series(0).Points(result.PointIndex)
                P1.CustomProperties = "Selected=True"
            End If
        End If
    End Sub

End Class
