' Stands in for Telerik UI for WinForms: a replacement built on Windows Forms.
' RadChartView with its areas, axes, series (pie, bar, line, area) and controllers. A series reads
' its points from its DataSource (ValueMember gives the value, CategoryMember or DisplayMember the
' category / label); the control draws them plainly with GDI+.
Imports System.Drawing.Drawing2D
Imports Telerik.WinControls

Namespace Global.Telerik.Charting
    Public Enum AxisType
        First
        Second
    End Enum
End Namespace

Namespace Global.Telerik.WinControls.UI

    Public Enum ChartAreaType
        Cartesian
        Pie
    End Enum

    Public Enum PieLabelModes
        Radial
        Horizontal
    End Enum

    Public Enum TitlePosition
        Top
        Bottom
    End Enum

    Friend Class ChartPoint
        Public Value As Double
        Public Category As String
        Public Label As Object
    End Class

    Public Class Axis
        Public Property AxisType As Telerik.Charting.AxisType
        ' Colour of the axis labels.
        Public Property ForeColor As Color = Color.Black
    End Class
    Public Class CategoricalAxis
        Inherits Axis
    End Class
    Public Class LinearAxis
        Inherits Axis
    End Class

    Public Class ChartSeries
        ''' <summary>
        ''' Setting DataSource or any member name here does not repaint the chart, unlike Telerik,
        ''' which rebinds the series when they change. The points are read again from DataSource on
        ''' every paint, so a change shows only at the next repaint.
        ''' </summary>
        Public Property DataSource As Object
        Public Property ValueMember As String = ""
        Public Property DisplayMember As String = ""
        Friend CategoryMember As String = ""
        Public Property ShowLabels As Boolean
        ' Either a composite format ("{0:#,##0}") or a plain one ("N0").
        Public Property LabelFormat As String = ""
        Public Property ForeColor As Color = Color.Black
        Public Property SmoothingMode As SmoothingMode = SmoothingMode.AntiAlias
        Public Property DrawLinesToLabels As Boolean
        Public Property SyncLinesToLabelsColor As Boolean

        ' One point per item of the DataSource (a single object counts as one item).
        Friend Function Points() As List(Of ChartPoint)
            Dim list As New List(Of ChartPoint)
            If DataSource Is Nothing Then Return list
            For Each item In ItemsOf(DataSource)
                Dim v = ReadMember(item, ValueMember)
                Dim d As Double
                If v Is Nothing OrElse Not Double.TryParse(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d) Then Continue For
                Dim cat = ReadMember(item, If(CategoryMember <> "", CategoryMember, DisplayMember))
                list.Add(New ChartPoint() With {.Value = d, .Category = If(cat Is Nothing, "", If(TypeOf cat Is Date, CDate(cat).ToString("d"), cat.ToString())),
                                                .Label = If(DisplayMember <> "", ReadMember(item, DisplayMember), Nothing)})
            Next
            Return list
        End Function
        Friend Function FormatLabel(value As Double) As String
            Try
                If LabelFormat.Contains("{") Then Return String.Format(LabelFormat, value)
                If LabelFormat <> "" Then Return value.ToString(LabelFormat)
            Catch ex As FormatException
            End Try
            Return value.ToString("#,##0.##")
        End Function
    End Class

    Public Class CartesianSeries
        Inherits ChartSeries
        Public Property HorizontalAxis As Axis
        Public Property VerticalAxis As Axis
    End Class

    Public Class BarSeries
        Inherits CartesianSeries
        Public Sub New(valueMember As String, categoryMember As String)
            Me.ValueMember = valueMember
            Me.CategoryMember = categoryMember
        End Sub
    End Class
    Public Class LineSeries
        Inherits CartesianSeries
    End Class
    Public Class AreaSeries
        Inherits LineSeries
    End Class

    ' Slices sized by ValueMember, labelled by DisplayMember.
    Public Class PieSeries
        Inherits ChartSeries
        ''' <summary>
        ''' The drawing never reads LabelMode and always writes pie labels level, outside the slice.
        ''' In Telerik this setting chooses how the pie labels are placed.
        ''' </summary>
        Public Property LabelMode As PieLabelModes = PieLabelModes.Radial
    End Class

    Public Class ChartSeriesCollection
        Inherits System.Collections.ObjectModel.Collection(Of ChartSeries)
        Private ReadOnly _owner As RadChartView
        Friend Sub New(owner As RadChartView)
            _owner = owner
        End Sub
        ''' <summary>
        ''' Only adding and clearing repaint the chart. Removing or replacing a series leaves the
        ''' old drawing until something else invalidates the control, whereas Telerik's chart
        ''' updates itself.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, item As ChartSeries)
            MyBase.InsertItem(index, item)
            _owner.Invalidate()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _owner.Invalidate()
        End Sub
    End Class

    ' Controllers add interaction; the labels drawn here are already placed apart.
    Public Class ChartViewController
    End Class
    Public Class SmartLabelsController
        Inherits ChartViewController
    End Class

    Public Class ChartArea
    End Class
    Public Class CartesianArea
        Inherits ChartArea
        ' Horizontal lays the bars along the X axis with the categories up the Y axis.
        Public Property Orientation As Orientation = Orientation.Vertical
    End Class
    Friend Class PieArea
        Inherits ChartArea
    End Class

    Public Class ChartTitleElement
        Inherits RadItem
    End Class

    Public Class RadChartElement
        Inherits RadItem
        Friend Sub New()
            TitleElement.TextAlignment = ContentAlignment.MiddleCenter
        End Sub
        Public ReadOnly Property TitleElement As New ChartTitleElement()
        Public Property TitlePosition As TitlePosition = TitlePosition.Top
    End Class

    Public Class RadChartView
        Inherits RadControl
        Private _area As ChartArea = New CartesianArea()
        Private _showTitle As Boolean
        Private Shared ReadOnly SeriesColors As Color() = {
            Color.FromArgb(27, 157, 222), Color.FromArgb(142, 196, 65), Color.FromArgb(255, 135, 0), Color.FromArgb(209, 36, 51),
            Color.FromArgb(126, 81, 161), Color.FromArgb(0, 172, 156), Color.FromArgb(243, 196, 0), Color.FromArgb(107, 114, 128),
            Color.FromArgb(236, 96, 160), Color.FromArgb(64, 95, 176)}

        Public Sub New()
            Series = New ChartSeriesCollection(Me)
            RootElement.Children.Add(ChartElement)
            BackColor = Color.White
            Size = New Size(400, 300)
        End Sub
        Public ReadOnly Property ChartElement As New RadChartElement()
        Public ReadOnly Property Series As ChartSeriesCollection
        ''' <summary>
        ''' Nothing reads this list, so an added controller changes nothing. In Telerik, each
        ''' controller adds its interaction to the chart.
        ''' </summary>
        Public ReadOnly Property Controllers As New List(Of ChartViewController)
        Public Property AreaType As ChartAreaType
            Get
                Return If(TypeOf _area Is PieArea, ChartAreaType.Pie, ChartAreaType.Cartesian)
            End Get
            Set(v As ChartAreaType)
                If v <> AreaType Then _area = If(v = ChartAreaType.Pie, CType(New PieArea(), ChartArea), New CartesianArea())
                Invalidate()
            End Set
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
                Return ChartElement.TitleElement.Text
            End Get
            Set(v As String)
                ChartElement.TitleElement.Text = v
                Invalidate()
            End Set
        End Property
        ' The series carry their own data sources.
        Public Property DataSource As Object
        Public Overrides Sub Refresh()
            Invalidate()
            MyBase.Refresh()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Using b As New SolidBrush(BackColor)
                g.FillRectangle(b, ClientRectangle)
            End Using
            Dim plot = Rectangle.Inflate(ClientRectangle, -8, -8)
            If _showTitle AndAlso Not String.IsNullOrEmpty(Title) Then
                Using tf As New Font(Font.FontFamily, Font.Size + 2, FontStyle.Bold)
                    Dim th = MeasureText(Title, tf).Height + 4
                    Dim tr = If(ChartElement.TitlePosition = TitlePosition.Bottom, New Rectangle(plot.X, plot.Bottom - th, plot.Width, th), New Rectangle(plot.X, plot.Y, plot.Width, th))
                    If ChartElement.TitlePosition = TitlePosition.Top Then plot.Y += th
                    plot.Height -= th
                    TextRenderer.DrawText(g, Title, tf, tr, ForeColor, Flags(ChartElement.TitleElement.TextAlignment, False))
                End Using
            End If
            If Series.Count = 0 OrElse plot.Width < 20 OrElse plot.Height < 20 Then Return
            If TypeOf _area Is PieArea Then DrawPie(g, plot, Series(0)) Else DrawCartesian(g, plot, Series.OfType(Of CartesianSeries)().ToList())
        End Sub

        Private Sub DrawPie(g As Graphics, plot As Rectangle, s As ChartSeries)
            Dim pts = s.Points().Where(Function(p) p.Value > 0).ToList()
            Dim total = pts.Sum(Function(p) p.Value)
            If total <= 0 Then Return
            Dim labelSpace = If(s.ShowLabels, Math.Min(plot.Width \ 4, 140), 0)
            Dim d = CInt(Math.Min(plot.Width - labelSpace * 2, plot.Height - 30) * 0.9)
            If d < 10 Then d = Math.Max(10, Math.Min(plot.Width, plot.Height) - 10)
            Dim circle As New Rectangle(plot.X + (plot.Width - d) \ 2, plot.Y + (plot.Height - d) \ 2, d, d)
            Dim start As Single = -90
            g.SmoothingMode = s.SmoothingMode
            For i = 0 To pts.Count - 1
                Dim sweep = CSng(360.0 * pts(i).Value / total)
                Dim col = SeriesColors(i Mod SeriesColors.Length)
                Using b As New SolidBrush(col)
                    g.FillPie(b, circle, start, sweep)
                End Using
                g.DrawPie(Pens.White, circle, start, sweep)
                If s.ShowLabels Then
                    ' Labels sit outside the slice, joined to it by a line when asked.
                    Dim mid = (start + sweep / 2) * Math.PI / 180
                    Dim cx = circle.X + d / 2.0, cy = circle.Y + d / 2.0
                    Dim edge As New PointF(CSng(cx + Math.Cos(mid) * d / 2), CSng(cy + Math.Sin(mid) * d / 2))
                    Dim outer As New PointF(CSng(cx + Math.Cos(mid) * (d / 2 + 14)), CSng(cy + Math.Sin(mid) * (d / 2 + 14)))
                    Dim label = If(pts(i).Label IsNot Nothing, pts(i).Label.ToString(), s.FormatLabel(pts(i).Value))
                    Dim sz = MeasureText(label, Font)
                    Dim right = Math.Cos(mid) >= 0
                    Dim lr As New Rectangle(CInt(If(right, outer.X + 4, outer.X - 4 - sz.Width)), CInt(outer.Y - sz.Height / 2), sz.Width, sz.Height)
                    If s.DrawLinesToLabels Then
                        Using p As New Pen(If(s.SyncLinesToLabelsColor, col, Color.Gray))
                            g.DrawLine(p, edge, outer)
                            g.DrawLine(p, outer, New PointF(If(right, outer.X + 4, outer.X - 4), outer.Y))
                        End Using
                    End If
                    TextRenderer.DrawText(g, label, Font, lr, s.ForeColor, TextFormatFlags.NoPrefix)
                End If
                start += sweep
            Next
        End Sub

        Private Shared Function NiceStep(range As Double) As Double
            Dim raw = range / 5
            Dim mag = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            Dim n = raw / mag
            Return If(n <= 1, 1, If(n <= 2, 2, If(n <= 5, 5, 10))) * mag
        End Function

        ' Bars, lines and areas over shared categories, with a value axis from zero.
        Private Sub DrawCartesian(g As Graphics, plot As Rectangle, series As List(Of CartesianSeries))
            Dim data = series.Select(Function(s) New KeyValuePair(Of CartesianSeries, List(Of ChartPoint))(s, s.Points())).ToList()
            Dim cats = data.SelectMany(Function(kv) kv.Value.Select(Function(p) p.Category)).Distinct().ToList()
            If cats.Count = 0 Then Return
            Dim horizontal = CType(_area, CartesianArea).Orientation = Orientation.Horizontal
            ' Horizontal bars list the first category at the bottom.
            If horizontal Then cats.Reverse()
            Dim values = data.SelectMany(Function(kv) kv.Value.Select(Function(p) p.Value)).ToList()
            Dim vmin = Math.Min(0, values.Min()), vmax = Math.Max(0, values.Max())
            If vmax <= vmin Then vmax = vmin + 1
            Dim stepV = NiceStep(vmax - vmin)
            vmax = Math.Ceiling(vmax / stepV) * stepV
            vmin = Math.Floor(vmin / stepV) * stepV
            Dim catColor = Color.Black, valColor = Color.Black
            For Each s In series
                Dim ca = If(horizontal, s.VerticalAxis, s.HorizontalAxis), va = If(horizontal, s.HorizontalAxis, s.VerticalAxis)
                If ca IsNot Nothing Then catColor = ca.ForeColor
                If va IsNot Nothing Then valColor = va.ForeColor
            Next
            Dim ticks As New List(Of Double)
            Dim v = vmin
            While v <= vmax + stepV / 2
                ticks.Add(v)
                v += stepV
            End While
            Dim catWidth = cats.Max(Function(c) MeasureText(c, Font).Width)
            Dim valWidth = ticks.Max(Function(t) MeasureText(t.ToString("#,##0.##"), Font).Width)
            Dim lineH = Font.Height
            Dim left = If(horizontal, Math.Min(catWidth + 8, plot.Width \ 2), valWidth + 8)
            Dim area As New Rectangle(plot.X + left, plot.Y + 4, plot.Width - left - If(horizontal, valWidth \ 2 + 4, 8), plot.Height - lineH - 10)
            If area.Width < 10 OrElse area.Height < 10 Then Return
            Dim toPix As Func(Of Double, Single) = Function(x) If(horizontal, CSng(area.X + (x - vmin) / (vmax - vmin) * area.Width), CSng(area.Bottom - (x - vmin) / (vmax - vmin) * area.Height))
            Dim slot = If(horizontal, area.Height, area.Width) / CDbl(cats.Count)
            Using gridPen As New Pen(Color.FromArgb(225, 225, 225))
                For Each t In ticks
                    Dim p = toPix(t)
                    Dim txt = t.ToString("#,##0.##")
                    Dim ts = MeasureText(txt, Font)
                    If horizontal Then
                        g.DrawLine(gridPen, p, area.Y, p, area.Bottom)
                        TextRenderer.DrawText(g, txt, Font, New Point(CInt(p - ts.Width / 2), area.Bottom + 4), valColor)
                    Else
                        g.DrawLine(gridPen, area.X, p, area.Right, p)
                        TextRenderer.DrawText(g, txt, Font, New Point(area.X - ts.Width - 4, CInt(p - ts.Height / 2)), valColor)
                    End If
                Next
            End Using
            For i = 0 To cats.Count - 1
                Dim r = If(horizontal, New Rectangle(plot.X, CInt(area.Y + i * slot), area.X - plot.X - 4, CInt(slot)),
                                       New Rectangle(CInt(area.X + i * slot), area.Bottom + 2, CInt(slot), lineH + 4))
                TextRenderer.DrawText(g, cats(i), Font, r, catColor, TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis Or
                                      If(horizontal, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter, TextFormatFlags.HorizontalCenter))
            Next
            g.DrawLine(Pens.Gray, area.X, area.Bottom, area.Right, area.Bottom)
            g.DrawLine(Pens.Gray, area.X, area.Y, area.X, area.Bottom)
            Dim zero = toPix(Math.Max(vmin, 0))
            ' Within a category the bar series having a point there share the slot.
            Dim bars = data.Where(Function(kv) TypeOf kv.Key Is BarSeries).ToList()
            For i = 0 To cats.Count - 1
                Dim cat = cats(i)
                Dim here = bars.Where(Function(kv) kv.Value.Any(Function(p) p.Category = cat)).ToList()
                For j = 0 To here.Count - 1
                    Dim s = here(j).Key
                    Dim pt = here(j).Value.First(Function(p) p.Category = cat)
                    Dim a = toPix(pt.Value)
                    Dim w = slot * 0.7 / here.Count
                    Dim off = CSng(i * slot + slot * 0.15 + j * w)
                    Dim r = If(horizontal, New RectangleF(Math.Min(a, zero), area.Y + off, Math.Abs(a - zero), CSng(w)),
                                           New RectangleF(area.X + off, Math.Min(a, zero), CSng(w), Math.Abs(a - zero)))
                    Using b As New SolidBrush(SeriesColors(data.FindIndex(Function(x) x.Key Is s) Mod SeriesColors.Length))
                        g.FillRectangle(b, r)
                    End Using
                    If s.ShowLabels Then
                        Dim t = s.FormatLabel(pt.Value)
                        Dim ts = MeasureText(t, Font)
                        TextRenderer.DrawText(g, t, Font, If(horizontal, New Point(CInt(r.Right + 3), CInt(r.Y + (r.Height - ts.Height) / 2)),
                                                             New Point(CInt(r.X + (r.Width - ts.Width) / 2), CInt(r.Y - ts.Height - 1))), s.ForeColor)
                    End If
                Next
            Next
            For idx = 0 To data.Count - 1
                Dim s = data(idx).Key
                If Not TypeOf s Is LineSeries Then Continue For
                Dim colr = SeriesColors(idx Mod SeriesColors.Length)
                Dim pts = data(idx).Value.Select(Function(p)
                                                     Dim c = CSng((cats.IndexOf(p.Category) + 0.5) * slot)
                                                     Return If(horizontal, New PointF(toPix(p.Value), area.Y + c), New PointF(area.X + c, toPix(p.Value)))
                                                 End Function).ToList()
                If pts.Count > 1 AndAlso TypeOf s Is AreaSeries Then
                    Dim poly As New List(Of PointF)(pts)
                    poly.Add(If(horizontal, New PointF(zero, pts.Last().Y), New PointF(pts.Last().X, zero)))
                    poly.Add(If(horizontal, New PointF(zero, pts.First().Y), New PointF(pts.First().X, zero)))
                    Using b As New SolidBrush(Color.FromArgb(90, colr))
                        g.FillPolygon(b, poly.ToArray())
                    End Using
                End If
                Using p As New Pen(colr, 2), b As New SolidBrush(colr)
                    If pts.Count > 1 Then g.DrawLines(p, pts.ToArray())
                    For k = 0 To pts.Count - 1
                        g.FillEllipse(b, pts(k).X - 3, pts(k).Y - 3, 6, 6)
                        If s.ShowLabels Then TextRenderer.DrawText(g, s.FormatLabel(data(idx).Value(k).Value), Font, New Point(CInt(pts(k).X + 3), CInt(pts(k).Y - lineH - 2)), s.ForeColor)
                    Next
                End Using
            Next
        End Sub
    End Class

End Namespace
