' Stands in for Telerik UI for WinForms: a replacement built on Windows Forms.
' RadChartView with its areas, axes, series (pie, bar, line, area), data points and controllers.
' Series read their points from DataPoints or from a bound DataSource (ValueMember,
' CategoryMember, DisplayMember); the control draws them plainly with GDI+.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports Telerik.WinControls

Namespace Global.Telerik.Charting
    Public Enum AxisType
        First
        Second
    End Enum
    Public Enum AxisPlotMode
        BetweenTicks
        OnTicks
        OnTicksPadded
    End Enum
End Namespace

Namespace Global.Telerik.WinControls.Chart
    Public Enum ChartRenderMode
        GDIPlus
        Direct2D
    End Enum
End Namespace

Namespace Global.Telerik.WinControls.UI

    Public Enum ChartAreaType
        Cartesian
        Pie
        Polar
    End Enum

    Public Enum PieLabelModes
        Radial
        Horizontal
    End Enum

    Public Enum TitlePosition
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum LegendPosition
        Right
        Left
        Top
        Bottom
        Float
    End Enum

    Public Enum ChartSeriesCombineMode
        None
        Cluster
        Stack
        Stack100
    End Enum

    Public Class DataPoint
        Public Property Value As Double
        Public Property Label As Object
        Public Property DataItem As Object
        Public Property IsSelected As Boolean
    End Class

    Public Class CategoricalDataPoint
        Inherits DataPoint
        Public Sub New()
        End Sub
        Public Sub New(value As Double)
            Me.Value = value
        End Sub
        Public Sub New(value As Double, category As Object)
            Me.Value = value
            Me.Category = category
        End Sub
        Public Property Category As Object
    End Class

    Public Class PieDataPoint
        Inherits DataPoint
        Public Sub New()
        End Sub
        Public Sub New(value As Double)
            Me.Value = value
        End Sub
        Public Sub New(value As Double, legendTitle As String)
            Me.Value = value
            Me.LegendTitle = legendTitle
        End Sub
        Public Property LegendTitle As String
        Public Property OffsetFromCenter As Double
    End Class

    Public Class DataPointCollection
        Inherits System.Collections.ObjectModel.Collection(Of DataPoint)
        Public Sub AddRange(ParamArray points As DataPoint())
            For Each p In points
                Add(p)
            Next
        End Sub
    End Class

    Public Class Axis
        Public Property AxisType As Telerik.Charting.AxisType
        Public Property ForeColor As Color = Color.Black
        Public Property BorderColor As Color = Color.Gray
        Public Property Title As String
        Public Property LabelFormat As String
        Public Property ShowLabels As Boolean = True
        Public Property IsVisible As Boolean = True
        Public Property LabelRotationAngle As Double
        Public Property LabelFitMode As Integer
        Public Property LabelInterval As Integer = 1
        Public Property TickLength As Integer = 4
        Public Property Font As Font
    End Class
    Public Class CartesianAxis
        Inherits Axis
    End Class
    Public Class CategoricalAxis
        Inherits CartesianAxis
        Public Property PlotMode As Telerik.Charting.AxisPlotMode
        Public Property GapLength As Double = 0.3
        Public Property MajorTickInterval As Integer = 1
    End Class
    Public Class DateTimeCategoricalAxis
        Inherits CategoricalAxis
        Public Property DateTimeComponent As Integer
    End Class
    Public Class LinearAxis
        Inherits CartesianAxis
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property MajorStep As Double
        Public Property DesiredTickCount As Integer = 5
    End Class

    Public Class AxisCollection
        Inherits System.Collections.ObjectModel.Collection(Of Axis)
        Public Sub AddRange(ParamArray axes As Axis())
            For Each a In axes
                Add(a)
            Next
        End Sub
    End Class

    Public Class ChartSeries
        Inherits Component
        Private ReadOnly _points As New DataPointCollection()
        Friend Chart As RadChartView
        Public ReadOnly Property DataPoints As DataPointCollection
            Get
                Return _points
            End Get
        End Property
        Public Property DataSource As Object
        Public Property ValueMember As String = ""
        Public Property DisplayMember As String = ""
        Public Property CategoryMember As String = ""
        Public Property ShowLabels As Boolean
        Public Property LabelFormat As String = ""
        Public Property ForeColor As Color = Color.Black
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property BorderWidth As Single = 1
        Public Property Name As String
        Public Property LegendTitle As String
        Public Property IsVisible As Boolean = True
        Public Property IsVisibleInLegend As Boolean = True
        Public Property Font As Font
        Public Property LabelAngle As Double
        Public Property SmoothingMode As SmoothingMode = SmoothingMode.AntiAlias
        Public Property DrawLinesToLabels As Boolean
        Public Property SyncLinesToLabelsColor As Boolean
        Public Property LinesToLabelsColor As Color
        Public Property Tag As Object

        ' The points to draw: the ones added by hand, then one per item of the DataSource.
        Friend Function Points() As List(Of CategoricalDataPoint)
            Dim list As New List(Of CategoricalDataPoint)
            For Each p In _points
                Dim cat As Object = Nothing
                If TypeOf p Is CategoricalDataPoint Then cat = CType(p, CategoricalDataPoint).Category
                If TypeOf p Is PieDataPoint Then cat = CType(p, PieDataPoint).LegendTitle
                list.Add(New CategoricalDataPoint(p.Value, If(cat, p.Label)) With {.Label = p.Label, .DataItem = p.DataItem})
            Next
            If DataSource IsNot Nothing Then
                For Each item In ItemsOf(DataSource)
                    Dim v = ReadMember(item, ValueMember)
                    Dim d As Double
                    If v Is Nothing OrElse Not Double.TryParse(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d) Then Continue For
                    Dim catMember = If(CategoryMember <> "", CategoryMember, DisplayMember)
                    Dim cat = If(catMember <> "", ReadMember(item, catMember), Nothing)
                    Dim lbl = If(DisplayMember <> "", ReadMember(item, DisplayMember), Nothing)
                    list.Add(New CategoricalDataPoint(d, cat) With {.Label = lbl, .DataItem = item})
                Next
            End If
            Return list
        End Function

        Friend Function FormatLabel(p As DataPoint) As String
            If LabelFormat <> "" Then
                Try
                    If LabelFormat.Contains("{") Then Return String.Format(LabelFormat, p.Value)
                    Return p.Value.ToString(LabelFormat)
                Catch ex As FormatException
                End Try
            End If
            Return p.Value.ToString("#,##0.##")
        End Function
    End Class

    Public Class CartesianSeries
        Inherits ChartSeries
        Public Property HorizontalAxis As Axis
        Public Property VerticalAxis As Axis
        Public Property CombineMode As ChartSeriesCombineMode = ChartSeriesCombineMode.Cluster
        Public Property PointSize As SizeF = New SizeF(6, 6)
        Public Sub New()
        End Sub
        Public Sub New(valueMember As String, categoryMember As String)
            Me.ValueMember = valueMember
            Me.CategoryMember = categoryMember
        End Sub
    End Class

    Public Class BarSeries
        Inherits CartesianSeries
        Public Sub New()
        End Sub
        Public Sub New(valueMember As String, categoryMember As String)
            MyBase.New(valueMember, categoryMember)
        End Sub
        Public Sub New(valueMember As String, categoryMember As String, legendTitle As String)
            MyBase.New(valueMember, categoryMember)
            Me.LegendTitle = legendTitle
        End Sub
    End Class

    Public Class LineSeries
        Inherits CartesianSeries
        Public Sub New()
        End Sub
        Public Sub New(valueMember As String, categoryMember As String)
            MyBase.New(valueMember, categoryMember)
        End Sub
        Public Property Spline As Boolean
        Public Property ShowPoints As Boolean = True
    End Class

    Public Class AreaSeries
        Inherits LineSeries
        Public Sub New()
        End Sub
        Public Sub New(valueMember As String, categoryMember As String)
            MyBase.New(valueMember, categoryMember)
        End Sub
        Public Property StrokeMode As Integer
    End Class

    Public Class PieSeries
        Inherits ChartSeries
        Public Sub New()
        End Sub
        Public Sub New(valueMember As String, displayMember As String)
            Me.ValueMember = valueMember
            Me.DisplayMember = displayMember
        End Sub
        Public Property LabelMode As PieLabelModes = PieLabelModes.Radial
        Public Property RadiusFactor As Single = 0.9F
        Public Property LabelsOffsetFromCenter As Double
    End Class

    Public Class ChartSeriesCollection
        Inherits System.Collections.ObjectModel.Collection(Of ChartSeries)
        Private ReadOnly _owner As RadChartView
        Friend Sub New(owner As RadChartView)
            _owner = owner
        End Sub
        Public Sub AddRange(ParamArray series As ChartSeries())
            For Each s In series
                Add(s)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As ChartSeries)
            item.Chart = _owner
            MyBase.InsertItem(index, item)
            _owner.Invalidate()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            _owner.Invalidate()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _owner.Invalidate()
        End Sub
    End Class

    Public Class ChartViewController
    End Class
    Public Class SmartLabelsController
        Inherits ChartViewController
    End Class
    Public Class ChartPanZoomController
        Inherits ChartViewController
    End Class
    Public Class ChartTrackballController
        Inherits ChartViewController
    End Class
    Public Class ChartTooltipController
        Inherits ChartViewController
    End Class
    Public Class ChartSelectionController
        Inherits ChartViewController
    End Class
    Public Class ChartViewControllerCollection
        Inherits System.Collections.ObjectModel.Collection(Of ChartViewController)
    End Class

    Public Class ChartGridDesign
        Public Property DrawHorizontalFills As Boolean
        Public Property DrawVerticalFills As Boolean
        Public Property DrawHorizontalStripes As Boolean = True
        Public Property DrawVerticalStripes As Boolean
        Public Property AlternatingHorizontalColor As Color
        Public Property AlternatingVerticalColor As Color
    End Class

    Public Class ChartArea
        Public Property ShowGrid As Boolean = True
        Public ReadOnly Property GridDesign As New ChartGridDesign()
        Public ReadOnly Property Axes As New AxisCollection()
    End Class
    Public Class CartesianArea
        Inherits ChartArea
        Public Property Orientation As Orientation = Orientation.Vertical
    End Class
    Public Class PieArea
        Inherits ChartArea
    End Class
    Public Class PolarArea
        Inherits ChartArea
    End Class

    Public Class ChartTitleElement
        Inherits RadItem
    End Class
    Public Class ChartLegendElement
        Inherits RadItem
    End Class

    Public Class RadChartElement
        Inherits RadItem
        Private ReadOnly _owner As RadChartView
        Friend Sub New(owner As RadChartView)
            _owner = owner
            TitleElement.TextAlignment = ContentAlignment.MiddleCenter
        End Sub
        Public ReadOnly Property TitleElement As New ChartTitleElement()
        Public ReadOnly Property LegendElement As New ChartLegendElement()
        Public Property TitlePosition As TitlePosition = TitlePosition.Top
        Public Property LegendPosition As LegendPosition = LegendPosition.Right
        Public Property ShowTitle As Boolean
            Get
                Return _owner.ShowTitle
            End Get
            Set(v As Boolean)
                _owner.ShowTitle = v
            End Set
        End Property
        Public Property View As Object
    End Class

    Public Class RadChartView
        Inherits RadControl
        Private ReadOnly _series As ChartSeriesCollection
        Private ReadOnly _controllers As New ChartViewControllerCollection()
        Private ReadOnly _chart As RadChartElement
        Private _area As ChartArea = New CartesianArea()
        Private _showTitle As Boolean
        Private Shared ReadOnly SeriesColors As Color() = {
            Color.FromArgb(27, 157, 222), Color.FromArgb(142, 196, 65), Color.FromArgb(255, 135, 0), Color.FromArgb(209, 36, 51),
            Color.FromArgb(126, 81, 161), Color.FromArgb(0, 172, 156), Color.FromArgb(243, 196, 0), Color.FromArgb(107, 114, 128),
            Color.FromArgb(236, 96, 160), Color.FromArgb(64, 95, 176)}

        Public Sub New()
            _series = New ChartSeriesCollection(Me)
            _chart = New RadChartElement(Me)
            RootElement.Children.Add(_chart)
            BackColor = Color.White
            Size = New Size(400, 300)
        End Sub
        Public ReadOnly Property ChartElement As RadChartElement
            Get
                Return _chart
            End Get
        End Property
        Public ReadOnly Property Series As ChartSeriesCollection
            Get
                Return _series
            End Get
        End Property
        Public ReadOnly Property Controllers As ChartViewControllerCollection
            Get
                Return _controllers
            End Get
        End Property
        Public ReadOnly Property Axes As AxisCollection
            Get
                Return _area.Axes
            End Get
        End Property
        Public Property AreaType As ChartAreaType
            Get
                If TypeOf _area Is PieArea Then Return ChartAreaType.Pie
                If TypeOf _area Is PolarArea Then Return ChartAreaType.Polar
                Return ChartAreaType.Cartesian
            End Get
            Set(v As ChartAreaType)
                If v = AreaType Then Return
                _area = If(v = ChartAreaType.Pie, New PieArea(), If(v = ChartAreaType.Polar, CType(New PolarArea(), ChartArea), New CartesianArea()))
                Invalidate()
            End Set
        End Property
        Public Property AreaDesign As ChartArea
            Get
                Return _area
            End Get
            Set(v As ChartArea)
                _area = If(v, New CartesianArea())
                Invalidate()
            End Set
        End Property
        Public ReadOnly Property Area As ChartArea
            Get
                Return _area
            End Get
        End Property
        Public Function GetArea(Of T As ChartArea)() As T
            Return TryCast(_area, T)
        End Function
        Public Property ShowTitle As Boolean
            Get
                Return _showTitle
            End Get
            Set(v As Boolean)
                _showTitle = v
                Invalidate()
            End Set
        End Property
        Public Property Title As String
            Get
                Return _chart.TitleElement.Text
            End Get
            Set(v As String)
                _chart.TitleElement.Text = v
                Invalidate()
            End Set
        End Property
        Public Property ShowLegend As Boolean
        Public Property ShowGrid As Boolean = True
        Public Property ShowPanZoom As Boolean
        Public Property ShowTrackBall As Boolean
        Public Property ShowToolTip As Boolean
        Public Property ShowSmartLabels As Boolean
        Public Property DataSource As Object
        Public Property SelectionMode As Integer
        Public Property Palette As Object
        Public Overrides Sub Refresh()
            Invalidate()
            MyBase.Refresh()
        End Sub

        ' ---------------------------------------------------------- drawing

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Using b As New SolidBrush(BackColor)
                g.FillRectangle(b, ClientRectangle)
            End Using
            Dim plot = Rectangle.Inflate(ClientRectangle, -8, -8)
            If _showTitle AndAlso Not String.IsNullOrEmpty(Title) Then
                Dim tf = If(_chart.TitleElement.Font, New Font(Font.FontFamily, Font.Size + 2, FontStyle.Bold))
                Dim th = TextRenderer.MeasureText(g, Title, tf).Height + 4
                Dim tr As Rectangle
                Select Case _chart.TitlePosition
                    Case TitlePosition.Bottom
                        tr = New Rectangle(plot.X, plot.Bottom - th, plot.Width, th)
                        plot.Height -= th
                    Case Else
                        tr = New Rectangle(plot.X, plot.Y, plot.Width, th)
                        plot.Y += th
                        plot.Height -= th
                End Select
                TextRenderer.DrawText(g, Title, tf, tr, ForeColor, Flags(_chart.TitleElement.TextAlignment, False))
            End If
            Dim visible = _series.Where(Function(s) s.IsVisible).ToList()
            If visible.Count = 0 OrElse plot.Width < 20 OrElse plot.Height < 20 Then Return
            If TypeOf _area Is PieArea OrElse visible.All(Function(s) TypeOf s Is PieSeries) Then
                DrawPie(g, plot, visible.First())
            Else
                DrawCartesian(g, plot, visible.OfType(Of CartesianSeries)().ToList())
            End If
        End Sub

        Private Shared Function CategoryText(c As Object) As String
            If c Is Nothing Then Return ""
            If TypeOf c Is Date Then Return CDate(c).ToString("d")
            Return c.ToString()
        End Function

        Private Sub DrawPie(g As Graphics, plot As Rectangle, s As ChartSeries)
            Dim pts = s.Points().Where(Function(p) p.Value > 0).ToList()
            Dim total = pts.Sum(Function(p) p.Value)
            If total <= 0 Then Return
            Dim ps = TryCast(s, PieSeries)
            Dim labelSpace = If(s.ShowLabels, Math.Min(plot.Width \ 4, 140), 0)
            Dim d = CInt(Math.Min(plot.Width - labelSpace * 2, plot.Height - 30) * If(ps Is Nothing, 0.9F, ps.RadiusFactor))
            If d < 10 Then d = Math.Min(plot.Width, plot.Height) - 10
            Dim circle As New Rectangle(plot.X + (plot.Width - d) \ 2, plot.Y + (plot.Height - d) \ 2, d, d)
            Dim start As Single = -90
            Dim font = If(s.Font, Me.Font)
            For i = 0 To pts.Count - 1
                Dim sweep = CSng(360.0 * pts(i).Value / total)
                Dim col = SeriesColors(i Mod SeriesColors.Length)
                Using b As New SolidBrush(col)
                    g.FillPie(b, circle, start, sweep)
                End Using
                g.DrawPie(Pens.White, circle, start, sweep)
                If s.ShowLabels Then
                    Dim mid = (start + sweep / 2) * Math.PI / 180
                    Dim cx = circle.X + d / 2.0, cy = circle.Y + d / 2.0
                    Dim edge As New PointF(CSng(cx + Math.Cos(mid) * d / 2), CSng(cy + Math.Sin(mid) * d / 2))
                    Dim outer As New PointF(CSng(cx + Math.Cos(mid) * (d / 2 + 14)), CSng(cy + Math.Sin(mid) * (d / 2 + 14)))
                    Dim label = If(pts(i).Label IsNot Nothing, pts(i).Label.ToString(), If(pts(i).Category IsNot Nothing, CategoryText(pts(i).Category), s.FormatLabel(pts(i))))
                    Dim sz = TextRenderer.MeasureText(g, label, font)
                    Dim right = Math.Cos(mid) >= 0
                    Dim lx = If(right, outer.X + 4, outer.X - 4 - sz.Width)
                    Dim lr As New Rectangle(CInt(lx), CInt(outer.Y - sz.Height / 2), sz.Width, sz.Height)
                    If s.DrawLinesToLabels Then
                        Using p As New Pen(If(s.SyncLinesToLabelsColor, col, If(s.LinesToLabelsColor.IsEmpty, Color.Gray, s.LinesToLabelsColor)))
                            g.DrawLine(p, edge, outer)
                            g.DrawLine(p, outer, New PointF(If(right, outer.X + 4, outer.X - 4), outer.Y))
                        End Using
                    End If
                    TextRenderer.DrawText(g, label, font, lr, s.ForeColor, TextFormatFlags.NoPrefix)
                End If
                start += sweep
            Next
        End Sub

        Private Shared Function NiceStep(range As Double, ticks As Integer) As Double
            If range <= 0 Then Return 1
            Dim raw = range / Math.Max(1, ticks)
            Dim mag = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            Dim n = raw / mag
            Dim nice = If(n <= 1, 1, If(n <= 2, 2, If(n <= 5, 5, 10)))
            Return nice * mag
        End Function

        Private Sub DrawCartesian(g As Graphics, plot As Rectangle, series As List(Of CartesianSeries))
            Dim data = series.Select(Function(s) New KeyValuePair(Of CartesianSeries, List(Of CategoricalDataPoint))(s, s.Points())).ToList()
            Dim cats As New List(Of String)
            For Each kv In data
                For Each p In kv.Value
                    Dim c = CategoryText(p.Category)
                    If Not cats.Contains(c) Then cats.Add(c)
                Next
            Next
            If cats.Count = 0 Then Return
            Dim horizontalBars = TypeOf _area Is CartesianArea AndAlso CType(_area, CartesianArea).Orientation = Orientation.Horizontal
            ' Horizontal bars list the first category at the bottom.
            If horizontalBars Then cats.Reverse()
            Dim allValues = data.SelectMany(Function(kv) kv.Value.Select(Function(p) p.Value)).ToList()
            Dim lin = series.Select(Function(s) If(TryCast(s.VerticalAxis, LinearAxis), TryCast(s.HorizontalAxis, LinearAxis))).FirstOrDefault(Function(a) a IsNot Nothing)
            Dim vmin = Math.Min(0, allValues.Min()), vmax = Math.Max(0, allValues.Max())
            If lin IsNot Nothing AndAlso Not Double.IsNaN(lin.Minimum) Then vmin = lin.Minimum
            If lin IsNot Nothing AndAlso Not Double.IsNaN(lin.Maximum) Then vmax = lin.Maximum
            If vmax <= vmin Then vmax = vmin + 1
            Dim stepV = If(lin IsNot Nothing AndAlso lin.MajorStep > 0, lin.MajorStep, NiceStep(vmax - vmin, 5))
            vmax = Math.Ceiling(vmax / stepV) * stepV
            vmin = Math.Floor(vmin / stepV) * stepV
            Dim catAxisColor = Color.Black, valAxisColor = Color.Black
            For Each s In series
                Dim catAxis = If(horizontalBars, s.VerticalAxis, s.HorizontalAxis)
                Dim valAxis = If(horizontalBars, s.HorizontalAxis, s.VerticalAxis)
                If catAxis IsNot Nothing Then catAxisColor = catAxis.ForeColor
                If valAxis IsNot Nothing Then valAxisColor = valAxis.ForeColor
            Next
            Dim font = Me.Font
            Dim valueLabels As New List(Of String)
            Dim v = vmin
            While v <= vmax + stepV / 2
                valueLabels.Add(v.ToString("#,##0.##"))
                v += stepV
            End While
            Dim catWidth = cats.Max(Function(c) TextRenderer.MeasureText(g, c, font).Width)
            Dim valWidth = valueLabels.Max(Function(t) TextRenderer.MeasureText(g, t, font).Width)
            Dim lineH = font.Height
            Dim area As Rectangle
            If horizontalBars Then
                Dim left = Math.Min(catWidth + 8, plot.Width \ 2)
                area = New Rectangle(plot.X + left, plot.Y + 4, plot.Width - left - valWidth \ 2 - 4, plot.Height - lineH - 10)
            Else
                area = New Rectangle(plot.X + valWidth + 8, plot.Y + 4, plot.Width - valWidth - 16, plot.Height - lineH - 10)
            End If
            If area.Width < 10 OrElse area.Height < 10 Then Return
            Dim valueToPix As Func(Of Double, Single) = Function(x) If(horizontalBars,
                CSng(area.X + (x - vmin) / (vmax - vmin) * area.Width),
                CSng(area.Bottom - (x - vmin) / (vmax - vmin) * area.Height))
            Dim slot = If(horizontalBars, area.Height, area.Width) / CDbl(cats.Count)
            ' grid and value axis
            Using gridPen As New Pen(Color.FromArgb(225, 225, 225))
                Dim k = 0
                v = vmin
                While v <= vmax + stepV / 2
                    Dim p = valueToPix(v)
                    Dim t = valueLabels(Math.Min(k, valueLabels.Count - 1))
                    Dim ts = TextRenderer.MeasureText(g, t, font)
                    If horizontalBars Then
                        If _area.ShowGrid Then g.DrawLine(gridPen, p, area.Y, p, area.Bottom)
                        TextRenderer.DrawText(g, t, font, New Point(CInt(p - ts.Width / 2), area.Bottom + 4), valAxisColor)
                    Else
                        If _area.ShowGrid Then g.DrawLine(gridPen, area.X, p, area.Right, p)
                        TextRenderer.DrawText(g, t, font, New Point(area.X - ts.Width - 4, CInt(p - ts.Height / 2)), valAxisColor)
                    End If
                    v += stepV
                    k += 1
                End While
            End Using
            ' category labels
            For i = 0 To cats.Count - 1
                Dim center = (i + 0.5) * slot
                If horizontalBars Then
                    Dim r As New Rectangle(plot.X, CInt(area.Y + center - slot / 2), area.X - plot.X - 4, CInt(slot))
                    TextRenderer.DrawText(g, cats(i), font, r, catAxisColor, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
                Else
                    Dim r As New Rectangle(CInt(area.X + center - slot / 2), area.Bottom + 2, CInt(slot), lineH + 4)
                    TextRenderer.DrawText(g, cats(i), font, r, catAxisColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.Top Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
                End If
            Next
            g.DrawLine(Pens.Gray, area.X, area.Bottom, area.Right, area.Bottom)
            g.DrawLine(Pens.Gray, area.X, area.Y, area.X, area.Bottom)
            Dim zero = valueToPix(Math.Max(vmin, 0))
            ' bars: within a category the bar series having a point there share the slot
            Dim bars = data.Where(Function(kv) TypeOf kv.Key Is BarSeries).ToList()
            For i = 0 To cats.Count - 1
                Dim cat = cats(i)
                Dim here = bars.Where(Function(kv) kv.Value.Any(Function(p) CategoryText(p.Category) = cat)).ToList()
                If here.Count = 0 Then Continue For
                Dim inner = slot * 0.7, w = inner / here.Count
                For j = 0 To here.Count - 1
                    Dim s = here(j).Key
                    Dim pt = here(j).Value.First(Function(p) CategoryText(p.Category) = cat)
                    Dim colr = If(s.BackColor.IsEmpty, SeriesColors(data.FindIndex(Function(x) x.Key Is s) Mod SeriesColors.Length), s.BackColor)
                    Dim a = valueToPix(pt.Value)
                    Dim off = i * slot + slot * 0.15 + j * w
                    Dim r As RectangleF
                    If horizontalBars Then
                        r = New RectangleF(Math.Min(a, zero), CSng(area.Y + off), Math.Abs(a - zero), CSng(w))
                    Else
                        r = New RectangleF(CSng(area.X + off), Math.Min(a, zero), CSng(w), Math.Abs(a - zero))
                    End If
                    Using b As New SolidBrush(colr)
                        g.FillRectangle(b, r)
                    End Using
                    If s.ShowLabels Then
                        Dim t = s.FormatLabel(pt)
                        Dim ts = TextRenderer.MeasureText(g, t, font)
                        Dim lp = If(horizontalBars, New Point(CInt(r.Right + 3), CInt(r.Y + (r.Height - ts.Height) / 2)), New Point(CInt(r.X + (r.Width - ts.Width) / 2), CInt(r.Y - ts.Height - 1)))
                        TextRenderer.DrawText(g, t, font, lp, s.ForeColor)
                    End If
                Next
            Next
            ' lines and areas
            For idx = 0 To data.Count - 1
                Dim s = data(idx).Key
                If Not TypeOf s Is LineSeries Then Continue For
                Dim colr = If(s.BorderColor.IsEmpty, If(s.BackColor.IsEmpty, SeriesColors(idx Mod SeriesColors.Length), s.BackColor), s.BorderColor)
                Dim pts As New List(Of PointF)
                For Each p In data(idx).Value
                    Dim ci = cats.IndexOf(CategoryText(p.Category))
                    Dim c = CSng((ci + 0.5) * slot)
                    Dim a = valueToPix(p.Value)
                    pts.Add(If(horizontalBars, New PointF(a, area.Y + c), New PointF(area.X + c, a)))
                Next
                If pts.Count = 0 Then Continue For
                If TypeOf s Is AreaSeries AndAlso pts.Count > 1 Then
                    Dim poly As New List(Of PointF)(pts)
                    If horizontalBars Then
                        poly.Add(New PointF(zero, pts.Last().Y))
                        poly.Insert(0, New PointF(zero, pts.First().Y))
                    Else
                        poly.Add(New PointF(pts.Last().X, zero))
                        poly.Insert(0, New PointF(pts.First().X, zero))
                    End If
                    Using b As New SolidBrush(Color.FromArgb(90, If(s.BackColor.IsEmpty, colr, s.BackColor)))
                        g.FillPolygon(b, poly.ToArray())
                    End Using
                End If
                Using p As New Pen(colr, Math.Max(1.5F, s.BorderWidth))
                    If pts.Count > 1 Then g.DrawLines(p, pts.ToArray())
                End Using
                Dim ls = CType(s, LineSeries)
                For k = 0 To pts.Count - 1
                    If ls.ShowPoints Then
                        Using b As New SolidBrush(colr)
                            g.FillEllipse(b, pts(k).X - 3, pts(k).Y - 3, 6, 6)
                        End Using
                    End If
                    If s.ShowLabels Then TextRenderer.DrawText(g, s.FormatLabel(data(idx).Value(k)), font, New Point(CInt(pts(k).X + 3), CInt(pts(k).Y - lineH - 2)), s.ForeColor)
                Next
            Next
            If ShowLegend Then
                Dim y = plot.Y + 4
                For idx = 0 To data.Count - 1
                    Dim s = data(idx).Key
                    If Not s.IsVisibleInLegend Then Continue For
                    Dim title = If(s.LegendTitle, s.Name)
                    If String.IsNullOrEmpty(title) Then Continue For
                    Dim ts = TextRenderer.MeasureText(g, title, font)
                    Dim x = plot.Right - ts.Width - 16
                    Using b As New SolidBrush(If(s.BackColor.IsEmpty, SeriesColors(idx Mod SeriesColors.Length), s.BackColor))
                        g.FillRectangle(b, x, y + 3, 10, 10)
                    End Using
                    TextRenderer.DrawText(g, title, font, New Point(x + 14, y), ForeColor)
                    y += ts.Height + 2
                Next
            End If
        End Sub
    End Class

End Namespace
