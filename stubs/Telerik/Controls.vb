' Stands in for Telerik UI for WinForms: a replacement built on Windows Forms.
' This file holds the basic controls (RadForm, RadLabel, RadButton, RadTextBox, RadPanel,
' RadCheckBox, RadSpinEditor, RadDateTimePicker, RadToggleSwitch, RadProgressBar), each built on
' the matching Windows Forms control, with the element tree its designer code reaches through
' GetChildAt/RootElement.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports Telerik.WinControls
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.Layouts
Imports Telerik.WinControls.Enumerations

Namespace Global.Telerik.WinControls.UI

    Friend Module Painter
        Public Function Flags(align As ContentAlignment, wrap As Boolean) As TextFormatFlags
            Dim f As TextFormatFlags = TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis
            If wrap Then f = f Or TextFormatFlags.WordBreak Else f = f Or TextFormatFlags.SingleLine
            Select Case align
                Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                    f = f Or TextFormatFlags.Top
                Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                    f = f Or TextFormatFlags.Bottom
                Case Else
                    f = f Or TextFormatFlags.VerticalCenter
            End Select
            Select Case align
                Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                    f = f Or TextFormatFlags.HorizontalCenter
                Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                    f = f Or TextFormatFlags.Right
            End Select
            Return f
        End Function

        Public Function Place(outer As Rectangle, sz As Size, align As ContentAlignment) As Rectangle
            Dim x = outer.X, y = outer.Y
            Select Case align
                Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                    x = outer.X + (outer.Width - sz.Width) \ 2
                Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                    x = outer.Right - sz.Width
            End Select
            Select Case align
                Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight
                    y = outer.Y + (outer.Height - sz.Height) \ 2
                Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                    y = outer.Bottom - sz.Height
            End Select
            Return New Rectangle(x, y, sz.Width, sz.Height)
        End Function

        Public Function MeasureImageAndText(g As Graphics, text As String, font As Font, image As Image, relation As TextImageRelation) As Size
            Dim ts As Size = If(String.IsNullOrEmpty(text), Size.Empty, TextRenderer.MeasureText(g, text, font, New Size(Integer.MaxValue, Integer.MaxValue), TextFormatFlags.NoPrefix))
            If image Is Nothing Then Return ts
            Dim isz = image.Size
            Select Case relation
                Case TextImageRelation.ImageBeforeText, TextImageRelation.TextBeforeImage
                    Return New Size(isz.Width + If(ts.Width > 0, 4 + ts.Width, 0), Math.Max(isz.Height, ts.Height))
                Case TextImageRelation.ImageAboveText, TextImageRelation.TextAboveImage
                    Return New Size(Math.Max(isz.Width, ts.Width), isz.Height + If(ts.Height > 0, 2 + ts.Height, 0))
                Case Else
                    Return New Size(Math.Max(isz.Width, ts.Width), Math.Max(isz.Height, ts.Height))
            End Select
        End Function

        Public Sub DrawImageAndText(g As Graphics, r As Rectangle, text As String, font As Font, color As Color, image As Image,
                                    textAlign As ContentAlignment, imageAlign As ContentAlignment, relation As TextImageRelation, wrap As Boolean, enabled As Boolean)
            If Not enabled Then color = SystemColors.GrayText
            If image Is Nothing OrElse relation = TextImageRelation.Overlay OrElse String.IsNullOrEmpty(text) Then
                If image IsNot Nothing Then g.DrawImage(image, Place(r, image.Size, imageAlign))
                If Not String.IsNullOrEmpty(text) Then TextRenderer.DrawText(g, text, font, r, color, Flags(textAlign, wrap))
                Return
            End If
            Dim ts = TextRenderer.MeasureText(g, text, font, New Size(Integer.MaxValue, Integer.MaxValue), TextFormatFlags.NoPrefix)
            Dim block = Place(r, MeasureImageAndText(g, text, font, image, relation), textAlign)
            Dim ir As Rectangle, tr As Rectangle
            Select Case relation
                Case TextImageRelation.ImageBeforeText
                    ir = New Rectangle(block.X, block.Y + (block.Height - image.Height) \ 2, image.Width, image.Height)
                    tr = New Rectangle(ir.Right + 4, block.Y, Math.Max(0, r.Right - ir.Right - 4), block.Height)
                Case TextImageRelation.TextBeforeImage
                    tr = New Rectangle(block.X, block.Y, ts.Width, block.Height)
                    ir = New Rectangle(tr.Right + 4, block.Y + (block.Height - image.Height) \ 2, image.Width, image.Height)
                Case TextImageRelation.ImageAboveText
                    ir = New Rectangle(block.X + (block.Width - image.Width) \ 2, block.Y, image.Width, image.Height)
                    tr = New Rectangle(block.X, ir.Bottom + 2, block.Width, ts.Height)
                Case Else
                    tr = New Rectangle(block.X, block.Y, block.Width, ts.Height)
                    ir = New Rectangle(block.X + (block.Width - image.Width) \ 2, tr.Bottom + 2, image.Width, image.Height)
            End Select
            g.DrawImage(image, ir)
            TextRenderer.DrawText(g, text, font, tr, color, TextFormatFlags.NoPrefix Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
        End Sub

        ' Builds the element tree of a text item: fill, border, layout panel (image, text).
        Public Sub BuildLabelTree(main As RadItem)
            main.Children.Add(New FillPrimitive())
            main.Children.Add(New BorderPrimitive())
            Dim lp As New ImageAndTextLayoutPanel()
            lp.Children.Add(New ImagePrimitive())
            lp.Children.Add(New TextPrimitive())
            main.Children.Add(lp)
        End Sub

        ' Builds the element tree of a button item: fill, layout panel (image, text), border, focus.
        Public Sub BuildButtonTree(main As RadItem)
            main.Children.Add(New FillPrimitive())
            Dim lp As New ImageAndTextLayoutPanel()
            lp.Children.Add(New ImagePrimitive())
            lp.Children.Add(New TextPrimitive())
            main.Children.Add(lp)
            main.Children.Add(New BorderPrimitive())
            main.Children.Add(New FocusPrimitive())
        End Sub

        Public Sub BuildBoxTree(main As RadItem)
            main.Children.Add(New FillPrimitive())
            main.Children.Add(New BorderPrimitive())
            main.Children.Add(New TextPrimitive())
        End Sub

        ' Maps a changed element value onto the hosting Windows Forms control.
        Public Sub MapToControl(c As Control, el As RadElement, name As String)
            Dim v = TryCast(el, VisualElement)
            Select Case name
                Case "Text"
                    Dim t As String = Nothing
                    If TypeOf el Is RadItem Then t = CType(el, RadItem).Text
                    If TypeOf el Is TextPrimitive Then t = CType(el, TextPrimitive).Text
                    If t IsNot Nothing AndAlso c.Text <> t Then c.Text = t
                Case "ForeColor"
                    If v IsNot Nothing AndAlso Not v.ForeColor.IsEmpty AndAlso Not TypeOf el Is BorderPrimitive Then c.ForeColor = v.ForeColor
                Case "BackColor"
                    If v IsNot Nothing AndAlso Not v.BackColor.IsEmpty AndAlso (TypeOf el Is FillPrimitive OrElse TypeOf el Is RadItem) Then c.BackColor = v.BackColor
                Case "Font"
                    If v IsNot Nothing AndAlso v.Font IsNot Nothing Then c.Font = v.Font
                Case "TextAlignment"
                    Dim a As ContentAlignment
                    If TypeOf el Is RadItem Then
                        a = CType(el, RadItem).TextAlignment
                    ElseIf TypeOf el Is TextPrimitive Then
                        a = CType(el, TextPrimitive).TextAlignment
                    ElseIf TypeOf el Is ImageAndTextLayoutPanel Then
                        a = CType(el, ImageAndTextLayoutPanel).TextAlignment
                    Else
                        Return
                    End If
                    If TypeOf c Is Label Then CType(c, Label).TextAlign = a
                    If TypeOf c Is ButtonBase Then CType(c, ButtonBase).TextAlign = a
                Case "Image"
                    Dim img As Image = Nothing
                    If TypeOf el Is RadButtonItem Then img = CType(el, RadButtonItem).Image
                    If TypeOf el Is ImagePrimitive Then img = CType(el, ImagePrimitive).Image
                    If TypeOf el Is RadLabelElement Then img = CType(el, RadLabelElement).Image
                    If TypeOf c Is Label Then CType(c, Label).Image = img
                    If TypeOf c Is RadButton Then CType(c, RadButton).Image = img
                Case "ImageAlignment"
                    Dim a As ContentAlignment = ContentAlignment.MiddleLeft
                    If TypeOf el Is RadButtonItem Then a = CType(el, RadButtonItem).ImageAlignment
                    If TypeOf el Is ImageAndTextLayoutPanel Then a = CType(el, ImageAndTextLayoutPanel).ImageAlignment
                    If TypeOf c Is Label Then CType(c, Label).ImageAlign = a
                    If TypeOf c Is ButtonBase Then CType(c, ButtonBase).ImageAlign = a
                Case "TextImageRelation"
                    Dim r As TextImageRelation = TextImageRelation.Overlay
                    If TypeOf el Is RadButtonItem Then r = CType(el, RadButtonItem).TextImageRelation
                    If TypeOf el Is ImageAndTextLayoutPanel Then r = CType(el, ImageAndTextLayoutPanel).TextImageRelation
                    If TypeOf c Is ButtonBase Then CType(c, ButtonBase).TextImageRelation = r
                    If TypeOf c Is RadLabel Then CType(c, RadLabel).TextImageRelation = r
                Case "Visibility"
                    If el.Parent Is Nothing OrElse TypeOf el.Parent Is RootRadElement Then c.Visible = el.IsVisible
            End Select
        End Sub
    End Module

    ' Base of the custom-drawn and composite controls of this library.
    <ToolboxItem(False)>
    Public Class RadControl
        Inherits ScrollableControl
        Implements ISupportInitialize
        Private ReadOnly _eh As ElementHost
        Public Sub New()
            _eh = New ElementHost(Me)
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.SupportsTransparentBackColor, True)
            AddHandler _eh.Root.ElementChanged, AddressOf OnElementChanged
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
        <Browsable(False)>
        Public ReadOnly Property ElementTree As RootRadElement
            Get
                Return _eh.Root
            End Get
        End Property
        Public Function GetChildAt(index As Integer) As RadElement
            Return _eh.Root.GetChildAt(index)
        End Function
        Public Property EnableAnalytics As Boolean
        Public Property AnalyticsName As String
        Public Property EnableGestures As Boolean
        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Protected Overridable Sub OnElementChanged(el As RadElement, name As String)
        End Sub
        ' Composite controls pass focus and keys from their inner Windows Forms control.
        Protected Sub Forward(inner As Control)
            AddHandler inner.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler inner.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler inner.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler inner.Click, Sub(s, e) OnClick(e)
            AddHandler inner.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler inner.MouseDown, Sub(s, e) OnMouseDown(e)
            AddHandler inner.MouseUp, Sub(s, e) OnMouseUp(e)
        End Sub
        Friend Function InnerFocusTarget() As Control
            For Each c As Control In Controls
                If c.CanFocus Then Return c
            Next
            Return Nothing
        End Function
        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Dim t = InnerFocusTarget()
            If t IsNot Nothing Then t.Focus()
        End Sub
    End Class

    Public Class RadForm
        Inherits Form
        Implements ISupportInitialize
        Private ReadOnly _eh As ElementHost
        Private _dockParent As Form
        Public Sub New()
            _eh = New ElementHost(Me)
            Dim fe As New RadFormElement()
            _eh.Root.Children.Add(fe)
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
        Public ReadOnly Property FormElement As RadFormElement
            Get
                Return CType(_eh.Root.GetChildAt(0), RadFormElement)
            End Get
        End Property
        Public Function GetChildAt(index As Integer) As RadElement
            Return _eh.Root.GetChildAt(index)
        End Function
        Public Property AllowTheming As Boolean = True
        Public Property EnableAnalytics As Boolean

        ' A form whose MdiParent is a form holding a RadDock is shown as a document inside that
        ' dock; otherwise it becomes an ordinary MDI child.
        Public Shadows Property MdiParent As Form
            Get
                If _dockParent IsNot Nothing Then Return _dockParent
                Return MyBase.MdiParent
            End Get
            Set(value As Form)
                Dim dock = If(value Is Nothing, Nothing, Docking.RadDock.FindDock(value))
                If dock IsNot Nothing Then
                    _dockParent = value
                    dock.AttachMdiChild(Me)
                Else
                    _dockParent = Nothing
                    If value IsNot Nothing AndAlso Not value.IsMdiContainer Then value.IsMdiContainer = True
                    MyBase.MdiParent = value
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RadFormElement
        Inherits RadItem
        Public Property TitleBar As New RadItem()
    End Class

    Public Class RadLabelElement
        Inherits RadItem
        Public Sub New()
            BuildLabelTree(Me)
        End Sub
        Public Property Image As Image
            Get
                Return GetValue(Of Image)("Image", Nothing)
            End Get
            Set(value As Image)
                SetValue("Image", value)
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
                Return GetValue("TextImageRelation", TextImageRelation.ImageBeforeText)
            End Get
            Set(value As TextImageRelation)
                SetValue("TextImageRelation", value)
            End Set
        End Property
        Public Property BorderVisible As Boolean
        Public Property TextWrap As Boolean
        Public Property LabelText As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
        Public Overrides Function MeasureItem(g As Graphics, font As Font) As Size
            Dim f = If(Me.Font, font)
            Dim s = MeasureImageAndText(g, Text, f, Image, TextImageRelation)
            Return New Size(Math.Max(MinSize.Width, s.Width + 8), Math.Max(MinSize.Height, s.Height + 4))
        End Function
        Public Overrides Sub PaintItem(g As Graphics, bounds As Rectangle, font As Font, foreColor As Color)
            Dim fill = TryCast(GetChildAt(0), FillPrimitive)
            Dim bc = If(Not BackColor.IsEmpty, BackColor, If(fill IsNot Nothing, fill.BackColor, Color.Empty))
            If Not bc.IsEmpty AndAlso bc.A > 0 Then
                Using b As New SolidBrush(bc)
                    g.FillRectangle(b, bounds)
                End Using
            End If
            Dim fc = If(ForeColor.IsEmpty, foreColor, ForeColor)
            DrawImageAndText(g, Rectangle.Inflate(bounds, -4, 0), Text, If(Me.Font, font), fc, Image, TextAlignment, ImageAlignment, TextImageRelation, TextWrap, Enabled)
        End Sub
    End Class

    Public Class RadButtonItem
        Inherits RadItem
        Public Property Image As Image
            Get
                Return GetValue(Of Image)("Image", Nothing)
            End Get
            Set(value As Image)
                SetValue("Image", value)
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
        Public Property DisplayStyle As DisplayStyle
            Get
                Return GetValue("DisplayStyle", DisplayStyle.ImageAndText)
            End Get
            Set(value As DisplayStyle)
                SetValue("DisplayStyle", value)
            End Set
        End Property
        Public Property ImageIndex As Integer = -1
        Public Property ImageKey As String
        Public Property IsChecked As Boolean
        Public Property TextWrap As Boolean
        Public Overrides Function MeasureItem(g As Graphics, font As Font) As Size
            Dim s = MeasureImageAndText(g, If(DisplayStyle = DisplayStyle.Image, "", Text), If(Me.Font, font),
                                        If(DisplayStyle = DisplayStyle.Text, Nothing, Image), TextImageRelation)
            Return New Size(Math.Max(MinSize.Width, s.Width + 12), Math.Max(MinSize.Height, s.Height + 6))
        End Function
        Public Overrides Sub PaintItem(g As Graphics, bounds As Rectangle, font As Font, foreColor As Color)
            Dim r = Rectangle.Inflate(bounds, -1, -1)
            Using b As New SolidBrush(If(BackColor.IsEmpty, SystemColors.ControlLight, BackColor))
                g.FillRectangle(b, r)
            End Using
            g.DrawRectangle(SystemPens.ControlDark, r)
            DrawImageAndText(g, Rectangle.Inflate(r, -4, 0), If(DisplayStyle = DisplayStyle.Image, "", Text), If(Me.Font, font),
                             If(ForeColor.IsEmpty, foreColor, ForeColor), If(DisplayStyle = DisplayStyle.Text, Nothing, Image),
                             ContentAlignment.MiddleCenter, ImageAlignment, TextImageRelation, False, Enabled)
        End Sub
    End Class

    Public Class RadButtonElement
        Inherits RadButtonItem
        Public Sub New()
            BuildButtonTree(Me)
        End Sub
        Public Property ShowBorder As Boolean = True
    End Class

    Public Class RadCheckBoxElement
        Inherits RadButtonItem
        Public Sub New()
            BuildButtonTree(Me)
        End Sub
        Public Property ToggleState As ToggleState
    End Class

    Public Class RadTextBoxElement
        Inherits RadItem
        Public Sub New()
            BuildBoxTree(Me)
        End Sub
    End Class

    Public Class RadPanelElement
        Inherits RadItem
        Public Sub New()
            BuildBoxTree(Me)
        End Sub
    End Class

    Public Class RadLabel
        Inherits Label
        Implements ISupportInitialize
        Private ReadOnly _eh As ElementHost
        Private ReadOnly _main As RadLabelElement
        Private _relation As TextImageRelation = TextImageRelation.ImageBeforeText
        Public Sub New()
            _eh = New ElementHost(Me)
            _main = New RadLabelElement()
            _eh.Root.Children.Add(_main)
            AddHandler _eh.Root.ElementChanged, Sub(el, n) MapToControl(Me, el, n)
            MyBase.AutoSize = True
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.SupportsTransparentBackColor, True)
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
        Public ReadOnly Property LabelElement As RadLabelElement
            Get
                Return _main
            End Get
        End Property
        Public Function GetChildAt(index As Integer) As RadElement
            Return _eh.Root.GetChildAt(index)
        End Function
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public Property TextAlignment As ContentAlignment
            Get
                Return TextAlign
            End Get
            Set(value As ContentAlignment)
                TextAlign = value
            End Set
        End Property
        Public Property TextImageRelation As TextImageRelation
            Get
                Return _relation
            End Get
            Set(value As TextImageRelation)
                _relation = value
                Invalidate()
            End Set
        End Property
        Public Property TextWrap As Boolean = True
        Public Property BorderVisible As Boolean
        Public Property UseMnemonic2 As Boolean
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            _main.Text = Text
        End Sub
        Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
            Using g = CreateGraphics()
                Dim s = MeasureImageAndText(g, Text, Font, Image, _relation)
                Return New Size(s.Width + Padding.Horizontal + 2, Math.Max(s.Height, Font.Height) + Padding.Vertical + 2)
            End Using
        End Function
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim r = New Rectangle(Padding.Left, Padding.Top, Width - Padding.Horizontal, Height - Padding.Vertical)
            DrawImageAndText(e.Graphics, r, Text, Font, ForeColor, Image, TextAlign, ImageAlign, _relation, TextWrap AndAlso Not AutoSize, Enabled)
            If BorderVisible Then ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
        End Sub
    End Class

    Public Class RadButton
        Inherits Button
        Implements ISupportInitialize
        Private ReadOnly _eh As ElementHost
        Private ReadOnly _main As RadButtonElement
        Private _display As DisplayStyle = DisplayStyle.ImageAndText
        Private _image As Image
        Public Sub New()
            _eh = New ElementHost(Me)
            _main = New RadButtonElement()
            _eh.Root.Children.Add(_main)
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
        Public ReadOnly Property ButtonElement As RadButtonElement
            Get
                Return _main
            End Get
        End Property
        Public Function GetChildAt(index As Integer) As RadElement
            Return _eh.Root.GetChildAt(index)
        End Function
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public Shadows Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                MyBase.Image = If(_display = DisplayStyle.Text OrElse _display = DisplayStyle.None, Nothing, value)
            End Set
        End Property
        Public Property DisplayStyle As DisplayStyle
            Get
                Return _display
            End Get
            Set(value As DisplayStyle)
                _display = value
                Image = _image
            End Set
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
        Public Property TextWrap As Boolean
        Public Property IsChecked As Boolean
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            _main.Text = Text
        End Sub
    End Class

    Public Class RadTextBox
        Inherits TextBox
        Implements ISupportInitialize
        Private ReadOnly _eh As ElementHost
        Public Sub New()
            _eh = New ElementHost(Me)
            _eh.Root.Children.Add(New RadTextBoxElement())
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
        Public ReadOnly Property TextBoxElement As RadTextBoxElement
            Get
                Return CType(_eh.Root.GetChildAt(0), RadTextBoxElement)
            End Get
        End Property
        Public Function GetChildAt(index As Integer) As RadElement
            Return _eh.Root.GetChildAt(index)
        End Function
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public Property NullText As String
        Public Property ShowClearButton As Boolean
        Public Property ShowEmbeddedLabel As Boolean
        Public Property EmbeddedLabelText As String
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            CType(_eh.Root.GetChildAt(0), RadItem).Text = Text
        End Sub
    End Class

    Public Class RadTextBoxControl
        Inherits RadTextBox
    End Class

    Public Class RadPanel
        Inherits Panel
        Implements ISupportInitialize
        Private ReadOnly _eh As ElementHost
        Private _textAlign As ContentAlignment = ContentAlignment.MiddleLeft
        Public Sub New()
            _eh = New ElementHost(Me)
            _eh.Root.Children.Add(New RadPanelElement())
            AddHandler _eh.Root.ElementChanged, Sub(el, n) MapToControl(Me, el, n)
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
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
        Public ReadOnly Property PanelElement As RadPanelElement
            Get
                Return CType(_eh.Root.GetChildAt(0), RadPanelElement)
            End Get
        End Property
        Public Function GetChildAt(index As Integer) As RadElement
            Return _eh.Root.GetChildAt(index)
        End Function
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                Invalidate()
            End Set
        End Property
        Public Property TextAlignment As ContentAlignment
            Get
                Return _textAlign
            End Get
            Set(value As ContentAlignment)
                _textAlign = value
                Invalidate()
            End Set
        End Property
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not String.IsNullOrEmpty(Text) Then
                TextRenderer.DrawText(e.Graphics, Text, Font, Rectangle.Inflate(ClientRectangle, -4, -2), ForeColor, Flags(_textAlign, True))
            End If
        End Sub
    End Class

    Public Class StateChangedEventArgs
        Inherits EventArgs
        Public Sub New(state As ToggleState)
            ToggleState = state
        End Sub
        Public ReadOnly Property ToggleState As ToggleState
    End Class
    Public Delegate Sub StateChangedEventHandler(sender As Object, args As StateChangedEventArgs)

    Public Class StateChangingEventArgs
        Inherits CancelEventArgs
        Public Sub New(oldState As ToggleState, newState As ToggleState)
            Me.OldValue = oldState
            Me.NewValue = newState
        End Sub
        Public ReadOnly Property OldValue As ToggleState
        Public ReadOnly Property NewValue As ToggleState
    End Class
    Public Delegate Sub StateChangingEventHandler(sender As Object, args As StateChangingEventArgs)

    Public Class RadCheckBox
        Inherits CheckBox
        Implements ISupportInitialize
        Private ReadOnly _eh As ElementHost
        Private _last As CheckState = CheckState.Unchecked
        Public Event ToggleStateChanged As StateChangedEventHandler
        Public Event ToggleStateChanging As StateChangingEventHandler
        Public Sub New()
            _eh = New ElementHost(Me)
            _eh.Root.Children.Add(New RadCheckBoxElement())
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
        Public ReadOnly Property ButtonElement As RadCheckBoxElement
            Get
                Return CType(_eh.Root.GetChildAt(0), RadCheckBoxElement)
            End Get
        End Property
        Public Function GetChildAt(index As Integer) As RadElement
            Return _eh.Root.GetChildAt(index)
        End Function
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Private Shared Function ToToggle(s As CheckState) As ToggleState
            Select Case s
                Case CheckState.Checked
                    Return ToggleState.On
                Case CheckState.Indeterminate
                    Return ToggleState.Indeterminate
                Case Else
                    Return ToggleState.Off
            End Select
        End Function
        Public Property ToggleState As ToggleState
            Get
                Return ToToggle(CheckState)
            End Get
            Set(value As ToggleState)
                Select Case value
                    Case ToggleState.On
                        CheckState = CheckState.Checked
                    Case ToggleState.Indeterminate
                        CheckState = CheckState.Indeterminate
                    Case Else
                        CheckState = CheckState.Unchecked
                End Select
            End Set
        End Property
        Public ReadOnly Property IsChecked As Boolean
            Get
                Return Checked
            End Get
        End Property
        Public Property IsThreeState As Boolean
            Get
                Return ThreeState
            End Get
            Set(value As Boolean)
                ThreeState = value
            End Set
        End Property
        Protected Overrides Sub OnClick(e As EventArgs)
            Dim nextState As CheckState
            Select Case CheckState
                Case CheckState.Unchecked
                    nextState = CheckState.Checked
                Case CheckState.Checked
                    nextState = If(ThreeState, CheckState.Indeterminate, CheckState.Unchecked)
                Case Else
                    nextState = CheckState.Unchecked
            End Select
            Dim args As New StateChangingEventArgs(ToToggle(CheckState), ToToggle(nextState))
            RaiseEvent ToggleStateChanging(Me, args)
            If args.Cancel Then
                Dim keep = AutoCheck
                AutoCheck = False
                MyBase.OnClick(e)
                AutoCheck = keep
                Return
            End If
            MyBase.OnClick(e)
        End Sub
        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            RaiseToggle()
        End Sub
        Protected Overrides Sub OnCheckStateChanged(e As EventArgs)
            MyBase.OnCheckStateChanged(e)
            RaiseToggle()
        End Sub
        Private Sub RaiseToggle()
            If CheckState <> _last Then
                _last = CheckState
                RaiseEvent ToggleStateChanged(Me, New StateChangedEventArgs(ToToggle(CheckState)))
            End If
        End Sub
    End Class

    Public Class RadSpinEditor
        Inherits NumericUpDown
        Private ReadOnly _eh As ElementHost
        Public Sub New()
            _eh = New ElementHost(Me)
            _eh.Root.Children.Add(New RadTextBoxElement())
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
        Public Function GetChildAt(index As Integer) As RadElement
            Return _eh.Root.GetChildAt(index)
        End Function
        ' Values outside Minimum..Maximum are clamped instead of throwing.
        Public Shadows Property Value As Decimal
            Get
                Return MyBase.Value
            End Get
            Set(v As Decimal)
                If v < Minimum Then v = Minimum
                If v > Maximum Then v = Maximum
                MyBase.Value = v
            End Set
        End Property
        Public Property NullableValue As Decimal?
            Get
                If String.IsNullOrEmpty(MyBase.Text) Then Return Nothing
                Return MyBase.Value
            End Get
            Set(v As Decimal?)
                If v.HasValue Then
                    Value = v.Value
                Else
                    MyBase.Text = ""
                End If
            End Set
        End Property
        Public Property TextAlignment As HorizontalAlignment
            Get
                Return TextAlign
            End Get
            Set(v As HorizontalAlignment)
                TextAlign = v
            End Set
        End Property
        Public Property ShowUpDownButtons As Boolean = True
        Public Property [Step] As Decimal
            Get
                Return Increment
            End Get
            Set(v As Decimal)
                Increment = v
            End Set
        End Property
        Public Property EnableNullValueInput As Boolean
        Public Property NullText As String
    End Class

    Public Class RadDateTimePicker
        Inherits DateTimePicker
        Implements ISupportInitialize
        Private ReadOnly _eh As ElementHost
        Public Sub New()
            _eh = New ElementHost(Me)
            _eh.Root.Children.Add(New RadTextBoxElement())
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
        Public Function GetChildAt(index As Integer) As RadElement
            Return _eh.Root.GetChildAt(index)
        End Function
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public Property NullableValue As Date?
            Get
                Return Value
            End Get
            Set(v As Date?)
                If v.HasValue Then Value = v.Value
            End Set
        End Property
        Public Property NullText As String
        Public Property Culture As Globalization.CultureInfo
    End Class

    Public Class ValueChangingEventArgs
        Inherits CancelEventArgs
        Public Sub New(oldValue As Object, newValue As Object)
            Me.OldValue = oldValue
            Me.NewValue = newValue
        End Sub
        Public ReadOnly Property OldValue As Object
        Public Property NewValue As Object
    End Class
    Public Delegate Sub ValueChangingEventHandler(sender As Object, e As ValueChangingEventArgs)

    Public Class RadToggleSwitch
        Inherits RadControl
        Private _value As Boolean = True
        Public Event ValueChanged As EventHandler
        Public Event ValueChanging As ValueChangingEventHandler
        Public Sub New()
            RootElement.Children.Add(New RadButtonElement())
            SetStyle(ControlStyles.Selectable, True)
            Size = New Size(50, 20)
        End Sub
        Public Property Value As Boolean
            Get
                Return _value
            End Get
            Set(v As Boolean)
                If v = _value Then Return
                Dim a As New ValueChangingEventArgs(_value, v)
                RaiseEvent ValueChanging(Me, a)
                If a.Cancel Then Return
                _value = v
                Invalidate()
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property OnText As String = "ON"
        Public Property OffText As String = "OFF"
        Public Property ThumbTickness As Integer = 20
        Public Property ThumbOffset As Integer
        Public Property [ReadOnly] As Boolean
        Public Property AllowAnimation As Boolean = True
        Public Property SwitchElement As RadElement
        Public Sub Toggle()
            If Not [ReadOnly] Then Value = Not Value
        End Sub
        Protected Overrides Sub OnClick(e As EventArgs)
            Focus()
            Toggle()
            MyBase.OnClick(e)
        End Sub
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Space Then Toggle()
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim r As New Rectangle(0, 0, Width - 1, Height - 1)
            Dim onColor = Color.FromArgb(0, 122, 204)
            Using b As New SolidBrush(If(_value, onColor, Color.FromArgb(200, 200, 200)))
                g.FillRectangle(b, r)
            End Using
            Dim tw = Math.Min(Math.Max(ThumbTickness, 6), Width \ 2)
            Dim thumb = If(_value, New Rectangle(Width - tw - 1, 1, tw, Height - 3), New Rectangle(1, 1, tw, Height - 3))
            Dim textRect = If(_value, New Rectangle(0, 0, Width - tw, Height), New Rectangle(tw, 0, Width - tw, Height))
            TextRenderer.DrawText(g, If(_value, OnText, OffText), Font, textRect, If(_value, Color.White, Color.Black),
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
            g.FillRectangle(Brushes.White, thumb)
            g.DrawRectangle(Pens.Gray, thumb)
            g.DrawRectangle(Pens.Gray, r)
            If Focused Then ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(r, -2, -2))
        End Sub
    End Class

    Public Class RadProgressBar
        Inherits RadControl
        Private _v1, _v2 As Integer
        Private _min As Integer = 0, _max As Integer = 100
        Public Event ValueChanged As EventHandler
        Public Sub New()
            RootElement.Children.Add(New RadProgressBarElement())
            Size = New Size(130, 24)
        End Sub
        Private Function Clamp(v As Integer) As Integer
            Return Math.Max(_min, Math.Min(_max, v))
        End Function
        Public Property Value1 As Integer
            Get
                Return _v1
            End Get
            Set(v As Integer)
                _v1 = Clamp(v)
                Invalidate()
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property Value2 As Integer
            Get
                Return _v2
            End Get
            Set(v As Integer)
                _v2 = Clamp(v)
                Invalidate()
            End Set
        End Property
        Public Property Minimum As Integer
            Get
                Return _min
            End Get
            Set(v As Integer)
                _min = v
                Invalidate()
            End Set
        End Property
        Public Property Maximum As Integer
            Get
                Return _max
            End Get
            Set(v As Integer)
                _max = v
                Invalidate()
            End Set
        End Property
        Public Property [Step] As Integer = 10
        Public Property StepWidth As Integer = 14
        Public Property ShowProgressIndicators As Boolean
        Public Property ProgressOrientation As ProgressOrientation = ProgressOrientation.Left
        Public Property SeparatorColor1 As Color
        Public Property SeparatorColor2 As Color
        Public Property SeparatorWidth As Integer
        Public Property Dash As Boolean
        Public Property Hatch As Boolean
        Public Property ProgressBarElement As RadElement
        Public Sub PerformStepValue1()
            Value1 = _v1 + [Step]
        End Sub
        Public Sub PerformStepValue2()
            Value2 = _v2 + [Step]
        End Sub
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                Invalidate()
            End Set
        End Property
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim r As New Rectangle(0, 0, Width - 1, Height - 1)
            g.FillRectangle(Brushes.WhiteSmoke, r)
            Dim span = Math.Max(1, _max - _min)
            Dim w2 = CInt((Width - 2) * (_v2 - _min) / span)
            Dim w1 = CInt((Width - 2) * (_v1 - _min) / span)
            If w2 > 0 Then g.FillRectangle(Brushes.LightSteelBlue, 1, 1, w2, Height - 2)
            If w1 > 0 Then
                Using b As New SolidBrush(Color.FromArgb(0, 122, 204))
                    g.FillRectangle(b, 1, 1, w1, Height - 2)
                End Using
            End If
            g.DrawRectangle(Pens.Gray, r)
            Dim t = If(ShowProgressIndicators, CInt(100.0 * (_v1 - _min) / span).ToString() & "%", Text)
            If Not String.IsNullOrEmpty(t) Then
                TextRenderer.DrawText(g, t, Font, r, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
            End If
        End Sub
    End Class

    Public Class RadProgressBarElement
        Inherits RadItem
    End Class

End Namespace

Namespace Global.Telerik.WinControls.UI.Data
    Public Class PositionChangedEventArgs
        Inherits EventArgs
        Public Sub New(position As Integer)
            Me.Position = position
        End Sub
        Public ReadOnly Property Position As Integer
    End Class
    Public Delegate Sub PositionChangedEventHandler(sender As Object, e As PositionChangedEventArgs)

    Public Class PositionChangingCancelEventArgs
        Inherits System.ComponentModel.CancelEventArgs
        Public Sub New(position As Integer)
            Me.Position = position
        End Sub
        Public ReadOnly Property Position As Integer
    End Class
    Public Delegate Sub PositionChangingEventHandler(sender As Object, e As PositionChangingCancelEventArgs)
End Namespace
