' Stand-in for System.Windows.Forms.DataVisualization (the chart control): the enums that VALLERIA's
' chart code names, with the framework's members and values.
Namespace System.Windows.Forms.DataVisualization.Charting

    <Flags()>
    Public Enum AreaAlignmentOrientations
        [None] = 0
        [Vertical] = 1
        [Horizontal] = 2
        [All] = 3
    End Enum

    Public Enum BorderSkinStyle
        [None] = 0
        [Emboss] = 1
        [Raised] = 2
        [Sunken] = 3
        [FrameThin1] = 4
        [FrameThin2] = 5
        [FrameThin3] = 6
        [FrameThin4] = 7
        [FrameThin5] = 8
        [FrameThin6] = 9
        [FrameTitle1] = 10
        [FrameTitle2] = 11
        [FrameTitle3] = 12
        [FrameTitle4] = 13
        [FrameTitle5] = 14
        [FrameTitle6] = 15
        [FrameTitle7] = 16
        [FrameTitle8] = 17
    End Enum

    Public Enum ChartColorPalette
        [None] = 0
        [Bright] = 1
        [Grayscale] = 2
        [Excel] = 3
        [Light] = 4
        [Pastel] = 5
        [EarthTones] = 6
        [SemiTransparent] = 7
        [Berry] = 8
        [Chocolate] = 9
        [Fire] = 10
        [SeaGreen] = 11
        [BrightPastel] = 12
    End Enum

    Public Enum ChartDashStyle
        [NotSet] = 0
        [Dash] = 1
        [DashDot] = 2
        [DashDotDot] = 3
        [Dot] = 4
        [Solid] = 5
    End Enum

    Public Enum ChartElementType
        [Nothing] = 0
        [Title] = 1
        [PlottingArea] = 2
        [Axis] = 3
        [TickMarks] = 4
        [Gridlines] = 5
        [StripLines] = 6
        [AxisLabelImage] = 7
        [AxisLabels] = 8
        [AxisTitle] = 9
        [ScrollBarThumbTracker] = 10
        [ScrollBarSmallDecrement] = 11
        [ScrollBarSmallIncrement] = 12
        [ScrollBarLargeDecrement] = 13
        [ScrollBarLargeIncrement] = 14
        [ScrollBarZoomReset] = 15
        [DataPoint] = 16
        [DataPointLabel] = 17
        [LegendArea] = 18
        [LegendTitle] = 19
        [LegendHeader] = 20
        [LegendItem] = 21
        [Annotation] = 22
    End Enum

    Public Enum ChartHatchStyle
        [None] = 0
        [BackwardDiagonal] = 1
        [Cross] = 2
        [DarkDownwardDiagonal] = 3
        [DarkHorizontal] = 4
        [DarkUpwardDiagonal] = 5
        [DarkVertical] = 6
        [DashedDownwardDiagonal] = 7
        [DashedHorizontal] = 8
        [DashedUpwardDiagonal] = 9
        [DashedVertical] = 10
        [DiagonalBrick] = 11
        [DiagonalCross] = 12
        [Divot] = 13
        [DottedDiamond] = 14
        [DottedGrid] = 15
        [ForwardDiagonal] = 16
        [Horizontal] = 17
        [HorizontalBrick] = 18
        [LargeCheckerBoard] = 19
        [LargeConfetti] = 20
        [LargeGrid] = 21
        [LightDownwardDiagonal] = 22
        [LightHorizontal] = 23
        [LightUpwardDiagonal] = 24
        [LightVertical] = 25
        [NarrowHorizontal] = 26
        [NarrowVertical] = 27
        [OutlinedDiamond] = 28
        [Percent05] = 29
        [Percent10] = 30
        [Percent20] = 31
        [Percent25] = 32
        [Percent30] = 33
        [Percent40] = 34
        [Percent50] = 35
        [Percent60] = 36
        [Percent70] = 37
        [Percent75] = 38
        [Percent80] = 39
        [Percent90] = 40
        [Plaid] = 41
        [Shingle] = 42
        [SmallCheckerBoard] = 43
        [SmallConfetti] = 44
        [SmallGrid] = 45
        [SolidDiamond] = 46
        [Sphere] = 47
        [Trellis] = 48
        [Vertical] = 49
        [Wave] = 50
        [Weave] = 51
        [WideDownwardDiagonal] = 52
        [WideUpwardDiagonal] = 53
        [ZigZag] = 54
    End Enum

    Public Enum ChartImageFormat
        [Jpeg] = 0
        [Png] = 1
        [Bmp] = 2
        [Tiff] = 3
        [Gif] = 4
        [Emf] = 5
        [EmfDual] = 6
        [EmfPlus] = 7
    End Enum

    Public Enum ChartValueType
        [Auto] = 0
        [Double] = 1
        [Single] = 2
        [Int32] = 3
        [Int64] = 4
        [UInt32] = 5
        [UInt64] = 6
        [String] = 7
        [DateTime] = 8
        [Date] = 9
        [Time] = 10
        [DateTimeOffset] = 11
    End Enum

    Public Enum DateTimeIntervalType
        [Auto] = 0
        [Number] = 1
        [Years] = 2
        [Months] = 3
        [Weeks] = 4
        [Days] = 5
        [Hours] = 6
        [Minutes] = 7
        [Seconds] = 8
        [Milliseconds] = 9
        [NotSet] = 10
    End Enum

    Public Enum Docking
        [Top] = 0
        [Right] = 1
        [Bottom] = 2
        [Left] = 3
    End Enum

    Public Enum GradientStyle
        [None] = 0
        [LeftRight] = 1
        [TopBottom] = 2
        [Center] = 3
        [DiagonalLeft] = 4
        [DiagonalRight] = 5
        [HorizontalCenter] = 6
        [VerticalCenter] = 7
    End Enum

    Public Enum LegendStyle
        [Column] = 0
        [Row] = 1
        [Table] = 2
    End Enum

    Public Enum MarkerStyle
        [None] = 0
        [Square] = 1
        [Circle] = 2
        [Diamond] = 3
        [Triangle] = 4
        [Cross] = 5
        [Star4] = 6
        [Star5] = 7
        [Star6] = 8
        [Star10] = 9
    End Enum

    Public Enum SeriesChartType
        [Point] = 0
        [FastPoint] = 1
        [Bubble] = 2
        [Line] = 3
        [Spline] = 4
        [StepLine] = 5
        [FastLine] = 6
        [Bar] = 7
        [StackedBar] = 8
        [StackedBar100] = 9
        [Column] = 10
        [StackedColumn] = 11
        [StackedColumn100] = 12
        [Area] = 13
        [SplineArea] = 14
        [StackedArea] = 15
        [StackedArea100] = 16
        [Pie] = 17
        [Doughnut] = 18
        [Stock] = 19
        [Candlestick] = 20
        [Range] = 21
        [SplineRange] = 22
        [RangeBar] = 23
        [RangeColumn] = 24
        [Radar] = 25
        [Polar] = 26
        [ErrorBar] = 27
        [BoxPlot] = 28
        [Renko] = 29
        [ThreeLineBreak] = 30
        [Kagi] = 31
        [PointAndFigure] = 32
        [Funnel] = 33
        [Pyramid] = 34
    End Enum
End Namespace
