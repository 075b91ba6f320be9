' Stand-in for DevExpress charts, written from the program's calls: a ChartControl holds its
' series and their points and draws the first series simply, as bars, a line or a pie.
Imports DevExpress.Utils

Namespace DevExpress.XtraCharts

    Public Enum ScaleType
        Qualitative
        Numerical
        DateTime
        Auto
    End Enum

    Public Enum SeriesPointKey
        Argument
        Value_1
    End Enum

    Public Enum SortingMode
        None
        Ascending
        Descending
    End Enum

    Public Enum NumericFormat
        General
        Percent
    End Enum

    Public Enum PointView
        Values
        Argument
        ArgumentAndValues
    End Enum

    ''' <summary>A chart element the designer initializes with BeginInit/EndInit.</summary>
    Public MustInherit Class ChartElement
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CrosshairOptions
        Public Property ArgumentLineColor As Color
        Public Property ValueLineColor As Color
    End Class

    Public Class NumericOptions
        Public Property Format As NumericFormat
    End Class

    Public Class PercentOptions
        Public Property ValueAsPercent As Boolean = True
    End Class

    Public Class PointOptions
        Public ReadOnly Property ArgumentNumericOptions As New NumericOptions
        Public ReadOnly Property ValueNumericOptions As New NumericOptions
        Public Property PointView As PointView
    End Class

    Public Class PiePointOptions
        Inherits PointOptions

        Public ReadOnly Property PercentOptions As New PercentOptions
    End Class

    Public Class ScrollingRange
        Public Property SideMarginsEnabled As Boolean
    End Class

    Public Class AxisRange
        Public ReadOnly Property ScrollingRange As New ScrollingRange
        Public Property SideMarginsEnabled As Boolean
    End Class

    Public MustInherit Class AxisBase
        Public ReadOnly Property NumericOptions As New NumericOptions
        Public ReadOnly Property Range As New AxisRange
        Public Property VisibleInPanesSerializable As String = ""
    End Class

    Public Class AxisX
        Inherits AxisBase
    End Class

    Public Class AxisY
        Inherits AxisBase
    End Class

    Public MustInherit Class Diagram
        Inherits ChartElement
    End Class

    Public Class XYDiagram
        Inherits Diagram

        Public ReadOnly Property AxisX As New AxisX
        Public ReadOnly Property AxisY As New AxisY
    End Class

    Public Class SimpleDiagram3D
        Inherits Diagram

        Public Property RotationMatrixSerializable As String = ""
    End Class

    Public MustInherit Class SeriesLabelBase
        Inherits ChartElement

        Public Property LineVisible As Boolean
        Public Property PointOptions As PointOptions
    End Class

    Public Class SideBySideBarSeriesLabel
        Inherits SeriesLabelBase
    End Class

    Public Class Pie3DSeriesLabel
        Inherits SeriesLabelBase
    End Class

    Public Class PointSeriesLabel
        Inherits SeriesLabelBase
    End Class

    Public MustInherit Class SeriesViewBase
        Inherits ChartElement

        Public Property Color As Color = Color.Empty
    End Class

    Public Class LineSeriesView
        Inherits SeriesViewBase
    End Class

    Public Class Pie3DSeriesView
        Inherits SeriesViewBase
    End Class

    ''' <summary>One point: an argument (a category) and its value.</summary>
    Public Class SeriesPoint
        Public Sub New(argument As Object, ParamArray values As Double())
            Me.Argument = argument
            Me.Values = values
        End Sub

        Public ReadOnly Property Argument As Object
        Public ReadOnly Property Values As Double()

        Friend ReadOnly Property Value As Double
            Get
                Return If(Values.Length > 0, Values(0), 0)
            End Get
        End Property
    End Class

    Public Class SeriesPointCollection
        Inherits System.Collections.ObjectModel.Collection(Of SeriesPoint)

        Friend Owner As SeriesBase

        Protected Overrides Sub InsertItem(index As Integer, item As SeriesPoint)
            MyBase.InsertItem(index, item)
            If Owner IsNot Nothing AndAlso Owner.Chart IsNot Nothing Then Owner.Chart.Invalidate()
        End Sub
    End Class

    Public Class SeriesBase
        Inherits ChartElement

        Friend Chart As ChartControl

        Public Property ArgumentScaleType As ScaleType
        Public Property ValueScaleType As ScaleType
        Public Property Label As SeriesLabelBase
        Public Property LabelsVisibility As DefaultBoolean = DefaultBoolean.Default
        Public Property SeriesPointsSorting As SortingMode
        Public Property SeriesPointsSortingKey As SeriesPointKey
        Public Property ShowInLegend As Boolean = True
        Public Property View As SeriesViewBase
    End Class

    Public Class Series
        Inherits SeriesBase

        Public Sub New()
            Points.Owner = Me
        End Sub

        Public Property Name As String = ""
        Public ReadOnly Property Points As New SeriesPointCollection

        ''' <summary>The points in drawing order (sorted when the series asks for it).</summary>
        Friend Function PointsInOrder() As List(Of SeriesPoint)
            Dim list = Points.ToList()
            If SeriesPointsSorting = SortingMode.None Then Return list
            Dim key As Func(Of SeriesPoint, Object) = If(SeriesPointsSortingKey = SeriesPointKey.Value_1, Function(p As SeriesPoint) CObj(p.Value), Function(p As SeriesPoint) Convert.ToString(p.Argument))
            Return If(SeriesPointsSorting = SortingMode.Ascending, list.OrderBy(key).ToList(), list.OrderByDescending(key).ToList())
        End Function
    End Class

    Public Class SeriesCollection
        Inherits System.Collections.ObjectModel.Collection(Of Series)

        Private ReadOnly mChart As ChartControl

        Friend Sub New(chart As ChartControl)
            mChart = chart
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            MyBase.InsertItem(index, item)
            item.Chart = mChart
            mChart.Invalidate()
        End Sub
    End Class

    ''' <summary>A chart: draws its first series as bars, a line (LineSeriesView) or a pie (pie view or 3-D diagram).</summary>
    Public Class ChartControl
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>
        ''' Fixed colours: pies cycle through them by point index, and bars and lines use the first
        ''' one unless the view sets a colour. PaletteName is never read in this stub, unlike
        ''' DevExpress, where the named palette colours the series.
        ''' </summary>
        Private Shared ReadOnly Palette As Color() = {Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.Goldenrod, Color.MediumPurple, Color.Coral, Color.CadetBlue, Color.OliveDrab, Color.Orchid, Color.SandyBrown}

        Public Sub New()
            Series = New SeriesCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        Public ReadOnly Property CrosshairOptions As New CrosshairOptions
        Public Property Diagram As Diagram
        Public Property PaletteName As String = ""
        Public ReadOnly Property Series As SeriesCollection
        Public ReadOnly Property SeriesTemplate As New SeriesBase

        ''' <summary>The series the designer creates; they replace the chart's series.</summary>
        Public Property SeriesSerializable As Series()
            Get
                Return Series.ToArray()
            End Get
            Set(value As Series())
                Series.Clear()
                For Each s In value
                    Series.Add(s)
                Next
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>
        ''' Only the first series is drawn, and the axis, crosshair and range settings are never
        ''' applied here. A DevExpress ChartControl draws every series in its collection and honours
        ''' those options.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Series.Count = 0 Then Return
            Dim s = Series(0)
            Dim points = s.PointsInOrder()
            If points.Count = 0 Then Return
            Dim g = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim area = New Rectangle(40, 20, Math.Max(Width - 60, 10), Math.Max(Height - 50, 10))
            ' In this stub a SimpleDiagram3D alone turns any first series into a pie, whatever its
            ' view. In DevExpress the series view decides what kind of chart is drawn.
            If TypeOf s.View Is Pie3DSeriesView OrElse TypeOf Diagram Is SimpleDiagram3D Then
                DrawPie(g, s, points)
                Return
            End If
            Dim max = Math.Max(points.Max(Function(p) p.Value), 0.0)
            If max <= 0 Then max = 1
            Dim slot = area.Width / points.Count
            g.DrawLine(Pens.Gray, area.Left, area.Bottom, area.Right, area.Bottom)
            g.DrawLine(Pens.Gray, area.Left, area.Top, area.Left, area.Bottom)
            g.DrawString(max.ToString("#,##0.##"), Font, Brushes.Gray, 0, area.Top)
            Dim lineColor = If(s.View IsNot Nothing AndAlso Not s.View.Color.IsEmpty, s.View.Color, Palette(0))
            Dim previous As PointF = Nothing
            For i = 0 To points.Count - 1
                Dim h = CSng(Math.Max(points(i).Value, 0) / max * area.Height)
                Dim x = area.Left + CSng(i * slot)
                Dim top = area.Bottom - h
                If TypeOf s.View Is LineSeriesView Then
                    Dim pt As New PointF(x + CSng(slot / 2), top)
                    Using pen As New Pen(lineColor, 2)
                        If i > 0 Then g.DrawLine(pen, previous, pt)
                    End Using
                    Using brush As New SolidBrush(lineColor)
                        g.FillEllipse(brush, pt.X - 3, pt.Y - 3, 6, 6)
                    End Using
                    previous = pt
                Else
                    Using brush As New SolidBrush(lineColor)
                        g.FillRectangle(brush, x + CSng(slot * 0.15), top, CSng(slot * 0.7), h)
                    End Using
                End If
                Dim labelBox As New RectangleF(x, area.Bottom + 2, CSng(slot), 26)
                g.DrawString(Convert.ToString(points(i).Argument), Font, Brushes.Black, labelBox, New StringFormat With {.Alignment = StringAlignment.Center})
                If s.LabelsVisibility <> DefaultBoolean.False Then
                    g.DrawString(points(i).Value.ToString("#,##0.##"), Font, Brushes.Black, New RectangleF(x, top - 14, CSng(slot), 14), New StringFormat With {.Alignment = StringAlignment.Center})
                End If
            Next
        End Sub

        Private Sub DrawPie(g As Graphics, s As Series, points As List(Of SeriesPoint))
            Dim total = points.Sum(Function(p) Math.Max(p.Value, 0))
            If total <= 0 Then Return
            Dim size = Math.Max(Math.Min(Height - 20, Width \ 2) - 10, 10)
            Dim pie As New Rectangle(10, 10, size, size)
            Dim percent = s.Label IsNot Nothing AndAlso s.Label.PointOptions IsNot Nothing AndAlso s.Label.PointOptions.ValueNumericOptions.Format = NumericFormat.Percent
            Dim angle As Single = -90
            For i = 0 To points.Count - 1
                Dim sweep = CSng(Math.Max(points(i).Value, 0) / total * 360)
                Using brush As New SolidBrush(Palette(i Mod Palette.Length))
                    g.FillPie(brush, pie, angle, sweep)
                    g.FillRectangle(brush, pie.Right + 20, 14 + i * 18, 12, 12)
                End Using
                Dim value = If(percent, (points(i).Value / total).ToString("P1"), points(i).Value.ToString("#,##0.##"))
                g.DrawString(Convert.ToString(points(i).Argument) & ": " & value, Font, Brushes.Black, pie.Right + 36, 12 + i * 18)
                angle += sweep
            Next
        End Sub
    End Class

End Namespace
