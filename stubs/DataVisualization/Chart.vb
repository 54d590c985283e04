' Stand-in for System.Windows.Forms.DataVisualization (the chart control), whose Mono copy throws
' NotImplementedException for chart areas, series and points: the Chart control. It draws its titles,
' legends and, in each chart area, the series plainly: line kinds as lines, column and bar kinds as
' columns, pie kinds as a pie. It answers HitTest from what it drew, raises GetToolTipText and the
' cursor events for the mouse, and saves itself as an image. Only the members VALLERIA's code calls.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Linq
Imports System.Text.RegularExpressions

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly PaletteColors As Color() = {
            Color.FromArgb(65, 140, 240), Color.FromArgb(252, 180, 65), Color.FromArgb(224, 64, 10),
            Color.FromArgb(5, 100, 146), Color.FromArgb(191, 191, 191), Color.FromArgb(26, 59, 105),
            Color.FromArgb(255, 227, 130), Color.FromArgb(18, 156, 221), Color.FromArgb(202, 107, 75),
            Color.FromArgb(0, 92, 219), Color.FromArgb(243, 210, 136), Color.FromArgb(80, 99, 129),
            Color.FromArgb(241, 185, 168), Color.FromArgb(224, 131, 10), Color.FromArgb(120, 147, 190)}

        ''' <summary>What was drawn where, in drawing order, for HitTest.</summary>
        Private ReadOnly _hits As New List(Of KeyValuePair(Of GraphicsPath, HitTestResult))
        Private ReadOnly _tip As New ToolTip()
        Private _tipText As String = ""
        Private _selecting As ChartArea

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
            ChartAreas = New ChartAreaCollection(Me)
            Series = New SeriesCollection(Me)
            Legends = New LegendCollection(Me)
            Titles = New TitleCollection(Me)
        End Sub

        Public ReadOnly Property ChartAreas As ChartAreaCollection
        Public ReadOnly Property Series As SeriesCollection
        Public ReadOnly Property Legends As LegendCollection
        Public ReadOnly Property Titles As TitleCollection
        Public ReadOnly Property BorderSkin As New BorderSkin()
        Public Property Palette As ChartColorPalette = ChartColorPalette.BrightPastel
        Public Property BackGradientStyle As GradientStyle = GradientStyle.None
        Public Property BackSecondaryColor As Color = Color.Empty
        Public Property BackHatchStyle As ChartHatchStyle = ChartHatchStyle.None
        Public Property BackImageTransparentColor As Color = Color.Empty
        Public Property BorderlineColor As Color = Color.White
        Public Property BorderlineDashStyle As ChartDashStyle = ChartDashStyle.NotSet
        Public Property BorderlineWidth As Integer = 1
        Public Property IsSoftShadows As Boolean = True

        Public Event GetToolTipText As EventHandler(Of ToolTipEventArgs)
        Public Event CursorPositionChanged As EventHandler(Of CursorEventArgs)
        Public Event SelectionRangeChanged As EventHandler(Of CursorEventArgs)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        '--------------------------------------------------------------------------------------------
        ' Images
        '--------------------------------------------------------------------------------------------

        Public Sub SaveImage(imageFileName As String, format As ChartImageFormat)
            SaveImage(imageFileName, ToImageFormat(format))
        End Sub

        Public Sub SaveImage(imageFileName As String, format As ImageFormat)
            Using bmp As Bitmap = Snapshot()
                bmp.Save(imageFileName, format)
            End Using
        End Sub

        Public Sub SaveImage(imageStream As Stream, format As ChartImageFormat)
            SaveImage(imageStream, ToImageFormat(format))
        End Sub

        Public Sub SaveImage(imageStream As Stream, format As ImageFormat)
            Using bmp As Bitmap = Snapshot()
                bmp.Save(imageStream, format)
            End Using
        End Sub

        Private Function Snapshot() As Bitmap
            Dim bmp As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
            Using g As Graphics = Graphics.FromImage(bmp)
                Draw(g, New Rectangle(0, 0, bmp.Width, bmp.Height))
            End Using
            Return bmp
        End Function

        Private Shared Function ToImageFormat(format As ChartImageFormat) As ImageFormat
            Select Case format
                Case ChartImageFormat.Jpeg : Return ImageFormat.Jpeg
                Case ChartImageFormat.Bmp : Return ImageFormat.Bmp
                Case ChartImageFormat.Gif : Return ImageFormat.Gif
                Case ChartImageFormat.Tiff : Return ImageFormat.Tiff
                Case Else : Return ImageFormat.Png
            End Select
        End Function

        '--------------------------------------------------------------------------------------------
        ' Hit testing and the mouse
        '--------------------------------------------------------------------------------------------

        Public Function HitTest(x As Integer, y As Integer) As HitTestResult
            For i As Integer = _hits.Count - 1 To 0 Step -1
                If _hits(i).Key.IsVisible(x, y) Then Return _hits(i).Value
            Next
            Return New HitTestResult()
        End Function

        Public Function HitTest(x As Integer, y As Integer, ignoreTransparent As Boolean) As HitTestResult
            Return HitTest(x, y)
        End Function

        Public Function HitTest(x As Integer, y As Integer, requestedElement As ChartElementType) As HitTestResult
            For i As Integer = _hits.Count - 1 To 0 Step -1
                If _hits(i).Value.ChartElementType = requestedElement AndAlso _hits(i).Key.IsVisible(x, y) Then Return _hits(i).Value
            Next
            Return New HitTestResult()
        End Function

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _selecting IsNot Nothing AndAlso e.Button = MouseButtons.Left Then
                Dim cur As Cursor = _selecting.CursorX
                cur.Position = cur.Snap(_selecting.AxisX.PixelPositionToValue(e.X))
                cur.SelectionEnd = cur.Position
            End If
            Dim hit As HitTestResult = HitTest(e.X, e.Y)
            Dim text As String = ""
            If hit.Series IsNot Nothing Then
                Dim props As DataPointCustomProperties = hit.Series
                If hit.PointIndex >= 0 Then props = hit.Series.Points(hit.PointIndex)
                Select Case hit.ChartElementType
                    Case ChartElementType.DataPoint
                        text = If(props.ToolTip <> "", props.ToolTip, hit.Series.ToolTip)
                    Case ChartElementType.LegendItem
                        text = If(props.LegendToolTip <> "", props.LegendToolTip, hit.Series.LegendToolTip)
                    Case ChartElementType.DataPointLabel
                        text = If(props.LabelToolTip <> "", props.LabelToolTip, hit.Series.LabelToolTip)
                End Select
                text = Keywords(text, hit.Series, Math.Max(hit.PointIndex, 0))
            End If
            Dim args As New ToolTipEventArgs(e.X, e.Y, text, hit)
            RaiseEvent GetToolTipText(Me, args)
            text = If(args.Text, "")
            If text <> _tipText Then
                _tipText = text
                _tip.SetToolTip(Me, text)
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left Then Return
            For Each area As ChartArea In ChartAreas
                If Not area.PlotRect.Contains(e.X, e.Y) Then Continue For
                Dim cur As Cursor = area.CursorX
                If cur.IsUserEnabled OrElse cur.IsUserSelectionEnabled Then
                    cur.Position = cur.Snap(area.AxisX.PixelPositionToValue(e.X))
                    RaiseEvent CursorPositionChanged(Me, New CursorEventArgs(area, area.AxisX, cur.Position))
                End If
                If cur.IsUserSelectionEnabled Then
                    cur.SelectionStart = cur.Position
                    cur.SelectionEnd = cur.Position
                    _selecting = area
                End If
            Next
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If _selecting IsNot Nothing Then
                Dim cur As Cursor = _selecting.CursorX
                RaiseEvent SelectionRangeChanged(Me, New CursorEventArgs(_selecting, _selecting.AxisX, cur.SelectionStart, cur.SelectionEnd))
                _selecting = Nothing
            End If
            Invalidate()
        End Sub

        Private Sub AddHit(path As GraphicsPath, type As ChartElementType, area As ChartArea, series As Series, pointIndex As Integer, obj As Object)
            _hits.Add(New KeyValuePair(Of GraphicsPath, HitTestResult)(path, New HitTestResult With {
                .ChartElementType = type, .ChartArea = area, .Series = series, .PointIndex = pointIndex, .Object = obj,
                .Axis = TryCast(obj, Axis)}))
        End Sub

        Private Sub AddHit(rect As RectangleF, type As ChartElementType, area As ChartArea, series As Series, pointIndex As Integer, obj As Object)
            Dim path As New GraphicsPath()
            path.AddRectangle(rect)
            AddHit(path, type, area, series, pointIndex, obj)
        End Sub

        '--------------------------------------------------------------------------------------------
        ' Drawing
        '--------------------------------------------------------------------------------------------

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Draw(e.Graphics, ClientRectangle)
            MyBase.OnPaint(e)
        End Sub

        Private Sub Draw(g As Graphics, bounds As Rectangle)
            _hits.Clear()
            g.SmoothingMode = SmoothingMode.AntiAlias
            Using b As New SolidBrush(If(BackColor.IsEmpty OrElse BackColor.A = 0, Color.White, BackColor))
                g.FillRectangle(b, bounds)
            End Using
            If BorderlineDashStyle <> ChartDashStyle.NotSet AndAlso BorderlineWidth > 0 AndAlso Not BorderlineColor.IsEmpty Then
                Using p As New Pen(BorderlineColor, BorderlineWidth)
                    g.DrawRectangle(p, bounds.X + BorderlineWidth \ 2, bounds.Y + BorderlineWidth \ 2, bounds.Width - BorderlineWidth, bounds.Height - BorderlineWidth)
                End Using
            End If
            Dim r As New RectangleF(bounds.X + 6, bounds.Y + 6, bounds.Width - 12, bounds.Height - 12)
            If r.Width < 20 OrElse r.Height < 20 Then Return
            DrawTitles(g, r)
            For Each legend As Legend In Legends
                If legend.Enabled Then DrawLegend(g, legend, r)
            Next
            Dim areas As New List(Of ChartArea)
            For Each area As ChartArea In ChartAreas
                If area.Visible Then areas.Add(area)
            Next
            If areas.Count = 0 AndAlso Series.Count > 0 Then areas.Add(New ChartArea())
            For i As Integer = 0 To areas.Count - 1
                Dim area As ChartArea = areas(i)
                Dim ar As RectangleF
                If area.Position.Auto Then
                    ar = New RectangleF(r.X, r.Y + r.Height * i / areas.Count, r.Width, r.Height / areas.Count)
                Else
                    ar = New RectangleF(bounds.X + bounds.Width * area.Position.X / 100, bounds.Y + bounds.Height * area.Position.Y / 100,
                                        bounds.Width * area.Position.Width / 100, bounds.Height * area.Position.Height / 100)
                End If
                DrawArea(g, area, ar, SeriesOf(area, areas))
            Next
        End Sub

        Private Sub DrawTitles(g As Graphics, ByRef r As RectangleF)
            For Each t As Title In Titles
                If Not t.Visible OrElse String.IsNullOrEmpty(t.Text) Then Continue For
                Dim size As SizeF = g.MeasureString(t.Text, t.Font, CInt(r.Width))
                Dim tr As RectangleF
                If Not t.Position.Auto Then
                    tr = New RectangleF(Width * t.Position.X / 100, Height * t.Position.Y / 100, Width * t.Position.Width / 100, Math.Max(Height * t.Position.Height / 100, size.Height))
                ElseIf t.Docking = Docking.Bottom Then
                    tr = New RectangleF(r.X, r.Bottom - size.Height, r.Width, size.Height)
                    r.Height -= size.Height + 4
                Else
                    tr = New RectangleF(r.X, r.Y, r.Width, size.Height)
                    r.Y += size.Height + 4
                    r.Height -= size.Height + 4
                End If
                Using b As New SolidBrush(t.ForeColor), sf As New StringFormat()
                    Select Case t.Alignment
                        Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft
                            sf.Alignment = StringAlignment.Near
                        Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                            sf.Alignment = StringAlignment.Far
                        Case Else
                            sf.Alignment = StringAlignment.Center
                    End Select
                    g.DrawString(t.Text, t.Font, b, tr, sf)
                End Using
                AddHit(tr, ChartElementType.Title, Nothing, Nothing, -1, t)
            Next
        End Sub

        Private Structure LegendEntry
            Public Text As String
            Public Color As Color
            Public Series As Series
            Public PointIndex As Integer
        End Structure

        Private Function LegendEntries(legend As Legend) As List(Of LegendEntry)
            Dim list As New List(Of LegendEntry)
            For Each s As Series In Series
                If Not s.Enabled OrElse Not s.IsVisibleInLegend Then Continue For
                Dim l As Legend = Legends.FindByName(s.Legend)
                If l Is Nothing AndAlso Legends.Count > 0 Then l = Legends(0)
                If l IsNot legend Then Continue For
                If IsPie(s.ChartType) Then
                    For i As Integer = 0 To s.Points.Count - 1
                        Dim p As DataPoint = s.Points(i)
                        If p.IsEmpty OrElse Not p.IsVisibleInLegend Then Continue For
                        Dim text As String = If(p.LegendText <> "", p.LegendText, If(s.LegendText <> "", s.LegendText, "#VALX"))
                        list.Add(New LegendEntry With {.Text = Keywords(text, s, i), .Color = PointColor(s, i, True), .Series = s, .PointIndex = i})
                    Next
                Else
                    Dim text As String = If(s.LegendText <> "", Keywords(s.LegendText, s, 0), s.Name)
                    list.Add(New LegendEntry With {.Text = text, .Color = PointColor(s, -1, False), .Series = s, .PointIndex = -1})
                End If
            Next
            Return list
        End Function

        Private Sub DrawLegend(g As Graphics, legend As Legend, ByRef r As RectangleF)
            Dim entries As List(Of LegendEntry) = LegendEntries(legend)
            If entries.Count = 0 Then Return
            Dim rowH As Single = legend.Font.GetHeight(g) + 4
            Dim widths As New List(Of Single)
            For Each en As LegendEntry In entries
                widths.Add(g.MeasureString(en.Text, legend.Font).Width + 22)
            Next
            Dim positions As New List(Of PointF)
            Dim box As RectangleF
            If legend.Docking = Docking.Top OrElse legend.Docking = Docking.Bottom Then
                Dim x As Single = 0, y As Single = 0
                For Each w As Single In widths
                    If x > 0 AndAlso x + w > r.Width Then
                        x = 0
                        y += rowH
                    End If
                    positions.Add(New PointF(x, y))
                    x += w
                Next
                Dim h As Single = y + rowH + 4
                box = New RectangleF(r.X, If(legend.Docking = Docking.Top, r.Y, r.Bottom - h), r.Width, h)
                If legend.Docking = Docking.Top Then r.Y += h
                r.Height -= h
            Else
                Dim w As Single = Math.Min(widths.Max() + 8, r.Width / 2)
                For i As Integer = 0 To entries.Count - 1
                    positions.Add(New PointF(4, i * rowH))
                Next
                Dim h As Single = Math.Min(entries.Count * rowH + 4, r.Height)
                Dim top As Single = r.Y
                If legend.Alignment = StringAlignment.Center Then top = r.Y + (r.Height - h) / 2
                If legend.Alignment = StringAlignment.Far Then top = r.Bottom - h
                box = New RectangleF(If(legend.Docking = Docking.Left, r.X, r.Right - w), top, w, h)
                If legend.Docking = Docking.Left Then r.X += w + 4
                r.Width -= w + 4
            End If
            If Not legend.BackColor.IsEmpty AndAlso legend.BackColor.A > 0 Then
                Using b As New SolidBrush(legend.BackColor)
                    g.FillRectangle(b, box)
                End Using
            End If
            AddHit(box, ChartElementType.LegendArea, Nothing, Nothing, -1, legend)
            Using fore As New SolidBrush(legend.ForeColor)
                For i As Integer = 0 To entries.Count - 1
                    Dim p As New PointF(box.X + positions(i).X + 2, box.Y + positions(i).Y + 2)
                    If p.Y + rowH > box.Bottom + 1 Then Exit For
                    Using b As New SolidBrush(entries(i).Color)
                        g.FillRectangle(b, p.X, p.Y + 2, 14, rowH - 8)
                    End Using
                    g.DrawString(entries(i).Text, legend.Font, fore, p.X + 18, p.Y)
                    AddHit(New RectangleF(p.X, p.Y, widths(i), rowH), ChartElementType.LegendItem, Nothing, entries(i).Series, entries(i).PointIndex, legend)
                Next
            End Using
        End Sub

        ''' <summary>The series drawn in an area: those that name it, and those whose area does not exist in the first.</summary>
        Private Function SeriesOf(area As ChartArea, areas As List(Of ChartArea)) As List(Of Series)
            Dim list As New List(Of Series)
            For Each s As Series In Series
                If Not s.Enabled Then Continue For
                Dim own As ChartArea = areas.Find(Function(a) a.Name = s.ChartArea)
                If own Is area OrElse (own Is Nothing AndAlso area Is areas(0)) Then list.Add(s)
            Next
            Return list
        End Function

        Private Shared Function IsPie(t As SeriesChartType) As Boolean
            Return t = SeriesChartType.Pie OrElse t = SeriesChartType.Doughnut OrElse t = SeriesChartType.Funnel OrElse t = SeriesChartType.Pyramid
        End Function

        Private Shared Function IsColumn(t As SeriesChartType) As Boolean
            Select Case t
                Case SeriesChartType.Column, SeriesChartType.StackedColumn, SeriesChartType.StackedColumn100, SeriesChartType.RangeColumn,
                     SeriesChartType.Bar, SeriesChartType.StackedBar, SeriesChartType.StackedBar100, SeriesChartType.RangeBar,
                     SeriesChartType.BoxPlot, SeriesChartType.ErrorBar, SeriesChartType.Stock, SeriesChartType.Candlestick
                    Return True
            End Select
            Return False
        End Function

        Private Shared Function IsFilledArea(t As SeriesChartType) As Boolean
            Select Case t
                Case SeriesChartType.Area, SeriesChartType.SplineArea, SeriesChartType.StackedArea, SeriesChartType.StackedArea100, SeriesChartType.Range, SeriesChartType.SplineRange
                    Return True
            End Select
            Return False
        End Function

        Private Function PointColor(s As Series, pointIndex As Integer, perPoint As Boolean) As Color
            If pointIndex >= 0 AndAlso Not s.Points(pointIndex).Color.IsEmpty Then Return s.Points(pointIndex).Color
            If perPoint Then Return PaletteColors(pointIndex Mod PaletteColors.Length)
            If Not s.Color.IsEmpty Then Return s.Color
            Return PaletteColors(Math.Max(Series.IndexOf(s), 0) Mod PaletteColors.Length)
        End Function

        ''' <summary>A point's colour, hatched when the point asks for a hatch.</summary>
        Private Function PointBrush(s As Series, pointIndex As Integer, perPoint As Boolean) As Brush
            Dim p As DataPoint = s.Points(pointIndex)
            Dim color As Color = PointColor(s, pointIndex, perPoint)
            Dim hatch As HatchStyle
            If p.BackHatchStyle = ChartHatchStyle.None OrElse Not [Enum].TryParse(p.BackHatchStyle.ToString(), hatch) Then Return New SolidBrush(color)
            Return New HatchBrush(hatch, If(p.BackSecondaryColor.IsEmpty, Color.White, p.BackSecondaryColor), color)
        End Function

        ''' <summary>Fills the chart keywords (#VALX, #VAL{N2}, #PERCENT…) for one point.</summary>
        Private Function Keywords(text As String, s As Series, pointIndex As Integer) As String
            If String.IsNullOrEmpty(text) OrElse text.IndexOf("#"c) < 0 OrElse pointIndex >= s.Points.Count Then Return If(text, "")
            Dim p As DataPoint = s.Points(pointIndex)
            Dim total As Double = 0
            For Each q As DataPoint In s.Points
                If Not q.IsEmpty Then total += Math.Abs(q.YValues(0))
            Next
            Return Regex.Replace(text, "#(VALX|VALY\d?|VAL|PERCENT|TOTAL|LEGENDTEXT|AXISLABEL|SERIESNAME|SER|INDEX|LABEL)(\{([^}]*)\})?",
                Function(m As Match) As String
                    Dim fmt As String = m.Groups(3).Value
                    Select Case m.Groups(1).Value
                        Case "VALX" : Return XText(s, p, fmt)
                        Case "PERCENT" : Return If(total = 0, 0.0, Math.Abs(p.YValues(0)) / total).ToString(If(fmt <> "", fmt, "P2"))
                        Case "TOTAL" : Return total.ToString(fmt)
                        Case "LEGENDTEXT" : Return If(p.LegendText <> "", p.LegendText, s.LegendText)
                        Case "AXISLABEL" : Return p.AxisLabel
                        Case "SERIESNAME", "SER" : Return s.Name
                        Case "INDEX" : Return pointIndex.ToString()
                        Case "LABEL" : Return p.Label
                        Case Else
                            Dim k As Integer = 0
                            If m.Groups(1).Value.Length = 5 Then k = CInt(m.Groups(1).Value.Substring(4)) - 1
                            Return If(k >= 0 AndAlso k < p.YValues.Length, p.YValues(k), 0.0).ToString(If(fmt <> "", fmt, s.LabelFormat))
                    End Select
                End Function)
        End Function

        Private Shared Function XText(s As Series, p As DataPoint, fmt As String) As String
            If p.AxisLabel <> "" Then Return p.AxisLabel
            If s.XValueType = ChartValueType.Date OrElse s.XValueType = ChartValueType.DateTime OrElse s.XValueType = ChartValueType.Time Then
                Return Date.FromOADate(p.XValue).ToString(If(fmt <> "", fmt, If(s.XValueType = ChartValueType.Date, "d", "g")))
            End If
            Return p.XValue.ToString(fmt)
        End Function

        Private Function LabelText(s As Series, pointIndex As Integer) As String
            Dim p As DataPoint = s.Points(pointIndex)
            Dim text As String = If(p.Label <> "", p.Label, s.Label)
            If text <> "" Then Return Keywords(text, s, pointIndex)
            If p.IsValueShownAsLabel OrElse s.IsValueShownAsLabel Then Return p.YValues(0).ToString(s.LabelFormat)
            Return ""
        End Function

        Private Sub DrawArea(g As Graphics, area As ChartArea, r As RectangleF, list As List(Of Series))
            area.PlotRect = r
            Dim pie As Series = list.Find(Function(s) IsPie(s.ChartType))
            If pie IsNot Nothing Then
                AddHit(r, ChartElementType.PlottingArea, area, Nothing, -1, area)
                DrawPie(g, area, r, pie)
                Return
            End If

            ' The X range: categories 1..n when the points carry no X values of their own.
            Dim indexed As Boolean = True
            Dim count As Integer = 0
            Dim xMin As Double = Double.MaxValue, xMax As Double = Double.MinValue
            Dim yMin As Double = Double.MaxValue, yMax As Double = Double.MinValue
            Dim columns As Integer = 0
            For Each s As Series In list
                If IsColumn(s.ChartType) Then columns += 1
                count = Math.Max(count, s.Points.Count)
                For Each p As DataPoint In s.Points
                    If p.XValue <> 0 AndAlso Not s.IsXValueIndexed AndAlso p.AxisLabel = "" Then indexed = False
                    If p.IsEmpty Then Continue For
                    xMin = Math.Min(xMin, p.XValue) : xMax = Math.Max(xMax, p.XValue)
                    yMin = Math.Min(yMin, p.YValues(0)) : yMax = Math.Max(yMax, p.YValues(0))
                Next
            Next
            For Each s As Series In list
                If s.IsXValueIndexed OrElse s.XValueType = ChartValueType.String Then indexed = True
                For Each p As DataPoint In s.Points
                    If p.AxisLabel <> "" Then indexed = True
                Next
            Next
            If yMin > yMax Then yMin = 0 : yMax = 1
            If indexed Then
                xMin = 0.5 : xMax = Math.Max(count, 1) + 0.5
            ElseIf xMin > xMax Then
                xMin = 0 : xMax = 1
            Else
                Dim pad As Double = If(xMax > xMin, (xMax - xMin) / Math.Max(2 * count, 2), 1)
                If area.AxisX.IsMarginVisible OrElse columns > 0 Then xMin -= pad : xMax += pad
            End If
            If Not Double.IsNaN(area.AxisX.Minimum) Then xMin = area.AxisX.Minimum
            If Not Double.IsNaN(area.AxisX.Maximum) Then xMax = area.AxisX.Maximum
            area.AxisX.DrawnMin = xMin : area.AxisX.DrawnMax = xMax
            If area.AxisX.ScaleView.IsZoomed AndAlso area.AxisX.ScaleView.Size > 0 Then
                xMin = area.AxisX.ScaleView.Position : xMax = xMin + area.AxisX.ScaleView.Size
            End If
            If xMax <= xMin Then xMax = xMin + 1

            ' The Y range, rounded out to a plain interval.
            If columns > 0 OrElse area.AxisY.IsStartedFromZero Then
                yMin = Math.Min(yMin, 0) : yMax = Math.Max(yMax, 0)
            End If
            If Not Double.IsNaN(area.AxisY.Minimum) Then yMin = area.AxisY.Minimum
            If Not Double.IsNaN(area.AxisY.Maximum) Then yMax = area.AxisY.Maximum
            If yMax <= yMin Then yMax = yMin + 1
            Dim yStep As Double = If(area.AxisY.Interval > 0, area.AxisY.Interval, NiceStep((yMax - yMin) / 5))
            If Double.IsNaN(area.AxisY.Minimum) Then yMin = Math.Floor(yMin / yStep) * yStep
            If Double.IsNaN(area.AxisY.Maximum) Then yMax = Math.Ceiling(yMax / yStep) * yStep
            If yMax <= yMin Then yMax = yMin + yStep
            area.AxisY.DrawnMin = yMin : area.AxisY.DrawnMax = yMax

            ' The plot inside the axis labels and titles.
            Dim yFont As Font = area.AxisY.LabelStyle.Font, xFont As Font = area.AxisX.LabelStyle.Font
            Dim labelW As Single = 0
            Dim v As Double = yMin
            While v <= yMax + yStep / 2
                labelW = Math.Max(labelW, g.MeasureString(v.ToString(area.AxisY.LabelStyle.Format), yFont).Width)
                v += yStep
            End While
            Dim left As Single = labelW + 6 + If(area.AxisY.Title <> "", area.AxisY.TitleFont.GetHeight(g) + 4, 0)
            Dim bottom As Single = xFont.GetHeight(g) + 8 + If(area.AxisX.Title <> "", area.AxisX.TitleFont.GetHeight(g) + 4, 0)
            Dim plot As New RectangleF(r.X + left, r.Y + 6, Math.Max(r.Width - left - 10, 10), Math.Max(r.Height - bottom - 6, 10))
            area.PlotRect = plot
            AddHit(plot, ChartElementType.PlottingArea, area, Nothing, -1, area)
            If Not area.BackColor.IsEmpty AndAlso area.BackColor.A > 0 Then
                Using b As New SolidBrush(area.BackColor)
                    g.FillRectangle(b, plot)
                End Using
            End If
            Dim px As Func(Of Double, Single) = Function(x) CSng(plot.Left + (x - xMin) / (xMax - xMin) * plot.Width)
            Dim py As Func(Of Double, Single) = Function(y) CSng(plot.Bottom - (y - yMin) / (yMax - yMin) * plot.Height)

            ' Grid, axes and their labels.
            Using grid As New Pen(area.AxisY.MajorGrid.LineColor), axisPen As New Pen(area.AxisX.LineColor),
                  yBrush As New SolidBrush(area.AxisY.LabelStyle.ForeColor), xBrush As New SolidBrush(area.AxisX.LabelStyle.ForeColor)
                v = yMin
                While v <= yMax + yStep / 2
                    Dim y As Single = py(v)
                    If area.AxisY.MajorGrid.Enabled Then g.DrawLine(grid, plot.Left, y, plot.Right, y)
                    Dim t As String = v.ToString(area.AxisY.LabelStyle.Format)
                    Dim sz As SizeF = g.MeasureString(t, yFont)
                    If area.AxisY.LabelStyle.Enabled Then g.DrawString(t, yFont, yBrush, plot.Left - sz.Width - 3, y - sz.Height / 2)
                    v += yStep
                End While
                g.DrawLine(axisPen, plot.Left, plot.Top, plot.Left, plot.Bottom)
                g.DrawLine(axisPen, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
                AddHit(New RectangleF(r.X, plot.Top, left, plot.Height), ChartElementType.Axis, area, Nothing, -1, area.AxisY)
                AddHit(New RectangleF(plot.Left, plot.Bottom, plot.Width, bottom), ChartElementType.Axis, area, Nothing, -1, area.AxisX)
                Dim first As Series = list.Find(Function(s) s.Points.Count > 0)
                If area.AxisX.LabelStyle.Enabled AndAlso first IsNot Nothing Then
                    If indexed Then
                        Dim lastRight As Single = Single.MinValue
                        For i As Integer = 0 To first.Points.Count - 1
                            If i + 1 < xMin OrElse i + 1 > xMax Then Continue For
                            Dim t As String = XText(first, first.Points(i), area.AxisX.LabelStyle.Format)
                            Dim sz As SizeF = g.MeasureString(t, xFont)
                            Dim x As Single = px(i + 1) - sz.Width / 2
                            If x < lastRight + 4 Then Continue For
                            g.DrawString(t, xFont, xBrush, x, plot.Bottom + 3)
                            lastRight = x + sz.Width
                        Next
                    Else
                        Dim xStep As Double = If(area.AxisX.Interval > 0, area.AxisX.Interval, NiceStep((xMax - xMin) / 6))
                        Dim x As Double = Math.Ceiling(xMin / xStep) * xStep
                        While x <= xMax
                            Dim t As String = XText(first, New DataPoint(x, 0), area.AxisX.LabelStyle.Format)
                            Dim sz As SizeF = g.MeasureString(t, xFont)
                            g.DrawString(t, xFont, xBrush, px(x) - sz.Width / 2, plot.Bottom + 3)
                            x += xStep
                        End While
                    End If
                End If
                If area.AxisX.Title <> "" Then
                    Using b As New SolidBrush(area.AxisX.TitleForeColor), sf As New StringFormat With {.Alignment = StringAlignment.Center}
                        g.DrawString(area.AxisX.Title, area.AxisX.TitleFont, b, New RectangleF(plot.Left, r.Bottom - area.AxisX.TitleFont.GetHeight(g) - 2, plot.Width, area.AxisX.TitleFont.GetHeight(g) + 2), sf)
                    End Using
                End If
                If area.AxisY.Title <> "" Then
                    Using b As New SolidBrush(area.AxisY.TitleForeColor), sf As New StringFormat With {.Alignment = StringAlignment.Center, .FormatFlags = StringFormatFlags.DirectionVertical}
                        g.DrawString(area.AxisY.Title, area.AxisY.TitleFont, b, New RectangleF(r.X, plot.Top, area.AxisY.TitleFont.GetHeight(g) + 2, plot.Height), sf)
                    End Using
                End If
            End Using

            ' The series.
            Dim state As GraphicsState = g.Save()
            g.SetClip(RectangleF.Inflate(plot, 1, 1))
            Dim slot As Double = If(indexed, 1.0, (xMax - xMin) / Math.Max(count + 1, 2))
            Dim columnIndex As Integer = 0
            For Each s As Series In list
                If IsColumn(s.ChartType) Then
                    Dim w As Double = slot * 0.8 / columns
                    For i As Integer = 0 To s.Points.Count - 1
                        Dim p As DataPoint = s.Points(i)
                        If p.IsEmpty Then Continue For
                        Dim x As Double = If(indexed, i + 1, p.XValue) - slot * 0.4 + w * columnIndex
                        Dim y0 As Single = py(Math.Max(yMin, Math.Min(0, yMax))), y1 As Single = py(p.YValues(0))
                        Dim rc As New RectangleF(px(x), Math.Min(y0, y1), Math.Max(px(x + w) - px(x), 1), Math.Abs(y1 - y0))
                        Using b As Brush = PointBrush(s, i, False)
                            g.FillRectangle(b, rc)
                        End Using
                        AddHit(rc, ChartElementType.DataPoint, area, s, i, p)
                        DrawPointLabel(g, area, s, i, New PointF(rc.X + rc.Width / 2, rc.Y))
                    Next
                    columnIndex += 1
                Else
                    Dim pts As New List(Of PointF)
                    For i As Integer = 0 To s.Points.Count - 1
                        Dim p As DataPoint = s.Points(i)
                        If p.IsEmpty Then Continue For
                        pts.Add(New PointF(px(If(indexed, i + 1, p.XValue)), py(p.YValues(0))))
                    Next
                    Dim color As Color = PointColor(s, -1, False)
                    If IsFilledArea(s.ChartType) AndAlso pts.Count > 1 Then
                        Dim poly As New List(Of PointF)(pts)
                        poly.Add(New PointF(pts(pts.Count - 1).X, py(Math.Max(yMin, 0))))
                        poly.Add(New PointF(pts(0).X, py(Math.Max(yMin, 0))))
                        Using b As New SolidBrush(Color.FromArgb(160, color))
                            g.FillPolygon(b, poly.ToArray())
                        End Using
                    End If
                    Dim pointsOnly As Boolean = s.ChartType = SeriesChartType.Point OrElse s.ChartType = SeriesChartType.FastPoint OrElse s.ChartType = SeriesChartType.Bubble
                    If pts.Count > 1 AndAlso Not pointsOnly Then
                        Using pen As New Pen(color, Math.Max(s.BorderWidth, 1))
                            If s.ChartType = SeriesChartType.Spline OrElse s.ChartType = SeriesChartType.SplineArea Then
                                g.DrawCurve(pen, pts.ToArray(), 0.5F)
                            Else
                                g.DrawLines(pen, pts.ToArray())
                            End If
                        End Using
                    End If
                    Dim k As Integer = 0
                    For i As Integer = 0 To s.Points.Count - 1
                        If s.Points(i).IsEmpty Then Continue For
                        Dim pt As PointF = pts(k)
                        k += 1
                        Dim marker As New RectangleF(pt.X - 4, pt.Y - 4, 8, 8)
                        If pointsOnly OrElse s.MarkerStyle <> MarkerStyle.None OrElse s.Points(i).MarkerStyle <> MarkerStyle.None Then
                            Using b As New SolidBrush(If(s.MarkerColor.IsEmpty, PointColor(s, i, False), s.MarkerColor))
                                g.FillEllipse(b, marker)
                            End Using
                        End If
                        AddHit(marker, ChartElementType.DataPoint, area, s, i, s.Points(i))
                        DrawPointLabel(g, area, s, i, pt)
                    Next
                End If
            Next

            ' The cursor and the selection.
            Dim cur As Cursor = area.CursorX
            If Not Double.IsNaN(cur.SelectionStart) AndAlso Not Double.IsNaN(cur.SelectionEnd) AndAlso cur.SelectionStart <> cur.SelectionEnd Then
                Dim a As Single = px(Math.Min(cur.SelectionStart, cur.SelectionEnd)), b2 As Single = px(Math.Max(cur.SelectionStart, cur.SelectionEnd))
                Using b As New SolidBrush(Color.FromArgb(100, cur.SelectionColor))
                    g.FillRectangle(b, a, plot.Top, b2 - a, plot.Height)
                End Using
            End If
            If Not Double.IsNaN(cur.Position) Then
                Using pen As New Pen(cur.LineColor, cur.LineWidth)
                    g.DrawLine(pen, px(cur.Position), plot.Top, px(cur.Position), plot.Bottom)
                End Using
            End If
            g.Restore(state)
        End Sub

        Private Sub DrawPointLabel(g As Graphics, area As ChartArea, s As Series, i As Integer, at As PointF)
            Dim t As String = LabelText(s, i)
            If t = "" Then Return
            Dim font As Font = If(If(s.Points(i).Font, s.Font), Me.Font)
            Dim sz As SizeF = g.MeasureString(t, font)
            Dim rc As New RectangleF(at.X - sz.Width / 2, at.Y - sz.Height - 2, sz.Width, sz.Height)
            Using b As New SolidBrush(s.LabelForeColor)
                g.DrawString(t, font, b, rc.Location)
            End Using
            AddHit(rc, ChartElementType.DataPointLabel, area, s, i, s.Points(i))
        End Sub

        Private Sub DrawPie(g As Graphics, area As ChartArea, r As RectangleF, s As Series)
            Dim total As Double = 0
            For Each p As DataPoint In s.Points
                If Not p.IsEmpty Then total += Math.Abs(p.YValues(0))
            Next
            Dim d As Single = Math.Max(Math.Min(r.Width, r.Height) - 40, 10)
            Dim pieRect As New RectangleF(r.X + (r.Width - d) / 2, r.Y + (r.Height - d) / 2, d, d)
            If total = 0 Then
                Using pen As New Pen(Color.LightGray)
                    g.DrawEllipse(pen, pieRect)
                End Using
                Return
            End If
            Dim angle As Single = -90
            Dim labels As New List(Of Tuple(Of Integer, PointF))
            For i As Integer = 0 To s.Points.Count - 1
                Dim p As DataPoint = s.Points(i)
                If p.IsEmpty OrElse p.YValues(0) = 0 Then Continue For
                Dim sweep As Single = CSng(Math.Abs(p.YValues(0)) / total * 360)
                Dim mid As Double = (angle + sweep / 2) * Math.PI / 180
                Dim slice As RectangleF = pieRect
                If String.Equals(p("Exploded"), "True", StringComparison.OrdinalIgnoreCase) Then slice.Offset(CSng(Math.Cos(mid) * 12), CSng(Math.Sin(mid) * 12))
                Using b As Brush = PointBrush(s, i, True), pen As New Pen(Color.White)
                    g.FillPie(b, slice.X, slice.Y, slice.Width, slice.Height, angle, sweep)
                    g.DrawPie(pen, slice.X, slice.Y, slice.Width, slice.Height, angle, sweep)
                End Using
                Dim path As New GraphicsPath()
                path.AddPie(slice.X, slice.Y, slice.Width, slice.Height, angle, Math.Max(sweep, 0.01F))
                AddHit(path, ChartElementType.DataPoint, area, s, i, p)
                labels.Add(Tuple.Create(i, New PointF(CSng(slice.X + d / 2 + Math.Cos(mid) * d * 0.33), CSng(slice.Y + d / 2 + Math.Sin(mid) * d * 0.33 + 8))))
                angle += sweep
            Next
            For Each l In labels
                DrawPointLabel(g, area, s, l.Item1, l.Item2)
            Next
        End Sub

        ''' <summary>1, 2 or 5 times a power of ten, at least raw.</summary>
        Private Shared Function NiceStep(raw As Double) As Double
            If raw <= 0 OrElse Double.IsNaN(raw) OrElse Double.IsInfinity(raw) Then Return 1
            Dim mag As Double = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            For Each m As Double In {1, 2, 5, 10}
                If m * mag >= raw Then Return m * mag
            Next
            Return 10 * mag
        End Function
    End Class

End Namespace
