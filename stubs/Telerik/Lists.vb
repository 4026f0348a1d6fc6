' Stands in for Telerik UI for WinForms: a replacement built on Windows Forms.
' This file holds the list-like controls and items: RadListControl (on a ListBox),
' RadDropDownList (on a ComboBox), RadDropDownButton with RadMenuItem (on a ContextMenuStrip),
' RadStatusStrip with its items, and RadWaitingBar / RadWaitingBarElement with their indicators,
' animated by a Windows Forms timer.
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
            If item Is Nothing Then Return Nothing
            If String.IsNullOrEmpty(member) Then Return item
            Dim cur As Object = item
            For Each part In member.Split("."c)
                If cur Is Nothing Then Return Nothing
                Dim pd = FindProperty(cur, part)
                If pd Is Nothing Then Return Nothing
                cur = pd.GetValue(cur)
            Next
            If TypeOf cur Is DBNull Then Return Nothing
            Return cur
        End Function

        Public Function FindProperty(item As Object, name As String) As PropertyDescriptor
            Dim props = TypeDescriptor.GetProperties(item)
            Dim pd = props.Find(name, False)
            If pd Is Nothing Then pd = props.Find(name, True)
            Return pd
        End Function

        Public Function WriteMember(item As Object, member As String, value As Object) As Boolean
            If item Is Nothing OrElse String.IsNullOrEmpty(member) Then Return False
            Dim parts = member.Split("."c)
            Dim cur As Object = item
            For i = 0 To parts.Length - 2
                Dim p = FindProperty(cur, parts(i))
                If p Is Nothing Then Return False
                cur = p.GetValue(cur)
                If cur Is Nothing Then Return False
            Next
            Dim pd = FindProperty(cur, parts(parts.Length - 1))
            If pd Is Nothing OrElse pd.IsReadOnly Then Return False
            pd.SetValue(cur, ConvertTo(value, pd.PropertyType))
            Return True
        End Function

        Public Function ConvertTo(value As Object, t As Type) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then
                If t.IsValueType AndAlso Nullable.GetUnderlyingType(t) Is Nothing Then Return Activator.CreateInstance(t)
                If t Is GetType(Object) OrElse Not t.IsValueType Then Return If(TypeOf value Is DBNull AndAlso t Is GetType(Object), value, Nothing)
                Return Nothing
            End If
            Dim u = If(Nullable.GetUnderlyingType(t), t)
            If u.IsInstanceOfType(value) Then Return value
            If TypeOf value Is String AndAlso CStr(value) = "" AndAlso u IsNot GetType(String) Then
                Return If(Nullable.GetUnderlyingType(t) IsNot Nothing OrElse Not t.IsValueType, Nothing, Activator.CreateInstance(t))
            End If
            If u.IsEnum Then Return [Enum].Parse(u, value.ToString())
            Return Convert.ChangeType(value, u, Globalization.CultureInfo.CurrentCulture)
        End Function

        ' Turns a DataSource (list, DataTable, DataSet, single object) into a list of items.
        Public Function ItemsOf(source As Object) As IList
            If source Is Nothing Then Return New ArrayList()
            Dim l = ListBindingHelper.GetList(source)
            If TypeOf l Is IList Then Return CType(l, IList)
            If TypeOf l Is IEnumerable AndAlso Not TypeOf l Is String Then
                Dim a As New ArrayList()
                For Each o In CType(l, IEnumerable)
                    a.Add(o)
                Next
                Return a
            End If
            Return New ArrayList() From {l}
        End Function
    End Module

    Public Class RadListDataItem
        Private _text As String = ""
        Private _value As Object
        Private _valueSet As Boolean
        Friend Owner As IListItemOwner
        Public Sub New()
        End Sub
        Public Sub New(text As String)
            _text = If(text, "")
        End Sub
        Public Sub New(text As String, value As Object)
            _text = If(text, "")
            Me.Value = value
        End Sub
        Public Property Text As String
            Get
                Return _text
            End Get
            Set(v As String)
                _text = If(v, "")
                Changed()
            End Set
        End Property
        Public Property Value As Object
            Get
                If _valueSet Then Return _value
                If DataBoundItem IsNot Nothing Then
                    Dim vm = If(Owner Is Nothing, "", Owner.ValueMemberName)
                    Return ReadMember(DataBoundItem, vm)
                End If
                Return _text
            End Get
            Set(v As Object)
                _value = v
                _valueSet = True
            End Set
        End Property
        Public Property DataBoundItem As Object
        Public Property Image As Image
        Public Property Tag As Object
        Public Property Name As String
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property BackColor As Color
        Public Property TextAlignment As ContentAlignment = ContentAlignment.MiddleLeft
        Public Property ImageAlignment As ContentAlignment = ContentAlignment.MiddleLeft
        Public Property TextImageRelation As TextImageRelation = TextImageRelation.ImageBeforeText
        Public Property TextWrap As Boolean
        Public Property Height As Integer = -1
        Public Property Enabled As Boolean = True
        Public Property DescriptionText As String
        Public ReadOnly Property Index As Integer
            Get
                If Owner Is Nothing Then Return -1
                Return Owner.IndexOfItem(Me)
            End Get
        End Property
        Public Property Selected As Boolean
            Get
                Return Owner IsNot Nothing AndAlso Owner.IsItemSelected(Me)
            End Get
            Set(v As Boolean)
                If Owner IsNot Nothing Then Owner.SelectItem(Me, v)
            End Set
        End Property
        Private Sub Changed()
            If Owner IsNot Nothing Then Owner.ItemChanged(Me)
        End Sub
        Public Overrides Function ToString() As String
            Return _text
        End Function
    End Class

    Friend Interface IListItemOwner
        ReadOnly Property ValueMemberName As String
        Function IndexOfItem(item As RadListDataItem) As Integer
        Function IsItemSelected(item As RadListDataItem) As Boolean
        Sub SelectItem(item As RadListDataItem, selected As Boolean)
        Sub ItemChanged(item As RadListDataItem)
        Sub ItemsChanged()
    End Interface

    Public Class RadListDataItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of RadListDataItem)
        Private ReadOnly _owner As IListItemOwner
        Private _suspend As Integer
        Friend Sub New(owner As IListItemOwner)
            _owner = owner
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As RadListDataItem)
            item.Owner = _owner
            MyBase.InsertItem(index, item)
            Notify()
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As RadListDataItem)
            item.Owner = _owner
            MyBase.SetItem(index, item)
            Notify()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Notify()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Notify()
        End Sub
        Private Sub Notify()
            If _suspend = 0 Then _owner.ItemsChanged()
        End Sub
        Public Overloads Function Add(text As String) As RadListDataItem
            Dim it As New RadListDataItem(text)
            Add(it)
            Return it
        End Function
        Public Sub AddRange(ParamArray items As RadListDataItem())
            _suspend += 1
            For Each i In items
                Add(i)
            Next
            _suspend -= 1
            Notify()
        End Sub
        Public Sub AddRange(items As IEnumerable(Of String))
            _suspend += 1
            For Each i In items
                Add(i)
            Next
            _suspend -= 1
            Notify()
        End Sub
        Friend Sub Fill(items As IEnumerable(Of RadListDataItem))
            _suspend += 1
            Clear()
            For Each i In items
                Add(i)
            Next
            _suspend -= 1
            Notify()
        End Sub
        Public Sub BeginUpdate()
            _suspend += 1
        End Sub
        Public Sub EndUpdate()
            _suspend -= 1
            Notify()
        End Sub
    End Class

    Public Class RadListControl
        Inherits RadControl
        Implements IListItemOwner
        Private ReadOnly _lb As ListBox
        Private ReadOnly _items As RadListDataItemCollection
        Private _dataSource As Object
        Private _display As String = ""
        Private _valueMember As String = ""
        Private _itemHeight As Integer = 24
        Private _syncing As Boolean
        Public Event SelectedIndexChanged As PositionChangedEventHandler
        Public Event SelectedValueChanged As EventHandler
        Public Event SelectedItemChanged As EventHandler

        Public Sub New()
            _items = New RadListDataItemCollection(Me)
            RootElement.Children.Add(New RadItem())
            _lb = New ListBox() With {.Dock = DockStyle.Fill, .DrawMode = DrawMode.OwnerDrawVariable, .IntegralHeight = False, .BorderStyle = BorderStyle.None}
            Controls.Add(_lb)
            Forward(_lb)
            AddHandler _lb.DrawItem, AddressOf DrawListItem
            AddHandler _lb.MeasureItem, AddressOf MeasureListItem
            AddHandler _lb.SelectedIndexChanged, AddressOf InnerSelectedIndexChanged
            Size = New Size(120, 95)
        End Sub

        Public ReadOnly Property Items As RadListDataItemCollection
            Get
                Return _items
            End Get
        End Property
        Public Property ItemHeight As Integer
            Get
                Return _itemHeight
            End Get
            Set(v As Integer)
                _itemHeight = v
                Rebuild()
            End Set
        End Property
        Public Property AutoSizeItems As Boolean
        Public Property SelectionMode As SelectionMode
            Get
                Return _lb.SelectionMode
            End Get
            Set(v As SelectionMode)
                _lb.SelectionMode = v
            End Set
        End Property
        Public Property SortStyle As Integer
        Public Property CaseSensitiveSort As Boolean
        Public Property EnableKineticScrolling As Boolean
        Public Property ShowItemToolTips As Boolean
        Public Overrides Property BackColor As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(v As Color)
                MyBase.BackColor = v
                _lb.BackColor = v
            End Set
        End Property
        Public Overrides Property ForeColor As Color
            Get
                Return MyBase.ForeColor
            End Get
            Set(v As Color)
                MyBase.ForeColor = v
                _lb.ForeColor = v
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
        Public Property ValueMember As String
            Get
                Return _valueMember
            End Get
            Set(v As String)
                _valueMember = If(v, "")
            End Set
        End Property
        Private Sub Bind()
            Dim list As New List(Of RadListDataItem)
            If _dataSource IsNot Nothing Then
                For Each o In ItemsOf(_dataSource)
                    Dim t = ReadMember(o, _display)
                    list.Add(New RadListDataItem(If(t Is Nothing, "", t.ToString())) With {.DataBoundItem = o})
                Next
            End If
            _items.Fill(list)
        End Sub

        Public Property SelectedIndex As Integer
            Get
                Return _lb.SelectedIndex
            End Get
            Set(v As Integer)
                If v < -1 OrElse v >= _lb.Items.Count Then v = -1
                _lb.SelectedIndex = v
            End Set
        End Property
        Public Property SelectedItem As RadListDataItem
            Get
                Dim i = _lb.SelectedIndex
                If i < 0 OrElse i >= _items.Count Then Return Nothing
                Return _items(i)
            End Get
            Set(v As RadListDataItem)
                SelectedIndex = If(v Is Nothing, -1, _items.IndexOf(v))
            End Set
        End Property
        Public ReadOnly Property SelectedItems As IList(Of RadListDataItem)
            Get
                Dim l As New List(Of RadListDataItem)
                For Each i As Integer In _lb.SelectedIndices
                    l.Add(_items(i))
                Next
                Return l.AsReadOnly()
            End Get
        End Property
        Public Property SelectedValue As Object
            Get
                Dim it = SelectedItem
                Return If(it Is Nothing, Nothing, it.Value)
            End Get
            Set(v As Object)
                For i = 0 To _items.Count - 1
                    If Object.Equals(_items(i).Value, v) Then
                        SelectedIndex = i
                        Return
                    End If
                Next
                SelectedIndex = -1
            End Set
        End Property
        Public Function FindString(s As String) As Integer
            For i = 0 To _items.Count - 1
                If _items(i).Text.StartsWith(s, StringComparison.CurrentCultureIgnoreCase) Then Return i
            Next
            Return -1
        End Function
        Public Sub ClearSelected()
            _lb.ClearSelected()
        End Sub
        Public Sub BeginUpdate()
            _lb.BeginUpdate()
        End Sub
        Public Sub EndUpdate()
            _lb.EndUpdate()
        End Sub

        Private Sub InnerSelectedIndexChanged(sender As Object, e As EventArgs)
            If _syncing Then Return
            RaiseEvent SelectedIndexChanged(Me, New PositionChangedEventArgs(_lb.SelectedIndex))
            RaiseEvent SelectedItemChanged(Me, EventArgs.Empty)
            RaiseEvent SelectedValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub Rebuild()
            Dim sel = _lb.SelectedIndex
            _syncing = True
            Try
                _lb.BeginUpdate()
                _lb.Items.Clear()
                For Each it In _items
                    _lb.Items.Add(it)
                Next
                _lb.EndUpdate()
                If sel >= _lb.Items.Count Then sel = -1
                If sel >= 0 Then _lb.SelectedIndex = sel
            Finally
                _syncing = False
            End Try
            If sel = -1 AndAlso False Then RaiseEvent SelectedIndexChanged(Me, New PositionChangedEventArgs(-1))
        End Sub

        Private Sub MeasureListItem(sender As Object, e As MeasureItemEventArgs)
            If e.Index < 0 OrElse e.Index >= _items.Count Then Return
            Dim it = _items(e.Index)
            If it.Height > 0 Then
                e.ItemHeight = it.Height
                Return
            End If
            Dim s = MeasureImageAndText(e.Graphics, it.Text, If(it.Font, Font), it.Image, it.TextImageRelation)
            e.ItemHeight = Math.Min(255, Math.Max(_itemHeight, s.Height + 6))
        End Sub

        Private Sub DrawListItem(sender As Object, e As DrawItemEventArgs)
            If e.Index < 0 OrElse e.Index >= _items.Count Then Return
            Dim it = _items(e.Index)
            Dim selected = (e.State And DrawItemState.Selected) = DrawItemState.Selected
            Dim back = If(selected, Color.FromArgb(51, 153, 255), If(it.BackColor.IsEmpty, _lb.BackColor, it.BackColor))
            Using b As New SolidBrush(back)
                e.Graphics.FillRectangle(b, e.Bounds)
            End Using
            Dim fc = If(selected, Color.White, If(it.ForeColor.IsEmpty, _lb.ForeColor, it.ForeColor))
            DrawImageAndText(e.Graphics, Rectangle.Inflate(e.Bounds, -4, 0), it.Text, If(it.Font, Font), fc, it.Image,
                             it.TextAlignment, it.ImageAlignment, it.TextImageRelation, it.TextWrap, it.Enabled)
        End Sub

        Private ReadOnly Property ValueMemberName As String Implements IListItemOwner.ValueMemberName
            Get
                Return _valueMember
            End Get
        End Property
        Private Function IndexOfItem(item As RadListDataItem) As Integer Implements IListItemOwner.IndexOfItem
            Return _items.IndexOf(item)
        End Function
        Private Function IsItemSelected(item As RadListDataItem) As Boolean Implements IListItemOwner.IsItemSelected
            Dim i = _items.IndexOf(item)
            Return i >= 0 AndAlso _lb.GetSelected(i)
        End Function
        Private Sub SelectItem(item As RadListDataItem, selected As Boolean) Implements IListItemOwner.SelectItem
            Dim i = _items.IndexOf(item)
            If i < 0 Then Return
            If _lb.SelectionMode = SelectionMode.One Then
                If selected Then _lb.SelectedIndex = i Else If _lb.SelectedIndex = i Then _lb.SelectedIndex = -1
            Else
                _lb.SetSelected(i, selected)
            End If
        End Sub
        Private Sub ItemChanged(item As RadListDataItem) Implements IListItemOwner.ItemChanged
            _lb.Invalidate()
        End Sub
        Private Sub ItemsChanged() Implements IListItemOwner.ItemsChanged
            Rebuild()
        End Sub
    End Class

    Public Class RadDropDownListElement
        Inherits RadItem
        Public Sub New()
            BuildBoxTree(Me)
        End Sub
    End Class

    Public Class RadDropDownList
        Inherits RadControl
        Implements IListItemOwner
        Private ReadOnly _cb As ComboBox
        Private ReadOnly _items As RadListDataItemCollection
        Private _dataSource As Object
        Private _display As String = ""
        Private _valueMember As String = ""
        Private _syncing As Boolean
        Private _style As RadDropDownStyle = RadDropDownStyle.DropDown
        Public Event SelectedIndexChanged As PositionChangedEventHandler
        Public Event SelectedValueChanged As EventHandler
        Public Event PopupOpened As EventHandler
        Public Event PopupClosed As EventHandler

        Public Sub New()
            _items = New RadListDataItemCollection(Me)
            RootElement.Children.Add(New RadDropDownListElement())
            _cb = New ComboBox() With {.Dock = DockStyle.Fill, .DropDownStyle = ComboBoxStyle.DropDown, .IntegralHeight = False}
            Controls.Add(_cb)
            Forward(_cb)
            AddHandler _cb.SelectedIndexChanged, AddressOf InnerSelectedIndexChanged
            AddHandler _cb.TextChanged, Sub(s, e) If Not _syncing Then OnTextChanged(e)
            AddHandler _cb.DropDown, Sub(s, e) RaiseEvent PopupOpened(Me, e)
            AddHandler _cb.DropDownClosed, Sub(s, e) RaiseEvent PopupClosed(Me, e)
            Size = New Size(125, 20)
        End Sub

        Public ReadOnly Property DropDownListElement As RadDropDownListElement
            Get
                Return CType(RootElement.GetChildAt(0), RadDropDownListElement)
            End Get
        End Property
        Public ReadOnly Property Items As RadListDataItemCollection
            Get
                Return _items
            End Get
        End Property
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
        Public Property DropDownHeight As Integer
            Get
                Return _cb.DropDownHeight
            End Get
            Set(v As Integer)
                _cb.DropDownHeight = Math.Max(1, v)
            End Set
        End Property
        Public Property AutoCompleteMode As AutoCompleteMode
            Get
                Return _cb.AutoCompleteMode
            End Get
            Set(v As AutoCompleteMode)
                _cb.AutoCompleteSource = AutoCompleteSource.ListItems
                _cb.AutoCompleteMode = v
            End Set
        End Property
        Public Property NullText As String
        Public Property SortStyle As Integer
        Public Property MaxLength As Integer
            Get
                Return _cb.MaxLength
            End Get
            Set(v As Integer)
                _cb.MaxLength = v
            End Set
        End Property
        Public Property SelectNextOnDoubleClick As Boolean
        Public Property EnableMouseWheel As Boolean = True
        Public Overrides Property Text As String
            Get
                Return _cb.Text
            End Get
            Set(v As String)
                _cb.Text = v
                MyBase.Text = v
            End Set
        End Property
        Public Overrides Property BackColor As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(v As Color)
                MyBase.BackColor = v
                _cb.BackColor = v
            End Set
        End Property
        Public Overrides Property ForeColor As Color
            Get
                Return MyBase.ForeColor
            End Get
            Set(v As Color)
                MyBase.ForeColor = v
                _cb.ForeColor = v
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
        Public Property ValueMember As String
            Get
                Return _valueMember
            End Get
            Set(v As String)
                _valueMember = If(v, "")
            End Set
        End Property
        Private Sub Bind()
            Dim list As New List(Of RadListDataItem)
            If _dataSource IsNot Nothing Then
                For Each o In ItemsOf(_dataSource)
                    Dim t = ReadMember(o, _display)
                    list.Add(New RadListDataItem(If(t Is Nothing, "", t.ToString())) With {.DataBoundItem = o})
                Next
            End If
            _items.Fill(list)
            ' A bound list starts on its first item.
            If _items.Count > 0 AndAlso _cb.SelectedIndex < 0 Then SelectedIndex = 0
        End Sub

        Public Property SelectedIndex As Integer
            Get
                Return _cb.SelectedIndex
            End Get
            Set(v As Integer)
                If v < -1 OrElse v >= _cb.Items.Count Then v = -1
                _cb.SelectedIndex = v
            End Set
        End Property
        Public Property SelectedItem As RadListDataItem
            Get
                Dim i = _cb.SelectedIndex
                If i < 0 OrElse i >= _items.Count Then Return Nothing
                Return _items(i)
            End Get
            Set(v As RadListDataItem)
                SelectedIndex = If(v Is Nothing, -1, _items.IndexOf(v))
            End Set
        End Property
        Public Property SelectedValue As Object
            Get
                Dim it = SelectedItem
                Return If(it Is Nothing, Nothing, it.Value)
            End Get
            Set(v As Object)
                For i = 0 To _items.Count - 1
                    If Object.Equals(_items(i).Value, v) Then
                        SelectedIndex = i
                        Return
                    End If
                Next
                SelectedIndex = -1
            End Set
        End Property
        Public Function FindString(s As String) As Integer
            For i = 0 To _items.Count - 1
                If _items(i).Text.StartsWith(s, StringComparison.CurrentCultureIgnoreCase) Then Return i
            Next
            Return -1
        End Function
        Public Function FindStringExact(s As String) As Integer
            For i = 0 To _items.Count - 1
                If String.Equals(_items(i).Text, s, StringComparison.CurrentCultureIgnoreCase) Then Return i
            Next
            Return -1
        End Function
        Public Sub ShowDropDown()
            _cb.DroppedDown = True
        End Sub
        Public Sub CloseDropDown()
            _cb.DroppedDown = False
        End Sub
        Public Sub SelectAll()
            _cb.SelectAll()
        End Sub
        Public Sub BeginUpdate()
            _cb.BeginUpdate()
        End Sub
        Public Sub EndUpdate()
            _cb.EndUpdate()
        End Sub

        Private Sub InnerSelectedIndexChanged(sender As Object, e As EventArgs)
            If _syncing Then Return
            RaiseEvent SelectedIndexChanged(Me, New PositionChangedEventArgs(_cb.SelectedIndex))
            RaiseEvent SelectedValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub Rebuild()
            Dim sel = SelectedItem
            _syncing = True
            Try
                _cb.BeginUpdate()
                _cb.Items.Clear()
                For Each it In _items
                    _cb.Items.Add(it)
                Next
                _cb.EndUpdate()
                Dim idx = If(sel Is Nothing, -1, _items.IndexOf(sel))
                If idx >= 0 Then _cb.SelectedIndex = idx
            Finally
                _syncing = False
            End Try
        End Sub

        Private ReadOnly Property ValueMemberName As String Implements IListItemOwner.ValueMemberName
            Get
                Return _valueMember
            End Get
        End Property
        Private Function IndexOfItem(item As RadListDataItem) As Integer Implements IListItemOwner.IndexOfItem
            Return _items.IndexOf(item)
        End Function
        Private Function IsItemSelected(item As RadListDataItem) As Boolean Implements IListItemOwner.IsItemSelected
            Return SelectedItem Is item
        End Function
        Private Sub SelectItem(item As RadListDataItem, selected As Boolean) Implements IListItemOwner.SelectItem
            If selected Then
                SelectedItem = item
            ElseIf SelectedItem Is item Then
                SelectedIndex = -1
            End If
        End Sub
        Private Sub ItemChanged(item As RadListDataItem) Implements IListItemOwner.ItemChanged
            Rebuild()
        End Sub
        Private Sub ItemsChanged() Implements IListItemOwner.ItemsChanged
            Rebuild()
        End Sub
    End Class

    Public Class RadItemOwnerCollection
        Inherits System.Collections.ObjectModel.Collection(Of RadItem)
        Friend Event Changed As EventHandler
        Private ReadOnly _host As RadElement
        Public Sub New()
        End Sub
        Friend Sub New(host As RadElement)
            _host = host
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As RadItem)
            MyBase.InsertItem(index, item)
            If _host IsNot Nothing AndAlso item IsNot Nothing AndAlso item.Parent Is Nothing Then _host.Children.Add(item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            Dim it = Me(index)
            MyBase.RemoveItem(index)
            If _host IsNot Nothing AndAlso it IsNot Nothing Then _host.Children.Remove(it)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub ClearItems()
            If _host IsNot Nothing Then
                For Each it In Me
                    _host.Children.Remove(it)
                Next
            End If
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Public Sub AddRange(ParamArray items As RadItem())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    Public Class RadMenuItem
        Inherits RadButtonItem
        Private ReadOnly _items As New RadItemOwnerCollection()
        Public Sub New()
        End Sub
        Public Sub New(text As String)
            Me.Text = text
        End Sub
        Public Sub New(text As String, tag As Object)
            Me.Text = text
            Me.Tag = tag
        End Sub
        Public ReadOnly Property Items As RadItemOwnerCollection
            Get
                Return _items
            End Get
        End Property
        Public Property HintText As String
        Public Property CheckOnClick As Boolean
        Public Property Shortcut As String
        Protected Overrides Sub OnClick(e As EventArgs)
            If CheckOnClick Then IsChecked = Not IsChecked
            MyBase.OnClick(e)
        End Sub
    End Class

    Public Class RadMenuSeparatorItem
        Inherits RadItem
    End Class

    Friend Module MenuBuilder
        Public Sub Fill(target As ToolStripItemCollection, items As IEnumerable(Of RadItem))
            For Each it In items
                If TypeOf it Is RadMenuSeparatorItem Then
                    target.Add(New ToolStripSeparator())
                    Continue For
                End If
                Dim src = it
                Dim mi As New ToolStripMenuItem(it.Text)
                mi.Enabled = it.Enabled
                mi.Visible = it.IsVisible
                If TypeOf it Is RadButtonItem Then
                    Dim bi = CType(it, RadButtonItem)
                    mi.Image = bi.Image
                    mi.Checked = bi.IsChecked
                    mi.TextImageRelation = bi.TextImageRelation
                End If
                If TypeOf it Is RadMenuItem AndAlso CType(it, RadMenuItem).Items.Count > 0 Then
                    Fill(mi.DropDownItems, CType(it, RadMenuItem).Items)
                Else
                    AddHandler mi.Click, Sub(s, e) src.PerformClick()
                End If
                target.Add(mi)
            Next
        End Sub
    End Module

    Public Class RadDropDownButtonElement
        Inherits RadButtonItem
        Public Sub New()
            BuildButtonTree(Me)
        End Sub
    End Class

    Public Class RadDropDownButton
        Inherits Button
        Implements ISupportInitialize
        Private ReadOnly _eh As ElementHost
        Private ReadOnly _items As New RadItemOwnerCollection()
        Public Event DropDownOpening As CancelEventHandler
        Public Event DropDownOpened As EventHandler
        Public Sub New()
            _eh = New ElementHost(Me)
            _eh.Root.Children.Add(New RadDropDownButtonElement())
            AddHandler _eh.Root.ElementChanged, Sub(el, n) MapToControl(Me, el, n)
        End Sub
        Public Property ThemeName As String
            Get
                Return _eh.ThemeName
            End Get
            Set(value As String)
                _eh.ThemeName = value
            End Set
        End Property
        <Browsable(False)>
        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _eh.Root
            End Get
        End Property
        Public ReadOnly Property DropDownButtonElement As RadDropDownButtonElement
            Get
                Return CType(_eh.Root.GetChildAt(0), RadDropDownButtonElement)
            End Get
        End Property
        Public Function GetChildAt(index As Integer) As RadElement
            Return _eh.Root.GetChildAt(index)
        End Function
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public ReadOnly Property Items As RadItemOwnerCollection
            Get
                Return _items
            End Get
        End Property
        Public Property ImageAlignment As ContentAlignment
            Get
                Return ImageAlign
            End Get
            Set(value As ContentAlignment)
                ImageAlign = value
            End Set
        End Property
        Public Property TextAlignment As ContentAlignment
            Get
                Return TextAlign
            End Get
            Set(value As ContentAlignment)
                TextAlign = value
            End Set
        End Property
        Public Property DisplayStyle As DisplayStyle = DisplayStyle.ImageAndText
        Public Property ArrowPosition As Integer
        Public Sub ShowDropDown()
            Dim a As New CancelEventArgs()
            RaiseEvent DropDownOpening(Me, a)
            If a.Cancel Then Return
            Dim menu As New ContextMenuStrip()
            Fill(menu.Items, _items)
            AddHandler menu.Closed, Sub(s, e) BeginInvoke(New MethodInvoker(Sub() menu.Dispose()))
            menu.Show(Me, New Point(0, Height))
            RaiseEvent DropDownOpened(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            ShowDropDown()
        End Sub
        Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
            MyBase.OnPaint(pevent)
            Dim x = Width - 12, y = Height \ 2 - 1
            pevent.Graphics.FillPolygon(If(Enabled, Brushes.Black, Brushes.Gray), {New Point(x, y), New Point(x + 7, y), New Point(x + 3, y + 4)})
        End Sub
    End Class

    ' ---------------------------------------------------------------- status strip

    Public Enum RadStatusBarLayoutStyle
        Stack
        Overflow
    End Enum

    Public Class RadStatusBarElement
        Inherits RadItem
        Private ReadOnly _panel As StackLayoutPanel
        Private ReadOnly _items As RadItemOwnerCollection
        Public Sub New()
            Children.Add(New BorderPrimitive())
            Children.Add(New FillPrimitive())
            _panel = New StackLayoutPanel()
            Children.Add(_panel)
            _items = New RadItemOwnerCollection(_panel)
        End Sub
        Public ReadOnly Property Items As RadItemOwnerCollection
            Get
                Return _items
            End Get
        End Property
        Public Property LayoutStyle As RadStatusBarLayoutStyle
    End Class

    Public Class RadStatusStrip
        Inherits RadControl
        Private ReadOnly _bar As RadStatusBarElement
        Private ReadOnly _spring As New HashSet(Of RadItem)
        Private ReadOnly _rects As New Dictionary(Of RadItem, Rectangle)
        Public Sub New()
            _bar = New RadStatusBarElement()
            RootElement.Children.Add(_bar)
            AddHandler _bar.Items.Changed, Sub(s, e) Invalidate()
            Dock = DockStyle.Bottom
            Size = New Size(300, 26)
        End Sub
        Public ReadOnly Property StatusBarElement As RadStatusBarElement
            Get
                Return _bar
            End Get
        End Property
        Public ReadOnly Property Items As RadItemOwnerCollection
            Get
                Return _bar.Items
            End Get
        End Property
        Public Property SizingGrip As Boolean = True
        Public Property LayoutStyle As RadStatusBarLayoutStyle
            Get
                Return _bar.LayoutStyle
            End Get
            Set(v As RadStatusBarLayoutStyle)
                _bar.LayoutStyle = v
            End Set
        End Property
        Public Sub SetSpring(item As RadItem, spring As Boolean)
            If spring Then _spring.Add(item) Else _spring.Remove(item)
            Invalidate()
        End Sub
        Public Function GetSpring(item As RadItem) As Boolean
            Return _spring.Contains(item)
        End Function
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim fill = CType(_bar.Children(1), FillPrimitive)
            Dim back = If(Not fill.BackColor.IsEmpty, fill.BackColor, If(Not _bar.BackColor.IsEmpty, _bar.BackColor, BackColor))
            Using b As New SolidBrush(back)
                g.FillRectangle(b, ClientRectangle)
            End Using
            g.DrawLine(SystemPens.ControlDark, 0, 0, Width, 0)
            _rects.Clear()
            Dim visible = _bar.Items.Where(Function(i) i.IsVisible).ToList()
            Dim sizes = visible.Select(Function(i) i.MeasureItem(g, Font)).ToList()
            Dim used = sizes.Sum(Function(s) s.Width)
            Dim springs = visible.Where(Function(i) _spring.Contains(i)).Count()
            Dim extra = Math.Max(0, Width - 4 - If(SizingGrip, 14, 0) - used)
            Dim x = 2
            For k = 0 To visible.Count - 1
                Dim it = visible(k)
                Dim w = sizes(k).Width
                If springs > 0 AndAlso _spring.Contains(it) Then w += extra \ springs
                Dim r As New Rectangle(x, 2, w, Height - 4)
                _rects(it) = r
                it.PaintItem(g, r, Font, ForeColor)
                x += w
            Next
            If SizingGrip Then
                For i = 0 To 2
                    g.DrawLine(SystemPens.ControlDark, Width - 3 - i * 4, Height - 2, Width - 2, Height - 3 - i * 4)
                Next
            End If
        End Sub
        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each kv In _rects
                If kv.Value.Contains(e.Location) AndAlso kv.Key.Enabled Then
                    kv.Key.OnItemClick()
                    Exit For
                End If
            Next
        End Sub
    End Class

    ' ---------------------------------------------------------------- waiting bar

    Public Class BaseWaitingBarIndicatorElement
        Inherits RadItem
        Public Property ElementColor As Color
        Public Property ElementColor2 As Color
        Public Property ElementColor3 As Color
        Public Property ElementColor4 As Color
        Public Property ElementCount As Integer = 3
        Public Property Radius As Integer
        Public Property InnerRadius As Integer
        Public Property ElementGradientPercentage As Single
        Public Property ElementBorderColor As Color
        Public Property ElementShape As Object
    End Class
    Public Class WaitingBarIndicatorElement
        Inherits BaseWaitingBarIndicatorElement
    End Class
    Public Class RotatingRingsWaitingBarIndicatorElement
        Inherits BaseWaitingBarIndicatorElement
    End Class
    Public Class LineRingWaitingBarIndicatorElement
        Inherits BaseWaitingBarIndicatorElement
    End Class
    Public Class SegmentedRingWaitingBarIndicatorElement
        Inherits BaseWaitingBarIndicatorElement
    End Class
    Public Class DotsRingWaitingBarIndicatorElement
        Inherits BaseWaitingBarIndicatorElement
    End Class
    Public Class FadingRingWaitingBarIndicatorElement
        Inherits BaseWaitingBarIndicatorElement
    End Class
    Public Class DotsLineWaitingBarIndicatorElement
        Inherits BaseWaitingBarIndicatorElement
    End Class
    Public Class DotsSpinnerWaitingBarIndicatorElement
        Inherits BaseWaitingBarIndicatorElement
    End Class
    Public Class RotatingDotsWaitingBarIndicatorElement
        Inherits BaseWaitingBarIndicatorElement
    End Class

    Public Class WaitingIndicatorCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseWaitingBarIndicatorElement)
        Public Sub AddRange(ParamArray items As BaseWaitingBarIndicatorElement())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    Public Class WaitingBarContentElement
        Inherits RadItem
        Public Property WaitingStyle As WaitingBarStyles
            Get
                Dim w = TryCast(Parent, RadWaitingBarElement)
                Return If(w Is Nothing, WaitingBarStyles.Indeterminate, w.WaitingStyle)
            End Get
            Set(v As WaitingBarStyles)
                Dim w = TryCast(Parent, RadWaitingBarElement)
                If w IsNot Nothing Then w.WaitingStyle = v
            End Set
        End Property
    End Class
    Public Class WaitingBarTextElement
        Inherits RadItem
    End Class

    Public Class RadWaitingBarElement
        Inherits RadItem
        Private ReadOnly _indicators As New WaitingIndicatorCollection()
        Private _timer As Timer
        Private _tick As Integer
        Private _speed As Integer = 90
        Private _style As WaitingBarStyles = WaitingBarStyles.Indeterminate
        Private _styleSet As Boolean
        Public Event WaitingStarted As EventHandler
        Public Event WaitingStopped As EventHandler
        Public Sub New()
            Children.Add(New WaitingBarContentElement())
            Children.Add(New WaitingBarTextElement())
            MinSize = New Size(100, 16)
        End Sub
        Public ReadOnly Property WaitingIndicators As WaitingIndicatorCollection
            Get
                Return _indicators
            End Get
        End Property
        Public ReadOnly Property ContentElement As WaitingBarContentElement
            Get
                Return CType(Children(0), WaitingBarContentElement)
            End Get
        End Property
        Public Property WaitingStyle As WaitingBarStyles
            Get
                If Not _styleSet AndAlso _indicators.OfType(Of RotatingRingsWaitingBarIndicatorElement)().Any() Then Return WaitingBarStyles.RotatingRings
                Return _style
            End Get
            Set(v As WaitingBarStyles)
                _style = v
                _styleSet = True
                Invalidate()
            End Set
        End Property
        Public Property WaitingSpeed As Integer
            Get
                Return _speed
            End Get
            Set(v As Integer)
                _speed = Math.Max(1, Math.Min(100, v))
                If _timer IsNot Nothing Then _timer.Interval = Interval()
            End Set
        End Property
        Public Property WaitingStep As Integer = 1
        Public Property WaitingIndicatorSize As Size = New Size(50, 14)
        Public Property WaitingDirection As ProgressOrientation = ProgressOrientation.Right
        Public Property StretchIndicatorsHorizontally As Boolean
        Public Property StretchIndicatorsVertically As Boolean = True
        Public Property ShowText As Boolean
        Public ReadOnly Property IsWaiting As Boolean
            Get
                Return _timer IsNot Nothing AndAlso _timer.Enabled
            End Get
        End Property
        Private Function Interval() As Integer
            Return Math.Max(15, 110 - _speed)
        End Function
        Public Sub StartWaiting()
            If IsWaiting Then Return
            If _timer Is Nothing Then
                _timer = New Timer()
                AddHandler _timer.Tick, Sub(s, e)
                                            _tick += Math.Max(1, WaitingStep)
                                            Invalidate()
                                        End Sub
            End If
            _timer.Interval = Interval()
            _timer.Start()
            Invalidate()
            RaiseEvent WaitingStarted(Me, EventArgs.Empty)
        End Sub
        Public Sub StopWaiting()
            If Not IsWaiting Then Return
            _timer.Stop()
            Invalidate()
            RaiseEvent WaitingStopped(Me, EventArgs.Empty)
        End Sub
        Public Sub ResetWaiting()
            _tick = 0
            Invalidate()
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _timer IsNot Nothing Then _timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
        Public Overrides Function MeasureItem(g As Graphics, font As Font) As Size
            Return New Size(Math.Max(MinSize.Width, 20), Math.Max(MinSize.Height, 12))
        End Function
        Private Function IndicatorColor(n As Integer, fallback As Color) As Color
            Dim ind = _indicators.FirstOrDefault()
            If ind Is Nothing Then Return fallback
            Dim c = If(n = 1, ind.ElementColor, If(n = 2, ind.ElementColor2, If(n = 3, ind.ElementColor3, ind.ElementColor4)))
            Return If(c.IsEmpty, fallback, c)
        End Function
        Public Overrides Sub PaintItem(g As Graphics, bounds As Rectangle, font As Font, foreColor As Color)
            If Not BackColor.IsEmpty Then
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, bounds)
                End Using
            End If
            Dim style = WaitingStyle
            Dim ring = style = WaitingBarStyles.RotatingRings OrElse style = WaitingBarStyles.LineRing OrElse style = WaitingBarStyles.SegmentedRing OrElse
                       style = WaitingBarStyles.DotsRing OrElse style = WaitingBarStyles.FadingRing OrElse style = WaitingBarStyles.RotatingDots OrElse style = WaitingBarStyles.DotsSpinner
            Dim old = g.SmoothingMode
            g.SmoothingMode = SmoothingMode.AntiAlias
            If ring Then
                Dim d = Math.Min(bounds.Width, bounds.Height) - 4
                If d > 6 Then
                    Dim cx = bounds.X + bounds.Width \ 2, cy = bounds.Y + bounds.Height \ 2
                    Dim cols = {IndicatorColor(1, Color.FromArgb(0, 122, 204)), IndicatorColor(2, Color.FromArgb(86, 156, 214)), IndicatorColor(3, Color.FromArgb(160, 200, 235))}
                    For k = 0 To 2
                        Dim pw = Math.Max(2, d \ 14)
                        Dim rr = d \ 2 - pw - k * Math.Max(3, d \ 8)
                        If rr < 3 Then Exit For
                        Dim ang = If(k Mod 2 = 0, 1, -1) * _tick * (8 + k * 4)
                        Using p As New Pen(cols(k), pw)
                            g.DrawArc(p, cx - rr, cy - rr, rr * 2, rr * 2, ang Mod 360, If(IsWaiting, 250, 360))
                        End Using
                    Next
                End If
            ElseIf IsWaiting Then
                Dim w = Math.Min(WaitingIndicatorSize.Width, Math.Max(10, bounds.Width \ 3))
                Dim span = bounds.Width + w
                Dim pos = (_tick * 3) Mod Math.Max(1, span) - w
                If WaitingDirection = ProgressOrientation.Left Then pos = bounds.Width - pos - w
                Dim r As New Rectangle(bounds.X + pos, bounds.Y + 2, w, Math.Max(2, bounds.Height - 4))
                r.Intersect(bounds)
                If r.Width > 0 Then
                    Using b As New SolidBrush(IndicatorColor(1, Color.FromArgb(0, 122, 204)))
                        g.FillRectangle(b, r)
                    End Using
                End If
            End If
            g.SmoothingMode = old
            If ShowText AndAlso Not String.IsNullOrEmpty(Text) Then
                TextRenderer.DrawText(g, Text, font, bounds, foreColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
        End Sub
    End Class

    Public Class RadWaitingBar
        Inherits RadControl
        Private ReadOnly _el As RadWaitingBarElement
        Public Event WaitingStarted As EventHandler
        Public Event WaitingStopped As EventHandler
        Public Sub New()
            _el = New RadWaitingBarElement()
            RootElement.Children.Add(_el)
            AddHandler _el.WaitingStarted, Sub(s, e) RaiseEvent WaitingStarted(Me, e)
            AddHandler _el.WaitingStopped, Sub(s, e) RaiseEvent WaitingStopped(Me, e)
            Size = New Size(130, 24)
        End Sub
        Public ReadOnly Property WaitingBarElement As RadWaitingBarElement
            Get
                Return _el
            End Get
        End Property
        Public ReadOnly Property WaitingIndicators As WaitingIndicatorCollection
            Get
                Return _el.WaitingIndicators
            End Get
        End Property
        Public Property WaitingStyle As WaitingBarStyles
            Get
                Return _el.WaitingStyle
            End Get
            Set(v As WaitingBarStyles)
                _el.WaitingStyle = v
            End Set
        End Property
        Public Property WaitingSpeed As Integer
            Get
                Return _el.WaitingSpeed
            End Get
            Set(v As Integer)
                _el.WaitingSpeed = v
            End Set
        End Property
        Public Property WaitingStep As Integer
            Get
                Return _el.WaitingStep
            End Get
            Set(v As Integer)
                _el.WaitingStep = v
            End Set
        End Property
        Public Property WaitingIndicatorSize As Size
            Get
                Return _el.WaitingIndicatorSize
            End Get
            Set(v As Size)
                _el.WaitingIndicatorSize = v
            End Set
        End Property
        Public Property WaitingDirection As ProgressOrientation
            Get
                Return _el.WaitingDirection
            End Get
            Set(v As ProgressOrientation)
                _el.WaitingDirection = v
            End Set
        End Property
        Public Property ShowText As Boolean
            Get
                Return _el.ShowText
            End Get
            Set(v As Boolean)
                _el.ShowText = v
            End Set
        End Property
        Public Property AssociatedControl As Control
        Public ReadOnly Property IsWaiting As Boolean
            Get
                Return _el.IsWaiting
            End Get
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
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(v As String)
                MyBase.Text = v
                _el.Text = v
            End Set
        End Property
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            _el.PaintItem(e.Graphics, ClientRectangle, Font, ForeColor)
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _el.StopWaiting()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
