' Stands in for Telerik UI for WinForms: a replacement built on Windows Forms.
' This file holds the layout containers: SplitPanel / RadSplitContainer (panels laid out along
' the orientation with draggable splitters), RadPageView with RadPageViewPage (a painted tab
' strip), and the docking classes RadDock, ToolWindow, DocumentWindow, ToolTabStrip,
' DocumentTabStrip and DocumentContainer. RadDock is the MDI area: a RadForm whose MdiParent is
' a form holding a RadDock is shown as a closable document tab inside it.
Imports System.ComponentModel
Imports Telerik.WinControls

Namespace Global.Telerik.WinControls.UI

    Public Class SplitPanelSizeInfo
        Private ReadOnly _owner As Control
        Private _scale As SizeF
        Private _corr As Size
        Private _mode As Docking.SplitPanelSizeMode = Docking.SplitPanelSizeMode.Auto
        Private _abs As Size
        Friend Sub New(owner As Control)
            _owner = owner
        End Sub
        Private Sub Changed()
            If _owner IsNot Nothing AndAlso _owner.Parent IsNot Nothing Then _owner.Parent.PerformLayout()
        End Sub
        Public Property AutoSizeScale As SizeF
            Get
                Return _scale
            End Get
            Set(v As SizeF)
                _scale = v
                Changed()
            End Set
        End Property
        Public Property SplitterCorrection As Size
            Get
                Return _corr
            End Get
            Set(v As Size)
                _corr = v
                Changed()
            End Set
        End Property
        Public Property SizeMode As Docking.SplitPanelSizeMode
            Get
                Return _mode
            End Get
            Set(v As Docking.SplitPanelSizeMode)
                _mode = v
                Changed()
            End Set
        End Property
        Public Property AbsoluteSize As Size
            Get
                Return _abs
            End Get
            Set(v As Size)
                _abs = v
                Changed()
            End Set
        End Property
        Public Property RelativeRatio As SizeF
        Public Property MinimumSize As Size
        Public Property MaximumSize As Size
        Public Property AutoSizeScaleFactor As SizeF
    End Class

    Public Class SplitPanelElement
        Inherits RadItem
        Public Sub New()
            BuildBoxTree(Me)
        End Sub
    End Class

    Public Class SplitPanel
        Inherits RadControl
        Private ReadOnly _size As SplitPanelSizeInfo
        Public Sub New()
            _size = New SplitPanelSizeInfo(Me)
            RootElement.Children.Add(New SplitPanelElement())
            SetStyle(ControlStyles.ContainerControl, True)
        End Sub
        Public ReadOnly Property SizeInfo As SplitPanelSizeInfo
            Get
                Return _size
            End Get
        End Property
        Public ReadOnly Property SplitPanelElement As SplitPanelElement
            Get
                Return CType(RootElement.GetChildAt(0), SplitPanelElement)
            End Get
        End Property
        Public Property Collapsed As Boolean
            Get
                Return Not Visible
            End Get
            Set(v As Boolean)
                Visible = Not v
            End Set
        End Property
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Using b As New SolidBrush(BackColor)
                e.Graphics.FillRectangle(b, ClientRectangle)
            End Using
        End Sub
    End Class

    Public Class RadSplitContainer
        Inherits SplitPanel
        Private _orientation As Orientation = Orientation.Vertical
        Private _splitter As Integer = 4
        Private _drag As Integer = -1
        Private _dragStart As Point
        Private ReadOnly _bars As New List(Of Rectangle)
        Public Event SplitterMoved As EventHandler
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
        Public Property UseSplitterButtons As Boolean
        Public Property EnableCollapsing As Boolean
        Public Property IsCleanUpTarget As Boolean
        Public ReadOnly Property SplitPanels As IList(Of SplitPanel)
            Get
                Return Panels().OfType(Of SplitPanel)().ToList()
            End Get
        End Property

        Private Function Panels() As List(Of Control)
            ' Controls are docked in reverse z-order by Windows Forms; the designer adds panels in
            ' display order, so the collection order is the layout order.
            Return Controls.Cast(Of Control)().Where(Function(c) c.Visible AndAlso
                Not (TypeOf c Is Docking.ToolTabStrip AndAlso CType(c, Docking.DockTabStrip).Windows.Count = 0)).ToList()
        End Function

        Private Shared Function Info(c As Control) As SplitPanelSizeInfo
            Dim sp = TryCast(c, SplitPanel)
            Return If(sp Is Nothing, Nothing, sp.SizeInfo)
        End Function

        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            Dim ps = Panels()
            _bars.Clear()
            If ps.Count = 0 Then Return
            Dim horizontalAxis = (_orientation = Orientation.Vertical)
            Dim client = DisplayRectangle
            Dim total = If(horizontalAxis, client.Width, client.Height) - _splitter * (ps.Count - 1)
            If total < 0 Then total = 0
            Dim lengths(ps.Count - 1) As Integer
            Dim fixedSum = 0, autoCount = 0, fillCount = 0
            For i = 0 To ps.Count - 1
                Dim inf = Info(ps(i))
                If inf IsNot Nothing AndAlso inf.SizeMode = Docking.SplitPanelSizeMode.Absolute Then
                    lengths(i) = If(horizontalAxis, inf.AbsoluteSize.Width, inf.AbsoluteSize.Height)
                    fixedSum += lengths(i)
                ElseIf inf IsNot Nothing AndAlso inf.SizeMode = Docking.SplitPanelSizeMode.Fill Then
                    fillCount += 1
                Else
                    autoCount += 1
                End If
            Next
            Dim remaining = Math.Max(0, total - fixedSum)
            If fillCount > 0 Then
                ' Auto panels keep their own length; fill panels share what is left.
                For i = 0 To ps.Count - 1
                    Dim inf = Info(ps(i))
                    If inf Is Nothing OrElse inf.SizeMode = Docking.SplitPanelSizeMode.Auto OrElse inf.SizeMode = Docking.SplitPanelSizeMode.Relative Then
                        lengths(i) = Math.Min(remaining, If(horizontalAxis, ps(i).Width, ps(i).Height))
                        remaining -= lengths(i)
                    End If
                Next
                For i = 0 To ps.Count - 1
                    Dim inf = Info(ps(i))
                    If inf IsNot Nothing AndAlso inf.SizeMode = Docking.SplitPanelSizeMode.Fill Then lengths(i) = remaining \ fillCount
                Next
            ElseIf autoCount > 0 Then
                Dim sum = 0
                Dim lastAuto = -1
                For i = 0 To ps.Count - 1
                    Dim inf = Info(ps(i))
                    If inf IsNot Nothing AndAlso inf.SizeMode = Docking.SplitPanelSizeMode.Absolute Then Continue For
                    Dim scale = If(inf Is Nothing, 0.0F, If(horizontalAxis, inf.AutoSizeScale.Width, inf.AutoSizeScale.Height))
                    Dim corr = If(inf Is Nothing, 0, If(horizontalAxis, inf.SplitterCorrection.Width, inf.SplitterCorrection.Height))
                    lengths(i) = Math.Max(0, CInt(remaining / autoCount + scale * remaining + corr))
                    sum += lengths(i)
                    lastAuto = i
                Next
                ' Rounding and corrections are settled on the last auto panel.
                If lastAuto >= 0 Then lengths(lastAuto) = Math.Max(0, lengths(lastAuto) + remaining - sum)
            End If
            Dim pos = If(horizontalAxis, client.X, client.Y)
            For i = 0 To ps.Count - 1
                If horizontalAxis Then
                    ps(i).SetBounds(pos, client.Y, lengths(i), client.Height)
                Else
                    ps(i).SetBounds(client.X, pos, client.Width, lengths(i))
                End If
                pos += lengths(i)
                If i < ps.Count - 1 Then
                    _bars.Add(If(horizontalAxis, New Rectangle(pos, client.Y, _splitter, client.Height), New Rectangle(client.X, pos, client.Width, _splitter)))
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
        Protected Overrides Sub OnControlRemoved(e As ControlEventArgs)
            MyBase.OnControlRemoved(e)
            PerformLayout()
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _drag >= 0 Then
                Dim delta = If(_orientation = Orientation.Vertical, e.X - _dragStart.X, e.Y - _dragStart.Y)
                If delta <> 0 Then
                    MoveSplitter(_drag, delta)
                    _dragStart = e.Location
                End If
                Return
            End If
            Dim over = _bars.Any(Function(b) b.Contains(e.Location))
            Cursor = If(over, If(_orientation = Orientation.Vertical, Cursors.VSplit, Cursors.HSplit), Cursors.Default)
        End Sub
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            For i = 0 To _bars.Count - 1
                If _bars(i).Contains(e.Location) Then
                    _drag = i
                    _dragStart = e.Location
                    Capture = True
                    Exit For
                End If
            Next
        End Sub
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If _drag >= 0 Then
                _drag = -1
                Capture = False
                RaiseEvent SplitterMoved(Me, EventArgs.Empty)
            End If
        End Sub
        Private Sub MoveSplitter(index As Integer, delta As Integer)
            Dim ps = Panels()
            If index + 1 >= ps.Count Then Return
            Dim a = Info(ps(index)), b = Info(ps(index + 1))
            Dim hz = (_orientation = Orientation.Vertical)
            Dim lenA = If(hz, ps(index).Width, ps(index).Height), lenB = If(hz, ps(index + 1).Width, ps(index + 1).Height)
            delta = Math.Max(-lenA + 10, Math.Min(lenB - 10, delta))
            Adjust(a, delta, hz)
            Adjust(b, -delta, hz)
            PerformLayout()
        End Sub
        Private Shared Sub Adjust(inf As SplitPanelSizeInfo, delta As Integer, hz As Boolean)
            If inf Is Nothing Then Return
            If inf.SizeMode = Docking.SplitPanelSizeMode.Absolute Then
                Dim s = inf.AbsoluteSize
                inf.AbsoluteSize = If(hz, New Size(s.Width + delta, s.Height), New Size(s.Width, s.Height + delta))
            Else
                Dim c = inf.SplitterCorrection
                inf.SplitterCorrection = If(hz, New Size(c.Width + delta, c.Height), New Size(c.Width, c.Height + delta))
            End If
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each b In _bars
                e.Graphics.FillRectangle(SystemBrushes.ControlLight, b)
            Next
        End Sub
    End Class

    ' ---------------------------------------------------------------- page view

    Public Enum TabStripAlignment
        [Default]
        Left
        Top
        Right
        Bottom
    End Enum

    Public Enum PageViewMode
        Strip
        Stack
        Outlook
        ExplorerBar
        Backstage
    End Enum

    Public Class RadPageViewPage
        Inherits Panel
        Implements ISupportInitialize
        Private ReadOnly _eh As ElementHost
        Private _image As Image
        Private _title As String
        Public Sub New()
            _eh = New ElementHost(Me)
            _eh.Root.Children.Add(New RadPageViewItem())
        End Sub
        Public Property ThemeName As String
            Get
                Return _eh.ThemeName
            End Get
            Set(value As String)
                _eh.ThemeName = value
            End Set
        End Property
        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _eh.Root
            End Get
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(v As String)
                MyBase.Text = v
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property
        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(v As Image)
                _image = v
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property
        Public Property Title As String
            Get
                Return If(_title, Text)
            End Get
            Set(v As String)
                _title = v
            End Set
        End Property
        Public Property Description As String
        Public Property ItemSize As SizeF
        Public Property ToolTipText As String
        Public Property IsContentVisible As Boolean = True
        Public ReadOnly Property Item As RadPageViewItem
            Get
                Return CType(_eh.Root.GetChildAt(0), RadPageViewItem)
            End Get
        End Property
        Public ReadOnly Property Owner As RadPageView
            Get
                Return TryCast(Parent, RadPageView)
            End Get
        End Property
    End Class

    Public Class RadPageViewItem
        Inherits RadItem
    End Class

    Public Class RadPageViewPageCollection
        Implements IEnumerable(Of RadPageViewPage)
        Private ReadOnly _owner As RadPageView
        Friend Sub New(owner As RadPageView)
            _owner = owner
        End Sub
        Private Function List() As List(Of RadPageViewPage)
            Return _owner.Controls.OfType(Of RadPageViewPage)().ToList()
        End Function
        Default Public ReadOnly Property Item(index As Integer) As RadPageViewPage
            Get
                Return List()(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(name As String) As RadPageViewPage
            Get
                Return List().FirstOrDefault(Function(p) p.Name = name OrElse p.Text = name)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return List().Count
            End Get
        End Property
        Public Sub Add(page As RadPageViewPage)
            _owner.Controls.Add(page)
        End Sub
        Public Sub Remove(page As RadPageViewPage)
            _owner.Controls.Remove(page)
        End Sub
        Public Function IndexOf(page As RadPageViewPage) As Integer
            Return List().IndexOf(page)
        End Function
        Public Function GetEnumerator() As IEnumerator(Of RadPageViewPage) Implements IEnumerable(Of RadPageViewPage).GetEnumerator
            Return List().GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class RadPageViewElement
        Inherits RadItem
    End Class

    Public Class RadPageViewCancelEventArgs
        Inherits CancelEventArgs
        Public Sub New(page As RadPageViewPage)
            Me.Page = page
        End Sub
        Public ReadOnly Property Page As RadPageViewPage
    End Class

    Public Class RadPageView
        Inherits RadControl
        Private ReadOnly _pages As RadPageViewPageCollection
        Private _selected As RadPageViewPage
        Private _mode As PageViewMode = PageViewMode.Strip
        Private ReadOnly _headers As New List(Of KeyValuePair(Of RadPageViewPage, Rectangle))
        Public Event SelectedPageChanged As EventHandler
        Public Event SelectedPageChanging As EventHandler(Of RadPageViewCancelEventArgs)
        Public Sub New()
            _pages = New RadPageViewPageCollection(Me)
            RootElement.Children.Add(New RadPageViewElement())
            SetStyle(ControlStyles.ContainerControl, True)
            Size = New Size(400, 300)
        End Sub
        Public ReadOnly Property Pages As RadPageViewPageCollection
            Get
                Return _pages
            End Get
        End Property
        Public ReadOnly Property ViewElement As RadPageViewElement
            Get
                Return CType(RootElement.GetChildAt(0), RadPageViewElement)
            End Get
        End Property
        Public Property ViewMode As PageViewMode
            Get
                Return _mode
            End Get
            Set(v As PageViewMode)
                _mode = v
                PerformLayout()
                Invalidate()
            End Set
        End Property
        Public Property DefaultPage As RadPageViewPage
        Public Property PageBackColor As Color
        Public Property ItemHeight As Integer = 28
        Public Property SelectedPage As RadPageViewPage
            Get
                Return _selected
            End Get
            Set(v As RadPageViewPage)
                If v Is _selected Then Return
                If v IsNot Nothing Then
                    Dim a As New RadPageViewCancelEventArgs(v)
                    RaiseEvent SelectedPageChanging(Me, a)
                    If a.Cancel Then Return
                End If
                _selected = v
                For Each p In _pages
                    p.Visible = (p Is v)
                Next
                PerformLayout()
                Invalidate()
                RaiseEvent SelectedPageChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Private Function Stacked() As Boolean
            Return _mode <> PageViewMode.Strip
        End Function
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim p = TryCast(e.Control, RadPageViewPage)
            If p Is Nothing Then Return
            p.Dock = DockStyle.None
            If _selected Is Nothing Then
                SelectedPage = p
            Else
                p.Visible = False
            End If
            PerformLayout()
        End Sub
        Protected Overrides Sub OnControlRemoved(e As ControlEventArgs)
            MyBase.OnControlRemoved(e)
            If e.Control Is _selected Then SelectedPage = _pages.FirstOrDefault()
            PerformLayout()
        End Sub
        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            _headers.Clear()
            Dim ps = _pages.ToList()
            Dim h = ItemHeight
            Dim content As Rectangle
            If Not Stacked() Then
                Dim x = 2
                Using g = CreateGraphics()
                    For Each p In ps
                        Dim w = MeasureImageAndText(g, p.Text, Font, p.Image, TextImageRelation.ImageBeforeText).Width + 20
                        _headers.Add(New KeyValuePair(Of RadPageViewPage, Rectangle)(p, New Rectangle(x, 0, w, h)))
                        x += w + 1
                    Next
                End Using
                content = New Rectangle(0, h, Width, Math.Max(0, Height - h))
            Else
                ' Stack/Outlook/ExplorerBar: the selected page fills the top part, the headers of
                ' all pages are stacked below it.
                Dim headersTop = Math.Max(0, Height - h * ps.Count)
                For i = 0 To ps.Count - 1
                    _headers.Add(New KeyValuePair(Of RadPageViewPage, Rectangle)(ps(i), New Rectangle(0, headersTop + i * h, Width, h)))
                Next
                content = New Rectangle(0, 0, Width, headersTop)
            End If
            For Each p In ps
                p.Bounds = content
            Next
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Using b As New SolidBrush(BackColor)
                g.FillRectangle(b, ClientRectangle)
            End Using
            For Each kv In _headers
                Dim sel = kv.Key Is _selected
                Dim r = kv.Value
                Using b As New SolidBrush(If(sel, Color.FromArgb(0, 122, 204), SystemColors.ControlLight))
                    g.FillRectangle(b, r)
                End Using
                g.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1)
                DrawImageAndText(g, Rectangle.Inflate(r, -6, 0), kv.Key.Text, Font, If(sel, Color.White, ForeColor), kv.Key.Image,
                                 If(Stacked(), ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter), ContentAlignment.MiddleLeft,
                                 TextImageRelation.ImageBeforeText, False, True)
            Next
        End Sub
        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each kv In _headers
                If kv.Value.Contains(e.Location) Then
                    SelectedPage = kv.Key
                    Exit For
                End If
            Next
        End Sub
    End Class

End Namespace

Namespace Global.Telerik.WinControls.UI.Docking

    Public Enum SplitPanelSizeMode
        Auto
        Absolute
        Relative
        Fill
    End Enum

    Public Enum DockState
        Docked
        TabbedDocument
        Hidden
        AutoHide
        Floating
    End Enum

    <Flags>
    Public Enum AllowedDockState
        None = 0
        Docked = 1
        TabbedDocument = 2
        Hidden = 4
        AutoHide = 8
        Floating = 16
        All = 31
    End Enum

    <Flags>
    Public Enum ToolStripCaptionButtons
        None = 0
        Close = 1
        SystemMenu = 2
        AutoHide = 4
        All = 7
    End Enum

    <Flags>
    Public Enum DocumentStripButtons
        None = 0
        Close = 1
        SystemMenu = 2
        All = 3
    End Enum

    Public Enum DockWindowCloseAction
        Close
        Hide
        CloseAndDispose
    End Enum

    Public Enum DockPosition
        Left
        Top
        Right
        Bottom
        Fill
    End Enum

    Public Enum DocumentInsertOrder
        [Default]
        InFront
        ToBack
    End Enum

    Public Class DockWindow
        Inherits Panel
        Implements ISupportInitialize
        Private ReadOnly _eh As ElementHost
        Public Sub New()
            _eh = New ElementHost(Me)
            _eh.Root.Children.Add(New RadItem())
        End Sub
        Public Sub New(text As String)
            Me.New()
            Me.Text = text
        End Sub
        Public Property ThemeName As String
            Get
                Return _eh.ThemeName
            End Get
            Set(value As String)
                _eh.ThemeName = value
            End Set
        End Property
        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _eh.Root
            End Get
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(v As String)
                MyBase.Text = v
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property
        Public Property Caption As String
        Public Property Image As Image
        Public Property DocumentButtons As DocumentStripButtons = DocumentStripButtons.All
        Public Property ToolCaptionButtons As ToolStripCaptionButtons = ToolStripCaptionButtons.All
        Public Property DockState As DockState = DockState.Docked
        Public Property AllowedDockState As AllowedDockState = AllowedDockState.All
        Public Property CloseAction As DockWindowCloseAction = DockWindowCloseAction.CloseAndDispose
        Public Property DefaultFloatingSize As Size
        Public Property AutoHideSize As Size
        Public ReadOnly Property TabStrip As DockTabStrip
            Get
                Return TryCast(Parent, DockTabStrip)
            End Get
        End Property
        Public ReadOnly Property DockManager As RadDock
            Get
                Dim p = Parent
                While p IsNot Nothing AndAlso Not TypeOf p Is RadDock
                    p = p.Parent
                End While
                Return CType(p, RadDock)
            End Get
        End Property
        Public Sub Close()
            Dim hosted = Controls.OfType(Of Form)().FirstOrDefault()
            If hosted IsNot Nothing Then
                hosted.Close()
            ElseIf CloseAction = DockWindowCloseAction.Hide Then
                Visible = False
            Else
                If Parent IsNot Nothing Then Parent.Controls.Remove(Me)
                If CloseAction = DockWindowCloseAction.CloseAndDispose Then Dispose()
            End If
        End Sub
    End Class

    Public Class ToolWindow
        Inherits DockWindow
        Public Sub New()
        End Sub
        Public Sub New(text As String)
            MyBase.New(text)
        End Sub
    End Class

    Public Class DocumentWindow
        Inherits DockWindow
        Public Sub New()
        End Sub
        Public Sub New(text As String)
            MyBase.New(text)
        End Sub
    End Class

    Public Class HostWindow
        Inherits DocumentWindow
        Public Sub New()
        End Sub
        Public Sub New(hosted As Control)
            Content = hosted
            If hosted IsNot Nothing Then
                Text = hosted.Text
                Controls.Add(hosted)
            End If
        End Sub
        Public Property Content As Control
        Public ReadOnly Property MdiChild As Form
            Get
                Return TryCast(Content, Form)
            End Get
        End Property
    End Class

    ' A tab strip of dock windows: painted headers at the top, the selected window fills the rest.
    Public Class DockTabStrip
        Inherits SplitPanel
        Public Sub New()
            SizeInfo.SizeMode = SplitPanelSizeMode.Absolute
            SizeInfo.AbsoluteSize = New Size(200, 200)
        End Sub
        Private ReadOnly _headers As New List(Of KeyValuePair(Of DockWindow, Rectangle))
        Private ReadOnly _closers As New List(Of KeyValuePair(Of DockWindow, Rectangle))
        Private _selected As DockWindow
        Public Event SelectedIndexChanged As EventHandler
        Protected Const HeaderHeight As Integer = 24
        Public Property TabStripVisible As Boolean = True
        Public Property CaptionVisible As Boolean = True
        Public Property TabStripAlignment As TabStripAlignment = TabStripAlignment.Top
        Public ReadOnly Property Windows As IList(Of DockWindow)
            Get
                Return Controls.OfType(Of DockWindow)().ToList()
            End Get
        End Property
        Public Property ActiveWindow As DockWindow
            Get
                Return _selected
            End Get
            Set(v As DockWindow)
                If v Is _selected Then Return
                _selected = v
                For Each w In Windows
                    w.Visible = (w Is v)
                Next
                PerformLayout()
                Invalidate()
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property SelectedIndex As Integer
            Get
                Return Windows.IndexOf(_selected)
            End Get
            Set(v As Integer)
                Dim ws = Windows
                If v >= 0 AndAlso v < ws.Count Then ActiveWindow = ws(v)
            End Set
        End Property
        Protected Overridable ReadOnly Property ShowsCloseButtons As Boolean
            Get
                Return False
            End Get
        End Property
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim w = TryCast(e.Control, DockWindow)
            If w Is Nothing Then Return
            w.Dock = DockStyle.None
            If _selected Is Nothing Then
                ActiveWindow = w
            Else
                w.Visible = False
            End If
            PerformLayout()
            Invalidate()
        End Sub
        Protected Overrides Sub OnControlRemoved(e As ControlEventArgs)
            MyBase.OnControlRemoved(e)
            If e.Control Is _selected Then
                _selected = Nothing
                Dim ws = Windows
                If ws.Count > 0 Then ActiveWindow = ws(ws.Count - 1)
            End If
            PerformLayout()
            Invalidate()
        End Sub
        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            _headers.Clear()
            _closers.Clear()
            Dim x = 2
            Using g = CreateGraphics()
                For Each w In Windows
                    Dim tw = TextRenderer.MeasureText(g, If(w.Text, ""), Font).Width + 16 + If(ShowsCloseButtons, 18, 0)
                    Dim r As New Rectangle(x, 0, tw, HeaderHeight)
                    _headers.Add(New KeyValuePair(Of DockWindow, Rectangle)(w, r))
                    If ShowsCloseButtons Then _closers.Add(New KeyValuePair(Of DockWindow, Rectangle)(w, New Rectangle(r.Right - 18, r.Y + 5, 14, 14)))
                    x += tw + 1
                Next
            End Using
            Dim top = If(TabStripVisible, HeaderHeight, 0)
            For Each w In Windows
                w.Bounds = New Rectangle(0, top, Width, Math.Max(0, Height - top))
            Next
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not TabStripVisible Then Return
            Dim g = e.Graphics
            g.FillRectangle(SystemBrushes.Control, 0, 0, Width, HeaderHeight)
            For Each kv In _headers
                Dim sel = kv.Key Is _selected
                Using b As New SolidBrush(If(sel, Color.FromArgb(0, 122, 204), SystemColors.ControlLight))
                    g.FillRectangle(b, kv.Value)
                End Using
                Dim tr = kv.Value
                If ShowsCloseButtons Then tr.Width -= 18
                TextRenderer.DrawText(g, kv.Key.Text, Font, tr, If(sel, Color.White, ForeColor),
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
            Next
            For Each kv In _closers
                Dim c = kv.Value
                Using p As New Pen(If(kv.Key Is _selected, Color.White, Color.DimGray), 2)
                    g.DrawLine(p, c.X + 3, c.Y + 3, c.Right - 3, c.Bottom - 3)
                    g.DrawLine(p, c.Right - 3, c.Y + 3, c.X + 3, c.Bottom - 3)
                End Using
            Next
        End Sub
        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each kv In _closers
                If kv.Value.Contains(e.Location) Then
                    kv.Key.Close()
                    Return
                End If
            Next
            For Each kv In _headers
                If kv.Value.Contains(e.Location) Then
                    ActiveWindow = kv.Key
                    Return
                End If
            Next
        End Sub
    End Class

    Public Class ToolTabStrip
        Inherits DockTabStrip
        Public Property AutoHidePosition As Integer
    End Class

    Public Class DocumentTabStrip
        Inherits DockTabStrip
        Public Sub New()
            SizeInfo.SizeMode = SplitPanelSizeMode.Fill
        End Sub
        Protected Overrides ReadOnly Property ShowsCloseButtons As Boolean
            Get
                Return True
            End Get
        End Property
    End Class

    Public Class DocumentContainer
        Inherits RadSplitContainer
        Public Sub New()
            SizeInfo.SizeMode = SplitPanelSizeMode.Fill
        End Sub
    End Class

    Public Class DocumentManager
        Private ReadOnly _dock As RadDock
        Friend Sub New(dock As RadDock)
            _dock = dock
        End Sub
        Public Property DocumentInsertOrder As DocumentInsertOrder
        Public Property BoldActiveDocument As Boolean = True
        Public ReadOnly Property ActiveDocument As DockWindow
            Get
                Dim s = _dock.DocumentStrip(False)
                Return If(s Is Nothing, Nothing, s.ActiveWindow)
            End Get
        End Property
        Public ReadOnly Property DocumentArray As DockWindow()
            Get
                Dim s = _dock.DocumentStrip(False)
                Return If(s Is Nothing, New DockWindow() {}, s.Windows.ToArray())
            End Get
        End Property
    End Class

    Public Class DockWindowEventArgs
        Inherits EventArgs
        Public Sub New(w As DockWindow)
            DockWindow = w
        End Sub
        Public ReadOnly Property DockWindow As DockWindow
    End Class

    Public Class RadDock
        Inherits RadSplitContainer
        Private _main As DocumentContainer
        Private ReadOnly _manager As DocumentManager
        Public Event ActiveWindowChanged As EventHandler(Of DockWindowEventArgs)
        Public Event DockWindowClosed As EventHandler(Of DockWindowEventArgs)
        Public Sub New()
            _manager = New DocumentManager(Me)
        End Sub
        Public Property MainDocumentContainer As DocumentContainer
            Get
                If _main Is Nothing Then _main = FindAll(Of DocumentContainer)(Me).FirstOrDefault()
                Return _main
            End Get
            Set(v As DocumentContainer)
                _main = v
            End Set
        End Property
        Public Property AutoDetectMdiChildren As Boolean
        Public Property MainDocumentContainerVisible As Boolean = True
        Public Property ShowDocumentCloseButton As Boolean = True
        Public ReadOnly Property DocumentManager As DocumentManager
            Get
                Return _manager
            End Get
        End Property
        Public Property ActiveWindow As DockWindow
            Get
                Dim s = DocumentStrip(False)
                Return If(s Is Nothing, Nothing, s.ActiveWindow)
            End Get
            Set(v As DockWindow)
                If v Is Nothing Then Return
                Dim s = TryCast(v.Parent, DockTabStrip)
                If s IsNot Nothing Then s.ActiveWindow = v
                RaiseEvent ActiveWindowChanged(Me, New DockWindowEventArgs(v))
            End Set
        End Property
        Public ReadOnly Property DockWindows As IList(Of DockWindow)
            Get
                Return FindAll(Of DockWindow)(Me)
            End Get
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
        Friend Function DocumentStrip(create As Boolean) As DocumentTabStrip
            Dim container = MainDocumentContainer
            Dim strip = If(container Is Nothing, FindAll(Of DocumentTabStrip)(Me).FirstOrDefault(), FindAll(Of DocumentTabStrip)(container).FirstOrDefault())
            If strip Is Nothing AndAlso create Then
                If container Is Nothing Then
                    container = New DocumentContainer()
                    container.SizeInfo.SizeMode = SplitPanelSizeMode.Fill
                    Controls.Add(container)
                    _main = container
                End If
                strip = New DocumentTabStrip()
                container.Controls.Add(strip)
            End If
            Return strip
        End Function

        Public Sub AddDocument(window As DockWindow)
            DocumentStrip(True).Controls.Add(window)
            ActiveWindow = window
        End Sub

        Public Sub RemoveWindow(window As DockWindow)
            If window.Parent IsNot Nothing Then window.Parent.Controls.Remove(window)
        End Sub

        Friend Sub AttachMdiChild(f As Form)
            For Each hw In FindAll(Of HostWindow)(Me)
                If hw.Content Is f Then
                    ActiveWindow = hw
                    Return
                End If
            Next
            f.TopLevel = False
            f.FormBorderStyle = FormBorderStyle.None
            f.Dock = DockStyle.Fill
            Dim hwnd As New HostWindow(f)
            AddHandler f.TextChanged, Sub(s, e) hwnd.Text = f.Text
            Dim detached = False
            Dim detach As EventHandler = Sub(s, e)
                                             If detached OrElse hwnd.Disposing OrElse hwnd.IsDisposed Then Return
                                             detached = True
                                             If hwnd.Controls.Contains(f) Then hwnd.Controls.Remove(f)
                                             Dim strip = hwnd.Parent
                                             If strip IsNot Nothing Then strip.Controls.Remove(hwnd)
                                             RaiseEvent DockWindowClosed(Me, New DockWindowEventArgs(hwnd))
                                             hwnd.Dispose()
                                         End Sub
            AddHandler f.FormClosed, Sub(s, e) detach(s, e)
            AddHandler f.Disposed, detach
            AddDocument(hwnd)
        End Sub

        Public ReadOnly Property MdiChildren As Form()
            Get
                Return FindAll(Of HostWindow)(Me).Select(Function(h) h.MdiChild).Where(Function(f) f IsNot Nothing AndAlso Not f.IsDisposed).ToArray()
            End Get
        End Property

        Public Sub ActivateMdiChild(form As Form)
            For Each hw In FindAll(Of HostWindow)(Me)
                If hw.Content Is form Then
                    ActiveWindow = hw
                    form.Activate()
                    form.Focus()
                    Return
                End If
            Next
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            HideMdiClient()
        End Sub
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            HideMdiClient()
        End Sub
        ' When the host form is also an MDI container, its MdiClient is hidden so the dock shows.
        Private Sub HideMdiClient()
            Dim f = FindForm()
            If f Is Nothing OrElse Not f.IsMdiContainer Then Return
            For Each c In f.Controls.OfType(Of MdiClient)()
                c.Visible = False
            Next
        End Sub
    End Class

End Namespace
