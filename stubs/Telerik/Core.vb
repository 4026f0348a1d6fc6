' Stands in for Telerik UI for WinForms: a replacement built on Windows Forms.
' This file holds the element tree (RadElement, VisualElement, RadItem, RootRadElement), the
' primitives and layouts the designers reach through GetChildAt, the shared enumerations and the
' theme components. Elements keep their values; the hosting control maps the ones that matter
' (text, alignment, colours, font, image) onto its own Windows Forms properties.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Global.Telerik.WinControls

    Public Enum DisplayStyle
        None
        Text
        Image
        ImageAndText
    End Enum

    Public Enum RadDropDownStyle
        DropDown
        DropDownList
    End Enum

    Public Enum ElementVisibility
        Visible
        Hidden
        Collapsed
    End Enum

    Public Class RadElementCollection
        Inherits System.Collections.ObjectModel.Collection(Of RadElement)
        Private ReadOnly _owner As RadElement
        Friend Sub New(owner As RadElement)
            _owner = owner
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As RadElement)
            MyBase.InsertItem(index, item)
            If item IsNot Nothing Then item.SetParent(_owner)
            _owner.Invalidate()
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As RadElement)
            MyBase.SetItem(index, item)
            If item IsNot Nothing Then item.SetParent(_owner)
            _owner.Invalidate()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            Dim it = Me(index)
            MyBase.RemoveItem(index)
            If it IsNot Nothing Then it.SetParent(Nothing)
            _owner.Invalidate()
        End Sub
        Public Sub AddRange(ParamArray items As RadElement())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    <ToolboxItem(False)>
    Public Class RadElement
        Inherits Component
        Private _parent As RadElement
        Private ReadOnly _children As RadElementCollection
        Private _visibility As ElementVisibility = ElementVisibility.Visible
        Private _alignment As ContentAlignment = ContentAlignment.MiddleLeft
        Private _values As New Dictionary(Of String, Object)

        Public Sub New()
            _children = New RadElementCollection(Me)
        End Sub

        Public ReadOnly Property Children As RadElementCollection
            Get
                Return _children
            End Get
        End Property
        Public ReadOnly Property Parent As RadElement
            Get
                Return _parent
            End Get
        End Property
        Friend Sub SetParent(p As RadElement)
            _parent = p
        End Sub
        Public Function GetChildAt(index As Integer) As RadElement
            If index < 0 OrElse index >= _children.Count Then Return Nothing
            Return _children(index)
        End Function

        Public Property Name As String
        Public Property Tag As Object
        Public Property MinSize As Size
        Public Property MaxSize As Size
        Public Property Padding As Padding
        Public Property Margin As Padding
        Public Property AutoSize As Boolean = True
        Public Property StretchHorizontally As Boolean = True
        Public Property StretchVertically As Boolean = True
        Public Property Enabled As Boolean = True
        Public Property ZIndex As Integer
        Public Property AngleTransform As Single
        Public Property ShouldHandleMouseInput As Boolean = True
        Public Property NotifyParentOnMouseInput As Boolean
        Public Property Alignment As ContentAlignment
            Get
                Return _alignment
            End Get
            Set(value As ContentAlignment)
                _alignment = value
                OnPropertyChanged("Alignment")
            End Set
        End Property
        Public Property Visibility As ElementVisibility
            Get
                Return _visibility
            End Get
            Set(value As ElementVisibility)
                _visibility = value
                OnPropertyChanged("Visibility")
            End Set
        End Property
        Public ReadOnly Property IsVisible As Boolean
            Get
                Return _visibility = ElementVisibility.Visible
            End Get
        End Property

        Public ReadOnly Property ElementTree As RootRadElement
            Get
                Dim e As RadElement = Me
                While e._parent IsNot Nothing
                    e = e._parent
                End While
                Return TryCast(e, RootRadElement)
            End Get
        End Property

        Public ReadOnly Property OwnerControl As Control
            Get
                Dim r = ElementTree
                If r Is Nothing Then Return Nothing
                Return r.Control
            End Get
        End Property

        Protected Function GetValue(Of T)(key As String, defaultValue As T) As T
            Dim v As Object = Nothing
            If _values.TryGetValue(key, v) Then Return CType(v, T)
            Return defaultValue
        End Function
        Protected Function HasValue(key As String) As Boolean
            Return _values.ContainsKey(key)
        End Function
        Protected Sub SetValue(key As String, value As Object)
            _values(key) = value
            OnPropertyChanged(key)
        End Sub

        Protected Overridable Sub OnPropertyChanged(name As String)
            Dim e As RadElement = Me
            While e._parent IsNot Nothing
                e = e._parent
            End While
            Dim root = TryCast(e, RootRadElement)
            If root IsNot Nothing Then root.RaiseElementChanged(Me, name)
            Invalidate()
        End Sub

        Public Overridable Sub Invalidate()
            Dim r As RadElement = Me
            While r._parent IsNot Nothing
                r = r._parent
            End While
            Dim root = TryCast(r, RootRadElement)
            If root IsNot Nothing AndAlso root.Control IsNot Nothing Then root.Control.Invalidate()
            If root IsNot Nothing AndAlso root.Control Is Nothing Then root.OnInvalidated()
        End Sub

        Public Sub ResetValue(key As String)
            _values.Remove(key)
        End Sub

        ' Elements used stand-alone (status strip items) paint themselves into a rectangle.
        Public Overridable Function MeasureItem(g As Graphics, font As Font) As Size
            Return MinSize
        End Function
        Public Overridable Sub PaintItem(g As Graphics, bounds As Rectangle, font As Font, foreColor As Color)
        End Sub
        Friend Overridable Sub OnItemClick()
        End Sub
    End Class

    Public Class VisualElement
        Inherits RadElement
        Public Property BackColor As Color
            Get
                Return GetValue("BackColor", Color.Empty)
            End Get
            Set(value As Color)
                SetValue("BackColor", value)
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return GetValue("ForeColor", Color.Empty)
            End Get
            Set(value As Color)
                SetValue("ForeColor", value)
            End Set
        End Property
        Public Property Font As Font
            Get
                Return GetValue(Of Font)("Font", Nothing)
            End Get
            Set(value As Font)
                SetValue("Font", value)
            End Set
        End Property
        Public Property SmoothingMode As SmoothingMode = SmoothingMode.AntiAlias
        Public Property Opacity As Double = 1.0
        Public Property DrawFill As Boolean
            Get
                Return GetValue("DrawFill", False)
            End Get
            Set(value As Boolean)
                SetValue("DrawFill", value)
            End Set
        End Property
        Public Property DrawBorder As Boolean
            Get
                Return GetValue("DrawBorder", False)
            End Get
            Set(value As Boolean)
                SetValue("DrawBorder", value)
            End Set
        End Property
        Public Property BorderColor As Color
        Public Property GradientStyle As GradientStyles
        Public Property NumberOfColors As Integer = 1
    End Class

    Public Enum GradientStyles
        Solid
        Linear
        Radial
        Glass
        OfficeGlass
        Gel
        Vista
    End Enum

    Public Class RadItem
        Inherits VisualElement
        Public Event Click As EventHandler
        Public Event TextChanged As EventHandler
        Public Property Text As String
            Get
                Return GetValue("Text", "")
            End Get
            Set(value As String)
                If value Is Nothing Then value = ""
                If value = GetValue("Text", "") AndAlso HasValue("Text") Then Return
                SetValue("Text", value)
                RaiseEvent TextChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property TextAlignment As ContentAlignment
            Get
                Return GetValue("TextAlignment", ContentAlignment.MiddleLeft)
            End Get
            Set(value As ContentAlignment)
                SetValue("TextAlignment", value)
            End Set
        End Property
        Public Property ToolTipText As String
        Public Property AccessibleName As String
        Public Property AccessibleDescription As String
        Public Property UseCompatibleTextRendering As Boolean
        Public Property AutoToolTip As Boolean
        Public Property CanFocus As Boolean
        Public Sub PerformClick()
            OnClick(EventArgs.Empty)
        End Sub
        Protected Overridable Sub OnClick(e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub
        Friend Overrides Sub OnItemClick()
            PerformClick()
        End Sub
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class RootRadElement
        Inherits RadElement
        Private _control As Control
        Friend Event ElementChanged(el As RadElement, name As String)
        Friend Event ElementInvalidated As EventHandler
        Public Sub New()
        End Sub
        Friend Sub New(owner As Control)
            _control = owner
        End Sub
        Public ReadOnly Property Control As Control
            Get
                Return _control
            End Get
        End Property
        Public Property ApplyShapeToControl As Boolean
        Public Property EnableElementShadow As Boolean
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Shape As Object
        Friend Sub RaiseElementChanged(el As RadElement, name As String)
            RaiseEvent ElementChanged(el, name)
        End Sub
        Friend Sub OnInvalidated()
            RaiseEvent ElementInvalidated(Me, EventArgs.Empty)
        End Sub
    End Class

    ' Common keeper of the element tree and theme name for the controls in this library.
    Friend Class ElementHost
        Public ReadOnly Root As RootRadElement
        Public ThemeName As String = ""
        Private ReadOnly _control As Control
        Public Sub New(c As Control)
            _control = c
            Root = New RootRadElement(c)
        End Sub
    End Class

    Public MustInherit Class RadThemeComponentBase
        Inherits Component
        Public MustOverride ReadOnly Property ThemeName As String
        Public Sub Load()
        End Sub
    End Class

    Public NotInheritable Class ThemeResolutionService
        Private Sub New()
        End Sub
        Public Shared Property ApplicationThemeName As String = ""
        Public Shared Property AllowAnimations As Boolean = True
    End Class

End Namespace

Namespace Global.Telerik.WinControls.Enumerations
    Public Enum ToggleState
        Off
        [On]
        Indeterminate
    End Enum
    Public Enum WaitingBarStyles
        Indeterminate
        Throbber
        Dash
        LineRing
        SegmentedRing
        RotatingRings
        DotsRing
        DotsLine
        DotsSpinner
        FadingRing
        RotatingDots
    End Enum
    Public Enum ProgressOrientation
        Left
        Right
        Top
        Bottom
    End Enum
End Namespace

Namespace Global.Telerik.WinControls.Primitives
    Public Class BasePrimitive
        Inherits Telerik.WinControls.VisualElement
    End Class
    Public Class FillPrimitive
        Inherits BasePrimitive
        Public Property BackColor2 As Color
        Public Property BackColor3 As Color
        Public Property BackColor4 As Color
        Public Property GradientAngle As Single
        Public Property GradientPercentage As Single
        Public Property GradientPercentage2 As Single
    End Class
    Public Class BorderPrimitive
        Inherits BasePrimitive
        Public Property Width As Single = 1
        Public Property BoxStyle As Integer
        Public Property ForeColor2 As Color
        Public Property ForeColor3 As Color
        Public Property ForeColor4 As Color
        Public Property InnerColor As Color
    End Class
    Public Class TextPrimitive
        Inherits BasePrimitive
        Public Property Text As String
            Get
                Return GetValue("Text", "")
            End Get
            Set(value As String)
                SetValue("Text", value)
            End Set
        End Property
        Public Property TextAlignment As ContentAlignment
            Get
                Return GetValue("TextAlignment", ContentAlignment.MiddleLeft)
            End Get
            Set(value As ContentAlignment)
                SetValue("TextAlignment", value)
            End Set
        End Property
        Public Property LineLimit As Boolean = True
        Public Property TextWrap As Boolean
        Public Property UseMnemonic As Boolean = True
        Public Property AutoEllipsis As Boolean
    End Class
    Public Class ImagePrimitive
        Inherits BasePrimitive
        Public Property Image As Image
            Get
                Return GetValue(Of Image)("Image", Nothing)
            End Get
            Set(value As Image)
                SetValue("Image", value)
            End Set
        End Property
        Public Property ImageLayout As ImageLayout
        Public Property ImageScaling As Integer
    End Class
    Public Class FocusPrimitive
        Inherits BasePrimitive
    End Class
    Public Class CheckPrimitive
        Inherits BasePrimitive
    End Class
End Namespace

Namespace Global.Telerik.WinControls.Layouts
    Public Class LayoutPanel
        Inherits Telerik.WinControls.VisualElement
    End Class
    Public Class StackLayoutPanel
        Inherits LayoutPanel
        Public Property Orientation As Orientation
    End Class
    Public Class DockLayoutPanel
        Inherits LayoutPanel
        Public Property LastChildFill As Boolean = True
    End Class
    Public Class ImageAndTextLayoutPanel
        Inherits LayoutPanel
        Public Property TextAlignment As ContentAlignment
            Get
                Return GetValue("TextAlignment", ContentAlignment.MiddleLeft)
            End Get
            Set(value As ContentAlignment)
                SetValue("TextAlignment", value)
            End Set
        End Property
        Public Property ImageAlignment As ContentAlignment
            Get
                Return GetValue("ImageAlignment", ContentAlignment.MiddleLeft)
            End Get
            Set(value As ContentAlignment)
                SetValue("ImageAlignment", value)
            End Set
        End Property
        Public Property TextImageRelation As TextImageRelation
            Get
                Return GetValue("TextImageRelation", TextImageRelation.Overlay)
            End Get
            Set(value As TextImageRelation)
                SetValue("TextImageRelation", value)
            End Set
        End Property
        Public Property DisplayStyle As Telerik.WinControls.DisplayStyle = Telerik.WinControls.DisplayStyle.ImageAndText
    End Class
End Namespace

Namespace Global.Telerik.WinControls.Themes
    Public Class VisualStudio2012LightTheme
        Inherits Telerik.WinControls.RadThemeComponentBase
        Public Overrides ReadOnly Property ThemeName As String
            Get
                Return "VisualStudio2012Light"
            End Get
        End Property
    End Class
    Public Class VisualStudio2012DarkTheme
        Inherits Telerik.WinControls.RadThemeComponentBase
        Public Overrides ReadOnly Property ThemeName As String
            Get
                Return "VisualStudio2012Dark"
            End Get
        End Property
    End Class
    Public Class Office2013DarkTheme
        Inherits Telerik.WinControls.RadThemeComponentBase
        Public Overrides ReadOnly Property ThemeName As String
            Get
                Return "Office2013Dark"
            End Get
        End Property
    End Class
    Public Class Office2013LightTheme
        Inherits Telerik.WinControls.RadThemeComponentBase
        Public Overrides ReadOnly Property ThemeName As String
            Get
                Return "Office2013Light"
            End Get
        End Property
    End Class
    Public Class Windows8Theme
        Inherits Telerik.WinControls.RadThemeComponentBase
        Public Overrides ReadOnly Property ThemeName As String
            Get
                Return "Windows8"
            End Get
        End Property
    End Class
End Namespace

Namespace Global.Telerik.WinControls.Data
    Public Class SortDescriptor
        Public Sub New()
        End Sub
        Public Sub New(propertyName As String, direction As System.ComponentModel.ListSortDirection)
            Me.PropertyName = propertyName
            Me.Direction = direction
        End Sub
        Public Property PropertyName As String
        Public Property Direction As System.ComponentModel.ListSortDirection
    End Class
    Public Enum FilterOperator
        None
        IsLike
        IsNotLike
        IsEqualTo
        IsNotEqualTo
        IsLessThan
        IsLessThanOrEqualTo
        IsGreaterThan
        IsGreaterThanOrEqualTo
        StartsWith
        EndsWith
        Contains
        NotContains
        IsNull
        IsNotNull
    End Enum
    Public Class FilterDescriptor
        Public Sub New()
        End Sub
        Public Sub New(propertyName As String, op As FilterOperator, value As Object)
            Me.PropertyName = propertyName
            Me.Operator = op
            Me.Value = value
        End Sub
        Public Property PropertyName As String
        Public Property [Operator] As FilterOperator
        Public Property Value As Object
        Public Property IsFilterEditor As Boolean
    End Class
    Public Class SortDescriptorCollection
        Inherits System.Collections.ObjectModel.Collection(Of SortDescriptor)
        Friend Event Changed As EventHandler
        Protected Overrides Sub InsertItem(index As Integer, item As SortDescriptor)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Public Overloads Sub Add(propertyName As String, direction As System.ComponentModel.ListSortDirection)
            Add(New SortDescriptor(propertyName, direction))
        End Sub
    End Class
    Public Class FilterDescriptorCollection
        Inherits System.Collections.ObjectModel.Collection(Of FilterDescriptor)
        Friend Event Changed As EventHandler
        Protected Overrides Sub InsertItem(index As Integer, item As FilterDescriptor)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
