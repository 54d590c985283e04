' Supplies tooltip text and mouse feedback for the form's pivot charts. Two GetToolTipText
' handlers map the chart element under the cursor to a short Chinese hint. The MouseMove handler
' highlights the hovered point of Chart1's first series with a hatch and a thicker border. The
' click handler explodes the clicked point of that series and collapses it on a second click. The
' mouse handlers share no fields; they keep their state on Chart1's data points, one through
' CustomProperties and the other through styling.
Imports ADODB
Imports JRO
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Management
Imports WMPLib
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_Main_Home_Page
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses a hint for DataPivotChart from the hit element type, such as "double-click to edit
    ''' title" on the title. Element types not listed leave e.Text as it was.
    ''' </summary>
    Private Sub Chart_GetToolTipText(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataVisualization.Charting.ToolTipEventArgs) Handles DataPivotChart.GetToolTipText
        Dim Name
        Select Case e.HitTestResult.ChartElementType
            Case ChartElementType.Title
                e.Text = "双击编辑标题"
            Case ChartElementType.PlottingArea
                e.Text = "右键选择背景"
            Case ChartElementType.Axis
                Name = e.HitTestResult.Axis.Name
                ' Axis names are matched by their first character only, so "X" and "X2" both get
                ' the X-axis text. A name starting with anything other than X, Y or S leaves the
                ' text unchanged.
                Name = Microsoft.VisualBasic.Left(Name, 1)
                Select Case Name
                    Case "X"
                        e.Text = "X轴"
                    Case "Y"
                        e.Text = "Y轴"
                    Case "S"
                        e.Text = "副轴"
                End Select
            Case ChartElementType.TickMarks
                e.Text = "双击设置属性"
            Case ChartElementType.Gridlines
                e.Text = "双击设置网格线"
            Case ChartElementType.StripLines
                e.Text = "条带"
            Case ChartElementType.ScrollBarThumbTracker
                e.Text = "拖动滚动条"
            Case ChartElementType.ScrollBarSmallDecrement
                e.Text = "滚动条向前一格"
            Case ChartElementType.ScrollBarSmallIncrement
                e.Text = "滚动条向后一格"
            Case ChartElementType.ScrollBarLargeDecrement
                e.Text = "滚动条向前一页"
            Case ChartElementType.ScrollBarLargeIncrement
                e.Text = "滚动条向后一页"
            Case ChartElementType.ScrollBarZoomReset
                e.Text = "重置缩放"
            Case ChartElementType.LegendArea
                e.Text = "图例格式"
        End Select
    End Sub

    ''' <summary>
    ''' Runs on a click on DataPivotChart_1 and hit-tests Chart1 at the click position. It toggles
    ''' an "Exploded" custom property on the clicked point of Chart1's first series.
    ''' </summary>
    Private Sub Chart_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataPivotChart_1.MouseClick
        Dim HTR As HitTestResult
        Dim DPJ As DataPoint
        Dim Iselect As Boolean
        Dim Area

        HTR = Chart1.HitTest(e.X, e.Y)
        ' A negative PointIndex means the click did not land on a point, so there is nothing to
        ' explode.
        If HTR.PointIndex < 0 Then Exit Sub
        Area = HTR.ChartArea
        If Area Is Nothing Then Area = HTR.Series
        If HTR.PointIndex < 0 Then Exit Sub
        If Area Is Nothing Then Exit Sub

        ' Records the clicked point's state before everything is cleared. The comparison is
        ' against the exact string, so a point that carries any other custom property counts as
        ' not exploded.
        If Chart1.Series(0).Points(HTR.PointIndex).CustomProperties = "Exploded=True" Then
            Iselect = True
        Else
            Iselect = False
        End If

        ' Clearing every point keeps at most one point exploded. Example: point 3 is exploded and
        ' is clicked again, so Iselect is True, everything is cleared, and the handler exits with
        ' all points collapsed. A third click explodes point 3 again.
        For Each DPJ In Chart1.Series(0).Points
            DPJ.CustomProperties = ""
        Next

        If Iselect Then Exit Sub

        ' Only hits on data points and legend items re-explode a point. Other element types that
        ' carry a point index just leave all points cleared.
        If HTR.ChartElementType = ChartElementType.DataPoint Then
            DPJ = Chart1.Series(0).Points(HTR.PointIndex)
            DPJ.CustomProperties = "Exploded=True"
        End If
        If HTR.ChartElementType = ChartElementType.LegendItem Then
            DPJ = Chart1.Series(0).Points(HTR.PointIndex)
            DPJ.CustomProperties = "Exploded=True"
        End If
    End Sub

    ''' <summary>
    ''' Hover highlight for Chart1's first series, triggered by mouse moves over DataPivotChart_1.
    ''' </summary>
    Private Sub Chart1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataPivotChart_1.MouseMove
        Dim HTR As HitTestResult
        Dim DPJ As DataPoint
        Dim Area

        HTR = Chart1.HitTest(e.X, e.Y)
        ' Guards the Series(0) accesses below against a chart with no series.
        If (Chart1.Series.Count < 1) Then Exit Sub
        Area = HTR.ChartArea
        If Area Is Nothing Then Area = HTR.Series
        If Area Is Nothing Then Exit Sub
        If HTR.PointIndex < 0 Then Exit Sub

        ' Every move first resets all points to the plain style, so that only the point under the
        ' cursor stays highlighted.
        For Each DPJ In Chart1.Series(0).Points
            DPJ.BackSecondaryColor = System.Drawing.Color.Black
            DPJ.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.None
            DPJ.BorderWidth = 1
        Next

        If HTR.ChartElementType = ChartElementType.DataPoint Or HTR.ChartElementType = ChartElementType.LegendItem Then
            Me.Cursor = Cursors.Hand
            DPJ = Chart1.Series(0).Points(HTR.PointIndex)
            DPJ.BackSecondaryColor = System.Drawing.Color.White
            DPJ.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.Percent25
            DPJ.BorderWidth = 2
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Tooltip handler for DataPivotChart_1. Its axis and scroll-bar texts match the DataPivotChart
    ''' handler. The title, plot area, tick marks, gridlines and legend area get their own setting
    ''' hints.
    ''' </summary>
    Private Sub Chart_GetToolTipText1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataVisualization.Charting.ToolTipEventArgs) Handles DataPivotChart_1.GetToolTipText
        Dim Name
        Select Case e.HitTestResult.ChartElementType
            Case ChartElementType.Title
                e.Text = "设置横轴标题"
            Case ChartElementType.PlottingArea
                e.Text = "设置数据系列样式"
            Case ChartElementType.Axis
                Name = e.HitTestResult.Axis.Name
                Name = Microsoft.VisualBasic.Left(Name, 1)
                Select Case Name
                    Case "X"
                        e.Text = "X轴"
                    Case "Y"
                        e.Text = "Y轴"
                    Case "S"
                        e.Text = "副轴"
                End Select
            Case ChartElementType.TickMarks
                e.Text = "设置副标尺刻度"
            Case ChartElementType.Gridlines
                e.Text = "网格线"
            Case ChartElementType.StripLines
                e.Text = "条带"
            Case ChartElementType.ScrollBarThumbTracker
                e.Text = "拖动滚动条"
            Case ChartElementType.ScrollBarSmallDecrement
                e.Text = "滚动条向前一格"
            Case ChartElementType.ScrollBarSmallIncrement
                e.Text = "滚动条向后一格"
            Case ChartElementType.ScrollBarLargeDecrement
                e.Text = "滚动条向前一页"
            Case ChartElementType.ScrollBarLargeIncrement
                e.Text = "滚动条向后一页"
            Case ChartElementType.ScrollBarZoomReset
                e.Text = "重置缩放"
            Case ChartElementType.LegendArea
                e.Text = "设置图例样式"
        End Select
    End Sub
End Class
