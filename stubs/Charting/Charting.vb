' Stand-in for the Windows Forms chart control (System.Windows.Forms.DataVisualization.Charting),
' which Mono does not implement. It draws only what this program uses: line series in chart areas
' with axes, grids, value labels and one-row legends. Settings it does not draw are only stored.
Option Strict On
Option Infer On
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Linq
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType : Line : FastLine : End Enum
    ' Only the members the program names; 0 stands for the unset default (primary axis, automatic).
    Public Enum AxisType : Secondary = 1 : End Enum
    Public Enum AxisEnabled : [True] = 1 : End Enum
    Public Enum IntervalAutoMode : FixedCount : End Enum
    Public Enum ScrollBarButtonStyles : All : End Enum
    Public Enum AreaAlignmentOrientations : All : End Enum
    Public Enum Docking : Bottom : End Enum
    Public Enum LegendStyle : Row : End Enum
    Public Enum LegendTableStyle : Wide : End Enum
    Public Enum ChartImageAlignmentStyle : Top : End Enum
    Public Enum ChartColorPalette : None : End Enum ' drawn with the chart's own colours

    ''' <summary>Shared by an element and its parts; once the element is in a chart, a change asks it for a repaint.</summary>
    Friend Class Owner
        Friend Chart As Chart
        Friend Sub Touch()
            If Chart IsNot Nothing Then Chart.Dirty = True
        End Sub

        Friend Shared Sub Fill(g As Graphics, back As Color, r As RectangleF)
            If back.A = 0 Then Return
            Using b As New SolidBrush(back)
                g.FillRectangle(b, r)
            End Using
        End Sub
    End Class

    ''' <summary>Place of an element in percent of its container (the chart, or the chart area for InnerPlotPosition).</summary>
    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single

        Friend Function Within(r As RectangleF) As RectangleF
            Return New RectangleF(r.X + X * r.Width / 100, r.Y + Y * r.Height / 100, Width * r.Width / 100, Height * r.Height / 100)
        End Function
    End Class

    ''' <summary>Grid lines of an axis, drawn while Enabled; tick marks and labels are switched the same way.</summary>
    Public Class Grid
        Private ReadOnly _o As Owner
        Private _enabled As Boolean
        Friend Sub New(o As Owner, enabled As Boolean)
            _o = o : _enabled = enabled
        End Sub
        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value : _o.Touch()
            End Set
        End Property
    End Class

    Public Class AxisScrollBar
        Public Property ButtonStyle As ScrollBarButtonStyles
    End Class

    Public Class Cursor
        Public Property IsUserEnabled As Boolean
        Public Property IsUserSelectionEnabled As Boolean
    End Class

    Public Class Axis
        Private ReadOnly _o As Owner
        Private _minimum As Double = Double.NaN, _maximum As Double = Double.NaN, _interval As Double = Double.NaN
        ' Scale of the last paint: range and spacing of the major grid lines and labels.
        Friend Lo, Hi, Stp As Double

        Friend Sub New(o As Owner)
            _o = o
            MajorGrid = New Grid(o, True) : MinorGrid = New Grid(o, False)
            MajorTickMark = New Grid(o, True) : LabelStyle = New Grid(o, True)
        End Sub

        Public ReadOnly Property MajorGrid As Grid
        Public ReadOnly Property MinorGrid As Grid
        Public ReadOnly Property MajorTickMark As Grid
        Public ReadOnly Property LabelStyle As Grid
        Public ReadOnly Property ScrollBar As New AxisScrollBar()
        Public Property IntervalAutoMode As IntervalAutoMode
        Public Property IsStartedFromZero As Boolean = True
        Public Property Enabled As AxisEnabled

        ''' <summary>Lowest value shown; NaN (the default) takes it from the data.</summary>
        Public Property Minimum As Double
            Get
                Return _minimum
            End Get
            Set(value As Double)
                _minimum = value : _o.Touch()
            End Set
        End Property

        ''' <summary>Highest value shown; NaN (the default) takes it from the data.</summary>
        Public Property Maximum As Double
            Get
                Return _maximum
            End Get
            Set(value As Double)
                _maximum = value : _o.Touch()
            End Set
        End Property

        ''' <summary>Spacing of grid lines and labels; NaN or 0 picks a round one.</summary>
        Public Property Interval As Double
            Get
                Return _interval
            End Get
            Set(value As Double)
                _interval = value : _o.Touch()
            End Set
        End Property

        ''' <summary>Works out Lo, Hi and Stp from the data range, the fixed limits and the axis length.</summary>
        Friend Sub Fit(min As Double, max As Double, pixels As Single, spacing As Single, fromZero As Boolean)
            If Double.IsNaN(min) Then min = 0 : max = 1
            If fromZero AndAlso IsStartedFromZero Then min = Math.Min(min, 0) : max = Math.Max(max, 0)
            If Not Double.IsNaN(_minimum) Then min = _minimum
            If Not Double.IsNaN(_maximum) Then max = _maximum
            If max <= min Then
                Dim d = If(min = 0, 1, Math.Abs(min) / 10)
                If Double.IsNaN(_maximum) Then max = min + d Else min = max - d
            End If
            Stp = If(_interval > 0 AndAlso (max - min) / _interval <= 500, _interval, Nice((max - min) / Math.Max(1, pixels / spacing)))
            Lo = If(Double.IsNaN(_minimum), Math.Floor(min / Stp + 0.000001) * Stp, min)
            Hi = If(Double.IsNaN(_maximum), Math.Ceiling(max / Stp - 0.000001) * Stp, max)
        End Sub

        ' 1, 2 or 5 times a power of ten, at least raw.
        Private Shared Function Nice(raw As Double) As Double
            If Not raw > 0 OrElse Double.IsInfinity(raw) Then Return 1
            Dim p = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            Dim m = raw / p
            Return p * If(m <= 1.000001, 1, If(m <= 2.000001, 2, If(m <= 5.000001, 5, 10)))
        End Function

        ''' <summary>Values of the grid lines and labels: from Lo on, the major spacing cut in parts.</summary>
        Friend Iterator Function Ticks(Optional parts As Integer = 1) As IEnumerable(Of Double)
            Dim s = Stp / parts, last = Math.Min(Math.Floor((Hi - Lo) / s + 0.000001), 2000)
            For k = 0 To CInt(last)
                Yield Lo + k * s
            Next
        End Function

        ''' <summary>Pixel of value v, where a is the pixel of Lo and b that of Hi (kept within what GDI+ can draw).</summary>
        Friend Function Pixel(v As Double, a As Single, b As Single) As Single
            Return CSng(Math.Max(-100000, Math.Min(100000, a + (v - Lo) / (Hi - Lo) * (b - a))))
        End Function

        ' Label of a value, rounded to a few digits below the label spacing.
        Friend Function Text(v As Double) As String
            Dim digits = Math.Max(0, Math.Min(15, CInt(Math.Ceiling(-Math.Log10(Stp))) + 3))
            Return (Math.Round(v, digits) + 0.0).ToString("G")
        End Function
    End Class

    Public Class ChartArea
        Friend ReadOnly Own As New Owner()
        Private _visible As Boolean = True

        Public Sub New()
            AxisX = New Axis(Own) : AxisY = New Axis(Own) : AxisY2 = New Axis(Own)
        End Sub

        Public Property Name As String = ""
        Public Property BackColor As Color
        Public Property BackSecondaryColor As Color
        Public Property AlignWithChartArea As String = ""
        Public Property AlignmentOrientation As AreaAlignmentOrientations
        Public ReadOnly Property Position As New ElementPosition()
        Public ReadOnly Property InnerPlotPosition As New ElementPosition()
        Public ReadOnly Property AxisX As Axis
        Public ReadOnly Property AxisY As Axis
        Public ReadOnly Property AxisY2 As Axis
        Public ReadOnly Property CursorX As New Cursor()

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Own.Touch()
            End Set
        End Property

        ''' <summary>Draws the area in box with the series that belong to it.</summary>
        Friend Sub Draw(g As Graphics, box As RectangleF, c As Chart, list As List(Of Series))
            Owner.Fill(g, BackColor, box)
            Dim secondary = list.Where(Function(s) s.YAxisType = AxisType.Secondary).ToList()
            Dim primary = list.Except(secondary).ToList()
            Dim showY2 = AxisY2.Enabled = AxisEnabled.True OrElse secondary.Count > 0
            Dim fh = c.Font.Height
            ' A first fit on a guessed plot size gives the labels whose widths set the margins.
            AxisY.Fit(Range(primary, False), Range(primary, True), box.Height - 2 * fh, 40, True)
            AxisY2.Fit(Range(secondary, False), Range(secondary, True), box.Height - 2 * fh, 40, True)
            Dim plot As RectangleF
            If InnerPlotPosition.Auto Then
                Dim left = If(AxisY.LabelStyle.Enabled, Widest(g, c.Font, AxisY), 0) + 10
                Dim right = If(showY2 AndAlso AxisY2.LabelStyle.Enabled, Widest(g, c.Font, AxisY2) + 10, 20)
                Dim bottom = If(AxisX.LabelStyle.Enabled, fh + 10, 6)
                plot = New RectangleF(box.X + left, box.Y + fh \ 2 + 4, box.Width - left - right, box.Height - fh \ 2 - 4 - bottom)
            Else
                plot = InnerPlotPosition.Within(box)
            End If
            If plot.Width < 4 OrElse plot.Height < 4 Then Return
            AxisX.Fit(Range(list, False, True), Range(list, True, True), plot.Width, 90, False)
            AxisY.Fit(Range(primary, False), Range(primary, True), plot.Height, 40, True)
            AxisY2.Fit(Range(secondary, False), Range(secondary, True), plot.Height, 40, True)
            ' Without any point there is no scale to show, so only the axis lines are drawn.
            Dim empty = list.All(Function(s) s.Points.Count = 0)

            Using minor As New Pen(Color.Gainsboro), major As New Pen(Color.Gray), fore As New Pen(c.ForeColor), text As New SolidBrush(c.ForeColor)
                g.SetClip(plot)
                For Each ax In {AxisX, AxisY, AxisY2}
                    If empty OrElse (ax Is AxisY2 AndAlso Not showY2) Then Continue For
                    For Each grid In {ax.MinorGrid, ax.MajorGrid}
                        If Not grid.Enabled Then Continue For
                        Dim pen = If(grid Is ax.MinorGrid, minor, major)
                        For Each v In ax.Ticks(If(grid Is ax.MinorGrid, 5, 1))
                            Dim px = ax.Pixel(v, plot.Left, plot.Right), py = ax.Pixel(v, plot.Bottom, plot.Top)
                            If ax Is AxisX Then g.DrawLine(pen, px, plot.Top, px, plot.Bottom) Else g.DrawLine(pen, plot.Left, py, plot.Right, py)
                        Next
                    Next
                Next
                For Each s In list
                    DrawSeries(g, s, plot, If(s.YAxisType = AxisType.Secondary, AxisY2, AxisY), c.Font, text)
                Next
                g.ResetClip()

                DrawAxis(g, AxisX, plot, 0, empty, c.Font, fore, text)
                DrawAxis(g, AxisY, plot, -1, empty, c.Font, fore, text)
                If showY2 Then DrawAxis(g, AxisY2, plot, 1, empty, c.Font, fore, text)
            End Using
        End Sub

        ' Axis line, tick marks and labels on one side of the plot: 0 below (X), -1 left (Y) or 1 right (Y2).
        Private Shared Sub DrawAxis(g As Graphics, ax As Axis, plot As RectangleF, side As Integer, empty As Boolean, f As Font, fore As Pen, text As Brush)
            Dim x = If(side > 0, plot.Right, plot.Left), lastRight = Single.MinValue
            If side = 0 Then g.DrawLine(fore, plot.Left, plot.Bottom, plot.Right, plot.Bottom) Else g.DrawLine(fore, x, plot.Top, x, plot.Bottom)
            For Each v In If(empty, New Double() {}, ax.Ticks())
                Dim t = ax.Text(v), size = g.MeasureString(t, f)
                If side = 0 Then
                    Dim px = ax.Pixel(v, plot.Left, plot.Right)
                    If ax.MajorTickMark.Enabled Then g.DrawLine(fore, px, plot.Bottom, px, plot.Bottom + 5)
                    If Not ax.LabelStyle.Enabled OrElse px - size.Width / 2 < lastRight + 4 Then Continue For
                    g.DrawString(t, f, text, px - size.Width / 2, plot.Bottom + 6)
                    lastRight = px + size.Width / 2
                Else
                    Dim py = ax.Pixel(v, plot.Bottom, plot.Top)
                    If ax.MajorTickMark.Enabled Then g.DrawLine(fore, x, py, x + 5 * side, py)
                    If ax.LabelStyle.Enabled Then g.DrawString(t, f, text, If(side < 0, x - 6 - size.Width, x + 6), py - size.Height / 2)
                End If
            Next
        End Sub

        ' The series as a polyline clipped by the caller; many points to a pixel column are cut to
        ' that column's first, lowest, highest and last, which draws the same.
        Private Shared Sub DrawSeries(g As Graphics, s As Series, plot As RectangleF, ay As Axis, f As Font, text As Brush)
            Dim line As New List(Of PointF)(), pts = s.Points
            Dim column = Integer.MinValue, first, low, high, last As Single, n = 0
            Dim flush = Sub()
                            If n = 0 Then Return
                            line.Add(New PointF(column, first))
                            If n > 2 Then line.Add(New PointF(column, low)) : line.Add(New PointF(column, high))
                            If n > 1 Then line.Add(New PointF(column, last))
                        End Sub
            For i = 0 To pts.Count - 1
                Dim p = pts(i), y = p.YValues(0)
                If Double.IsNaN(p.XValue) OrElse Double.IsNaN(y) OrElse Double.IsInfinity(p.XValue) OrElse Double.IsInfinity(y) Then Continue For
                Dim px = s.Area.AxisX.Pixel(p.XValue, plot.Left, plot.Right), py = ay.Pixel(y, plot.Bottom, plot.Top)
                If CInt(px) = column Then
                    low = Math.Min(low, py) : high = Math.Max(high, py) : last = py : n += 1
                Else
                    flush()
                    column = CInt(px) : first = py : low = py : high = py : last = py : n = 1
                End If
            Next
            flush()
            If line.Count > 1 Then
                Using pen As New Pen(s.Shown, Math.Max(1, s.BorderWidth)) With {.LineJoin = LineJoin.Round}
                    g.DrawLines(pen, line.ToArray())
                End Using
            End If
            If Not s.IsValueShownAsLabel Then Return
            g.ResetClip() ' a label may reach past the plot
            Dim lastRight = Single.MinValue
            For i = 0 To pts.Count - 1
                Dim p = pts(i), px = s.Area.AxisX.Pixel(p.XValue, plot.Left, plot.Right), py = ay.Pixel(p.YValues(0), plot.Bottom, plot.Top)
                If px < lastRight OrElse Not plot.Contains(px, py) Then Continue For ' skips most points before measuring
                Dim t = p.YValues(0).ToString("0.###"), w = g.MeasureString(t, f).Width
                If px - w / 2 < lastRight + 6 Then Continue For
                g.DrawString(t, f, text, px - w / 2, py - f.Height - 2)
                lastRight = px + w / 2
            Next
            g.SetClip(plot)
        End Sub

        ' Lowest (or highest) X (or Y) of the points of the series, NaN if there are none.
        Private Shared Function Range(list As List(Of Series), highest As Boolean, Optional x As Boolean = False) As Double
            Dim r = Double.NaN
            For Each s In list
                For i = 0 To s.Points.Count - 1
                    Dim v = If(x, s.Points(i).XValue, s.Points(i).YValues(0))
                    If Double.IsNaN(v) OrElse Double.IsInfinity(v) Then Continue For
                    If Double.IsNaN(r) OrElse (v > r) = highest Then r = v
                Next
            Next
            Return r
        End Function

        Private Shared Function Widest(g As Graphics, f As Font, ax As Axis) As Integer
            Return CInt(ax.Ticks().Select(Function(v) g.MeasureString(ax.Text(v), f).Width).DefaultIfEmpty(0).Max()) + 4
        End Function
    End Class

    Public Class DataPoint
        Public Sub New(x As Double, y As Double)
            XValue = x : YValues = {y}
        End Sub
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Private ReadOnly _o As Owner

        Friend Sub New(o As Owner)
            _o = o
        End Sub

        ''' <summary>Adds a point from any values Convert.ToDouble takes; Nothing or DBNull gives a gap.</summary>
        Public Function AddXY(x As Object, y As Object) As Integer
            Add(New DataPoint(Number(x), Number(y)))
            Return Count - 1
        End Function

        Private Shared Function Number(v As Object) As Double
            Return If(v Is Nothing OrElse TypeOf v Is DBNull, Double.NaN, Convert.ToDouble(v))
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As DataPoint)
            MyBase.InsertItem(index, item) : _o.Touch()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : _o.Touch()
        End Sub
    End Class

    Public Class Series
        Friend ReadOnly Own As New Owner()
        ' Set by the chart for each paint: drawing colour and chart area.
        Friend Shown As Color, Area As ChartArea

        Public Sub New()
            Points = New DataPointCollection(Own)
        End Sub

        Public Property Name As String = ""
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property ChartType As SeriesChartType
        ''' <summary>Line colour; Color.Empty takes the next colour of the chart's palette.</summary>
        Public Property Color As Color
        Public Property BorderWidth As Integer = 1
        Public Property IsVisibleInLegend As Boolean = True
        Public Property IsValueShownAsLabel As Boolean
        Public Property YAxisType As AxisType
        Public Property ToolTip As String = ""
        Public ReadOnly Property Points As DataPointCollection
    End Class

    Public Class Legend
        Friend ReadOnly Own As New Owner()
        Public Property Name As String = ""
        Public Property Enabled As Boolean = True
        Public Property Docking As Docking
        Public Property Alignment As StringAlignment
        Public Property BackColor As Color
        Public Property LegendStyle As LegendStyle
        Public Property TableStyle As LegendTableStyle
        Public Property BackImageAlignment As ChartImageAlignmentStyle
        Public ReadOnly Property Position As New ElementPosition()

        ''' <summary>Draws a row of colour swatches and series names in r, placed by Alignment.</summary>
        Friend Sub Draw(g As Graphics, r As RectangleF, items As List(Of Series), f As Font, fore As Color)
            Owner.Fill(g, BackColor, r)
            Dim widths = items.Select(Function(s) g.MeasureString(s.Name, f).Width).ToList()
            Dim total = widths.Sum() + items.Count * 40 - 12
            Dim x = If(Alignment = StringAlignment.Near, r.X + 4, If(Alignment = StringAlignment.Far, r.Right - total - 4, r.X + (r.Width - total) / 2))
            Dim y = r.Y + r.Height / 2
            Using text As New SolidBrush(fore)
                For i = 0 To items.Count - 1
                    Using pen As New Pen(items(i).Shown, 3)
                        g.DrawLine(pen, x, y, x + 20, y)
                    End Using
                    g.DrawString(items(i).Name, f, text, x + 24, y - f.Height / 2.0F)
                    x += widths(i) + 40
                Next
            End Using
        End Sub
    End Class

    ''' <summary>Chart areas, series or legends of a chart, reachable by index or by name.</summary>
    Public Class ChartElementCollection(Of T)
        Inherits Collection(Of T)
        Private ReadOnly _chart As Chart, _name As Func(Of T, String), _owner As Func(Of T, Owner)

        Friend Sub New(c As Chart, name As Func(Of T, String), owner As Func(Of T, Owner))
            _chart = c : _name = name : _owner = owner
        End Sub

        ''' <summary>The element with this name; ArgumentException if there is none.</summary>
        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                For Each element In Me
                    If _name(element) = name Then Return element
                Next
                Throw New ArgumentException("A chart element with the name '" & name & "' could not be found in the " & GetType(T).Name & " collection.")
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            _owner(item).Chart = _chart : MyBase.InsertItem(index, item) : _chart.Dirty = True
        End Sub
    End Class

    ''' <summary>Chart control: chart areas stacked or placed by position, their series, and legends.</summary>
    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly Colours As Color() = {Color.DodgerBlue, Color.DarkOrange, Color.ForestGreen, Color.MediumVioletRed,
            Color.DarkCyan, Color.Black, Color.SlateBlue, Color.Sienna, Color.OliveDrab, Color.Navy}
        ' Changes only set Dirty (points come thousands at a time); the timer turns that into one repaint.
        Friend Dirty As Boolean
        Private ReadOnly _timer As New Timer() With {.Interval = 50}

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White : ForeColor = Color.Black
            ChartAreas = New ChartElementCollection(Of ChartArea)(Me, Function(a) a.Name, Function(a) a.Own)
            Series = New ChartElementCollection(Of Series)(Me, Function(s) s.Name, Function(s) s.Own)
            Legends = New ChartElementCollection(Of Legend)(Me, Function(l) l.Name, Function(l) l.Own)
            AddHandler _timer.Tick, Sub()
                                        If Dirty Then Dirty = False : Invalidate()
                                    End Sub
        End Sub

        Public ReadOnly Property ChartAreas As ChartElementCollection(Of ChartArea)
        Public ReadOnly Property Series As ChartElementCollection(Of Series)
        Public ReadOnly Property Legends As ChartElementCollection(Of Legend)
        Public Property Palette As ChartColorPalette

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Dirty = True
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e) : _timer.Start()
        End Sub
        Protected Overrides Sub OnHandleDestroyed(e As EventArgs)
            _timer.Stop() : MyBase.OnHandleDestroyed(e)
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics, all As New RectangleF(0, 0, Width, Height)
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim k = 0
            For Each s In Series
                s.Shown = If(s.Color.IsEmpty, Colours(k Mod Colours.Length), s.Color)
                If s.Color.IsEmpty Then k += 1
                s.Area = ChartAreas.FirstOrDefault(Function(a) a.Name = s.ChartArea OrElse (s.ChartArea = "" AndAlso a Is ChartAreas(0)))
            Next
            ' Legends list the series of visible areas. Placed automatically they take a band at the
            ' bottom; all are docked at the bottom and keep the automatically placed areas above them.
            Dim free = all, band = Font.Height + 10
            Dim placed As New List(Of Tuple(Of Legend, RectangleF, List(Of Series)))()
            For Each l In Legends
                Dim items = Series.Where(Function(s) s.IsVisibleInLegend AndAlso s.Area IsNot Nothing AndAlso s.Area.Visible AndAlso (s.Legend = l.Name OrElse (s.Legend = "" AndAlso l Is Legends(0)))).ToList()
                If Not l.Enabled OrElse items.Count = 0 Then Continue For
                Dim r = If(l.Position.Auto, New RectangleF(free.X, free.Bottom - band, free.Width, band), l.Position.Within(all))
                free.Height -= Math.Max(0, free.Bottom - r.Top)
                placed.Add(Tuple.Create(l, r, items))
            Next
            Dim stacked = ChartAreas.Where(Function(a) a.Visible AndAlso a.Position.Auto).ToList()
            For Each a In ChartAreas.Where(Function(c) c.Visible)
                Dim h = free.Height / Math.Max(1, stacked.Count)
                Dim box = If(a.Position.Auto, New RectangleF(free.X, free.Y + h * stacked.IndexOf(a), free.Width, h), a.Position.Within(all))
                a.Draw(g, box, Me, Series.Where(Function(s) s.Area Is a).ToList())
            Next
            For Each p In placed
                p.Item1.Draw(g, p.Item2, p.Item3, Font, ForeColor)
            Next
        End Sub
    End Class

End Namespace
