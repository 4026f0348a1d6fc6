' Stands in for Telerik UI for WinForms: a replacement built on Windows Forms.
' This file holds the basic controls (RadForm, RadLabel, RadButton, RadTextBox, RadPanel,
' RadCheckBox, RadSpinEditor, RadDateTimePicker, RadToggleSwitch, RadProgressBar), each built on
' the matching Windows Forms control, with the element tree its designer code reaches through
' GetChildAt / RootElement.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports Telerik.WinControls
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.Layouts
Imports Telerik.WinControls.Enumerations

Namespace Global.Telerik.WinControls.UI

    ''' <summary>
    ''' Painter measures and draws an image beside, above or over a text, and it builds the element
    ''' trees that RadLabel and RadButton keep under their RootRadElement. When an element in such a
    ''' tree stores a value, the root raises ElementChanged. MapToControl then copies text, colours,
    ''' font, alignments, image or top-level visibility onto the hosting control, so designer code
    ''' that sets element properties changes the Windows Forms control. Text also flows the other
    ''' way through OnTextChanged, and the equality check in MapToControl keeps that round trip from
    ''' setting the control's text a second time. RadToggleSwitch and RadProgressBar paint
    ''' themselves on RadControl.
    ''' </summary>
    Friend Module Painter
        Public Function Flags(align As ContentAlignment, wrap As Boolean) As TextFormatFlags
            Dim f = TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis Or If(wrap, TextFormatFlags.WordBreak, TextFormatFlags.SingleLine)
            Dim s = align.ToString()
            If s.StartsWith("Top") Then
                f = f Or TextFormatFlags.Top
            ElseIf s.StartsWith("Bottom") Then
                f = f Or TextFormatFlags.Bottom
            Else
                f = f Or TextFormatFlags.VerticalCenter
            End If
            If s.EndsWith("Center") Then f = f Or TextFormatFlags.HorizontalCenter
            If s.EndsWith("Right") Then f = f Or TextFormatFlags.Right
            Return f
        End Function

        Public Function Place(outer As Rectangle, sz As Size, align As ContentAlignment) As Rectangle
            Dim s = align.ToString()
            Dim x = If(s.EndsWith("Center"), outer.X + (outer.Width - sz.Width) \ 2, If(s.EndsWith("Right"), outer.Right - sz.Width, outer.X))
            Dim y = If(s.StartsWith("Middle"), outer.Y + (outer.Height - sz.Height) \ 2, If(s.StartsWith("Bottom"), outer.Bottom - sz.Height, outer.Y))
            Return New Rectangle(x, y, sz.Width, sz.Height)
        End Function

        Public Function MeasureText(text As String, font As Font) As Size
            If String.IsNullOrEmpty(text) Then Return Size.Empty
            Return TextRenderer.MeasureText(text, font, New Size(Integer.MaxValue, Integer.MaxValue), TextFormatFlags.NoPrefix)
        End Function

        Public Function MeasureImageAndText(text As String, font As Font, image As Image, relation As TextImageRelation) As Size
            Dim ts = MeasureText(text, font)
            If image Is Nothing Then Return ts
            Dim gap = If(ts.Width > 0, 4, 0)
            Select Case relation
                Case TextImageRelation.ImageBeforeText, TextImageRelation.TextBeforeImage
                    Return New Size(image.Width + gap + ts.Width, Math.Max(image.Height, ts.Height))
                Case TextImageRelation.ImageAboveText, TextImageRelation.TextAboveImage
                    Return New Size(Math.Max(image.Width, ts.Width), image.Height + gap + ts.Height)
            End Select
            Return New Size(Math.Max(image.Width, ts.Width), Math.Max(image.Height, ts.Height))
        End Function

        ' Lays out an image and a text as TextImageRelation says, the pair aligned by textAlign.
        Public Sub DrawImageAndText(g As Graphics, r As Rectangle, text As String, font As Font, color As Color, image As Image,
                                    textAlign As ContentAlignment, imageAlign As ContentAlignment, relation As TextImageRelation, wrap As Boolean)
            If image Is Nothing OrElse relation = TextImageRelation.Overlay OrElse String.IsNullOrEmpty(text) Then
                If image IsNot Nothing Then g.DrawImage(image, Place(r, image.Size, imageAlign))
                If Not String.IsNullOrEmpty(text) Then TextRenderer.DrawText(g, text, font, r, color, Flags(textAlign, wrap))
                Return
            End If
            Dim ts = MeasureText(text, font)
            Dim block = Place(r, MeasureImageAndText(text, font, image, relation), textAlign)
            Dim ir, tr As Rectangle
            Select Case relation
                Case TextImageRelation.ImageBeforeText
                    ir = New Rectangle(block.X, block.Y + (block.Height - image.Height) \ 2, image.Width, image.Height)
                    tr = New Rectangle(ir.Right + 4, block.Y, Math.Max(0, r.Right - ir.Right - 4), block.Height)
                Case TextImageRelation.TextBeforeImage
                    tr = New Rectangle(block.X, block.Y, ts.Width, block.Height)
                    ir = New Rectangle(tr.Right + 4, block.Y + (block.Height - image.Height) \ 2, image.Width, image.Height)
                Case TextImageRelation.ImageAboveText
                    ir = New Rectangle(block.X + (block.Width - image.Width) \ 2, block.Y, image.Width, image.Height)
                    tr = New Rectangle(block.X, ir.Bottom + 4, block.Width, ts.Height)
                Case Else
                    tr = New Rectangle(block.X, block.Y, block.Width, ts.Height)
                    ir = New Rectangle(block.X + (block.Width - image.Width) \ 2, tr.Bottom + 4, image.Width, image.Height)
            End Select
            g.DrawImage(image, ir)
            TextRenderer.DrawText(g, text, font, tr, color, TextFormatFlags.NoPrefix Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
        End Sub

        ' Text item tree: fill, border, layout panel (image, text); GetChildAt(0).GetChildAt(2).GetChildAt(1) is the text.
        Public Sub BuildLabelTree(main As RadItem)
            main.Children.Add(New FillPrimitive())
            main.Children.Add(New BorderPrimitive())
            main.Children.Add(LayoutPanel())
        End Sub

        ' Button item tree: fill, layout panel (image, text), border, focus; GetChildAt(0).GetChildAt(1).GetChildAt(1) is the text.
        Public Sub BuildButtonTree(main As RadItem)
            main.Children.Add(New FillPrimitive())
            main.Children.Add(LayoutPanel())
            main.Children.Add(New BorderPrimitive())
            main.Children.Add(New FocusPrimitive())
        End Sub

        Private Function LayoutPanel() As ImageAndTextLayoutPanel
            Dim lp As New ImageAndTextLayoutPanel()
            lp.Children.Add(New ImagePrimitive())
            lp.Children.Add(New TextPrimitive())
            Return lp
        End Function

        ' Maps a changed element value onto the hosting Windows Forms control.
        Public Sub MapToControl(c As Control, el As RadElement, name As String)
            Dim v = TryCast(el, VisualElement)
            Select Case name
                Case "Text"
                    Dim t = CType(el, RadItem).Text
                    If c.Text <> t Then c.Text = t
                Case "ForeColor"
                    If Not v.ForeColor.IsEmpty AndAlso Not TypeOf el Is BorderPrimitive Then c.ForeColor = v.ForeColor
                Case "BackColor"
                    If Not v.BackColor.IsEmpty AndAlso (TypeOf el Is FillPrimitive OrElse TypeOf el Is RadItem) Then c.BackColor = v.BackColor
                Case "Font"
                    If v.Font IsNot Nothing Then c.Font = v.Font
                Case "TextAlignment"
                    Dim a = CType(el, RadItem).TextAlignment
                    If TypeOf c Is Label Then CType(c, Label).TextAlign = a
                    If TypeOf c Is ButtonBase Then CType(c, ButtonBase).TextAlign = a
                Case "Image"
                    If TypeOf c Is RadButton Then CType(c, RadButton).Image = CType(el, RadButtonItem).Image
                Case "ImageAlignment"
                    If TypeOf c Is ButtonBase Then CType(c, ButtonBase).ImageAlign = CType(el, RadButtonItem).ImageAlignment
                Case "TextImageRelation"
                    If TypeOf c Is ButtonBase Then CType(c, ButtonBase).TextImageRelation = CType(el, RadButtonItem).TextImageRelation
                Case "Visibility"
                    If TypeOf el.Parent Is RootRadElement Then c.Visible = el.IsVisible
            End Select
        End Sub
    End Module

    ' A plain item at the top of a control's element tree.
    Friend Class BoxElement
        Inherits RadItem
    End Class

    ' Base of the custom-drawn and composite controls of this library.
    <ToolboxItem(False)>
    Public Class RadControl
        Inherits ScrollableControl
        Implements ISupportInitialize
        Public Sub New()
            RootElement = New RootRadElement(Me)
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub
        ''' <summary>
        ''' ThemeName is only stored and no theme is applied, whereas setting ThemeName on a Telerik
        ''' control restyles it with that theme.
        ''' </summary>
        Public Property ThemeName As String
        <Browsable(False)>
        Public ReadOnly Property RootElement As RootRadElement
        Public Function GetChildAt(index As Integer) As RadElement
            Return RootElement.GetChildAt(index)
        End Function
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        ' Composite controls pass keys and clicks on from their inner Windows Forms control.
        Protected Sub Forward(inner As Control)
            AddHandler inner.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler inner.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler inner.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler inner.Click, Sub(s, e) OnClick(e)
            AddHandler inner.DoubleClick, Sub(s, e) OnDoubleClick(e)
        End Sub
        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Dim t = Controls.Cast(Of Control)().FirstOrDefault(Function(c) c.CanFocus)
            If t IsNot Nothing Then t.Focus()
        End Sub
    End Class

    Public Class RadForm
        Inherits Form
        Implements ISupportInitialize
        Private _dockParent As Form
        Public Sub New()
            RootElement = New RootRadElement(Me)
        End Sub
        ' Mono's MessageBox never disposes its box, which this form owns; finalized after this form is gone, the
        ' box lays this form out again with its fonts already freed and brings the program down.
        Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
            For Each owned As Form In OwnedForms
                If Not owned.Visible Then owned.Dispose()
            Next
            MyBase.OnFormClosed(e)
        End Sub
        Public Property ThemeName As String
        <Browsable(False)>
        Public ReadOnly Property RootElement As RootRadElement
        ' A form whose MdiParent holds a RadDock is shown as a document inside that dock;
        ' otherwise it becomes an ordinary MDI child.
        Public Shadows Property MdiParent As Form
            Get
                Return If(_dockParent, MyBase.MdiParent)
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

    Public Class RadLabelElement
        Inherits RadItem
        Public Sub New()
            BuildLabelTree(Me)
        End Sub
        Friend Overrides Function MeasureItem(font As Font) As Size
            Dim s = MeasureText(Text, If(Me.Font, font))
            Return New Size(Math.Max(MinSize.Width, s.Width + 8), Math.Max(MinSize.Height, s.Height + 4))
        End Function
        Friend Overrides Sub PaintItem(g As Graphics, bounds As Rectangle, font As Font, foreColor As Color)
            If Not BackColor.IsEmpty Then
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, bounds)
                End Using
            End If
            TextRenderer.DrawText(g, Text, If(Me.Font, font), Rectangle.Inflate(bounds, -4, 0), If(ForeColor.IsEmpty, foreColor, ForeColor), Flags(TextAlignment, False))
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
        Friend Overrides Function MeasureItem(font As Font) As Size
            Dim s = MeasureImageAndText(Text, If(Me.Font, font), Image, TextImageRelation)
            Return New Size(Math.Max(MinSize.Width, s.Width + 12), Math.Max(MinSize.Height, s.Height + 6))
        End Function
        Friend Overrides Sub PaintItem(g As Graphics, bounds As Rectangle, font As Font, foreColor As Color)
            Dim r = Rectangle.Inflate(bounds, -1, -1)
            Using b As New SolidBrush(If(BackColor.IsEmpty, SystemColors.ControlLight, BackColor))
                g.FillRectangle(b, r)
            End Using
            g.DrawRectangle(SystemPens.ControlDark, r)
            DrawImageAndText(g, Rectangle.Inflate(r, -4, 0), Text, If(Me.Font, font), If(ForeColor.IsEmpty, foreColor, ForeColor), Image,
                             ContentAlignment.MiddleCenter, ImageAlignment, TextImageRelation, False)
        End Sub
    End Class

    Public Class RadButtonElement
        Inherits RadButtonItem
        Public Sub New()
            BuildButtonTree(Me)
        End Sub
    End Class

    Public Class RadLabel
        Inherits Label
        Implements ISupportInitialize
        ''' <summary>
        ''' This is private here, so outside code reaches the tree only through GetChildAt, unlike
        ''' Telerik's RadLabel, whose RootElement is public.
        ''' </summary>
        Private ReadOnly RootElement As RootRadElement
        Private ReadOnly _main As New RadLabelElement()
        Private _relation As TextImageRelation = TextImageRelation.ImageBeforeText
        Public Sub New()
            RootElement = New RootRadElement(Me)
            RootElement.Children.Add(_main)
            AddHandler RootElement.ElementChanged, Sub(el, n) MapToControl(Me, el, n)
            AutoSize = True
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub
        Public Property ThemeName As String
        Public Function GetChildAt(index As Integer) As RadElement
            Return RootElement.GetChildAt(index)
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
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            _main.Text = Text
        End Sub
        Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
            Dim s = MeasureImageAndText(Text, Font, Image, _relation)
            Return New Size(s.Width + Padding.Horizontal + 2, Math.Max(s.Height, Font.Height) + Padding.Vertical + 2)
        End Function
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim r As New Rectangle(Padding.Left, Padding.Top, Width - Padding.Horizontal, Height - Padding.Vertical)
            DrawImageAndText(e.Graphics, r, Text, Font, If(Enabled, ForeColor, SystemColors.GrayText), Image, TextAlign, ImageAlign, _relation, Not AutoSize)
        End Sub
    End Class

    Public Class RadButton
        Inherits Button
        Implements ISupportInitialize
        Private ReadOnly RootElement As RootRadElement
        Private ReadOnly _main As New RadButtonElement()
        Private _display As DisplayStyle = DisplayStyle.ImageAndText
        Private _image As Image
        Public Sub New()
            RootElement = New RootRadElement(Me)
            RootElement.Children.Add(_main)
            AddHandler RootElement.ElementChanged, Sub(el, n) MapToControl(Me, el, n)
        End Sub
        Public Property ThemeName As String
        Public Function GetChildAt(index As Integer) As RadElement
            Return RootElement.GetChildAt(index)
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
                ' With Image the text still shows, and None drops only the image, whereas in
                ' Telerik Image shows the image alone and None shows neither.
                MyBase.Image = If(_display = DisplayStyle.Text OrElse _display = DisplayStyle.None, Nothing, value)
            End Set
        End Property
        ' Text hides the image; Image and ImageAndText show it.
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
        ' A Windows Forms button already wraps long text.
        Public Property TextWrap As Boolean
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            _main.Text = Text
        End Sub
    End Class

    Public Class RadTextBox
        Inherits TextBox
        Implements ISupportInitialize
        Public Sub New()
            RootElement = New RootRadElement(Me)
            RootElement.Children.Add(New BoxElement())
        End Sub
        Public Property ThemeName As String
        <Browsable(False)>
        Public ReadOnly Property RootElement As RootRadElement
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RadPanel
        Inherits Panel
        Implements ISupportInitialize
        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub
        Public Property ThemeName As String
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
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

    Public Class RadCheckBox
        Inherits CheckBox
        Implements ISupportInitialize
        Private _last As CheckState = CheckState.Unchecked
        Public Event ToggleStateChanged As StateChangedEventHandler
        Public Property ThemeName As String
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Private Shared Function ToToggle(s As CheckState) As ToggleState
            Return If(s = CheckState.Checked, ToggleState.On, If(s = CheckState.Indeterminate, ToggleState.Indeterminate, ToggleState.Off))
        End Function
        Public Property ToggleState As ToggleState
            Get
                Return ToToggle(CheckState)
            End Get
            Set(value As ToggleState)
                CheckState = If(value = ToggleState.On, CheckState.Checked, If(value = ToggleState.Indeterminate, CheckState.Indeterminate, CheckState.Unchecked))
            End Set
        End Property
        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            RaiseToggle()
        End Sub
        Protected Overrides Sub OnCheckStateChanged(e As EventArgs)
            MyBase.OnCheckStateChanged(e)
            RaiseToggle()
        End Sub
        Private Sub RaiseToggle()
            If CheckState = _last Then Return
            _last = CheckState
            RaiseEvent ToggleStateChanged(Me, New StateChangedEventArgs(ToToggle(CheckState)))
        End Sub
    End Class

    Public Class RadSpinEditor
        Inherits NumericUpDown
        Public Sub New()
            RootElement = New RootRadElement(Me)
        End Sub
        Public Property ThemeName As String
        <Browsable(False)>
        Public ReadOnly Property RootElement As RootRadElement
        ' Values outside Minimum..Maximum are clamped instead of throwing.
        Public Shadows Property Value As Decimal
            Get
                Return MyBase.Value
            End Get
            Set(v As Decimal)
                MyBase.Value = Math.Max(Minimum, Math.Min(Maximum, v))
            End Set
        End Property
        Public Property NullableValue As Decimal?
            Get
                If String.IsNullOrEmpty(MyBase.Text) Then Return Nothing
                Return MyBase.Value
            End Get
            Set(v As Decimal?)
                If v.HasValue Then Value = v.Value Else MyBase.Text = ""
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
    End Class

    Public Class RadDateTimePicker
        Inherits DateTimePicker
        Implements ISupportInitialize
        Public Sub New()
            RootElement = New RootRadElement(Me)
        End Sub
        Public Property ThemeName As String
        <Browsable(False)>
        Public ReadOnly Property RootElement As RootRadElement
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' An on/off switch: click or Space toggles Value.
    Public Class RadToggleSwitch
        Inherits RadControl
        Private _value As Boolean = True
        Private _thumb As Integer = 20
        Public Sub New()
            SetStyle(ControlStyles.Selectable, True)
            Size = New Size(50, 20)
        End Sub
        Public Property Value As Boolean
            Get
                Return _value
            End Get
            Set(v As Boolean)
                _value = v
                Invalidate()
            End Set
        End Property
        Public Property ThumbTickness As Integer
            Get
                Return _thumb
            End Get
            Set(v As Integer)
                _thumb = v
                Invalidate()
            End Set
        End Property
        Protected Overrides Sub OnClick(e As EventArgs)
            Focus()
            Value = Not Value
            MyBase.OnClick(e)
        End Sub
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Space Then Value = Not Value
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim r As New Rectangle(0, 0, Width - 1, Height - 1)
            Using b As New SolidBrush(If(_value, Color.FromArgb(0, 122, 204), Color.FromArgb(200, 200, 200)))
                g.FillRectangle(b, r)
            End Using
            Dim tw = Math.Min(Math.Max(_thumb, 6), Width \ 2)
            Dim thumb = If(_value, New Rectangle(Width - tw - 1, 1, tw, Height - 3), New Rectangle(1, 1, tw, Height - 3))
            Dim textRect = If(_value, New Rectangle(0, 0, Width - tw, Height), New Rectangle(tw, 0, Width - tw, Height))
            TextRenderer.DrawText(g, If(_value, "ON", "OFF"), Font, textRect, If(_value, Color.White, Color.Black), Flags(ContentAlignment.MiddleCenter, False))
            g.FillRectangle(Brushes.White, thumb)
            g.DrawRectangle(Pens.Gray, thumb)
            g.DrawRectangle(Pens.Gray, r)
            If Focused Then ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(r, -2, -2))
        End Sub
    End Class

    ' A bar filled to Value1 percent, with the percentage written on it.
    Public Class RadProgressBar
        Inherits RadControl
        Private _v1 As Integer
        Public Sub New()
            Size = New Size(130, 24)
        End Sub
        ''' <summary>
        ''' This bar has no Minimum or Maximum, and values are clamped to 0..100, so 150 paints as
        ''' 100 %, whereas Telerik's RadProgressBar relates Value1 to its own Minimum and Maximum.
        ''' </summary>
        Public Property Value1 As Integer
            Get
                Return _v1
            End Get
            Set(v As Integer)
                _v1 = Math.Max(0, Math.Min(100, v))
                Invalidate()
            End Set
        End Property
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim r As New Rectangle(0, 0, Width - 1, Height - 1)
            g.FillRectangle(Brushes.WhiteSmoke, r)
            Dim w = (Width - 2) * _v1 \ 100
            If w > 0 Then
                Using b As New SolidBrush(Color.FromArgb(0, 122, 204))
                    g.FillRectangle(b, 1, 1, w, Height - 2)
                End Using
            End If
            g.DrawRectangle(Pens.Gray, r)
            TextRenderer.DrawText(g, _v1.ToString() & " %", Font, r, ForeColor, Flags(ContentAlignment.MiddleCenter, False))
        End Sub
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
End Namespace
