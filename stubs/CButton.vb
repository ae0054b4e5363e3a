' Stand-in for the outside button control CButtonLib.CButton (a rounded, filled button showing
' an image and text) and the types its designer-set properties use. Only the members the Sales
' forms set or handle are here: it draws its fill (solid or a linear blend), border, image, side
' image and text, and raises Click and ClickButtonArea.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Namespace CButtonLib

    ''' <summary>Designer marker for a gradient focus point; kept, not drawn.</summary>
    Public Class DesignerRectTracker
        Public Property IsActive As Boolean
        Public Property TrackerRectangle As RectangleF
    End Class

    ''' <summary>The colours of a blend fill and their positions (0 to 1).</summary>
    Public Class cBlendItems
        Public Property iColor As Color() = {Color.White, Color.LightGray}
        Public Property iPoint As Single() = {0.0F, 1.0F}
    End Class

    ''' <summary>Corner radii in pixels; All sets the four at once.</summary>
    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class CornersProperty
        Public Property LowerLeft As Short
        Public Property LowerRight As Short
        Public Property UpperLeft As Short
        Public Property UpperRight As Short

        Public Property All As Short
            Get
                If LowerLeft = LowerRight AndAlso LowerLeft = UpperLeft AndAlso LowerLeft = UpperRight Then Return LowerLeft
                Return -1
            End Get
            Set(ByVal value As Short)
                LowerLeft = value : LowerRight = value : UpperLeft = value : UpperRight = value
            End Set
        End Property
    End Class

    ''' <summary>Centre and focus of a path gradient, as fractions of the button; kept, not drawn.</summary>
    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class cFocalPoints
        Public Property CenterPtX As Single = 0.5F
        Public Property CenterPtY As Single = 0.5F
        Public Property FocusPtX As Single
        Public Property FocusPtY As Single
    End Class

    Public Class CButton
        Inherits Control

        Public Enum eFillType
            Solid
            GradientLinear
        End Enum

        Public Enum eShape
            Rectangle
        End Enum

        ''' <summary>Raised with the mouse position when the button is clicked inside its area.</summary>
        Public Event ClickButtonArea(ByVal Sender As Object, ByVal e As MouseEventArgs)

        Private _pressed As Boolean

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Transparent
        End Sub

        Public Property BorderColor As Color = Color.Gray
        Public Property CenterPtTracker As New DesignerRectTracker
        Public Property FocusPtTracker As New DesignerRectTracker
        Public Property ColorFillBlend As New cBlendItems
        Public Property ColorFillSolid As Color = SystemColors.Control
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Corners As New CornersProperty
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property FocalPoints As New cFocalPoints
        Public Property FillType As eFillType = eFillType.Solid
        Public Property FillTypeLinear As LinearGradientMode = LinearGradientMode.Vertical
        Public Property Image As Image
        Public Property ImageAlign As ContentAlignment = ContentAlignment.MiddleLeft
        Public Property ImageIndex As Integer = -1
        Public Property ImageSize As Size = New Size(16, 16)
        Public Property Shape As eShape = eShape.Rectangle
        Public Property SideImage As Image
        Public Property SideImageAlign As ContentAlignment = ContentAlignment.MiddleRight
        Public Property SideImageSize As Size = New Size(48, 48)
        Public Property TextAlign As ContentAlignment = ContentAlignment.MiddleCenter
        Public Property TextImageRelation As TextImageRelation = TextImageRelation.ImageBeforeText
        Public Property TextMargin As Padding = New Padding(2)
        Public Property TextShadow As Color = Color.Gray
        Public Property TextShadowShow As Boolean
        Public Property TextSmoothingMode As TextRenderingHint = TextRenderingHint.SystemDefault
        Public Property UseMnemonic As Boolean = True

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
            MyBase.OnEnabledChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then _pressed = True : Invalidate()
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            Dim wasPressed As Boolean = _pressed
            _pressed = False
            Invalidate()
            MyBase.OnMouseUp(e)
            If wasPressed AndAlso ClientRectangle.Contains(e.Location) Then RaiseEvent ClickButtonArea(Me, e)
        End Sub

        ''' <summary>The outline of the button with its four corner radii.</summary>
        Private Function ButtonPath(ByVal r As Rectangle) As GraphicsPath
            Dim path As New GraphicsPath
            Dim ul As Integer = Math.Min(Corners.UpperLeft, Math.Min(r.Width, r.Height) \ 2) * 2
            Dim ur As Integer = Math.Min(Corners.UpperRight, Math.Min(r.Width, r.Height) \ 2) * 2
            Dim lr As Integer = Math.Min(Corners.LowerRight, Math.Min(r.Width, r.Height) \ 2) * 2
            Dim ll As Integer = Math.Min(Corners.LowerLeft, Math.Min(r.Width, r.Height) \ 2) * 2
            If ul > 0 Then path.AddArc(r.X, r.Y, ul, ul, 180, 90) Else path.AddLine(r.X, r.Y, r.X, r.Y)
            If ur > 0 Then path.AddArc(r.Right - ur, r.Y, ur, ur, 270, 90) Else path.AddLine(r.Right, r.Y, r.Right, r.Y)
            If lr > 0 Then path.AddArc(r.Right - lr, r.Bottom - lr, lr, lr, 0, 90) Else path.AddLine(r.Right, r.Bottom, r.Right, r.Bottom)
            If ll > 0 Then path.AddArc(r.X, r.Bottom - ll, ll, ll, 90, 90) Else path.AddLine(r.X, r.Bottom, r.X, r.Bottom)
            path.CloseFigure()
            Return path
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim r As New Rectangle(0, 0, Width - 1, Height - 1)
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            g.SmoothingMode = SmoothingMode.AntiAlias
            Using path As GraphicsPath = ButtonPath(r)
                Dim blend As cBlendItems = ColorFillBlend
                If FillType = eFillType.GradientLinear AndAlso blend IsNot Nothing AndAlso blend.iColor IsNot Nothing AndAlso blend.iColor.Length > 1 AndAlso blend.iPoint IsNot Nothing AndAlso blend.iPoint.Length = blend.iColor.Length Then
                    Using brush As New LinearGradientBrush(r, blend.iColor(0), blend.iColor(blend.iColor.Length - 1), FillTypeLinear)
                        Dim cb As New ColorBlend(blend.iColor.Length)
                        cb.Colors = blend.iColor
                        cb.Positions = blend.iPoint
                        brush.InterpolationColors = cb
                        g.FillPath(brush, path)
                    End Using
                Else
                    Using brush As New SolidBrush(ColorFillSolid)
                        g.FillPath(brush, path)
                    End Using
                End If
                If _pressed Then
                    Using shade As New SolidBrush(Color.FromArgb(40, Color.Black))
                        g.FillPath(shade, path)
                    End Using
                End If
                Using pen As New Pen(If(Focused, SystemColors.Highlight, BorderColor))
                    g.DrawPath(pen, path)
                End Using
            End Using

            Dim content As Rectangle = Rectangle.FromLTRB(TextMargin.Left, TextMargin.Top, Width - TextMargin.Right, Height - TextMargin.Bottom)
            If SideImage IsNot Nothing Then
                g.DrawImage(SideImage, Align(SideImageSize, content, SideImageAlign))
            End If
            If Image IsNot Nothing Then
                Dim imageRect As Rectangle = Align(ImageSize, content, ImageAlign)
                Dim textRight As Integer = content.Right
                If TextImageRelation = TextImageRelation.ImageBeforeText AndAlso Column(ImageAlign) = 1 Then
                    ' A centred image goes with its text, the two centred together.
                    Dim textWidth As Integer = CInt(g.MeasureString(Text, Font).Width) + 2
                    imageRect.X = content.Left + Math.Max(0, (content.Width - ImageSize.Width - 2 - textWidth) \ 2)
                    textRight = Math.Min(content.Right, imageRect.Right + 2 + textWidth)
                End If
                If TextImageRelation = TextImageRelation.TextBeforeImage AndAlso Column(ImageAlign) = 0 Then
                    ' Text first: an image aligned left makes way for the text and follows it.
                    imageRect.X = content.Right - ImageSize.Width
                End If
                If Enabled Then g.DrawImage(Image, imageRect) Else ControlPaint.DrawImageDisabled(g, Image, imageRect.X, imageRect.Y, Color.Transparent)
                ' Text beside the image keeps clear of it.
                Select Case TextImageRelation
                    Case TextImageRelation.ImageBeforeText
                        content = Rectangle.FromLTRB(imageRect.Right + 2, content.Top, textRight, content.Bottom)
                    Case TextImageRelation.TextBeforeImage
                        content = Rectangle.FromLTRB(content.Left, content.Top, imageRect.Left - 2, content.Bottom)
                End Select
            End If

            g.TextRenderingHint = TextSmoothingMode
            Using sf As New StringFormat
                sf.Alignment = CType(Column(TextAlign), StringAlignment)
                sf.LineAlignment = If(TextAlign <= ContentAlignment.TopRight, StringAlignment.Near, If(TextAlign <= ContentAlignment.MiddleRight, StringAlignment.Center, StringAlignment.Far))
                sf.HotkeyPrefix = If(UseMnemonic, HotkeyPrefix.Show, HotkeyPrefix.None)
                If _pressed Then content.Offset(1, 1)
                If TextShadowShow AndAlso Enabled Then
                    Using shadow As New SolidBrush(TextShadow)
                        g.DrawString(Text, Font, shadow, New RectangleF(content.X + 1, content.Y + 1, content.Width, content.Height), sf)
                    End Using
                End If
                Using fore As New SolidBrush(If(Enabled, ForeColor, SystemColors.GrayText))
                    g.DrawString(Text, Font, fore, content, sf)
                End Using
            End Using
        End Sub

        ''' <summary>Places a box of the given size inside the area by a ContentAlignment.</summary>
        Private Shared Function Align(ByVal size As Size, ByVal area As Rectangle, ByVal where As ContentAlignment) As Rectangle
            Dim x As Integer = area.Left
            Dim y As Integer = area.Top
            Dim col As Integer = Column(where)
            If col = 1 Then x = area.Left + (area.Width - size.Width) \ 2
            If col = 2 Then x = area.Right - size.Width
            If where > ContentAlignment.TopRight Then y = area.Top + (area.Height - size.Height) \ 2
            If where > ContentAlignment.MiddleRight Then y = area.Bottom - size.Height
            Return New Rectangle(New Point(x, y), size)
        End Function

        ''' <summary>0 for a left, 1 for a centre and 2 for a right alignment.</summary>
        Private Shared Function Column(ByVal where As ContentAlignment) As Integer
            Return CInt(Math.Log(where, 2)) Mod 4
        End Function

    End Class

End Namespace
