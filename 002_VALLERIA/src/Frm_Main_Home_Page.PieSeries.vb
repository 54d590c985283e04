' Builds a pie chart on a supplied Chart from a two-column data array, and toggles a highlighted
' border on a panel. CreatSeries copies the array into separate X and Y arrays, then rebuilds the
' chart area, legend and single series from scratch on every call. It shows the rate in a label
' whose colour matches the slice labels. Each series keeps its font in Tag, so the next call can
' dispose that font before the series are cleared. A zero rate is treated as no data, and
' SetpanelBorder works on its own.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Frm_Main_Home_Page
    Inherits Form

#Region "饼状图 图表名称 字体 文字颜色 图例背景色"

    '创建SeriesName对象的函数
    Private Sub CreatSeries(ByVal chart As Chart, ByVal rdo As RadioButton, ByVal Data(,) As Object, ByVal ToolTip As String, ByVal lblRate As Label, ByVal Rate As Double, ByVal RecolorColor As Color)
        Dim DataX() As Object, DataY() As Object, RowCou As Object, SeriesTitle As Object
        Dim cou As Integer, i As Integer, j As Integer
        Dim ChartTypeValue As Object
        Dim LegendJyzt As Legend, ThreeD As Boolean, ChartAreasName As ChartArea
        Dim Font22 As Font, font1 As Font
        Dim SeriesNameT As Series
        Dim TipText As String, LabelTip As String
        Dim RowIndex As Object, PointIndex As Object
        Try
            ' The label is cleared first, so the no-data path and any exception both leave it
            ' empty.
            lblRate.Text = ""
            ' A zero rate means no data: chart areas and titles are removed, series and legends
            ' stay as they were, and the method returns.
            If Rate = 0 Then
                '没有数据时清空图表
                With chart
                    cou = .ChartAreas.Count
                    For i = 0 To cou - 1
                        .ChartAreas.RemoveAt(i)
                    Next
                    cou = .Titles.Count
                    For j = 0 To cou - 1
                        .Titles.RemoveAt(j)
                    Next
                End With
                Exit Sub
            End If
            With chart
                ' Data is indexed (row, column), with column 0 as the slice label and column 1 as
                ' its value; with 3 rows UBound gives 2, so rows 0 to 2 are copied.
                RowCou = UBound(Data, 1)
                ReDim DataX(RowCou)
                ReDim DataY(RowCou)
                For RowIndex = 0 To RowCou
                    DataX(RowIndex) = Data(RowIndex, 0)
                    DataY(RowIndex) = Data(RowIndex, 1)
                Next
                SeriesTitle = New Object(0) {}
                ' The series name is taken from the first row's value column, not from a header.
                SeriesTitle(0) = Data(0, 1)
                .ChartAreas.Clear()
                Font22 = New Font("SimSun", 10, FontStyle.Bold)
                ChartAreasName = New ChartArea("ChartAreas1")
                If rdo.Checked Then
                    ThreeD = True
                Else
                    ThreeD = False
                End If
                .ChartAreas.Add(ChartAreasName)
                .ChartAreas("ChartAreas1").BackColor = Color.Transparent
                .ChartAreas("ChartAreas1").Area3DStyle.Enable3D = ThreeD
                '调色板
                .Palette = ChartColorPalette.BrightPastel
                .Titles.Clear()
                font1 = New Font("SimSun", 16, FontStyle.Bold)
                font1.Dispose()
                ' Each series built here stores its font in Tag, so fonts from the previous call
                ' are disposed before the series are cleared.
                For Each oldSeries As Series In .Series
                    If TypeOf oldSeries.Tag Is Font Then DirectCast(oldSeries.Tag, Font).Dispose()
                Next
                .Series.Clear()
                SeriesNameT = New Series(SeriesTitle(0))
                ChartTypeValue = SeriesChartType.Pie
                SeriesNameT.BorderWidth = 1
                SeriesNameT.Color = Color.SkyBlue
                SeriesNameT.IsVisibleInLegend = True
                SeriesNameT("PieLabelStyle") = "Outside"
                SeriesNameT("PieLineColor") = "Black"
                SeriesNameT.ChartType = ChartTypeValue
                SeriesNameT.XValueType = ChartValueType.Auto
                SeriesNameT.Font = Font22
                SeriesNameT.Tag = Font22
                SeriesNameT.IsValueShownAsLabel = True
                SeriesNameT.LabelForeColor = RecolorColor
                LegendJyzt = New Legend("Legend0")
                .Legends.Clear()
                .Legends.Add(LegendJyzt)
                SeriesNameT.Legend = "Legend0"
                LegendJyzt.IsDockedInsideChartArea = False
                ' The legend sits outside the plot but is positioned against ChartAreas1, so this
                ' name must match the area created above.
                LegendJyzt.DockedToChartArea = "ChartAreas1"
                LegendJyzt.Alignment = StringAlignment.Near
                LegendJyzt.BackColor = Color.Transparent
                '依此获取xy坐标值
                For PointIndex = 1 To RowCou + 1
                    SeriesNameT.Points.AddXY(DataX(PointIndex - 1), DataY(PointIndex - 1))
                Next
                .Series.Add(SeriesNameT)
                ' Hovering a slice shows its label and raw value, while hovering its data label
                ' shows its label and percentage.
                TipText = "#VALX:#VALY"
                LabelTip = "#VALX:#PERCENT"
                With SeriesNameT
                    .LabelFormat = "N0" '设置图表中的数据显示格式
                    .ToolTip = TipText
                    .LegendToolTip = TipText
                    .LabelToolTip = LabelTip '图表显示中的文字鼠标移动显示
                End With
                SeriesNameT.CustomProperties = "PieStartAngle=180" '设置饼状图的第一个值开始的角度
            End With
            ' The rate is passed to RoundNumber with two places and shown in the same colour as
            ' the slice labels.
            lblRate.Text = "比率：" & RoundNumber(Rate, 2)
            lblRate.ForeColor = RecolorColor
        Catch ex As Exception
            MsgBox("创建图表出错：" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try
    End Sub

    Private Sub SetpanelBorder(ByVal pnlRemove As Panel, ByVal bl As Boolean)
        Dim ShowBorder As Boolean

        With pnlRemove
            ShowBorder = bl
            If ShowBorder Then
                .BorderStyle = BorderStyle.FixedSingle
                ' RGB builds a Win32 colour value, so it is converted with FromWin32 rather than
                ' used as an ARGB value.
                .BackColor = ColorTranslator.FromWin32(RGB(206, 227, 253))
            Else
                .BorderStyle = BorderStyle.None
                .BackColor = Color.Transparent
            End If
        End With
    End Sub

#End Region

End Class
