' Stands in for Telerik UI for WinForms: a replacement built on Windows Forms.
' This file holds the list-like controls and items: RadListControl (on a ListBox),
' RadDropDownList (on a ComboBox), RadDropDownButton with RadMenuItem (on a ContextMenuStrip),
' RadStatusStrip with its items, and RadWaitingBar / RadWaitingBarElement, animated by a Windows
' Forms timer.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports Telerik.WinControls
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.Layouts
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI.Data

Namespace Global.Telerik.WinControls.UI

    Friend Module Binding
        ' Reads a (possibly dotted) property path from an item; a DataRowView column works too.
        Public Function ReadMember(item As Object, member As String) As Object
            If String.IsNullOrEmpty(member) Then Return item
            Dim cur = item
            For Each part In member.Split("."c)
                If cur Is Nothing Then Return Nothing
                Dim pd = FindProperty(cur, part)
                If pd Is Nothing Then Return Nothing
                cur = pd.GetValue(cur)
            Next
            Return If(TypeOf cur Is DBNull, Nothing, cur)
        End Function

        Public Function FindProperty(item As Object, name As String) As PropertyDescriptor
            Dim props = TypeDescriptor.GetProperties(item)
            Return If(props.Find(name, False), props.Find(name, True))
        End Function

        Public Sub WriteMember(item As Object, member As String, value As Object)
            Dim parts = member.Split("."c)
            Dim cur = item
            For i = 0 To parts.Length - 2
                Dim p = FindProperty(cur, parts(i))
                cur = If(p Is Nothing, Nothing, p.GetValue(cur))
                If cur Is Nothing Then Return
            Next
            Dim pd = FindProperty(cur, parts(parts.Length - 1))
            If pd IsNot Nothing AndAlso Not pd.IsReadOnly Then pd.SetValue(cur, ConvertTo(value, pd.PropertyType))
        End Sub

        Public Function ConvertTo(value As Object, t As Type) As Object
            Dim u = If(Nullable.GetUnderlyingType(t), t)
            Dim empty = value Is Nothing OrElse TypeOf value Is DBNull OrElse (TypeOf value Is String AndAlso CStr(value) = "" AndAlso u IsNot GetType(String))
            If empty Then Return If(t.IsValueType AndAlso Nullable.GetUnderlyingType(t) Is Nothing, Activator.CreateInstance(t), Nothing)
            If u.IsInstanceOfType(value) Then Return value
            If u.IsEnum Then Return [Enum].Parse(u, value.ToString())
            Return Convert.ChangeType(value, u, Globalization.CultureInfo.CurrentCulture)
        End Function

        ' Turns a DataSource (list, DataTable, DataSet, single object) into a list of items.
        Public Function ItemsOf(source As Object) As IList
            If source Is Nothing Then Return New ArrayList()
            Dim l = ListBindingHelper.GetList(source)
            If TypeOf l Is IList Then Return CType(l, IList)
            If TypeOf l Is IEnumerable AndAlso Not TypeOf l Is String Then Return New ArrayList(CType(l, IEnumerable).Cast(Of Object)().ToList())
            Return New ArrayList() From {l}
        End Function

        ' Items for a list bound to a DataSource: text from DisplayMember, the item kept as DataBoundItem.
        Public Function BoundItems(source As Object, displayMember As String) As List(Of RadListDataItem)
            Dim list As New List(Of RadListDataItem)
            For Each o In ItemsOf(source)
                Dim t = ReadMember(o, displayMember)
                list.Add(New RadListDataItem() With {.Text = If(t Is Nothing, "", t.ToString()), .DataBoundItem = o})
            Next
            Return list
        End Function
    End Module

    Public Class RadListDataItem
        Friend Owner As IListItemOwner
        Friend DataBoundItem As Object
        Private _text As String = ""
        Public Property Text As String
            Get
                Return _text
            End Get
            Set(v As String)
                _text = If(v, "")
                If Owner IsNot Nothing Then Owner.ItemsChanged()
            End Set
        End Property
        ' A bound item's value is its ValueMember (the item itself without one); otherwise the text.
        Friend ReadOnly Property Value As Object
            Get
                If DataBoundItem Is Nothing Then Return _text
                Return ReadMember(DataBoundItem, If(Owner Is Nothing, "", Owner.ValueMemberName))
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return _text
        End Function
    End Class

    Friend Interface IListItemOwner
        ReadOnly Property ValueMemberName As String
        Sub ItemsChanged()
    End Interface

    Public Class RadListDataItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of RadListDataItem)
        Private ReadOnly _owner As IListItemOwner
        Private _filling As Boolean
        Friend Sub New(owner As IListItemOwner)
            _owner = owner
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As RadListDataItem)
            item.Owner = _owner
            MyBase.InsertItem(index, item)
            If Not _filling Then _owner.ItemsChanged()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            If Not _filling Then _owner.ItemsChanged()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            If Not _filling Then _owner.ItemsChanged()
        End Sub
        Friend Sub Fill(items As IEnumerable(Of RadListDataItem))
            _filling = True
            Clear()
            For Each i In items
                Add(i)
            Next
            _filling = False
            _owner.ItemsChanged()
        End Sub
    End Class

    ' A list of items drawn in rows of ItemHeight; selecting one raises SelectedIndexChanged.
    Public Class RadListControl
        Inherits RadControl
        Implements IListItemOwner
        Private ReadOnly _lb As New ListBox() With {.Dock = DockStyle.Fill, .DrawMode = DrawMode.OwnerDrawFixed, .IntegralHeight = False, .BorderStyle = BorderStyle.None, .ItemHeight = 24}
        Private _syncing As Boolean
        Public Event SelectedIndexChanged As PositionChangedEventHandler
        Public Sub New()
            Items = New RadListDataItemCollection(Me)
            Controls.Add(_lb)
            Forward(_lb)
            AddHandler _lb.DrawItem, AddressOf DrawListItem
            AddHandler _lb.SelectedIndexChanged, Sub(s, e)
                                                     If Not _syncing Then RaiseEvent SelectedIndexChanged(Me, New PositionChangedEventArgs(_lb.SelectedIndex))
                                                 End Sub
            Size = New Size(120, 95)
        End Sub
        Public ReadOnly Property Items As RadListDataItemCollection
        Public Property ItemHeight As Integer
            Get
                Return _lb.ItemHeight
            End Get
            Set(v As Integer)
                _lb.ItemHeight = Math.Max(1, Math.Min(255, v))
            End Set
        End Property
        Public Property SelectedIndex As Integer
            Get
                Return _lb.SelectedIndex
            End Get
            Set(v As Integer)
                _lb.SelectedIndex = If(v < 0 OrElse v >= _lb.Items.Count, -1, v)
            End Set
        End Property
        Public Property SelectedItem As RadListDataItem
            Get
                Return If(_lb.SelectedIndex < 0, Nothing, Items(_lb.SelectedIndex))
            End Get
            Set(v As RadListDataItem)
                SelectedIndex = If(v Is Nothing, -1, Items.IndexOf(v))
            End Set
        End Property
        Private Sub DrawListItem(sender As Object, e As DrawItemEventArgs)
            If e.Index < 0 OrElse e.Index >= Items.Count Then Return
            Dim selected = (e.State And DrawItemState.Selected) = DrawItemState.Selected
            Using b As New SolidBrush(If(selected, Color.FromArgb(51, 153, 255), _lb.BackColor))
                e.Graphics.FillRectangle(b, e.Bounds)
            End Using
            TextRenderer.DrawText(e.Graphics, Items(e.Index).Text, Font, Rectangle.Inflate(e.Bounds, -6, 0), If(selected, Color.White, _lb.ForeColor), Flags(ContentAlignment.MiddleLeft, False))
        End Sub
        Private ReadOnly Property ValueMemberName As String Implements IListItemOwner.ValueMemberName
            Get
                Return ""
            End Get
        End Property
        Private Sub ItemsChanged() Implements IListItemOwner.ItemsChanged
            Dim sel = _lb.SelectedIndex
            _syncing = True
            _lb.BeginUpdate()
            _lb.Items.Clear()
            _lb.Items.AddRange(Items.Cast(Of Object)().ToArray())
            _lb.EndUpdate()
            If sel < _lb.Items.Count Then _lb.SelectedIndex = sel
            _syncing = False
        End Sub
    End Class

    ' A combo box over RadListDataItems, filled from Items or from a DataSource.
    Public Class RadDropDownList
        Inherits RadControl
        Implements IListItemOwner
        Private ReadOnly _cb As New ComboBox() With {.Dock = DockStyle.Fill, .IntegralHeight = False}
        Private _dataSource As Object
        Private _display As String = ""
        Private _syncing As Boolean
        Private _style As RadDropDownStyle = RadDropDownStyle.DropDown
        Public Event SelectedIndexChanged As PositionChangedEventHandler
        Public Sub New()
            Items = New RadListDataItemCollection(Me)
            Controls.Add(_cb)
            Forward(_cb)
            AddHandler _cb.SelectedIndexChanged, Sub(s, e)
                                                     If Not _syncing Then RaiseEvent SelectedIndexChanged(Me, New PositionChangedEventArgs(_cb.SelectedIndex))
                                                 End Sub
            AddHandler _cb.TextChanged, Sub(s, e) OnTextChanged(e)
            ' Drawn with TextRenderer: Mono's own drawing of the items (and of a DropDownList's box)
            ' shows no Thai text at all.
            _cb.DrawMode = DrawMode.OwnerDrawFixed
            AddHandler _cb.DrawItem, AddressOf DrawComboItem
            Size = New Size(125, 20)
        End Sub
        Private Sub DrawComboItem(sender As Object, e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < _cb.Items.Count Then TextRenderer.DrawText(e.Graphics, _cb.GetItemText(_cb.Items(e.Index)), e.Font, e.Bounds, e.ForeColor, Flags(ContentAlignment.MiddleLeft, False))
            e.DrawFocusRectangle()
        End Sub
        Public ReadOnly Property Items As RadListDataItemCollection
        Public Property DropDownStyle As RadDropDownStyle
            Get
                Return _style
            End Get
            Set(v As RadDropDownStyle)
                _style = v
                _cb.DropDownStyle = If(v = RadDropDownStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property
        Public Property DefaultItemsCountInDropDown As Integer
            Get
                Return _cb.MaxDropDownItems
            End Get
            Set(v As Integer)
                _cb.MaxDropDownItems = Math.Max(1, Math.Min(100, v))
            End Set
        End Property
        Public Overrides Property Text As String
            Get
                Return _cb.Text
            End Get
            Set(v As String)
                _cb.Text = v
            End Set
        End Property
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(v As Object)
                _dataSource = v
                Bind()
            End Set
        End Property
        Public Property DisplayMember As String
            Get
                Return _display
            End Get
            Set(v As String)
                _display = If(v, "")
                If _dataSource IsNot Nothing Then Bind()
            End Set
        End Property
        Public Property ValueMember As String = ""
        Private Sub Bind()
            Items.Fill(BoundItems(_dataSource, _display))
            ' A bound list starts on its first item.
            If Items.Count > 0 AndAlso _cb.SelectedIndex < 0 Then _cb.SelectedIndex = 0
        End Sub
        Public Property SelectedIndex As Integer
            Get
                Return _cb.SelectedIndex
            End Get
            Set(v As Integer)
                _cb.SelectedIndex = If(v < 0 OrElse v >= _cb.Items.Count, -1, v)
            End Set
        End Property
        Public Property SelectedItem As RadListDataItem
            Get
                Return If(_cb.SelectedIndex < 0, Nothing, Items(_cb.SelectedIndex))
            End Get
            Set(v As RadListDataItem)
                SelectedIndex = If(v Is Nothing, -1, Items.IndexOf(v))
            End Set
        End Property
        ' Without a ValueMember the value of a bound item is the item itself.
        Public Property SelectedValue As Object
            Get
                Dim it = SelectedItem
                Return If(it Is Nothing, Nothing, it.Value)
            End Get
            Set(v As Object)
                Dim idx = -1
                For i = 0 To Items.Count - 1
                    If Object.Equals(Items(i).Value, v) Then
                        idx = i
                        Exit For
                    End If
                Next
                SelectedIndex = idx
            End Set
        End Property
        Private ReadOnly Property ValueMemberName As String Implements IListItemOwner.ValueMemberName
            Get
                Return ValueMember
            End Get
        End Property
        Private Sub ItemsChanged() Implements IListItemOwner.ItemsChanged
            Dim sel = SelectedItem
            _syncing = True
            _cb.BeginUpdate()
            _cb.Items.Clear()
            _cb.Items.AddRange(Items.Cast(Of Object)().ToArray())
            _cb.EndUpdate()
            If sel IsNot Nothing AndAlso Items.Contains(sel) Then _cb.SelectedIndex = Items.IndexOf(sel)
            _syncing = False
        End Sub
    End Class

    Public Class RadItemOwnerCollection
        Inherits System.Collections.ObjectModel.Collection(Of RadItem)
        Private ReadOnly _host As RadElement
        Friend Sub New(Optional host As RadElement = Nothing)
            _host = host
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As RadItem)
            MyBase.InsertItem(index, item)
            If _host IsNot Nothing Then _host.Children.Add(item)
        End Sub
        Public Sub AddRange(ParamArray items As RadItem())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    Public Class RadMenuItem
        Inherits RadButtonItem
    End Class

    ' A button that opens a menu of its RadMenuItems; choosing one raises that item's Click.
    Public Class RadDropDownButton
        Inherits Button
        Implements ISupportInitialize
        ''' <summary>
        ''' This is stored but never read, so no theme is applied, whereas Telerik styles the
        ''' control with the theme of this name.
        ''' </summary>
        Public Property ThemeName As String
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public ReadOnly Property Items As New RadItemOwnerCollection()
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Dim menu As New ContextMenuStrip()
            ' Only one menu level is built, since this stub's RadMenuItem has no child items. A
            ' Telerik RadMenuItem can hold sub-items that open as a submenu.
            For Each it In Items
                Dim mi As New ToolStripMenuItem(it.Text) With {.Enabled = it.Enabled}
                If TypeOf it Is RadButtonItem Then
                    mi.Image = CType(it, RadButtonItem).Image
                    mi.TextImageRelation = CType(it, RadButtonItem).TextImageRelation
                End If
                AddHandler mi.Click, Sub(s, a) it.PerformClick()
                menu.Items.Add(mi)
            Next
            AddHandler menu.Closed, Sub(s, a) BeginInvoke(New MethodInvoker(AddressOf menu.Dispose))
            menu.Show(Me, New Point(0, Height))
        End Sub
        Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
            MyBase.OnPaint(pevent)
            Dim x = Width - 12, y = Height \ 2 - 1
            pevent.Graphics.FillPolygon(If(Enabled, Brushes.Black, Brushes.Gray), {New Point(x, y), New Point(x + 7, y), New Point(x + 3, y + 4)})
        End Sub
    End Class

    ' ---------------------------------------------------------------- status strip

    ' Children: border, fill (its BackColor paints the strip), layout panel holding the items.
    Public Class RadStatusBarElement
        Inherits RadItem
        Friend ReadOnly Items As RadItemOwnerCollection
        Public Sub New()
            Children.Add(New BorderPrimitive())
            Children.Add(New FillPrimitive())
            Dim panel As New StackLayoutPanel()
            Children.Add(panel)
            Items = New RadItemOwnerCollection(panel)
        End Sub
    End Class

    ' A strip docked at the bottom that lays its items out from left to right.
    Public Class RadStatusStrip
        Inherits RadControl
        Private ReadOnly _rects As New Dictionary(Of RadItem, Rectangle)
        Public Sub New()
            StatusBarElement = New RadStatusBarElement()
            RootElement.Children.Add(StatusBarElement)
            Dock = DockStyle.Bottom
            Size = New Size(300, 26)
        End Sub
        Public ReadOnly Property StatusBarElement As RadStatusBarElement
        Public ReadOnly Property Items As RadItemOwnerCollection
            Get
                Return StatusBarElement.Items
            End Get
        End Property
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim fill = CType(StatusBarElement.Children(1), FillPrimitive)
            Using b As New SolidBrush(If(fill.BackColor.IsEmpty, BackColor, fill.BackColor))
                g.FillRectangle(b, ClientRectangle)
            End Using
            g.DrawLine(SystemPens.ControlDark, 0, 0, Width, 0)
            _rects.Clear()
            Dim x = 2
            For Each it In Items.Where(Function(i) i.IsVisible)
                Dim r As New Rectangle(x, 2, it.MeasureItem(Font).Width, Height - 4)
                _rects(it) = r
                it.PaintItem(g, r, Font, ForeColor)
                x = r.Right
            Next
        End Sub
        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim hit = _rects.FirstOrDefault(Function(kv) kv.Value.Contains(e.Location) AndAlso kv.Key.Enabled)
            If hit.Key IsNot Nothing Then hit.Key.PerformClick()
        End Sub
    End Class

    ' ---------------------------------------------------------------- waiting bar

    Public Class BaseWaitingBarIndicatorElement
        Inherits RadItem
    End Class
    Public Class RotatingRingsWaitingBarIndicatorElement
        Inherits BaseWaitingBarIndicatorElement
    End Class

    ' Runs an animation while waiting: a block sliding across, or (RotatingRings) turning rings.
    Public Class RadWaitingBarElement
        Inherits RadItem
        Private _timer As Timer
        Private _tick As Integer
        Private _style As WaitingBarStyles? = Nothing
        Friend Event WaitingStarted As EventHandler
        Public Sub New()
            MinSize = New Size(100, 16)
        End Sub
        Friend ReadOnly Indicators As New List(Of BaseWaitingBarIndicatorElement)
        Friend Property WaitingStyle As WaitingBarStyles
            Get
                If _style.HasValue Then Return _style.Value
                Return If(Indicators.OfType(Of RotatingRingsWaitingBarIndicatorElement)().Any(), WaitingBarStyles.RotatingRings, WaitingBarStyles.Indeterminate)
            End Get
            Set(v As WaitingBarStyles)
                _style = v
                Invalidate()
            End Set
        End Property
        Friend ReadOnly Property IsWaiting As Boolean
            Get
                Return _timer IsNot Nothing AndAlso _timer.Enabled
            End Get
        End Property
        Public Sub StartWaiting()
            If IsWaiting Then Return
            If _timer Is Nothing Then
                _timer = New Timer() With {.Interval = 40}
                AddHandler _timer.Tick, Sub(s, e)
                                            _tick += 1
                                            Invalidate()
                                        End Sub
            End If
            _timer.Start()
            Invalidate()
            RaiseEvent WaitingStarted(Me, EventArgs.Empty)
        End Sub
        Public Sub StopWaiting()
            If Not IsWaiting Then Return
            _timer.Stop()
            Invalidate()
        End Sub
        Public Sub ResetWaiting()
            _tick = 0
            Invalidate()
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _timer IsNot Nothing Then _timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
        Friend Overrides Function MeasureItem(font As Font) As Size
            Return New Size(Math.Max(MinSize.Width, 20), Math.Max(MinSize.Height, 12))
        End Function
        Friend Overrides Sub PaintItem(g As Graphics, bounds As Rectangle, font As Font, foreColor As Color)
            Dim old = g.SmoothingMode
            g.SmoothingMode = SmoothingMode.AntiAlias
            If WaitingStyle = WaitingBarStyles.RotatingRings Then
                Dim d = Math.Min(bounds.Width, bounds.Height) - 4
                Dim cx = bounds.X + bounds.Width \ 2, cy = bounds.Y + bounds.Height \ 2
                Dim cols = {Color.FromArgb(0, 122, 204), Color.FromArgb(86, 156, 214), Color.FromArgb(160, 200, 235)}
                Dim pw = Math.Max(2, d \ 14)
                For k = 0 To 2
                    Dim rr = d \ 2 - pw - k * Math.Max(3, d \ 8)
                    If rr < 3 Then Exit For
                    Dim ang = If(k Mod 2 = 0, 1, -1) * _tick * (8 + k * 4)
                    Using p As New Pen(cols(k), pw)
                        g.DrawArc(p, cx - rr, cy - rr, rr * 2, rr * 2, ang Mod 360, If(IsWaiting, 250, 360))
                    End Using
                Next
            ElseIf IsWaiting Then
                Dim w = Math.Max(10, bounds.Width \ 3)
                Dim pos = (_tick * 3) Mod (bounds.Width + w) - w
                Dim r As New Rectangle(bounds.X + pos, bounds.Y + 2, w, Math.Max(2, bounds.Height - 4))
                r.Intersect(bounds)
                Using b As New SolidBrush(Color.FromArgb(0, 122, 204))
                    If r.Width > 0 Then g.FillRectangle(b, r)
                End Using
            End If
            g.SmoothingMode = old
        End Sub
    End Class

    Public Class WaitingIndicatorCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseWaitingBarIndicatorElement)
        Private ReadOnly _owner As RadWaitingBarElement
        Friend Sub New(owner As RadWaitingBarElement)
            _owner = owner
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As BaseWaitingBarIndicatorElement)
            MyBase.InsertItem(index, item)
            _owner.Indicators.Add(item)
        End Sub
    End Class

    Public Class RadWaitingBar
        Inherits RadControl
        Private ReadOnly _el As New RadWaitingBarElement()
        Public Event WaitingStarted As EventHandler
        Public Sub New()
            RootElement.Children.Add(_el)
            WaitingIndicators = New WaitingIndicatorCollection(_el)
            AddHandler _el.WaitingStarted, Sub(s, e) RaiseEvent WaitingStarted(Me, e)
            Size = New Size(130, 24)
        End Sub
        Public ReadOnly Property WaitingIndicators As WaitingIndicatorCollection
        Public Property WaitingStyle As WaitingBarStyles
            Get
                Return _el.WaitingStyle
            End Get
            Set(v As WaitingBarStyles)
                _el.WaitingStyle = v
            End Set
        End Property
        Public Sub StartWaiting()
            _el.StartWaiting()
        End Sub
        Public Sub StopWaiting()
            _el.StopWaiting()
        End Sub
        Public Sub ResetWaiting()
            _el.ResetWaiting()
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            _el.PaintItem(e.Graphics, ClientRectangle, Font, ForeColor)
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _el.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
