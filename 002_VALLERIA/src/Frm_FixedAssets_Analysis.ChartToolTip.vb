' Supplies hover tooltips for DataPivotChart by choosing a text according to the kind of chart
' element under the pointer, and routes a menu click to SeacrhChartControl. Axes are told apart by
' the first character of their name. Element types not listed leave the tooltip text unchanged.
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Frm_FixedAssets_Analysis
    Inherits System.Windows.Forms.Form
#Region "其他方法"
    ''' <summary>
    ''' Runs each time the chart asks for tooltip text. e.Text is set only for the element types
    ''' matched below.
    ''' </summary>
    Private Sub ToolTipEventHandler(ByVal d As Object, ByVal e As ToolTipEventArgs) Handles DataPivotChart.GetToolTipText
        Select Case e.HitTestResult.ChartElementType
            Case ChartElementType.Axis
                Dim axisName As Object = e.HitTestResult.Axis.Name
                ' Only the first character decides, so axes whose names share it get the same
                ' text. Other first characters leave e.Text as it was.
                axisName = Strings.Left(axisName, 1)
                Select Case axisName
                    Case "Ȁ"
                        e.Text = "Ȧ"
                    Case "ȁ"
                        e.Text = "Ȩ"
                    Case "Ȃ"
                        e.Text = "ȯ"
                End Select
            ' Each scroll-bar part gets its own text.
            Case ChartElementType.ScrollBarLargeDecrement
                e.Text = "ȫ"
            Case ChartElementType.ScrollBarLargeIncrement
                e.Text = "ȣ"
            Case ChartElementType.ScrollBarSmallDecrement
                e.Text = "ȧ"
            Case ChartElementType.ScrollBarSmallIncrement
                e.Text = "ȳ"
            Case ChartElementType.ScrollBarThumbTracker
                e.Text = "ȥ"
            Case ChartElementType.ScrollBarZoomReset
                e.Text = "ɀ"
            Case ChartElementType.Gridlines
                e.Text = "ȡ"
            Case ChartElementType.LegendArea
                e.Text = "ȷ"
            Case ChartElementType.PlottingArea
                e.Text = "ȿ"
            Case ChartElementType.StripLines
                e.Text = "Ǥ"
            Case ChartElementType.TickMarks
                e.Text = "ȩ"
            Case ChartElementType.Title
                e.Text = "ȵ"
        End Select
    End Sub
    Private Sub SaveAsToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' The tree view and list view are handed on, and SeacrhChartControl does all the work.
        SeacrhChartControl(tvView, lvList)
    End Sub

#End Region
End Class
