' Stand-in for System.Windows.Forms.DataVisualization (the chart control), whose Mono copy throws
' NotImplementedException for chart areas, series and points: the chart's parts (series, points,
' chart areas, axes, cursors, legends, titles) and their collections, with only the members that
' VALLERIA's code calls. They hold what they are given; Chart.vb draws them.
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting

    Public MustInherit Class ChartElement
        Public Property Tag As Object
    End Class

    Public MustInherit Class ChartNamedElement
        Inherits ChartElement

        Private _name As String = ""

        Public Overridable Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = If(value, "")
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>A collection that repaints its chart when it changes.</summary>
    Public Class ChartElementCollection(Of T)
        Inherits Collection(Of T)

        Friend Owner As Chart

        Friend Sub New(owner As Chart)
            Me.Owner = owner
        End Sub

        Protected Overridable Sub Adopt(item As T)
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            Adopt(item)
            MyBase.InsertItem(index, item)
            Changed()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            Adopt(item)
            MyBase.SetItem(index, item)
            Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Changed()
        End Sub

        Friend Overridable Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    ''' <summary>A collection of named elements, also indexed by name.</summary>
    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits ChartElementCollection(Of T)

        Friend Sub New(owner As Chart)
            MyBase.New(owner)
        End Sub

        Default Public Overloads Property Item(name As String) As T
            Get
                Dim i As Integer = IndexOf(name)
                If i < 0 Then Throw New ArgumentException("A chart element with the name '" & name & "' could not be found in the '" & GetType(T).Name & "Collection'.")
                Return Me(i)
            End Get
            Set(value As T)
                Dim i As Integer = IndexOf(name)
                If i < 0 Then Throw New ArgumentException("A chart element with the name '" & name & "' could not be found in the '" & GetType(T).Name & "Collection'.")
                Me(i) = value
            End Set
        End Property

        Public Overloads Function IndexOf(name As String) As Integer
            For i As Integer = 0 To Count - 1
                If String.Equals(Me(i).Name, If(name, "")) Then Return i
            Next
            Return -1
        End Function

        Public Function FindByName(name As String) As T
            Dim i As Integer = IndexOf(name)
            If i < 0 Then Return Nothing
            Return Me(i)
        End Function
    End Class

    Public Class ChartAreaCollection
        Inherits ChartNamedElementCollection(Of ChartArea)

        Friend Sub New(owner As Chart)
            MyBase.New(owner)
        End Sub

        Public Overloads Function Add(name As String) As ChartArea
            Dim area As New ChartArea(name)
            Add(area)
            Return area
        End Function

        Protected Overrides Sub Adopt(item As ChartArea)
            item.Chart = Owner
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits ChartNamedElementCollection(Of Series)

        Friend Sub New(owner As Chart)
            MyBase.New(owner)
        End Sub

        Public Overloads Function Add(name As String) As Series
            Dim s As New Series(name)
            Add(s)
            Return s
        End Function

        Protected Overrides Sub Adopt(item As Series)
            item.Chart = Owner
        End Sub
    End Class

    Public Class LegendCollection
        Inherits ChartNamedElementCollection(Of Legend)

        Friend Sub New(owner As Chart)
            MyBase.New(owner)
        End Sub

        Public Overloads Function Add(name As String) As Legend
            Dim l As New Legend(name)
            Add(l)
            Return l
        End Function
    End Class

    Public Class TitleCollection
        Inherits ChartNamedElementCollection(Of Title)

        Friend Sub New(owner As Chart)
            MyBase.New(owner)
        End Sub

        Public Overloads Function Add(text As String) As Title
            Dim t As New Title(text)
            Add(t)
            Return t
        End Function
    End Class

    ''' <summary>What series and points share: colours, labels, tool tips, legend text, custom properties.</summary>
    Public MustInherit Class DataPointCustomProperties
        Inherits ChartNamedElement

        Private ReadOnly _custom As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Property Color As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property BorderWidth As Integer = 1
        Public Property BorderDashStyle As ChartDashStyle = ChartDashStyle.Solid
        Public Property BackGradientStyle As GradientStyle = GradientStyle.None
        Public Property BackSecondaryColor As Color = Color.Empty
        Public Property BackHatchStyle As ChartHatchStyle = ChartHatchStyle.None
        Public Property Font As Font
        Public Property Label As String = ""
        Public Property LabelFormat As String = ""
        Public Property LabelForeColor As Color = Color.Black
        Public Property LabelToolTip As String = ""
        Public Property LegendText As String = ""
        Public Property LegendToolTip As String = ""
        Public Property ToolTip As String = ""
        Public Property AxisLabel As String = ""
        Public Property IsValueShownAsLabel As Boolean
        Public Property IsVisibleInLegend As Boolean = True
        Public Property MarkerStyle As MarkerStyle = MarkerStyle.None
        Public Property MarkerSize As Integer = 5
        Public Property MarkerColor As Color = Color.Empty

        ''' <summary>A custom property by name ("PieLabelStyle", "DrawingStyle"…).</summary>
        Default Public Property Item(name As String) As String
            Get
                Dim v As String = Nothing
                If _custom.TryGetValue(name, v) Then Return v
                Return ""
            End Get
            Set(value As String)
                _custom(name) = value
            End Set
        End Property

        ''' <summary>The custom properties as "Name=Value, Name=Value".</summary>
        Public Property CustomProperties As String
            Get
                Dim parts As New List(Of String)
                For Each kv In _custom
                    parts.Add(kv.Key & "=" & kv.Value)
                Next
                Return String.Join(", ", parts)
            End Get
            Set(value As String)
                _custom.Clear()
                For Each part As String In If(value, "").Split(","c)
                    Dim eq As Integer = part.IndexOf("="c)
                    If eq > 0 Then _custom(part.Substring(0, eq).Trim()) = part.Substring(eq + 1).Trim()
                Next
            End Set
        End Property
    End Class

    Public Class Series
        Inherits DataPointCustomProperties

        Private _chartType As SeriesChartType = SeriesChartType.Column
        Private _enabled As Boolean = True
        Friend Chart As Chart

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub

        Public Sub New(name As String)
            Me.New()
            Me.Name = name
        End Sub

        Public Sub New(name As String, yValues As Integer)
            Me.New(name)
            YValuesPerPoint = yValues
        End Sub

        Public ReadOnly Property Points As DataPointCollection
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property XValueType As ChartValueType = ChartValueType.Auto
        Public Property YValueType As ChartValueType = ChartValueType.Auto
        Public Property IsXValueIndexed As Boolean
        Public Property YValuesPerPoint As Integer = 1

        Public Property ChartType As SeriesChartType
            Get
                Return _chartType
            End Get
            Set(value As SeriesChartType)
                _chartType = value
                Changed()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                Changed()
            End Set
        End Property

        Friend Sub Changed()
            If Chart IsNot Nothing Then Chart.Invalidate()
        End Sub
    End Class

    Public Class DataPoint
        Inherits DataPointCustomProperties

        Friend Series As Series

        Public Sub New()
            YValues = New Double() {0.0}
        End Sub

        Public Sub New(xValue As Double, yValue As Double)
            Me.XValue = xValue
            YValues = New Double() {yValue}
        End Sub

        Public Sub New(xValue As Double, yValues As Double())
            Me.XValue = xValue
            Me.YValues = yValues
        End Sub

        Public Property XValue As Double
        Public Property YValues As Double()
        Public Property IsEmpty As Boolean

        Public Sub SetValueXY(xValue As Object, ParamArray yValue As Object())
            Dim x As Double
            If ToNumber(xValue, x) Then
                Me.XValue = x
            Else
                Me.XValue = 0
                AxisLabel = Convert.ToString(xValue)
                If Series IsNot Nothing AndAlso TypeOf xValue Is String Then Series.XValueType = ChartValueType.String
            End If
            SetValueY(yValue)
        End Sub

        Public Sub SetValueY(ParamArray yValue As Object())
            Dim ys(Math.Max(yValue.Length, 1) - 1) As Double
            For i As Integer = 0 To yValue.Length - 1
                If Not ToNumber(yValue(i), ys(i)) Then IsEmpty = True
            Next
            YValues = ys
        End Sub

        ''' <summary>A number, date or numeric text as a Double; False for anything else.</summary>
        Friend Shared Function ToNumber(value As Object, ByRef result As Double) As Boolean
            result = 0
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return False
            If TypeOf value Is Date Then
                result = CDate(value).ToOADate()
                Return True
            End If
            If TypeOf value Is String Then Return Double.TryParse(CStr(value), result)
            Try
                result = Convert.ToDouble(value)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class

    Public Class DataPointCollection
        Inherits ChartElementCollection(Of DataPoint)

        Private ReadOnly _series As Series

        Friend Sub New(series As Series)
            MyBase.New(Nothing)
            _series = series
        End Sub

        Protected Overrides Sub Adopt(item As DataPoint)
            item.Series = _series
        End Sub

        Friend Overrides Sub Changed()
            _series.Changed()
        End Sub

        Public Overloads Function Add(ParamArray y As Double()) As DataPoint
            Dim p As New DataPoint(0, y)
            Add(p)
            Return p
        End Function

        Public Function AddY(yValue As Double) As Integer
            Return AddXY(0.0, yValue)
        End Function

        Public Function AddY(ParamArray yValue As Object()) As Integer
            Dim p As New DataPoint()
            Add(p)
            p.SetValueY(yValue)
            Return Count - 1
        End Function

        Public Function AddXY(xValue As Double, yValue As Double) As Integer
            Add(New DataPoint(xValue, yValue))
            Return Count - 1
        End Function

        Public Function AddXY(xValue As Object, ParamArray yValue As Object()) As Integer
            Dim p As New DataPoint()
            Add(p)
            p.SetValueXY(xValue, yValue)
            Changed()
            Return Count - 1
        End Function
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement

        Friend Chart As Chart

        Public Sub New()
            AxisX = New Axis(Me, True, "X axis")
            AxisY = New Axis(Me, False, "Y axis")
            AxisX2 = New Axis(Me, True, "Secondary X axis")
            AxisY2 = New Axis(Me, False, "Secondary Y axis")
            CursorX = New Cursor(Me, AxisX)
            CursorY = New Cursor(Me, AxisY)
        End Sub

        Public Sub New(name As String)
            Me.New()
            Me.Name = name
        End Sub

        Public ReadOnly Property AxisX As Axis
        Public ReadOnly Property AxisY As Axis
        Public ReadOnly Property AxisX2 As Axis
        Public ReadOnly Property AxisY2 As Axis
        Public ReadOnly Property CursorX As Cursor
        Public ReadOnly Property CursorY As Cursor
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle()
        Public ReadOnly Property Position As New ElementPosition()
        Public ReadOnly Property InnerPlotPosition As New ElementPosition()
        Public Property BackColor As Color = Color.Empty
        Public Property BackGradientStyle As GradientStyle = GradientStyle.None
        Public Property BackSecondaryColor As Color = Color.Empty
        Public Property BackHatchStyle As ChartHatchStyle = ChartHatchStyle.None
        Public Property BorderColor As Color = Color.Black
        Public Property BorderWidth As Integer = 1
        Public Property BorderDashStyle As ChartDashStyle = ChartDashStyle.NotSet
        Public Property AlignmentOrientation As AreaAlignmentOrientations = AreaAlignmentOrientations.Vertical
        Public Property AlignWithChartArea As String = ""
        Public Property Visible As Boolean = True

        ''' <summary>Where the plot was last drawn, in pixels (for the mouse and the axes).</summary>
        Friend PlotRect As RectangleF

        Friend Sub Changed()
            If Chart IsNot Nothing Then Chart.Invalidate()
        End Sub
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
        Public Property Inclination As Integer = 30
        Public Property Rotation As Integer = 30
        Public Property IsClustered As Boolean
        Public Property IsRightAngleAxes As Boolean = True
        Public Property PointDepth As Integer = 100
        Public Property WallWidth As Integer = 7
    End Class

    ''' <summary>A position in percent of the chart; Auto until X, Y, Width or Height is set.</summary>
    Public Class ElementPosition
        Inherits ChartElement

        Private _x, _y, _w, _h As Single

        Public Sub New()
            Auto = True
        End Sub

        Public Sub New(x As Single, y As Single, width As Single, height As Single)
            _x = x : _y = y : _w = width : _h = height
        End Sub

        Public Property Auto As Boolean

        Public Property X As Single
            Get
                Return _x
            End Get
            Set(value As Single)
                _x = value : Auto = False
            End Set
        End Property

        Public Property Y As Single
            Get
                Return _y
            End Get
            Set(value As Single)
                _y = value : Auto = False
            End Set
        End Property

        Public Property Width As Single
            Get
                Return _w
            End Get
            Set(value As Single)
                _w = value : Auto = False
            End Set
        End Property

        Public Property Height As Single
            Get
                Return _h
            End Get
            Set(value As Single)
                _h = value : Auto = False
            End Set
        End Property
    End Class

    Public Class Axis
        Inherits ChartNamedElement

        Friend ReadOnly Area As ChartArea
        Friend ReadOnly IsX As Boolean
        ''' <summary>The range last drawn (value space), set by the chart when it paints.</summary>
        Friend DrawnMin As Double = 0, DrawnMax As Double = 1

        Friend Sub New(area As ChartArea, isX As Boolean, name As String)
            Me.Area = area
            Me.IsX = isX
            Me.Name = name
            ScaleView = New AxisScaleView(Me)
        End Sub

        Public Property Title As String = ""
        Public Property TitleFont As Font = New Font("Microsoft Sans Serif", 8.0F)
        Public Property TitleForeColor As Color = Color.Black
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Interval As Double
        Public Property IntervalType As DateTimeIntervalType = DateTimeIntervalType.Auto
        Public Property IsMarginVisible As Boolean = True
        Public Property IsLabelAutoFit As Boolean = True
        Public Property IsStartedFromZero As Boolean = True
        Public Property LineColor As Color = Color.Black
        Public Property LineWidth As Integer = 1
        Public Property LabelStyle As New LabelStyle()
        Public Property MajorGrid As New Grid()
        Public Property MajorTickMark As New Grid()
        Public ReadOnly Property ScaleView As AxisScaleView
        Public ReadOnly Property ScrollBar As New AxisScrollBar()

        ''' <summary>The pixel of a value along this axis, as last drawn.</summary>
        Public Function ValueToPixelPosition(axisValue As Double) As Double
            Dim r As RectangleF = Area.PlotRect
            If DrawnMax = DrawnMin Then Return If(IsX, r.Left, r.Bottom)
            Dim f As Double = (axisValue - DrawnMin) / (DrawnMax - DrawnMin)
            Return If(IsX, r.Left + f * r.Width, r.Bottom - f * r.Height)
        End Function

        ''' <summary>The value at a pixel along this axis, as last drawn.</summary>
        Public Function PixelPositionToValue(position As Double) As Double
            Dim r As RectangleF = Area.PlotRect
            Dim f As Double
            If IsX Then
                f = If(r.Width > 0, (position - r.Left) / r.Width, 0)
            Else
                f = If(r.Height > 0, (r.Bottom - position) / r.Height, 0)
            End If
            Return DrawnMin + f * (DrawnMax - DrawnMin)
        End Function
    End Class

    Public Class LabelStyle
        Inherits ChartElement
        Public Property Format As String = ""
        Public Property Angle As Integer
        Public Property Enabled As Boolean = True
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8.0F)
        Public Property ForeColor As Color = Color.Black
        Public Property Interval As Double
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property LineColor As Color = Color.LightGray
        Public Property LineWidth As Integer = 1
        Public Property LineDashStyle As ChartDashStyle = ChartDashStyle.Solid
        Public Property Interval As Double
    End Class

    ''' <summary>The part of an axis on view: the whole range unless zoomed.</summary>
    Public Class AxisScaleView
        Private ReadOnly _axis As Axis
        Private ReadOnly _saved As New Stack(Of Double())
        Private _position As Double = Double.NaN
        Private _size As Double = Double.NaN

        Friend Sub New(axis As Axis)
            _axis = axis
        End Sub

        Public Property Zoomable As Boolean = True
        Public Property SmallScrollSize As Double = Double.NaN

        Public Property Position As Double
            Get
                If Double.IsNaN(_position) Then Return _axis.DrawnMin
                Return _position
            End Get
            Set(value As Double)
                If Double.IsNaN(_size) Then Return
                _position = value
                _axis.Area.Changed()
            End Set
        End Property

        Public Property Size As Double
            Get
                Return _size
            End Get
            Set(value As Double)
                _size = value
                If Double.IsNaN(_position) Then _position = _axis.DrawnMin
                _axis.Area.Changed()
            End Set
        End Property

        Public ReadOnly Property IsZoomed As Boolean
            Get
                Return Not Double.IsNaN(_size)
            End Get
        End Property

        Public ReadOnly Property ViewMinimum As Double
            Get
                Return Position
            End Get
        End Property

        Public ReadOnly Property ViewMaximum As Double
            Get
                If IsZoomed Then Return _position + _size
                Return _axis.DrawnMax
            End Get
        End Property

        Public Sub Zoom(viewStart As Double, viewEnd As Double)
            Zoom(viewStart, viewEnd - viewStart, DateTimeIntervalType.Number, False)
        End Sub

        Public Sub Zoom(viewPosition As Double, viewSize As Double, viewSizeType As DateTimeIntervalType, saveState As Boolean)
            If saveState Then _saved.Push(New Double() {_position, _size})
            _position = viewPosition
            _size = viewSize
            _axis.Area.Changed()
        End Sub

        Public Sub ZoomReset()
            ZoomReset(1)
        End Sub

        ''' <summary>Goes back numberOfViews saved zoom states; with none left the whole axis shows.</summary>
        Public Sub ZoomReset(numberOfViews As Integer)
            Dim state As Double() = New Double() {Double.NaN, Double.NaN}
            For i As Integer = 1 To Math.Max(numberOfViews, 1)
                If _saved.Count = 0 Then
                    state = New Double() {Double.NaN, Double.NaN}
                    Exit For
                End If
                state = _saved.Pop()
            Next
            If numberOfViews = 0 Then _saved.Clear()
            _position = state(0)
            _size = state(1)
            _axis.Area.Changed()
        End Sub
    End Class

    Public Class AxisScrollBar
        Public Property Enabled As Boolean = True
        Public Property IsPositionedInside As Boolean = True
        Public Property BackColor As Color = Color.White
        Public Property ButtonColor As Color = Color.LightGray
        Public Property LineColor As Color = Color.Black
        Public Property Size As Double = 14
    End Class

    ''' <summary>The cursor and selection of one axis of a chart area. NaN means none.</summary>
    Public Class Cursor
        Private ReadOnly _area As ChartArea
        Friend ReadOnly Axis As Axis
        Private _position As Double = Double.NaN
        Private _selectionStart As Double = Double.NaN
        Private _selectionEnd As Double = Double.NaN

        Friend Sub New(area As ChartArea, axis As Axis)
            _area = area
            Me.Axis = axis
        End Sub

        Public Property Interval As Double = 1
        Public Property IntervalType As DateTimeIntervalType = DateTimeIntervalType.Auto
        Public Property IsUserEnabled As Boolean
        Public Property IsUserSelectionEnabled As Boolean
        Public Property AutoScroll As Boolean = True
        Public Property LineColor As Color = Color.Red
        Public Property LineWidth As Integer = 1
        Public Property LineDashStyle As ChartDashStyle = ChartDashStyle.Solid
        Public Property SelectionColor As Color = Color.LightGray

        Public Property Position As Double
            Get
                Return _position
            End Get
            Set(value As Double)
                _position = value
                _area.Changed()
            End Set
        End Property

        Public Property SelectionStart As Double
            Get
                Return _selectionStart
            End Get
            Set(value As Double)
                _selectionStart = value
                _area.Changed()
            End Set
        End Property

        Public Property SelectionEnd As Double
            Get
                Return _selectionEnd
            End Get
            Set(value As Double)
                _selectionEnd = value
                _area.Changed()
            End Set
        End Property

        ''' <summary>A value rounded to the cursor's interval, as the chart does for the mouse.</summary>
        Friend Function Snap(value As Double) As Double
            If Interval > 0 Then Return Math.Round(value / Interval) * Interval
            Return value
        End Function
    End Class

    Public Class Legend
        Inherits ChartNamedElement

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Property Enabled As Boolean = True
        Public Property Docking As Docking = Docking.Right
        Public Property Alignment As StringAlignment = StringAlignment.Near
        Public Property IsDockedInsideChartArea As Boolean = True
        Public Property DockedToChartArea As String = "NotSet"
        Public Property InsideChartArea As String = "NotSet"
        Public Property LegendStyle As LegendStyle = LegendStyle.Table
        Public Property BackColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Black
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8.0F)
        Public Property Title As String = ""
        Public Property TitleFont As Font = New Font("Microsoft Sans Serif", 8.0F, FontStyle.Bold)
        Public ReadOnly Property Position As New ElementPosition()
    End Class

    Public Class Title
        Inherits ChartNamedElement

        Public Sub New()
        End Sub

        Public Sub New(text As String)
            Me.Text = text
        End Sub

        Public Sub New(text As String, docking As Docking)
            Me.New(text)
            Me.Docking = docking
        End Sub

        Public Sub New(text As String, docking As Docking, font As Font, color As Color)
            Me.New(text, docking)
            Me.Font = font
            ForeColor = color
        End Sub

        Public Property Text As String = ""
        Public Property Docking As Docking = Docking.Top
        Public Property Alignment As ContentAlignment = ContentAlignment.MiddleCenter
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8.0F)
        Public Property ForeColor As Color = Color.Black
        Public Property BackColor As Color = Color.Empty
        Public Property Visible As Boolean = True
        Public Property DockedToChartArea As String = "NotSet"
        Public Property IsDockedInsideChartArea As Boolean = True
        Public ReadOnly Property Position As New ElementPosition()
    End Class

    Public Class BorderSkin
        Inherits ChartElement
        Public Property SkinStyle As BorderSkinStyle = BorderSkinStyle.None
        Public Property BackColor As Color = Color.Gray
        Public Property BorderColor As Color = Color.Black
        Public Property PageColor As Color = Color.White
    End Class

    ''' <summary>What lies under a pixel of the chart, as last drawn.</summary>
    Public Class HitTestResult
        Public Property ChartElementType As ChartElementType = ChartElementType.Nothing
        Public Property ChartArea As ChartArea
        Public Property Axis As Axis
        Public Property Series As Series
        Public Property PointIndex As Integer = -1
        Public Property [Object] As Object
        Public Property SubObject As Object
    End Class

    Public Class ToolTipEventArgs
        Inherits EventArgs

        Public Sub New(x As Integer, y As Integer, text As String, result As HitTestResult)
            Me.X = x
            Me.Y = y
            Me.Text = text
            HitTestResult = result
        End Sub

        Public ReadOnly Property X As Integer
        Public ReadOnly Property Y As Integer
        Public Property Text As String
        Public ReadOnly Property HitTestResult As HitTestResult
    End Class

    Public Class CursorEventArgs
        Inherits EventArgs

        Public Sub New(chartArea As ChartArea, axis As Axis, newPosition As Double)
            Me.ChartArea = chartArea
            Me.Axis = axis
            Me.NewPosition = newPosition
            NewSelectionStart = Double.NaN
            NewSelectionEnd = Double.NaN
        End Sub

        Public Sub New(chartArea As ChartArea, axis As Axis, newSelectionStart As Double, newSelectionEnd As Double)
            Me.ChartArea = chartArea
            Me.Axis = axis
            NewPosition = Double.NaN
            Me.NewSelectionStart = newSelectionStart
            Me.NewSelectionEnd = newSelectionEnd
        End Sub

        Public ReadOnly Property ChartArea As ChartArea
        Public ReadOnly Property Axis As Axis
        Public Property NewPosition As Double
        Public Property NewSelectionStart As Double
        Public Property NewSelectionEnd As Double
    End Class

End Namespace
