' Stand-in for System.Windows.Forms.DataVisualization (the chart control), whose Mono copy throws
' NotImplementedException for chart areas, series and points: the chart's parts (series, points,
' chart areas, axes, cursors, legends, titles) and their collections, with only the members that
' VALLERIA's code calls. They hold what they are given; Chart.vb draws them.
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting

    Public MustInherit Class ChartElement
    End Class

    Public MustInherit Class ChartNamedElement
        Inherits ChartElement

        Private _name As String = ""

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = If(value, "")
            End Set
        End Property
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

        ''' <summary>
        ''' Adding a second element whose name is already in use is accepted in this stub, and
        ''' IndexOf and this indexer then find the first one, unlike the library, which throws an
        ''' ArgumentException when a duplicate name is added.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                Dim i As Integer = IndexOf(name)
                If i < 0 Then Throw New ArgumentException("A chart element with the name '" & name & "' could not be found in the '" & GetType(T).Name & "Collection'.")
                Return Me(i)
            End Get
        End Property

        Public Overloads Function IndexOf(name As String) As Integer
            For i As Integer = 0 To Count - 1
                If String.Equals(Me(i).Name, If(name, "")) Then Return i
            Next
            Return -1
        End Function

        Friend Function FindByName(name As String) As T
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

        Protected Overrides Sub Adopt(item As ChartArea)
            item.Chart = Owner
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits ChartNamedElementCollection(Of Series)

        Friend Sub New(owner As Chart)
            MyBase.New(owner)
        End Sub

        Protected Overrides Sub Adopt(item As Series)
            item.Chart = Owner
        End Sub
    End Class

    Public Class LegendCollection
        Inherits ChartNamedElementCollection(Of Legend)

        Friend Sub New(owner As Chart)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class TitleCollection
        Inherits ChartNamedElementCollection(Of Title)

        Friend Sub New(owner As Chart)
            MyBase.New(owner)
        End Sub
    End Class

    ''' <summary>What series and points share: colours, labels, tool tips, legend text, custom properties.</summary>
    Public MustInherit Class DataPointCustomProperties
        Inherits ChartNamedElement

        Private ReadOnly _custom As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>
        ''' Setting these properties does not repaint the chart in this stub, unlike the library,
        ''' where changing an element's appearance invalidates its chart.
        ''' </summary>
        Public Property Color As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property BorderWidth As Integer = 1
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
        Public Property IsValueShownAsLabel As Boolean
        Public Property IsVisibleInLegend As Boolean = True
        Public Property MarkerStyle As MarkerStyle = MarkerStyle.None
        ''' <summary>The text shown under the point on the X axis (X given as text).</summary>
        Friend AxisLabel As String = ""

        ''' <summary>A custom property by name ("PieLabelStyle", "Exploded"…).</summary>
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
        Friend Chart As Chart

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub

        Public Sub New(name As String)
            Me.New()
            Me.Name = name
        End Sub

        Public ReadOnly Property Points As DataPointCollection
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property XValueType As ChartValueType = ChartValueType.Auto
        Public Property YValueType As ChartValueType = ChartValueType.Auto
        Public Property Tag As Object

        Public Property ChartType As SeriesChartType
            Get
                Return _chartType
            End Get
            Set(value As SeriesChartType)
                _chartType = value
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
        Private _yValues As Double() = {0.0}
        ''' <summary>True when a Y value was not a number (a DBNull from the database): the point is not drawn.</summary>
        Friend IsEmpty As Boolean

        Public Sub New()
        End Sub

        Public Sub New(xValue As Double, yValue As Double)
            Me.XValue = xValue
            YValues = New Double() {yValue}
        End Sub

        Public Property XValue As Double

        Public Property YValues As Double()
            Get
                Return _yValues
            End Get
            Set(value As Double())
                _yValues = If(value Is Nothing OrElse value.Length = 0, New Double() {0.0}, value)
            End Set
        End Property

        ''' <summary>Text for X becomes the point's axis label (the series is then drawn by index); numbers and dates are the X value.</summary>
        Friend Sub SetValueXY(xValue As Object, yValue As Object())
            Dim x As Double
            If Not TypeOf xValue Is String AndAlso ToNumber(xValue, x) Then
                Me.XValue = x
                If TypeOf xValue Is Date AndAlso Series IsNot Nothing AndAlso Series.XValueType = ChartValueType.Auto Then Series.XValueType = ChartValueType.DateTime
            Else
                Me.XValue = 0
                AxisLabel = Convert.ToString(xValue)
            End If
            Dim ys(Math.Max(yValue.Length, 1) - 1) As Double
            For i As Integer = 0 To yValue.Length - 1
                If Not ToNumber(yValue(i), ys(i)) Then IsEmpty = True
            Next
            YValues = ys
        End Sub

        ''' <summary>A number, date or numeric text as a Double; False for anything else.</summary>
        Private Shared Function ToNumber(value As Object, ByRef result As Double) As Boolean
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

        Public Function AddXY(xValue As Object, ParamArray yValue As Object()) As Integer
            Dim p As New DataPoint()
            Add(p)
            p.SetValueXY(xValue, yValue)
            Return Count - 1
        End Function
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement

        Friend Chart As Chart
        ''' <summary>Where the plot was last drawn, in pixels (for the mouse and the axes).</summary>
        Friend PlotRect As RectangleF

        Friend Sub New()
            AxisX = New Axis(Me, True, "X axis")
            AxisY = New Axis(Me, False, "Y axis")
            CursorX = New Cursor(Me)
        End Sub

        Public Sub New(name As String)
            Me.New()
            Me.Name = name
        End Sub

        Public ReadOnly Property AxisX As Axis
        Public ReadOnly Property AxisY As Axis
        Public ReadOnly Property CursorX As Cursor
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle()
        Public ReadOnly Property Position As New ElementPosition()
        Public ReadOnly Property InnerPlotPosition As New ElementPosition()
        Public Property BackColor As Color = Color.Empty
        Public Property BackGradientStyle As GradientStyle = GradientStyle.None
        Public Property AlignmentOrientation As AreaAlignmentOrientations = AreaAlignmentOrientations.Vertical

        Friend Sub Changed()
            If Chart IsNot Nothing Then Chart.Invalidate()
        End Sub
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
    End Class

    ''' <summary>A position in percent of the chart; Auto until X, Y, Width or Height is set.</summary>
    Public Class ElementPosition
        Inherits ChartElement

        Private _x, _y, _w, _h As Single

        Friend Sub New()
            Auto = True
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

        Public Property IsMarginVisible As Boolean = True
        Public Property IsLabelAutoFit As Boolean = True
        Public ReadOnly Property ScaleView As AxisScaleView
        Public ReadOnly Property ScrollBar As New AxisScrollBar()

        ''' <summary>The value at a pixel along this axis, as last drawn.</summary>
        Friend Function PixelPositionToValue(position As Double) As Double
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

        Friend ReadOnly Property IsZoomed As Boolean
            Get
                Return Not Double.IsNaN(_size)
            End Get
        End Property

        ''' <summary>
        ''' viewSizeType is ignored, so viewSize is always read in plain axis units, unlike the
        ''' library, which reads it in the given date-time unit when the type is not Auto or Number.
        ''' </summary>
        Public Sub Zoom(viewPosition As Double, viewSize As Double, viewSizeType As DateTimeIntervalType, saveState As Boolean)
            If saveState Then _saved.Push(New Double() {_position, _size})
            _position = viewPosition
            _size = viewSize
            _axis.Area.Changed()
        End Sub

        ''' <summary>Goes back numberOfViews saved zoom states; with none left (or 0 asked) the whole axis shows.</summary>
        Public Sub ZoomReset(numberOfViews As Integer)
            Dim state As Double() = New Double() {Double.NaN, Double.NaN}
            For i As Integer = 1 To numberOfViews
                If _saved.Count = 0 Then
                    state = New Double() {Double.NaN, Double.NaN}
                    Exit For
                End If
                state = _saved.Pop()
            Next
            If numberOfViews <= 0 Then _saved.Clear()
            _position = state(0)
            _size = state(1)
            _axis.Area.Changed()
        End Sub
    End Class

    Public Class AxisScrollBar
        Public Property IsPositionedInside As Boolean = True
        Public Property BackColor As Color = Color.White
        Public Property ButtonColor As Color = Color.LightGray
        Public Property LineColor As Color = Color.Black
    End Class

    ''' <summary>The cursor and selection of the X axis of a chart area. NaN means none.</summary>
    Public Class Cursor
        Private ReadOnly _area As ChartArea
        Private _position As Double = Double.NaN
        Private _selectionStart As Double = Double.NaN
        Private _selectionEnd As Double = Double.NaN

        Friend Sub New(area As ChartArea)
            _area = area
        End Sub

        Public Property Interval As Double = 1
        Public Property IsUserEnabled As Boolean
        Public Property IsUserSelectionEnabled As Boolean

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

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Property Docking As Docking = Docking.Right
        Public Property Alignment As StringAlignment = StringAlignment.Near
        Public Property IsDockedInsideChartArea As Boolean = True
        Public Property DockedToChartArea As String = "NotSet"
        Public Property InsideChartArea As String = "NotSet"
        Public Property LegendStyle As LegendStyle = LegendStyle.Table
        Public Property BackColor As Color = Color.Empty
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8.0F)
        Public ReadOnly Property Position As New ElementPosition()
    End Class

    Public Class Title
        Inherits ChartNamedElement

        ''' <summary>
        ''' Docking, Font and ForeColor can only be set through the constructor in this stub, unlike
        ''' the library's Title, where they are public settable properties.
        ''' </summary>
        Friend ReadOnly Docking As Docking
        Friend ReadOnly Font As Font
        Friend ReadOnly ForeColor As Color

        Public Sub New(text As String, docking As Docking, font As Font, color As Color)
            Me.Text = text
            Me.Docking = docking
            Me.Font = font
            ForeColor = color
        End Sub

        Public Property Text As String = ""
        Public Property DockedToChartArea As String = "NotSet"
        Public Property IsDockedInsideChartArea As Boolean = True
        Public ReadOnly Property Position As New ElementPosition()
    End Class

    Public Class BorderSkin
        Inherits ChartElement
        Public Property SkinStyle As BorderSkinStyle = BorderSkinStyle.None
    End Class

    ''' <summary>What lies under a pixel of the chart, as last drawn.</summary>
    Public Class HitTestResult
        Public Property ChartElementType As ChartElementType = ChartElementType.Nothing
        Public Property ChartArea As ChartArea
        Public Property Axis As Axis
        Public Property Series As Series
        Public Property PointIndex As Integer = -1
    End Class

    Public Class ToolTipEventArgs
        Inherits EventArgs

        Friend Sub New(text As String, result As HitTestResult)
            Me.Text = text
            HitTestResult = result
        End Sub

        Public Property Text As String
        Public ReadOnly Property HitTestResult As HitTestResult
    End Class

    Public Class CursorEventArgs
        Inherits EventArgs
    End Class

End Namespace
