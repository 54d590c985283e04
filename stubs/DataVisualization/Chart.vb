' Stand-in for System.Windows.Forms.DataVisualization (the chart control), whose Mono copy throws
' NotImplementedException for chart areas, series and points: the Chart control. It draws its titles,
' legends and, in each chart area, the series plainly: line kinds as lines, column and bar kinds as
' columns, pie kinds as a pie. It answers HitTest from what it drew, raises GetToolTipText and
' CursorPositionChanged for the mouse, and saves itself as an image. Only the members VALLERIA's
' code calls.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Linq
Imports System.Text.RegularExpressions

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>
        ''' Every series and pie slice takes its colours from this fixed list, and the Palette
        ''' property is never read, whereas the library picks the colours from the chosen Palette.
        ''' </summary>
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
        ''' <summary>
        ''' BackGradientStyle, BackSecondaryColor, BackImageTransparentColor, IsSoftShadows and
        ''' BorderSkin are stored, but Draw never reads them, so this stub paints no gradient,
        ''' shadow or border skin, unlike the library.
        ''' </summary>
        Public Property BackGradientStyle As GradientStyle = GradientStyle.None
        Public Property BackSecondaryColor As Color = Color.Empty
        Public Property BackImageTransparentColor As Color = Color.Empty
        Public Property BorderlineColor As Color = Color.White
        Public Property BorderlineDashStyle As ChartDashStyle = ChartDashStyle.NotSet
        Public Property BorderlineWidth As Integer = 1
        Public Property IsSoftShadows As Boolean = True

        Public Event GetToolTipText As EventHandler(Of ToolTipEventArgs)
        Public Event CursorPositionChanged As EventHandler(Of CursorEventArgs)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Public Sub SaveImage(imageFileName As String, format As ChartImageFormat)
            ' Only Jpeg, Bmp, Gif and Tiff map to their own encoder here. Every other format, the
            ' Emf kinds among them, is written as PNG, whereas the library writes a metafile for
            ' those.
            Dim imageFormat As ImageFormat = ImageFormat.Png
            Select Case format
                Case ChartImageFormat.Jpeg : imageFormat = ImageFormat.Jpeg
                Case ChartImageFormat.Bmp : imageFormat = ImageFormat.Bmp
                Case ChartImageFormat.Gif : imageFormat = ImageFormat.Gif
                Case ChartImageFormat.Tiff : imageFormat = ImageFormat.Tiff
            End Select
            Using bmp As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
                Using g As Graphics = Graphics.FromImage(bmp)
                    Draw(g, New Rectangle(0, 0, bmp.Width, bmp.Height))
                End Using
                bmp.Save(imageFileName, imageFormat)
            End Using
        End Sub

        '--------------------------------------------------------------------------------------------
        ' Hit testing and the mouse
        '--------------------------------------------------------------------------------------------

        Public Function HitTest(x As Integer, y As Integer) As HitTestResult
            For i As Integer = _hits.Count - 1 To 0 Step -1
                If _hits(i).Key.IsVisible(x, y) Then Return _hits(i).Value
            Next
            Return New HitTestResult()
        End Function

        ''' <summary>The tool tip: the point's (or legend item's, or label's) ToolTip text with its keywords filled, as GetToolTipText leaves it.</summary>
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
            Dim args As New ToolTipEventArgs(text, hit)
            RaiseEvent GetToolTipText(Me, args)
            text = If(args.Text, "")
            If text <> _tipText Then
                _tipText = text
                _tip.SetToolTip(Me, text)
            End If
            ' Handlers of the mouse change the points' looks; show them.
            Invalidate()
        End Sub

        ''' <summary>A click in a plot with the user cursor on moves the cursor there (and starts a selection).</summary>
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then
                For Each area As ChartArea In ChartAreas
                    If Not area.PlotRect.Contains(e.X, e.Y) Then Continue For
                    Dim cur As Cursor = area.CursorX
                    If cur.IsUserEnabled OrElse cur.IsUserSelectionEnabled Then
                        cur.Position = cur.Snap(area.AxisX.PixelPositionToValue(e.X))
                        RaiseEvent CursorPositionChanged(Me, New CursorEventArgs())
                    End If
                    If cur.IsUserSelectionEnabled Then
                        cur.SelectionStart = cur.Position
                        cur.SelectionEnd = cur.Position
                        _selecting = area
                    End If
                Next
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            _selecting = Nothing
            Invalidate()
        End Sub

        Private Sub AddHit(path As GraphicsPath, type As ChartElementType, area As ChartArea, series As Series, pointIndex As Integer, Optional axis As Axis = Nothing)
            _hits.Add(New KeyValuePair(Of GraphicsPath, HitTestResult)(path, New HitTestResult With {
                .ChartElementType = type, .ChartArea = area, .Series = series, .PointIndex = pointIndex, .Axis = axis}))
        End Sub

        Private Sub AddHit(rect As RectangleF, type As ChartElementType, area As ChartArea, series As Series, pointIndex As Integer, Optional axis As Axis = Nothing)
            Dim path As New GraphicsPath()
            path.AddRectangle(rect)
            AddHit(path, type, area, series, pointIndex, axis)
        End Sub

        '--------------------------------------------------------------------------------------------
        ' Drawing
        '--------------------------------------------------------------------------------------------

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Try
                Draw(e.Graphics, ClientRectangle)
            Catch ex As Exception
                e.Graphics.DrawString(ex.Message, Font, Brushes.Red, 4, 4)
            End Try
            MyBase.OnPaint(e)
        End Sub

        Private Sub Draw(g As Graphics, bounds As Rectangle)
            _hits.Clear()
            g.SmoothingMode = SmoothingMode.AntiAlias
            Using b As New SolidBrush(If(BackColor.IsEmpty OrElse BackColor.A = 0, Color.White, BackColor))
                g.FillRectangle(b, bounds)
            End Using
            If BorderlineDashStyle <> ChartDashStyle.NotSet AndAlso BorderlineWidth > 0 AndAlso Not BorderlineColor.IsEmpty Then
                ' Every dash style other than NotSet gives a solid line here, whereas the library
                ' draws the chosen dash pattern.
                Using p As New Pen(BorderlineColor, BorderlineWidth)
                    g.DrawRectangle(p, bounds.X + BorderlineWidth \ 2, bounds.Y + BorderlineWidth \ 2, bounds.Width - BorderlineWidth, bounds.Height - BorderlineWidth)
                End Using
            End If
            Dim r As New RectangleF(bounds.X + 6, bounds.Y + 6, bounds.Width - 12, bounds.Height - 12)
            If r.Width < 20 OrElse r.Height < 20 Then Return
            DrawTitles(g, bounds, r)
            For Each legend As Legend In Legends
                DrawLegend(g, legend, r)
            Next
            Dim areas As New List(Of ChartArea)(ChartAreas)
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

        ''' <summary>Titles at their own position when they have one, else stacked at the top (or bottom).</summary>
        Private Sub DrawTitles(g As Graphics, bounds As Rectangle, ByRef r As RectangleF)
            For Each t As Title In Titles
                If String.IsNullOrEmpty(t.Text) Then Continue For
                Dim font As Font = If(t.Font, Me.Font)
                Dim size As SizeF = g.MeasureString(t.Text, font, CInt(r.Width))
                Dim tr As RectangleF
                If Not t.Position.Auto Then
                    tr = New RectangleF(bounds.Width * t.Position.X / 100, bounds.Height * t.Position.Y / 100, bounds.Width * t.Position.Width / 100, Math.Max(bounds.Height * t.Position.Height / 100, size.Height))
                ElseIf t.Docking = Docking.Bottom Then
                    tr = New RectangleF(r.X, r.Bottom - size.Height, r.Width, size.Height)
                    r.Height -= size.Height + 4
                Else
                    ' Titles docked Left or Right also land here and are drawn across the top,
                    ' whereas the library places them along that side.
                    tr = New RectangleF(r.X, r.Y, r.Width, size.Height)
                    r.Y += size.Height + 4
                    r.Height -= size.Height + 4
                End If
                Using b As New SolidBrush(t.ForeColor), sf As New StringFormat With {.Alignment = StringAlignment.Center}
                    g.DrawString(t.Text, font, b, tr, sf)
                End Using
                AddHit(tr, ChartElementType.Title, Nothing, Nothing, -1)
            Next
        End Sub

        Private Structure LegendEntry
            Public Text As String
            Public Color As Color
            Public Series As Series
            Public PointIndex As Integer
        End Structure

        ''' <summary>A pie lists its points; other kinds list the series.</summary>
        Private Function LegendEntries(legend As Legend) As List(Of LegendEntry)
            Dim list As New List(Of LegendEntry)
            For Each s As Series In Series
                If Not s.IsVisibleInLegend Then Continue For
                Dim l As Legend = Legends.FindByName(s.Legend)
                If l Is Nothing AndAlso Legends.Count > 0 Then l = Legends(0)
                If l IsNot legend Then Continue For
                If IsPie(s.ChartType) Then
                    For i As Integer = 0 To s.Points.Count - 1
                        Dim p As DataPoint = s.Points(i)
                        If Skip(p) OrElse Not p.IsVisibleInLegend Then Continue For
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
            AddHit(box, ChartElementType.LegendArea, Nothing, Nothing, -1)
            For i As Integer = 0 To entries.Count - 1
                Dim p As New PointF(box.X + positions(i).X + 2, box.Y + positions(i).Y + 2)
                If p.Y + rowH > box.Bottom + 1 Then Exit For
                Using b As New SolidBrush(entries(i).Color)
                    ' Every legend entry gets a filled square, whereas the library shows a line
                    ' symbol for line-type series.
                    g.FillRectangle(b, p.X, p.Y + 2, 14, rowH - 8)
                End Using
                g.DrawString(entries(i).Text, legend.Font, Brushes.Black, p.X + 18, p.Y)
                AddHit(New RectangleF(p.X, p.Y, widths(i), rowH), ChartElementType.LegendItem, Nothing, entries(i).Series, entries(i).PointIndex)
            Next
        End Sub

        ''' <summary>The series drawn in an area: those that name it, and in the first area those whose area does not exist.</summary>
        Private Function SeriesOf(area As ChartArea, areas As List(Of ChartArea)) As List(Of Series)
            Dim list As New List(Of Series)
            For Each s As Series In Series
                ' A series whose ChartArea names no existing area is drawn in the first area here,
                ' whereas the library raises an error that the chart area cannot be found.
                Dim own As ChartArea = areas.Find(Function(a) a.Name = s.ChartArea)
                If own Is area OrElse (own Is Nothing AndAlso area Is areas(0)) Then list.Add(s)
            Next
            Return list
        End Function

        ''' <summary>Empty points (a Y that was no number) and NaN values are not drawn.</summary>
        Private Shared Function Skip(p As DataPoint) As Boolean
            Return p.IsEmpty OrElse Double.IsNaN(p.YValues(0)) OrElse Double.IsInfinity(p.YValues(0))
        End Function

        Private Shared Function IsPie(t As SeriesChartType) As Boolean
            ' Doughnut, Funnel and Pyramid are drawn as a plain pie by DrawPie, with no hole and
            ' no funnel or pyramid shape as in the library.
            Return t = SeriesChartType.Pie OrElse t = SeriesChartType.Doughnut OrElse t = SeriesChartType.Funnel OrElse t = SeriesChartType.Pyramid
        End Function

        Private Shared Function IsColumn(t As SeriesChartType) As Boolean
            Select Case t
                ' All of these are drawn as upright columns from zero using only the first Y
                ' value. Bar kinds are not turned horizontal, and range, box, error-bar, stock and
                ' candlestick kinds do not use their extra Y values, unlike the library.
                Case SeriesChartType.Column, SeriesChartType.StackedColumn, SeriesChartType.StackedColumn100, SeriesChartType.RangeColumn,
                     SeriesChartType.Bar, SeriesChartType.StackedBar, SeriesChartType.StackedBar100, SeriesChartType.RangeBar,
                     SeriesChartType.BoxPlot, SeriesChartType.ErrorBar, SeriesChartType.Stock, SeriesChartType.Candlestick
                    Return True
            End Select
            Return False
        End Function

        Private Shared Function IsFilledArea(t As SeriesChartType) As Boolean
            Select Case t
                ' Range and SplineRange are filled down to zero from the first Y value, not
                ' between two Y values as in the library. Stacked areas are not stacked.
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
                If Not Skip(q) Then total += Math.Abs(q.YValues(0))
            Next
            ' Only the keywords in this pattern are filled. Others, such as #MAX, #MIN, #AVG,
            ' #FIRST, #LAST or #CUSTOMPROPERTY, stay in the text as typed, whereas the library
            ' fills them.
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
                Dim d As Date = Date.FromOADate(p.XValue)
                Return d.ToString(If(fmt <> "", fmt, If(s.XValueType = ChartValueType.Date OrElse d.TimeOfDay = TimeSpan.Zero, "d", "g")))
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
                AddHit(r, ChartElementType.PlottingArea, area, Nothing, -1)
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
                    If p.XValue <> 0 AndAlso p.AxisLabel = "" Then indexed = False
                    If Skip(p) Then Continue For
                    xMin = Math.Min(xMin, p.XValue) : xMax = Math.Max(xMax, p.XValue)
                    yMin = Math.Min(yMin, p.YValues(0)) : yMax = Math.Max(yMax, p.YValues(0))
                Next
            Next
            For Each s As Series In list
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
            area.AxisX.DrawnMin = xMin : area.AxisX.DrawnMax = xMax
            If area.AxisX.ScaleView.IsZoomed AndAlso area.AxisX.ScaleView.Size > 0 Then
                xMin = area.AxisX.ScaleView.Position : xMax = xMin + area.AxisX.ScaleView.Size
            End If
            If xMax <= xMin Then xMax = xMin + 1

            ' The Y range from zero, rounded out to a plain interval, with room above the highest value for its label.
            yMin = Math.Min(yMin, 0) : yMax = Math.Max(yMax, 0)
            If yMax <= yMin Then yMax = yMin + 1
            Dim yStep As Double = NiceStep((yMax - yMin) / 5)
            yMin = Math.Floor(yMin / yStep) * yStep
            yMax = Math.Ceiling(yMax * 1.05 / yStep) * yStep
            If yMax <= yMin Then yMax = yMin + yStep
            area.AxisY.DrawnMin = yMin : area.AxisY.DrawnMax = yMax

            ' The plot inside the axis labels.
            Dim labelW As Single = 0
            Dim v As Double = yMin
            While v <= yMax + yStep / 2
                labelW = Math.Max(labelW, g.MeasureString(v.ToString(), Font).Width)
                v += yStep
            End While
            Dim left As Single = labelW + 6
            Dim bottom As Single = Font.GetHeight(g) + 8
            Dim plot As New RectangleF(r.X + left, r.Y + 6, Math.Max(r.Width - left - 10, 10), Math.Max(r.Height - bottom - 6, 10))
            area.PlotRect = plot
            AddHit(plot, ChartElementType.PlottingArea, area, Nothing, -1)
            If Not area.BackColor.IsEmpty AndAlso area.BackColor.A > 0 Then
                Using b As New SolidBrush(area.BackColor)
                    g.FillRectangle(b, plot)
                End Using
            End If
            Dim px As Func(Of Double, Single) = Function(x) CSng(plot.Left + (x - xMin) / (xMax - xMin) * plot.Width)
            Dim py As Func(Of Double, Single) = Function(y) CSng(plot.Bottom - (y - yMin) / (yMax - yMin) * plot.Height)

            ' Grid, axes and their labels.
            v = yMin
            While v <= yMax + yStep / 2
                Dim y As Single = py(v)
                g.DrawLine(Pens.LightGray, plot.Left, y, plot.Right, y)
                Dim t As String = v.ToString()
                Dim sz As SizeF = g.MeasureString(t, Font)
                g.DrawString(t, Font, Brushes.Black, plot.Left - sz.Width - 3, y - sz.Height / 2)
                v += yStep
            End While
            g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom)
            g.DrawLine(Pens.Black, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
            AddHit(New RectangleF(r.X, plot.Top, left, plot.Height), ChartElementType.Axis, area, Nothing, -1, area.AxisY)
            AddHit(New RectangleF(plot.Left, plot.Bottom, plot.Width, bottom), ChartElementType.Axis, area, Nothing, -1, area.AxisX)
            Dim first As Series = list.Find(Function(s) s.Points.Count > 0)
            If first IsNot Nothing Then
                If indexed Then
                    Dim lastRight As Single = Single.MinValue
                    For i As Integer = 0 To first.Points.Count - 1
                        If i + 1 < xMin OrElse i + 1 > xMax Then Continue For
                        Dim t As String = XText(first, first.Points(i), "")
                        Dim sz As SizeF = g.MeasureString(t, Font)
                        Dim x As Single = px(i + 1) - sz.Width / 2
                        If x < lastRight + 4 Then Continue For
                        g.DrawString(t, Font, Brushes.Black, x, plot.Bottom + 3)
                        lastRight = x + sz.Width
                    Next
                Else
                    Dim xStep As Double = NiceStep((xMax - xMin) / 6)
                    Dim x As Double = Math.Ceiling(xMin / xStep) * xStep
                    While x <= xMax
                        Dim t As String = XText(first, New DataPoint(x, 0), "")
                        Dim sz As SizeF = g.MeasureString(t, Font)
                        g.DrawString(t, Font, Brushes.Black, px(x) - sz.Width / 2, plot.Bottom + 3)
                        x += xStep
                    End While
                End If
            End If

            ' The series.
            Dim state As GraphicsState = g.Save()
            g.SetClip(RectangleF.Inflate(plot, 1, 1))
            Dim slot As Double = If(indexed, 1.0, (xMax - xMin) / Math.Max(count + 1, 2))
            Dim columnIndex As Integer = 0
            For Each s As Series In list
                If IsColumn(s.ChartType) Then
                    ' Column series share each slot side by side, with 80% of the slot split
                    ' evenly among them. Stacked and 100% stacked kinds are neither stacked nor
                    ' scaled to 100%, unlike the library.
                    Dim w As Double = slot * 0.8 / columns
                    For i As Integer = 0 To s.Points.Count - 1
                        Dim p As DataPoint = s.Points(i)
                        If Skip(p) Then Continue For
                        Dim x As Double = If(indexed, i + 1, p.XValue) - slot * 0.4 + w * columnIndex
                        Dim y0 As Single = py(Math.Max(yMin, Math.Min(0, yMax))), y1 As Single = py(p.YValues(0))
                        Dim rc As New RectangleF(px(x), Math.Min(y0, y1), Math.Max(px(x + w) - px(x), 1), Math.Abs(y1 - y0))
                        Using b As Brush = PointBrush(s, i, False)
                            g.FillRectangle(b, rc)
                        End Using
                        AddHit(rc, ChartElementType.DataPoint, area, s, i)
                        DrawPointLabel(g, area, s, i, New PointF(rc.X + rc.Width / 2, rc.Y))
                    Next
                    columnIndex += 1
                Else
                    Dim pts As New List(Of PointF)
                    For i As Integer = 0 To s.Points.Count - 1
                        Dim p As DataPoint = s.Points(i)
                        If Skip(p) Then Continue For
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
                    ' Bubble points are drawn as the same fixed 8-pixel dots as Point, with no
                    ' size taken from a second Y value as in the library.
                    Dim pointsOnly As Boolean = s.ChartType = SeriesChartType.Point OrElse s.ChartType = SeriesChartType.FastPoint OrElse s.ChartType = SeriesChartType.Bubble
                    If pts.Count > 1 AndAlso Not pointsOnly Then
                        Using pen As New Pen(color, Math.Max(s.BorderWidth, 1))
                            If s.ChartType = SeriesChartType.Spline OrElse s.ChartType = SeriesChartType.SplineArea Then
                                ' The tension is fixed at 0.5, whereas the library reads the
                                ' LineTension custom property, which defaults to 0.8.
                                g.DrawCurve(pen, pts.ToArray(), 0.5F)
                            Else
                                g.DrawLines(pen, pts.ToArray())
                            End If
                        End Using
                    End If
                    Dim k As Integer = 0
                    For i As Integer = 0 To s.Points.Count - 1
                        If Skip(s.Points(i)) Then Continue For
                        Dim pt As PointF = pts(k)
                        k += 1
                        Dim marker As New RectangleF(pt.X - 4, pt.Y - 4, 8, 8)
                        ' Whatever MarkerStyle is chosen, the marker is always an 8-pixel circle
                        ' here, whereas the library draws the chosen shape at MarkerSize.
                        If pointsOnly OrElse s.MarkerStyle <> MarkerStyle.None OrElse s.Points(i).MarkerStyle <> MarkerStyle.None Then
                            Using b As New SolidBrush(PointColor(s, i, False))
                                g.FillEllipse(b, marker)
                            End Using
                        End If
                        AddHit(marker, ChartElementType.DataPoint, area, s, i)
                        DrawPointLabel(g, area, s, i, pt)
                    Next
                End If
            Next

            ' The cursor and the selection.
            Dim cur As Cursor = area.CursorX
            If Not Double.IsNaN(cur.SelectionStart) AndAlso Not Double.IsNaN(cur.SelectionEnd) AndAlso cur.SelectionStart <> cur.SelectionEnd Then
                Dim a As Single = px(Math.Min(cur.SelectionStart, cur.SelectionEnd)), b2 As Single = px(Math.Max(cur.SelectionStart, cur.SelectionEnd))
                Using b As New SolidBrush(Color.FromArgb(100, Color.LightGray))
                    g.FillRectangle(b, a, plot.Top, b2 - a, plot.Height)
                End Using
            End If
            If Not Double.IsNaN(cur.Position) Then g.DrawLine(Pens.Red, px(cur.Position), plot.Top, px(cur.Position), plot.Bottom)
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
            AddHit(rc, ChartElementType.DataPointLabel, area, s, i)
        End Sub

        Private Sub DrawPie(g As Graphics, area As ChartArea, r As RectangleF, s As Series)
            Dim total As Double = 0
            For Each p As DataPoint In s.Points
                If Not Skip(p) Then total += Math.Abs(p.YValues(0))
            Next
            Dim d As Single = Math.Max(Math.Min(r.Width, r.Height) - 40, 10)
            Dim pieRect As New RectangleF(r.X + (r.Width - d) / 2, r.Y + (r.Height - d) / 2, d, d)
            If total = 0 Then
                g.DrawEllipse(Pens.LightGray, pieRect)
                Return
            End If
            Dim angle As Single = -90
            Dim labels As New List(Of Tuple(Of Integer, PointF))
            For i As Integer = 0 To s.Points.Count - 1
                Dim p As DataPoint = s.Points(i)
                If Skip(p) OrElse p.YValues(0) = 0 Then Continue For
                Dim sweep As Single = CSng(Math.Abs(p.YValues(0)) / total * 360)
                Dim mid As Double = (angle + sweep / 2) * Math.PI / 180
                Dim slice As RectangleF = pieRect
                If String.Equals(p("Exploded"), "True", StringComparison.OrdinalIgnoreCase) Then slice.Offset(CSng(Math.Cos(mid) * 12), CSng(Math.Sin(mid) * 12))
                Using b As Brush = PointBrush(s, i, True)
                    g.FillPie(b, slice.X, slice.Y, slice.Width, slice.Height, angle, sweep)
                    g.DrawPie(Pens.White, slice.X, slice.Y, slice.Width, slice.Height, angle, sweep)
                End Using
                Dim path As New GraphicsPath()
                path.AddPie(slice.X, slice.Y, slice.Width, slice.Height, angle, Math.Max(sweep, 0.01F))
                AddHit(path, ChartElementType.DataPoint, area, s, i)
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
