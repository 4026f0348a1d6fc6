' Stands in for Telerik UI for WinForms: a replacement built on Windows Forms.
' This file holds the element tree (RadElement, VisualElement, RadItem, RootRadElement), the
' primitives and layout panel the designers reach through GetChildAt, the shared enumerations and
' the theme components. Elements keep their values; the hosting control maps the ones that show
' (text, alignment, colours, font, image) onto its own Windows Forms properties.
Imports System.ComponentModel

Namespace Global.Telerik.WinControls

    ''' <summary>
    ''' Each element keeps its values in a dictionary keyed by property name. SetValue finds the
    ''' root by walking Parent links, raises the root's ElementChanged with that name and
    ''' invalidates the hosting control, so an element not yet under a RootRadElement stores its
    ''' values silently. RadElementCollection sets Parent on insert and clears it on remove, which
    ''' is what lets that walk reach the root.
    ''' </summary>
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
            item.Parent = _owner
            _owner.Invalidate()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Parent = Nothing
            MyBase.RemoveItem(index)
            _owner.Invalidate()
        End Sub
    End Class

    <ToolboxItem(False)>
    Public Class RadElement
        Inherits Component
        Private ReadOnly _values As New Dictionary(Of String, Object)
        Friend Parent As RadElement
        Public Sub New()
            Children = New RadElementCollection(Me)
        End Sub
        Public ReadOnly Property Children As RadElementCollection
        Public Function GetChildAt(index As Integer) As RadElement
            If index < 0 OrElse index >= Children.Count Then Return Nothing
            Return Children(index)
        End Function
        Public Property Name As String
        Public Property MinSize As Size
        Friend Property Enabled As Boolean = True
        Public Property Alignment As ContentAlignment = ContentAlignment.MiddleLeft
        Public Property Visibility As ElementVisibility
            Get
                Return GetValue("Visibility", ElementVisibility.Visible)
            End Get
            Set(value As ElementVisibility)
                SetValue("Visibility", value)
            End Set
        End Property
        Friend ReadOnly Property IsVisible As Boolean
            Get
                Return Visibility = ElementVisibility.Visible
            End Get
        End Property
        Friend ReadOnly Property Root As RootRadElement
            Get
                Dim e As RadElement = Me
                While e.Parent IsNot Nothing
                    e = e.Parent
                End While
                Return TryCast(e, RootRadElement)
            End Get
        End Property
        Protected Function GetValue(Of T)(key As String, defaultValue As T) As T
            Dim v As Object = Nothing
            If _values.TryGetValue(key, v) Then Return CType(v, T)
            Return defaultValue
        End Function
        Protected Sub SetValue(key As String, value As Object)
            _values(key) = value
            Dim r = Root
            If r IsNot Nothing Then r.RaiseElementChanged(Me, key)
            Invalidate()
        End Sub
        Friend Sub Invalidate()
            Dim r = Root
            If r IsNot Nothing AndAlso r.Control IsNot Nothing Then r.Control.Invalidate()
        End Sub
        ' Elements shown stand-alone (status strip items) measure and paint themselves.
        Friend Overridable Function MeasureItem(font As Font) As Size
            Return MinSize
        End Function
        Friend Overridable Sub PaintItem(g As Graphics, bounds As Rectangle, font As Font, foreColor As Color)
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
    End Class

    Public Class RadItem
        Inherits VisualElement
        Public Event Click As EventHandler
        Public Property Text As String
            Get
                Return GetValue("Text", "")
            End Get
            Set(value As String)
                SetValue("Text", If(value, ""))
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
        ''' <summary>
        ''' This is only stored and never read, whereas in Telerik it switches text drawing between
        ''' GDI+ and GDI.
        ''' </summary>
        Public Property UseCompatibleTextRendering As Boolean
        Friend Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class RootRadElement
        Inherits RadElement
        Friend Event ElementChanged(el As RadElement, name As String)
        Public Sub New()
        End Sub
        Friend Sub New(owner As Control)
            Control = owner
        End Sub
        Friend ReadOnly Property Control As Control
        ''' <summary>
        ''' This is only stored and no shape reaches the control's region, unlike Telerik, where
        ''' true clips the control to the root element's shape.
        ''' </summary>
        Public Property ApplyShapeToControl As Boolean
        Friend Sub RaiseElementChanged(el As RadElement, name As String)
            RaiseEvent ElementChanged(el, name)
        End Sub
    End Class

    ' Theme components only name their theme: the controls keep Windows Forms' own look.
    Public MustInherit Class RadThemeComponentBase
        Inherits Component
        Public MustOverride ReadOnly Property ThemeName As String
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
        RotatingRings
    End Enum
End Namespace

Namespace Global.Telerik.WinControls.Primitives
    Public Class FillPrimitive
        Inherits Telerik.WinControls.VisualElement
    End Class
    Public Class BorderPrimitive
        Inherits Telerik.WinControls.VisualElement
    End Class
    Public Class FocusPrimitive
        Inherits Telerik.WinControls.VisualElement
    End Class
    Public Class ImagePrimitive
        Inherits Telerik.WinControls.VisualElement
    End Class
    Public Class TextPrimitive
        Inherits Telerik.WinControls.VisualElement
        Public Property TextAlignment As ContentAlignment = ContentAlignment.MiddleLeft
        Public Property LineLimit As Boolean = True
    End Class
End Namespace

Namespace Global.Telerik.WinControls.Layouts
    Public Class StackLayoutPanel
        Inherits Telerik.WinControls.VisualElement
    End Class
    Public Class ImageAndTextLayoutPanel
        Inherits Telerik.WinControls.VisualElement
        Public Property TextAlignment As ContentAlignment = ContentAlignment.MiddleLeft
    End Class
End Namespace

Namespace Global.Telerik.WinControls.Themes
    Public Class VisualStudio2012LightTheme
        Inherits Telerik.WinControls.RadThemeComponentBase
        Public Overrides ReadOnly Property ThemeName As String = "VisualStudio2012Light"
    End Class
    Public Class VisualStudio2012DarkTheme
        Inherits Telerik.WinControls.RadThemeComponentBase
        Public Overrides ReadOnly Property ThemeName As String = "VisualStudio2012Dark"
    End Class
    Public Class Office2013DarkTheme
        Inherits Telerik.WinControls.RadThemeComponentBase
        Public Overrides ReadOnly Property ThemeName As String = "Office2013Dark"
    End Class
End Namespace

Namespace Global.Telerik.WinControls.Data
    ' The sort order of a grid column, set by clicking its header.
    Public Class SortDescriptor
        Public Sub New(propertyName As String, direction As ListSortDirection)
            Me.PropertyName = propertyName
            Me.Direction = direction
        End Sub
        Public ReadOnly Property PropertyName As String
        Public ReadOnly Property Direction As ListSortDirection
    End Class
End Namespace
