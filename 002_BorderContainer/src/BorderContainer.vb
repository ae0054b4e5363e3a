Imports System.ComponentModel
Imports System.Drawing.Design

''' <summary>
''' Holds a control together with a name and a visibility flag. The three values are independent:
''' setting CtrlName or Visible does not change Ctrl, and setting Ctrl does not change them.
''' </summary>
Public Class ControlStructure
    Public Property Ctrl() As Control
        Get
            Return _Ctrl
        End Get
        Set(ByVal Value As Control)
            _Ctrl = Value
        End Set
    End Property
    Private _Ctrl As Control
    Public Property CtrlName() As String
        Get
            Return _CtrlName
        End Get
        Set(ByVal Value As String)
            _CtrlName = Value
        End Set
    End Property
    Private _CtrlName As String
    Public Property Visible() As Boolean
        Get
            Return _Visible
        End Get
        Set(ByVal Value As Boolean)
            _Visible = Value
        End Set
    End Property
    Private _Visible As Boolean
End Class


''' <summary>
''' Typed list of ControlStructure entries. Add returns the index the item was stored at. Writes go
''' straight to InnerList, so the CollectionBase OnInsert and OnSet hooks never run.
''' </summary>
Public Class ContainerControls : Inherits CollectionBase
    Public Function Add(ByVal item As ControlStructure) As Integer
        Return InnerList.Add(item)
    End Function

    Default Public Property Item(ByVal index As Integer) As ControlStructure
        Get
            Return DirectCast(InnerList(index), ControlStructure)
        End Get

        Set(ByVal Value As ControlStructure)
            InnerList(index) = Value
        End Set
    End Property
End Class

    ''' <summary>
    ''' Each component is kept within 0 to 1 on set. For example, setting C to 1.5 stores 1, and
    ''' setting it to -0.2 stores 0. NaN fails both comparisons, so it is stored unchanged.
    ''' </summary>
    Public Class CMYK
    Private _C, _M, _Y, _K As Double

    Public Sub New()
        _C = 0.0
        _M = 0.0
        _Y = 0.0
        _K = 0.0
    End Sub


    Public Property C() As Double
        Get
            Return _C
        End Get

        Set(ByVal Value As Double)
            Me._C = Value
            If Me._C < 0 Then
                Me._C = 0
            ElseIf Me._C > 1 Then
                Me._C = 1
            End If
        End Set
    End Property

    Public Property M() As Double
        Get
            Return _M
        End Get

        Set(ByVal Value As Double)
            _M = Value
            If _M < 0 Then
                _M = 0
            ElseIf _M > 1 Then
                _M = 1
            End If
        End Set
    End Property

    Public Property Y() As Double
        Get
            Return _Y
        End Get

        Set(ByVal Value As Double)
            _Y = Value
            If _Y < 0 Then
                _Y = 0
            ElseIf _Y > 1 Then
                _Y = 1
            End If
        End Set
    End Property

    Public Property K() As Double
        Get
            Return _K
        End Get

        Set(ByVal Value As Double)
            _K = Value
            If _K < 0 Then
                _K = 0
            ElseIf _K > 1 Then
                _K = 1
            End If
        End Set
    End Property


End Class

''' <summary>
''' A titled container: a Panel whose top band is the header of BorderDetails.HeaderDetails, with
''' borders per side in BorderDetails.BorderColor. It collapses to its header and restores to
''' OpenRectangle through CurrentState, the hider button or a double-click on the header.
''' </summary>
Public Class BorderContainer : Inherits Panel
    ''' <summary>
    ''' ToOriginal is the open control at OpenRectangle. ToMaximize collapses it to its header,
    ''' which gives the rest of the form the most room.
    ''' </summary>
    Public Enum ResizeType
        ToMaximize
        ToOriginal
    End Enum

    Public Event Resized(ByVal sizeType As ResizeType)

    Private WithEvents _BorderDetails As New BorderDetailClass
    Private WithEvents _HeaderDetails As HeaderDetailClass = _BorderDetails.HeaderDetails
    Private _HeaderImage As Image
    Private _OpenRectangle As Rectangle
    Private _CurrentState As ResizeType = ResizeType.ToOriginal
    Private _MouseOver As Boolean
    ''' <summary>
    ''' Each child's Visible as it was before the collapse, given back on restore.
    ''' </summary>
    Private _HiddenControls As New ContainerControls

    Public Sub New()
        DoubleBuffered = True
        ResizeRedraw = True
    End Sub

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property BorderDetails() As BorderDetailClass
        Get
            Return _BorderDetails
        End Get
    End Property

    ''' <summary>
    ''' Drawn at the left end of the header, before the text.
    ''' </summary>
    Public Property HeaderImage() As Image
        Get
            Return _HeaderImage
        End Get
        Set(ByVal Value As Image)
            _HeaderImage = Value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The bounds the control takes when open. A collapse stores the bounds it leaves.
    ''' </summary>
    Public Property OpenRectangle() As Rectangle
        Get
            Return _OpenRectangle
        End Get
        Set(ByVal Value As Rectangle)
            _OpenRectangle = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting a new state collapses or restores the control, hides or gives back its children,
    ''' then raises Resized. Setting the current state does nothing.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property CurrentState() As ResizeType
        Get
            Return _CurrentState
        End Get
        Set(ByVal Value As ResizeType)
            If Value = _CurrentState Then Exit Property
            _CurrentState = Value
            If Value = ResizeType.ToMaximize Then
                _OpenRectangle = Bounds
                _HiddenControls.Clear()
                For Each child As Control In Controls
                    _HiddenControls.Add(New ControlStructure With {.Ctrl = child, .CtrlName = child.Name, .Visible = child.Visible})
                    child.Visible = False
                Next
                Height = _HeaderDetails.Height + Height - ClientSize.Height
            Else
                Bounds = _OpenRectangle
                For Each saved As ControlStructure In _HiddenControls
                    saved.Ctrl.Visible = saved.Visible
                Next
            End If
            RaiseEvent Resized(Value)
        End Set
    End Property

    Private Function HeaderRectangle() As Rectangle
        If Not _BorderDetails.DisplayHeader Then Return Rectangle.Empty
        Return New Rectangle(0, 0, ClientSize.Width, _HeaderDetails.Height)
    End Function

    ''' <summary>
    ''' Header buttons are squares at the right end of the header: slot 0 rightmost, slot 1 left
    ''' of it.
    ''' </summary>
    Private Function HeaderButton(ByVal shown As Boolean, ByVal slot As Integer) As Rectangle
        If Not shown OrElse Not _BorderDetails.DisplayHeader Then Return Rectangle.Empty
        Dim side As Integer = _HeaderDetails.Height - 8
        Return New Rectangle(ClientSize.Width - (side + 6) * (slot + 1), 4, side, side)
    End Function

    ''' <summary>
    ''' A Dock.Filled control cannot shrink, so it gets no hider.
    ''' </summary>
    Private Function HiderRectangle() As Rectangle
        Return HeaderButton(_HeaderDetails.ShowHider AndAlso Dock <> DockStyle.Fill, 0)
    End Function

    Private Function ActivationRectangle() As Rectangle
        Return HeaderButton(_HeaderDetails.ShowActivation, If(HiderRectangle.IsEmpty, 0, 1))
    End Function

    Private Sub ToggleState()
        CurrentState = If(_CurrentState = ResizeType.ToOriginal, ResizeType.ToMaximize, ResizeType.ToOriginal)
    End Sub

    Private Sub Details_Changed() Handles _BorderDetails.BorderDetailsChanged, _HeaderDetails.HeaderDetailsChanged
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Dim head As Rectangle = HeaderRectangle()
        If Not head.IsEmpty Then
            Using back As New SolidBrush(ColorEditor.ToColor(If(_MouseOver, _HeaderDetails.MouseOverColor, _HeaderDetails.BackgroundColor))), _
                  fore As New SolidBrush(ColorEditor.ToColor(_HeaderDetails.ForegroundColor)), format As New StringFormat(StringFormatFlags.NoWrap)
                g.FillRectangle(back, head)
                Dim textLeft As Integer = 4
                If _HeaderImage IsNot Nothing Then
                    g.DrawImage(_HeaderImage, textLeft, (head.Height - _HeaderImage.Height) \ 2, _HeaderImage.Width, _HeaderImage.Height)
                    textLeft += _HeaderImage.Width + 4
                End If
                Dim textRight As Integer = head.Right - 4
                Dim hider As Rectangle = HiderRectangle(), activation As Rectangle = ActivationRectangle()
                If Not hider.IsEmpty Then
                    ControlPaint.DrawScrollButton(g, hider, If(_CurrentState = ResizeType.ToOriginal, ScrollButton.Up, ScrollButton.Down), ButtonState.Flat)
                    textRight = hider.Left - 4
                End If
                If Not activation.IsEmpty Then
                    ControlPaint.DrawComboButton(g, activation, ButtonState.Flat)
                    textRight = activation.Left - 4
                End If
                ' Left, Center and Right have the values of Near, Center and Far.
                format.Alignment = CType(_HeaderDetails.TextAlignment, StringAlignment)
                format.LineAlignment = StringAlignment.Center
                g.TextRenderingHint = If(_HeaderDetails.AntiAliasText, Drawing.Text.TextRenderingHint.AntiAlias, Drawing.Text.TextRenderingHint.SystemDefault)
                g.DrawString(_HeaderDetails.Text, Font, fore, New Rectangle(textLeft, 0, textRight - textLeft, head.Height), format)
            End Using
        End If
        Using pen As New Pen(ColorEditor.ToColor(_BorderDetails.BorderColor))
            Dim r As Rectangle = ClientRectangle
            r.Width -= 1 : r.Height -= 1
            If _BorderDetails.ShowTop Then g.DrawLine(pen, r.Left, r.Top, r.Right, r.Top)
            If _BorderDetails.ShowRight Then g.DrawLine(pen, r.Right, r.Top, r.Right, r.Bottom)
            If _BorderDetails.ShowBottom Then g.DrawLine(pen, r.Left, r.Bottom, r.Right, r.Bottom)
            If _BorderDetails.ShowLeft Then g.DrawLine(pen, r.Left, r.Top, r.Left, r.Bottom)
            If _BorderDetails.ShowHeaderSep AndAlso Not head.IsEmpty Then g.DrawLine(pen, r.Left, head.Bottom - 1, r.Right, head.Bottom - 1)
        End Using
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        SetMouseOver(HeaderRectangle().Contains(e.Location))
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e)
        SetMouseOver(False)
    End Sub

    Private Sub SetMouseOver(ByVal value As Boolean)
        If value = _MouseOver Then Exit Sub
        _MouseOver = value
        Invalidate(HeaderRectangle())
    End Sub

    Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        If e.Button <> MouseButtons.Left Then Exit Sub
        If HiderRectangle().Contains(e.Location) Then
            ToggleState()
        ElseIf ActivationRectangle().Contains(e.Location) AndAlso _HeaderDetails.UseActivationMenu AndAlso _HeaderDetails.ActivationMenu IsNot Nothing Then
            _HeaderDetails.ActivationMenu.Show(Me, New Point(ActivationRectangle().Left, HeaderRectangle().Bottom))
        End If
    End Sub

    Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
        MyBase.OnMouseDoubleClick(e)
        If _HeaderDetails.AutoCollapse AndAlso HeaderRectangle().Contains(e.Location) AndAlso Not HiderRectangle().Contains(e.Location) _
            AndAlso Not ActivationRectangle().Contains(e.Location) Then ToggleState()
    End Sub
End Class

''' <summary>
''' Edits the "R, G, B" colour strings of BorderDetailClass and HeaderDetailClass in a property
''' grid: the text becomes a Color for the framework's colour picker, and the picked colour becomes
''' text again.
''' </summary>
Public Class ColorEditor : Inherits UITypeEditor
    Public Overrides Function GetEditStyle(ByVal context As ITypeDescriptorContext) As UITypeEditorEditStyle
        Return UITypeEditorEditStyle.DropDown
    End Function

    ''' <summary>
    ''' Each edit takes a new picker, because Mono's keeps the last colour picked. The text is kept
    ''' when no colour is picked (Mono's picker then returns Nothing).
    ''' </summary>
    Public Overrides Function EditValue(ByVal context As ITypeDescriptorContext, ByVal provider As IServiceProvider, ByVal value As Object) As Object
        Dim picked As Object = New System.Drawing.Design.ColorEditor().EditValue(context, provider, ToColor(CStr(value)))
        If TypeOf picked Is Color Then Return ToText(CType(picked, Color))
        Return value
    End Function

    Public Overrides Function GetPaintValueSupported(ByVal context As ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Sub PaintValue(ByVal e As PaintValueEventArgs)
        Using swatch As New SolidBrush(ToColor(CStr(e.Value)))
            e.Graphics.FillRectangle(swatch, e.Bounds)
        End Using
    End Sub

    ''' <summary>
    ''' "215, 227, 242" gives Color.FromArgb(215, 227, 242).
    ''' </summary>
    Friend Shared Function ToColor(ByVal rgb As String) As Color
        Dim parts() As String = rgb.Split(","c)
        Return Color.FromArgb(CInt(parts(0)), CInt(parts(1)), CInt(parts(2)))
    End Function

    ''' <summary>
    ''' Written as "R, G, B", the form of the DefaultValue texts, so a default colour picked again
    ''' is seen as the default.
    ''' </summary>
    Friend Shared Function ToText(ByVal c As Color) As String
        Return c.R & ", " & c.G & ", " & c.B
    End Function
End Class
