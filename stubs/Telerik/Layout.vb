' Stands in for Telerik UI for WinForms: a replacement built on Windows Forms.
' This file holds the layout containers: SplitPanel / RadSplitContainer (panels laid out along
' the orientation with draggable splitters), RadPageView with RadPageViewPage (a painted tab
' strip), and the docking classes RadDock, ToolWindow, ToolTabStrip, DocumentTabStrip and
' DocumentContainer. RadDock is the MDI area: a RadForm whose MdiParent is a form holding a
' RadDock is shown as a closable document tab inside it.
Imports System.ComponentModel
Imports Telerik.WinControls
Imports Telerik.WinControls.UI.Docking

Namespace Global.Telerik.WinControls.UI

    ' Read by the containing RadSplitContainer each time it lays its panels out.
    Public Class SplitPanelSizeInfo
        ' Share of the container added to (or taken from) the panel's even share.
        Public Property AutoSizeScale As SizeF
        ' Pixels added to the panel's share; dragging a splitter changes it.
        Public Property SplitterCorrection As Size
        Public Property SizeMode As SplitPanelSizeMode = SplitPanelSizeMode.Auto
        Public Property AbsoluteSize As Size
    End Class

    Public Class SplitPanel
        Inherits RadControl
        Public Sub New()
            SetStyle(ControlStyles.ContainerControl, True)
        End Sub
        Public ReadOnly Property SizeInfo As New SplitPanelSizeInfo()
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Using b As New SolidBrush(BackColor)
                e.Graphics.FillRectangle(b, ClientRectangle)
            End Using
        End Sub
    End Class

    ' Lays its panels side by side (Orientation.Vertical) or stacked (Horizontal). Absolute
    ' panels keep AbsoluteSize, Fill panels take what is left, Auto panels share the rest.
    Public Class RadSplitContainer
        Inherits SplitPanel
        Private _orientation As Orientation = Orientation.Vertical
        Private _splitter As Integer = 4
        Private _drag As Integer = -1
        Private _dragStart As Point
        Private ReadOnly _bars As New List(Of Rectangle)
        Public Property Orientation As Orientation
            Get
                Return _orientation
            End Get
            Set(v As Orientation)
                _orientation = v
                PerformLayout()
            End Set
        End Property
        Public Property SplitterWidth As Integer
            Get
                Return _splitter
            End Get
            Set(v As Integer)
                _splitter = Math.Max(0, v)
                PerformLayout()
            End Set
        End Property
        Private Function Panels() As List(Of Control)
            ' Empty tool strips take no room.
            Return Controls.Cast(Of Control)().Where(Function(c) c.Visible AndAlso
                Not (TypeOf c Is ToolTabStrip AndAlso CType(c, DockTabStrip).Windows.Count = 0)).ToList()
        End Function
        Private Shared Function Info(c As Control) As SplitPanelSizeInfo
            Dim sp = TryCast(c, SplitPanel)
            Return If(sp Is Nothing, Nothing, sp.SizeInfo)
        End Function
        Private Shared Function ModeOf(c As Control) As SplitPanelSizeMode
            Dim i = Info(c)
            Return If(i Is Nothing, SplitPanelSizeMode.Auto, i.SizeMode)
        End Function
        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            Dim ps = Panels()
            _bars.Clear()
            If ps.Count = 0 Then Return
            Dim hz = (_orientation = Orientation.Vertical)
            Dim client = DisplayRectangle
            Dim total = Math.Max(0, If(hz, client.Width, client.Height) - _splitter * (ps.Count - 1))
            Dim len(ps.Count - 1) As Integer
            Dim remaining = total
            For i = 0 To ps.Count - 1
                If ModeOf(ps(i)) = SplitPanelSizeMode.Absolute Then
                    len(i) = Math.Min(remaining, If(hz, Info(ps(i)).AbsoluteSize.Width, Info(ps(i)).AbsoluteSize.Height))
                    remaining -= len(i)
                End If
            Next
            Dim fills = ps.Where(Function(p) ModeOf(p) = SplitPanelSizeMode.Fill).Count()
            Dim autos = ps.Where(Function(p) ModeOf(p) = SplitPanelSizeMode.Auto).Count()
            ' A panel whose SizeMode is Relative is never given a length in any branch below, so
            ' it is laid out zero wide or high. Telerik instead sizes it by the share in its
            ' SizeInfo.RelativeRatio.
            If fills > 0 Then
                ' Auto panels keep their own length; fill panels share what is left.
                For i = 0 To ps.Count - 1
                    If ModeOf(ps(i)) = SplitPanelSizeMode.Auto Then
                        len(i) = Math.Min(remaining, If(hz, ps(i).Width, ps(i).Height))
                        remaining -= len(i)
                    End If
                Next
                For i = 0 To ps.Count - 1
                    If ModeOf(ps(i)) = SplitPanelSizeMode.Fill Then len(i) = remaining \ fills
                Next
            ElseIf autos > 0 Then
                Dim sum = 0, last = -1
                For i = 0 To ps.Count - 1
                    If ModeOf(ps(i)) <> SplitPanelSizeMode.Auto Then Continue For
                    Dim inf = Info(ps(i))
                    Dim scale = If(inf Is Nothing, 0.0F, If(hz, inf.AutoSizeScale.Width, inf.AutoSizeScale.Height))
                    Dim corr = If(inf Is Nothing, 0, If(hz, inf.SplitterCorrection.Width, inf.SplitterCorrection.Height))
                    len(i) = Math.Max(0, CInt(remaining / autos + scale * remaining + corr))
                    sum += len(i)
                    last = i
                Next
                ' Rounding and corrections are settled on the last auto panel.
                len(last) = Math.Max(0, len(last) + remaining - sum)
            End If
            Dim pos = If(hz, client.X, client.Y)
            For i = 0 To ps.Count - 1
                If hz Then ps(i).SetBounds(pos, client.Y, len(i), client.Height) Else ps(i).SetBounds(client.X, pos, client.Width, len(i))
                pos += len(i)
                If i < ps.Count - 1 Then
                    _bars.Add(If(hz, New Rectangle(pos, client.Y, _splitter, client.Height), New Rectangle(client.X, pos, client.Width, _splitter)))
                    pos += _splitter
                End If
            Next
        End Sub
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            e.Control.Dock = DockStyle.None
            PerformLayout()
        End Sub
        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Visible Then PerformLayout()
        End Sub
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _drag >= 0 Then
                Dim delta = If(_orientation = Orientation.Vertical, e.X - _dragStart.X, e.Y - _dragStart.Y)
                If delta <> 0 Then MoveSplitter(_drag, delta)
                _dragStart = e.Location
                Return
            End If
            Dim over = _bars.Any(Function(b) b.Contains(e.Location))
            Cursor = If(over, If(_orientation = Orientation.Vertical, Cursors.VSplit, Cursors.HSplit), Cursors.Default)
        End Sub
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            _drag = _bars.FindIndex(Function(b) b.Contains(e.Location))
            _dragStart = e.Location
            Capture = _drag >= 0
        End Sub
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            _drag = -1
            Capture = False
        End Sub
        Private Sub MoveSplitter(index As Integer, delta As Integer)
            Dim ps = Panels()
            If index + 1 >= ps.Count Then Return
            Dim hz = (_orientation = Orientation.Vertical)
            Dim lenA = If(hz, ps(index).Width, ps(index).Height), lenB = If(hz, ps(index + 1).Width, ps(index + 1).Height)
            delta = Math.Max(-lenA + 10, Math.Min(lenB - 10, delta))
            Adjust(Info(ps(index)), delta, hz)
            Adjust(Info(ps(index + 1)), -delta, hz)
            PerformLayout()
        End Sub
        Private Shared Sub Adjust(inf As SplitPanelSizeInfo, delta As Integer, hz As Boolean)
            If inf Is Nothing Then Return
            Dim d = If(hz, New Size(delta, 0), New Size(0, delta))
            If inf.SizeMode = SplitPanelSizeMode.Absolute Then inf.AbsoluteSize += d Else inf.SplitterCorrection += d
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each b In _bars
                e.Graphics.FillRectangle(SystemBrushes.ControlLight, b)
            Next
        End Sub
    End Class

    ' Paints a row of tab headers over child panels and shows the selected one.
    Public MustInherit Class TabHost
        Inherits SplitPanel
        Protected Const HeaderHeight As Integer = 26
        Private ReadOnly _headers As New List(Of KeyValuePair(Of Control, Rectangle))
        Private _selected As Control
        Protected MustOverride Function IsTab(c As Control) As Boolean
        Protected Overridable ReadOnly Property ShowsCloseButtons As Boolean = False
        Protected Overridable Sub CloseTab(c As Control)
        End Sub
        Friend ReadOnly Property Tabs As List(Of Control)
            Get
                Return Controls.Cast(Of Control)().Where(AddressOf IsTab).ToList()
            End Get
        End Property
        Friend Property SelectedTab As Control
            Get
                Return _selected
            End Get
            Set(v As Control)
                _selected = v
                For Each t In Tabs
                    t.Visible = (t Is v)
                Next
                PerformLayout()
                Invalidate()
            End Set
        End Property
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If Not IsTab(e.Control) Then Return
            e.Control.Dock = DockStyle.None
            If _selected Is Nothing Then SelectedTab = e.Control Else e.Control.Visible = False
            PerformLayout()
        End Sub
        Protected Overrides Sub OnControlRemoved(e As ControlEventArgs)
            MyBase.OnControlRemoved(e)
            If e.Control Is _selected Then SelectedTab = Tabs.LastOrDefault()
            PerformLayout()
            Invalidate()
        End Sub
        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            _headers.Clear()
            Dim ts = Tabs
            Dim extra = If(ShowsCloseButtons, 18, 0)
            Dim widths = ts.Select(Function(t) MeasureText(t.Text, Font).Width + 20 + extra).ToList()
            ' Tabs shrink evenly when they do not fit.
            Dim sum = widths.Sum()
            If sum > Width - 4 - ts.Count AndAlso sum > 0 Then
                Dim scale = (Width - 4 - ts.Count) / CDbl(sum)
                widths = widths.Select(Function(w) Math.Max(30 + extra, CInt(w * scale))).ToList()
            End If
            Dim x = 2
            For i = 0 To ts.Count - 1
                _headers.Add(New KeyValuePair(Of Control, Rectangle)(ts(i), New Rectangle(x, 0, widths(i), HeaderHeight)))
                x += widths(i) + 1
            Next
            For Each t In ts
                t.Bounds = New Rectangle(0, HeaderHeight, Width, Math.Max(0, Height - HeaderHeight))
            Next
        End Sub
        Private Function CloseBox(r As Rectangle) As Rectangle
            Return New Rectangle(r.Right - 18, r.Y + 6, 14, 14)
        End Function
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.FillRectangle(SystemBrushes.Control, 0, 0, Width, HeaderHeight)
            For Each kv In _headers
                Dim sel = kv.Key Is _selected
                Dim r = kv.Value
                Using b As New SolidBrush(If(sel, Color.FromArgb(0, 122, 204), SystemColors.ControlLight))
                    g.FillRectangle(b, r)
                End Using
                Dim fore = If(sel, Color.White, ForeColor)
                If ShowsCloseButtons Then
                    Dim c = CloseBox(r)
                    Using p As New Pen(fore, 2)
                        g.DrawLine(p, c.X + 3, c.Y + 3, c.Right - 3, c.Bottom - 3)
                        g.DrawLine(p, c.Right - 3, c.Y + 3, c.X + 3, c.Bottom - 3)
                    End Using
                    r.Width -= 18
                End If
                TextRenderer.DrawText(g, kv.Key.Text, Font, r, fore, Flags(ContentAlignment.MiddleCenter, False))
            Next
        End Sub
        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each kv In _headers
                If Not kv.Value.Contains(e.Location) Then Continue For
                If ShowsCloseButtons AndAlso CloseBox(kv.Value).Contains(e.Location) Then CloseTab(kv.Key) Else SelectedTab = kv.Key
                Return
            Next
        End Sub
    End Class

    Public Class RadPageViewPage
        Inherits Panel
        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(v As String)
                MyBase.Text = v
                If Parent IsNot Nothing Then Parent.PerformLayout()
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property
    End Class

    Public Class RadPageView
        Inherits TabHost
        Protected Overrides Function IsTab(c As Control) As Boolean
            Return TypeOf c Is RadPageViewPage
        End Function
        Public Property SelectedPage As RadPageViewPage
            Get
                Return CType(SelectedTab, RadPageViewPage)
            End Get
            Set(v As RadPageViewPage)
                SelectedTab = v
            End Set
        End Property
    End Class

End Namespace

Namespace Global.Telerik.WinControls.UI.Docking

    Public Enum SplitPanelSizeMode
        Auto
        Absolute
        Relative
        Fill
    End Enum

    Public Class DockWindow
        Inherits Panel
        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(v As String)
                MyBase.Text = v
                If Parent IsNot Nothing Then Parent.PerformLayout()
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property
        ' The caption of a floating window; windows here stay docked.
        Public Property Caption As String
    End Class

    Public Class ToolWindow
        Inherits DockWindow
    End Class

    ' The document window that hosts a form shown through MdiParent.
    Friend Class HostWindow
        Inherits DockWindow
        Public ReadOnly Content As Form
        Public Sub New(hosted As Form)
            Content = hosted
            Text = hosted.Text
            Controls.Add(hosted)
        End Sub
    End Class

    Public Class DockTabStrip
        Inherits TabHost
        Public Sub New()
            SizeInfo.SizeMode = SplitPanelSizeMode.Absolute
            SizeInfo.AbsoluteSize = New Size(200, 200)
        End Sub
        Protected Overrides Function IsTab(c As Control) As Boolean
            Return TypeOf c Is DockWindow
        End Function
        Friend ReadOnly Property Windows As List(Of Control)
            Get
                Return Tabs
            End Get
        End Property
        Public Property SelectedIndex As Integer
            Get
                Return Tabs.IndexOf(SelectedTab)
            End Get
            Set(v As Integer)
                If v >= 0 AndAlso v < Tabs.Count Then SelectedTab = Tabs(v)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' This stub draws no caption bar and no close or auto-hide buttons, and its tabs have no close
    ''' box, unlike the tool strips of Telerik's RadDock.
    ''' </summary>
    Public Class ToolTabStrip
        Inherits DockTabStrip
    End Class

    ' Holds the documents; the × of a tab closes its form.
    Public Class DocumentTabStrip
        Inherits DockTabStrip
        Public Sub New()
            SizeInfo.SizeMode = SplitPanelSizeMode.Fill
        End Sub
        Protected Overrides ReadOnly Property ShowsCloseButtons As Boolean = True
        Protected Overrides Sub CloseTab(c As Control)
            Dim hw = TryCast(c, HostWindow)
            If hw IsNot Nothing Then hw.Content.Close() Else Controls.Remove(c)
        End Sub
    End Class

    Public Class DocumentContainer
        Inherits RadSplitContainer
        Public Sub New()
            SizeInfo.SizeMode = SplitPanelSizeMode.Fill
        End Sub
    End Class

    Public Class RadDock
        Inherits RadSplitContainer
        Private _main As DocumentContainer
        Public Property MainDocumentContainer As DocumentContainer
            Get
                Return If(_main, FindAll(Of DocumentContainer)(Me).FirstOrDefault())
            End Get
            Set(v As DocumentContainer)
                _main = v
            End Set
        End Property
        ' Forms are always taken in as documents through RadForm.MdiParent.
        Public Property AutoDetectMdiChildren As Boolean
        Public Property ActiveWindow As DockWindow
            Get
                ' Only the selected tab of the document strip is reported, so a tool window is
                ' never returned. In Telerik, ActiveWindow can also be a ToolWindow that has
                ' focus.
                Dim s = DocumentStrip()
                Return If(s Is Nothing, Nothing, TryCast(s.SelectedTab, DockWindow))
            End Get
            Set(v As DockWindow)
                Dim s = If(v Is Nothing, Nothing, TryCast(v.Parent, DockTabStrip))
                If s IsNot Nothing Then s.SelectedTab = v
            End Set
        End Property

        Friend Shared Function FindAll(Of T As Control)(root As Control) As List(Of T)
            Dim result As New List(Of T)
            For Each c As Control In root.Controls
                If TypeOf c Is T Then result.Add(CType(c, T))
                If Not TypeOf c Is Form Then result.AddRange(FindAll(Of T)(c))
            Next
            Return result
        End Function
        Friend Shared Function FindDock(host As Control) As RadDock
            Return FindAll(Of RadDock)(host).FirstOrDefault()
        End Function

        ' The strip that receives documents; one is created when the layout has none.
        Private Function DocumentStrip(Optional create As Boolean = False) As DocumentTabStrip
            Dim container = MainDocumentContainer
            Dim strip = FindAll(Of DocumentTabStrip)(If(CType(container, Control), Me)).FirstOrDefault()
            If strip Is Nothing AndAlso create Then
                If container Is Nothing Then
                    container = New DocumentContainer()
                    Controls.Add(container)
                    _main = container
                End If
                strip = New DocumentTabStrip()
                container.Controls.Add(strip)
            End If
            Return strip
        End Function

        Friend Sub AttachMdiChild(f As Form)
            Dim existing = FindAll(Of HostWindow)(Me).FirstOrDefault(Function(h) h.Content Is f)
            If existing IsNot Nothing Then
                ActiveWindow = existing
                Return
            End If
            f.TopLevel = False
            f.FormBorderStyle = FormBorderStyle.None
            f.Dock = DockStyle.Fill
            Dim hw As New HostWindow(f)
            AddHandler f.TextChanged, Sub(s, e) hw.Text = f.Text
            Dim detached = False
            Dim detach As EventHandler = Sub(s, e)
                                             If detached OrElse hw.Disposing OrElse hw.IsDisposed Then Return
                                             detached = True
                                             If hw.Controls.Contains(f) Then hw.Controls.Remove(f)
                                             If hw.Parent IsNot Nothing Then hw.Parent.Controls.Remove(hw)
                                             hw.Dispose()
                                         End Sub
            AddHandler f.FormClosed, Sub(s, e) detach(s, e)
            AddHandler f.Disposed, detach
            DocumentStrip(True).Controls.Add(hw)
            ActiveWindow = hw
        End Sub

        Public ReadOnly Property MdiChildren As Form()
            Get
                Return FindAll(Of HostWindow)(Me).Select(Function(h) h.Content).Where(Function(f) Not f.IsDisposed).ToArray()
            End Get
        End Property

        Public Sub ActivateMdiChild(form As Form)
            Dim hw = FindAll(Of HostWindow)(Me).FirstOrDefault(Function(h) h.Content Is form)
            If hw Is Nothing Then Return
            ActiveWindow = hw
            form.Focus()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            ' When the host form is also an MDI container, its MdiClient is hidden so the dock shows.
            Dim f = FindForm()
            If f IsNot Nothing AndAlso f.IsMdiContainer Then
                For Each c In f.Controls.OfType(Of MdiClient)()
                    c.Visible = False
                Next
            End If
        End Sub
    End Class

End Namespace
