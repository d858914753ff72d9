' Stands in for DevExpress XtraCharts: a chart that keeps its series, points and settings and draws plain bars or a doughnut.
Imports System.ComponentModel
Imports DevExpress.Utils
Namespace DevExpress.XtraCharts.Printing
    Public Enum PrintImageFormat
        Bitmap
        Metafile
    End Enum
End Namespace
Namespace DevExpress.XtraCharts
    Public Enum FillMode
        Empty
        Solid
        Gradient
        Hatch
    End Enum
    Public Enum BarSeriesLabelPosition
        Top
        Center
        TopInside
        BottomInside
    End Enum
    Public Enum LegendAlignmentHorizontal
        Left
        LeftOutside
        Center
        Right
        RightOutside
    End Enum
    Public Enum LegendAlignmentVertical
        Top
        TopOutside
        Center
        Bottom
        BottomOutside
    End Enum
    Public Enum LegendDirection
        TopToBottom
        BottomToTop
        LeftToRight
        RightToLeft
    End Enum
    Public Enum NumericFormat
        General
        Number
        Percent
        Currency
        Scientific
        FixedPoint
    End Enum
    Public Enum PaletteScaleMode
        Repeat
        Extrapolate
        Scale
    End Enum
    Public Enum PaneLayoutDirection
        Vertical
        Horizontal
    End Enum
    Public Enum PolygonGradientMode
        TopToBottom
        BottomToTop
        LeftToRight
        RightToLeft
        FromCenter
        ToCenter
    End Enum
    Public Enum RectangleGradientMode
        TopToBottom
        BottomToTop
        LeftToRight
        RightToLeft
        FromCenterHorizontal
        FromCenterVertical
    End Enum
    Public Enum ResolveOverlappingMode
        None
        [Default]
        HideOverlapped
        JustifyAroundPoint
        JustifyAllAroundPoint
    End Enum
    Public Enum ScaleBreakStyle
        Straight
        Ragged
        Waved
    End Enum
    Public Enum SortingMode
        None
        Ascending
        Descending
    End Enum
    Public Enum SeriesPointKey
        Argument
        Value_1
        Value_2
        Value_3
        Value_4
    End Enum
    ' One settings bag for every chart part (labels, views, axes, legend, panes, titles); nested parts are made on first use.
    Public Class ChartElement
        Implements ISupportInitialize
        Private ReadOnly mParts As New Dictionary(Of String, Object)
        Private Function P(Of T As New)(n As String) As T
            If Not mParts.ContainsKey(n) Then mParts(n) = New T
            Return mParts(n)
        End Function
        Public ReadOnly Property Border As ChartElement
            Get
                Return P(Of ChartElement)("Border")
            End Get
        End Property
        Public ReadOnly Property Shadow As ChartElement
            Get
                Return P(Of ChartElement)("Shadow")
            End Get
        End Property
        Public ReadOnly Property Margins As ChartElement
            Get
                Return P(Of ChartElement)("Margins")
            End Get
        End Property
        Public ReadOnly Property Range As ChartElement
            Get
                Return P(Of ChartElement)("Range")
            End Get
        End Property
        Public ReadOnly Property ScrollingRange As ChartElement
            Get
                Return P(Of ChartElement)("ScrollingRange")
            End Get
        End Property
        Public ReadOnly Property GridLines As ChartElement
            Get
                Return P(Of ChartElement)("GridLines")
            End Get
        End Property
        Public ReadOnly Property Label As ChartElement
            Get
                Return P(Of ChartElement)("Label")
            End Get
        End Property
        Public ReadOnly Property Title As ChartElement
            Get
                Return P(Of ChartElement)("Title")
            End Get
        End Property
        Public ReadOnly Property LineStyle As ChartElement
            Get
                Return P(Of ChartElement)("LineStyle")
            End Get
        End Property
        Public ReadOnly Property NumericOptions As ChartElement
            Get
                Return P(Of ChartElement)("NumericOptions")
            End Get
        End Property
        Public ReadOnly Property ValueNumericOptions As ChartElement
            Get
                Return P(Of ChartElement)("ValueNumericOptions")
            End Get
        End Property
        Public ReadOnly Property ScaleBreakOptions As ChartElement
            Get
                Return P(Of ChartElement)("ScaleBreakOptions")
            End Get
        End Property
        Public ReadOnly Property DefaultPane As ChartElement
            Get
                Return P(Of ChartElement)("DefaultPane")
            End Get
        End Property
        Public ReadOnly Property AxisX As ChartElement
            Get
                Return P(Of ChartElement)("AxisX")
            End Get
        End Property
        Public ReadOnly Property AxisY As ChartElement
            Get
                Return P(Of ChartElement)("AxisY")
            End Get
        End Property
        Public ReadOnly Property LineMarkerOptions As ChartElement
            Get
                Return P(Of ChartElement)("LineMarkerOptions")
            End Get
        End Property
        Public ReadOnly Property FillStyle As FillStyle
            Get
                Return P(Of FillStyle)("FillStyle")
            End Get
        End Property
        Public ReadOnly Property InterlacedFillStyle As FillStyle
            Get
                Return P(Of FillStyle)("InterlacedFillStyle")
            End Get
        End Property
        Public ReadOnly Property SecondaryAxesY As New SecondaryAxisYCollection
        Public Property Visible As Boolean = True
        Public Property LineVisible As Boolean
        Public Property Color As Color
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property TextColor As Color
        Public Property InterlacedColor As Color
        Public Property Font As Font
        Public Property Text As String = ""
        Public Property Name As String = ""
        Public Property Antialiasing As Boolean
        Public Property EquallySpacedItems As Boolean = True
        Public Property AlignmentHorizontal As LegendAlignmentHorizontal
        Public Property AlignmentVertical As LegendAlignmentVertical
        Public Property Direction As LegendDirection
        Public Property Top As Integer
        Public Property Bottom As Integer
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property SideMarginsEnabled As Boolean
        Public Property Reverse As Boolean
        Public Property Rotated As Boolean
        Public Property VisibleInPanesSerializable As String = ""
        Public Property BorderVisible As Boolean = True
        Public Property EnableAxisXScrolling As DefaultBoolean
        Public Property EnableAxisXZooming As DefaultBoolean
        Public Property EnableAxisYScrolling As DefaultBoolean
        Public Property EnableAxisYZooming As DefaultBoolean
        Public Property PaneDistance As Integer
        Public Property PaneLayoutDirection As PaneLayoutDirection
        Public Property Format As NumericFormat
        Public Property Precision As Integer
        Public Property Pattern As String = ""
        Public Property Position As BarSeriesLabelPosition
        Public Property ResolveOverlappingMode As ResolveOverlappingMode
        Public Property Style As ScaleBreakStyle
        Public Property Thickness As Integer
        Public Property Size As Integer
        Public Property AxisID As Integer
        Public Property AxisYName As String = ""
        Public Property BarWidth As Double = 0.6
        Public Property Transparency As Byte
        Public Property HoleRadiusPercent As Integer = 60
        Public Property Rotation As Integer
        Public Property RuntimeExploding As Boolean
        Public Property HatchStyle As Drawing2D.HatchStyle
        Public Property GradientMode As Integer
        Public Property Color2 As Color
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
    Public Class FillOptionsBase
        Inherits ChartElement
    End Class
    Public Class HatchFillOptions
        Inherits FillOptionsBase
    End Class
    Public Class PolygonGradientFillOptions
        Inherits FillOptionsBase
    End Class
    Public Class RectangleGradientFillOptions
        Inherits FillOptionsBase
    End Class
    Public Class FillStyle
        Public Property FillMode As FillMode
        Public Property Options As FillOptionsBase
    End Class
    Public Class SeriesLabelBase
        Inherits ChartElement
        Public Property PointOptions As PointOptions
    End Class
    Public Class SideBySideBarSeriesLabel
        Inherits SeriesLabelBase
    End Class
    Public Class DoughnutSeriesLabel
        Inherits SeriesLabelBase
    End Class
    Public Class PointSeriesLabel
        Inherits SeriesLabelBase
    End Class
    Public Class PointOptions
        Inherits ChartElement
    End Class
    Public Class SeriesViewBase
        Inherits ChartElement
    End Class
    Public Class SideBySideBarSeriesView
        Inherits SeriesViewBase
    End Class
    Public Class DoughnutSeriesView
        Inherits SeriesViewBase
    End Class
    Public Class LineSeriesView
        Inherits SeriesViewBase
    End Class
    Public Class XYDiagram
        Inherits ChartElement
    End Class
    Public Class SecondaryAxisY
        Inherits ChartElement
        Public Sub New(Optional name As String = "")
            Me.Name = name
        End Sub
    End Class
    Public Class SecondaryAxisYCollection
        Inherits List(Of SecondaryAxisY)
    End Class
    Public Class ChartTitle
        Inherits ChartElement
    End Class
    Public Class SeriesPoint
        Public Property Argument As String
        Public Property Values As Double()
        Public Property Tag As Object
        Public Sub New(argument As Object, values As Object(), Optional id As Integer = 0)
            Me.Argument = XtraEditors.ToStr(argument) : Me.Values = values.Select(Function(v) If(IsNumeric(v), CDbl(v), 0.0)).ToArray()
        End Sub
        Public Sub New(argument As Object, ParamArray values As Double())
            Me.Argument = XtraEditors.ToStr(argument) : Me.Values = values
        End Sub
    End Class
    Public Class SeriesPointCollection
        Inherits List(Of SeriesPoint)
        Friend Owner As ChartControl
        ''' <summary>
        ''' Owner is set only by EndInit, and only for series present at that time. Points added by
        ''' Add, or before EndInit, therefore do not repaint the chart, whereas DevExpress redraws
        ''' on any point change.
        ''' </summary>
        Public Overloads Sub AddRange(a As SeriesPoint())
            MyBase.AddRange(a)
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class
    Public Class Series
        Inherits ChartElement
        Public ReadOnly Property Points As New SeriesPointCollection
        Public Property View As SeriesViewBase = New SideBySideBarSeriesView
        Public Shadows Property Label As SeriesLabelBase = New SideBySideBarSeriesLabel
        Public Property PointOptions As PointOptions = New PointOptions
        Public Property LegendText As String = ""
        Public Property SeriesPointsSorting As SortingMode
        Public Property SeriesPointsSortingKey As SeriesPointKey
        Public Property ShowInLegend As Boolean = True
        Public Property Tag As Object
        Public Sub New()
        End Sub
        ''' <summary>
        ''' viewType is ignored and View stays a side-by-side bar view, unlike DevExpress, where the
        ''' series is created with the view type passed.
        ''' </summary>
        Public Sub New(name As String, Optional viewType As Integer = 0)
            Me.Name = name
        End Sub
    End Class
    Public Class SeriesCollection
        Inherits List(Of Series)
        Default Public Overloads ReadOnly Property Item(name As String) As Series
            Get
                Return Me.FirstOrDefault(Function(s) s.Name = name)
            End Get
        End Property
    End Class
    Public Class PaletteEntry
        Public Property Color As Color
        Public Property Color2 As Color
        Public Sub New(c As Color, Optional c2 As Color = Nothing)
            Color = c : Color2 = c2
        End Sub
    End Class
    Public Class Palette
        Inherits List(Of PaletteEntry)
        Public ReadOnly Property Name As String
        ''' <summary>
        ''' mode is ignored, and Colors reads only each entry's Color, never Color2; DevExpress uses
        ''' both the scale mode and the second color when it colors series.
        ''' </summary>
        Public Sub New(name As String, mode As PaletteScaleMode, entries As PaletteEntry())
            Me.Name = name : AddRange(entries)
        End Sub
        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class
    Public Class ChartTitleCollection
        Inherits List(Of ChartTitle)
    End Class
    Public Class ChartOptionsPrint
        Public Property ImageFormat As Printing.PrintImageFormat
    End Class
    Public Class ChartControl
        Inherits Control
        Implements ISupportInitialize
        Public ReadOnly Property Series As New SeriesCollection
        Public ReadOnly Property SeriesTemplate As New Series
        Public ReadOnly Property Legend As New ChartElement
        Public ReadOnly Property BorderOptions As New ChartElement
        Public ReadOnly Property FillStyle As New FillStyle
        Public ReadOnly Property Titles As New ChartTitleCollection
        Public ReadOnly Property PaletteRepository As New Dictionary(Of String, Palette)
        Public ReadOnly Property OptionsPrint As New ChartOptionsPrint
        Public Shadows ReadOnly Property Padding As New ChartElement
        Public Property Diagram As ChartElement = New XYDiagram
        Public Property PaletteName As String = ""
        Public Property PaletteBaseColorNumber As Integer
        Public Property AppearanceName As String = ""
        Public Property DataSource As Object
        Public Sub New()
            DoubleBuffered = True : ResizeRedraw = True
        End Sub
        Public Property SeriesSerializable As Series()
            Get
                Return Series.ToArray()
            End Get
            Set(v As Series())
                Series.Clear() : Series.AddRange(v)
            End Set
        End Property
        ''' <summary>
        ''' This only repaints. DataSource and SeriesTemplate are never read, so no series or points
        ''' are built from data, unlike DevExpress, where RefreshData reloads points from the bound
        ''' source.
        ''' </summary>
        Public Sub RefreshData()
            Invalidate()
        End Sub
        Private Function Colors() As Color()
            Dim p As Palette = Nothing
            ' Only palettes added to PaletteRepository under PaletteName are found, and
            ' PaletteBaseColorNumber is ignored. A built-in DevExpress palette name falls through
            ' to the fixed six colors here, while DevExpress selects that palette's own colors.
            If PaletteRepository.TryGetValue(PaletteName, p) AndAlso p.Count > 0 Then Return p.Select(Function(e) e.Color).ToArray()
            Return {Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.Goldenrod, Color.MediumPurple, Color.Gray}
        End Function
        ''' <summary>
        ''' No legend, axes, grid lines, point labels, fill styles or transparency are drawn here,
        ''' though DevExpress shows a legend and axes by default.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics, cs = Colors(), r = ClientRectangle
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim fc = If(Legend.TextColor.IsEmpty, ForeColor, Legend.TextColor)
            Dim ty = 0
            For Each t In Titles
                TextRenderer.DrawText(g, t.Text, If(t.Font, Font), New Rectangle(0, ty, r.Width, 20), If(t.TextColor.IsEmpty, fc, t.TextColor), TextFormatFlags.HorizontalCenter) : ty += 20
            Next
            r = New Rectangle(r.X + 8, r.Y + ty + 4, r.Width - 16, r.Height - ty - 24)
            If r.Width < 10 OrElse r.Height < 10 Then Return
            Dim ss = Series.Where(Function(s) s.Visible AndAlso s.Points.Count > 0).ToList()
            If ss.Count = 0 Then Return
            ' Only the first visible series with points is drawn as a doughnut, and any other
            ' view, line views included, is drawn as bars; DevExpress draws each series in its own
            ' view type.
            If TypeOf If(ss(0).View, SeriesTemplate.View) Is DoughnutSeriesView Then
                Dim pts = ss(0).Points, tot = pts.Sum(Function(p) Math.Abs(p.Values(0)))
                Dim d = Math.Min(r.Width, r.Height), pr As New Rectangle(r.X + (r.Width - d) \ 2, r.Y + (r.Height - d) \ 2, d, d), a As Single = 0
                For i = 0 To pts.Count - 1
                    Dim sw = If(tot = 0, 0, CSng(360 * Math.Abs(pts(i).Values(0)) / tot))
                    Using b As New SolidBrush(cs(i Mod cs.Length)) : g.FillPie(b, pr, a - 90, sw) : End Using
                    a += sw
                Next
                Dim h = d * DirectCast(If(ss(0).View, SeriesTemplate.View), DoughnutSeriesView).HoleRadiusPercent \ 100
                Using b As New SolidBrush(BackColor) : g.FillEllipse(b, pr.X + (d - h) \ 2, pr.Y + (d - h) \ 2, h, h) : End Using
                Return
            End If
            Dim args = ss.SelectMany(Function(s) s.Points.Select(Function(p) p.Argument)).Distinct().ToList()
            ' Heights use the absolute value of Values(0) alone, so a negative value draws upward
            ' like its positive, and points keep insertion order, ignoring SeriesPointsSorting;
            ' DevExpress draws negative bars below the zero line and sorts when asked.
            Dim mx = Math.Max(1, ss.SelectMany(Function(s) s.Points.Select(Function(p) Math.Abs(p.Values(0)))).Max())
            ' Bars fill a fixed 0.8 of each argument slot, split evenly among the series, so the
            ' view's BarWidth is ignored; DevExpress sizes bars from BarWidth.
            Dim slot = r.Width / Math.Max(1, args.Count), bw = slot * 0.8 / ss.Count
            For si = 0 To ss.Count - 1
                For Each p In ss(si).Points
                    Dim x = r.X + args.IndexOf(p.Argument) * slot + slot * 0.1 + si * bw, h = CSng(r.Height * Math.Abs(p.Values(0)) / mx)
                    Dim c = If(ss(si).View IsNot Nothing AndAlso Not ss(si).View.Color.IsEmpty, ss(si).View.Color, cs(si Mod cs.Length))
                    Using b As New SolidBrush(c) : g.FillRectangle(b, CSng(x), r.Bottom - h, CSng(bw), h) : End Using
                Next
            Next
            For i = 0 To args.Count - 1
                TextRenderer.DrawText(g, args(i), Font, New Rectangle(CInt(r.X + i * slot), r.Bottom + 2, CInt(slot), 18), fc, TextFormatFlags.HorizontalCenter)
            Next
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each s In Series : s.Points.Owner = Me : Next
        End Sub
    End Class
End Namespace
