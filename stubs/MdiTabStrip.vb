' Stand-in for the outside control MdiTabStrip.MdiTabStrip: a strip that shows one tab per MDI
' child of the form it sits on and activates the child whose tab is clicked. It follows children
' opening, closing, renaming and activation through the form's MdiChildActivate. Only the members
' the Sales main window sets are here; the new-tab button settings are kept, not drawn.
Imports System.ComponentModel

Namespace MdiTabStrip

    Public Enum MdiChildWindowState
        Normal
        Maximized
    End Enum

    Public Class MdiTabStrip
        Inherits Control
        Implements ISupportInitialize

        Private _form As Form
        Private ReadOnly _children As New List(Of Form)
        Private ReadOnly _tabRects As New List(Of Rectangle)
        Private _hover As Integer = -1

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Property ActiveTabFont As Font = SystemFonts.DefaultFont
        Public Property InactiveTabFont As Font = SystemFonts.DefaultFont
        Public Property MouseOverTabFont As Font = SystemFonts.DefaultFont
        Public Property MaxTabWidth As Integer = 200
        Public Property MinTabWidth As Integer = 80
        Public Property MdiNewTabWidth As Integer
        Public Property MdiNewTabImage As Image
        Public Property NewTabToolTipText As String = ""
        ''' <summary>The state a child is put in when its tab activates it.</summary>
        Public Property MdiWindowState As MdiChildWindowState = MdiChildWindowState.Normal

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            MyBase.OnParentChanged(e)
            If _form IsNot Nothing Then RemoveHandler _form.MdiChildActivate, AddressOf OnMdiChildActivate
            _form = FindForm()
            If _form IsNot Nothing Then AddHandler _form.MdiChildActivate, AddressOf OnMdiChildActivate
        End Sub

        ''' <summary>Takes in new children (in the order they first activate) and redraws.</summary>
        Private Sub OnMdiChildActivate(ByVal sender As Object, ByVal e As EventArgs)
            For Each child As Form In _form.MdiChildren
                If Not _children.Contains(child) Then
                    _children.Add(child)
                    AddHandler child.FormClosed, AddressOf OnChildClosed
                    AddHandler child.TextChanged, AddressOf OnChildTextChanged
                End If
            Next
            Invalidate()
        End Sub

        Private Sub OnChildClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
            Dim child As Form = CType(sender, Form)
            RemoveHandler child.FormClosed, AddressOf OnChildClosed
            RemoveHandler child.TextChanged, AddressOf OnChildTextChanged
            _children.Remove(child)
            Invalidate()
        End Sub

        Private Sub OnChildTextChanged(ByVal sender As Object, ByVal e As EventArgs)
            Invalidate()
        End Sub

        Private Function ActiveChild() As Form
            If _form Is Nothing Then Return Nothing
            Return _form.ActiveMdiChild
        End Function

        ''' <summary>Lays the tabs out left to right inside the padding, each as wide as its text allows.</summary>
        Private Sub LayoutTabs(ByVal g As Graphics)
            _tabRects.Clear()
            Dim area As Rectangle = Rectangle.FromLTRB(Padding.Left + 2, Padding.Top + 4, Width - Padding.Right, Height - Padding.Bottom)
            Dim x As Integer = area.Left
            For Each child As Form In _children
                Dim textWidth As Integer = CInt(g.MeasureString(child.Text, ActiveTabFont).Width) + 16
                Dim w As Integer = Math.Max(MinTabWidth, Math.Min(MaxTabWidth, textWidth))
                _tabRects.Add(New Rectangle(x, area.Top, w, Math.Max(area.Height, 1)))
                x += w + 1
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            LayoutTabs(g)
            Dim active As Form = ActiveChild()
            Using line As New Pen(SystemColors.ControlDark)
                g.DrawLine(line, 0, Height - Padding.Bottom - 1, Width, Height - Padding.Bottom - 1)
                For i As Integer = 0 To _children.Count - 1
                    Dim r As Rectangle = _tabRects(i)
                    Dim isActive As Boolean = _children(i) Is active
                    Dim font As Font = If(isActive, ActiveTabFont, If(i = _hover, MouseOverTabFont, InactiveTabFont))
                    Dim fill As Color = If(isActive, SystemColors.Window, If(i = _hover, SystemColors.ControlLight, SystemColors.Control))
                    Using brush As New SolidBrush(fill)
                        g.FillRectangle(brush, r)
                    End Using
                    g.DrawRectangle(line, r.X, r.Y, r.Width - 1, r.Height - 1)
                    Using sf As New StringFormat
                        sf.Alignment = StringAlignment.Center
                        sf.LineAlignment = StringAlignment.Center
                        sf.Trimming = StringTrimming.EllipsisCharacter
                        sf.FormatFlags = StringFormatFlags.NoWrap
                        Using fore As New SolidBrush(SystemColors.ControlText)
                            g.DrawString(_children(i).Text, font, fore, r, sf)
                        End Using
                    End Using
                Next
            End Using
        End Sub

        Private Function TabAt(ByVal p As Point) As Integer
            For i As Integer = 0 To _tabRects.Count - 1
                If _tabRects(i).Contains(p) Then Return i
            Next
            Return -1
        End Function

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim i As Integer = TabAt(e.Location)
            If i <> _hover Then _hover = i : Invalidate()
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            MyBase.OnMouseLeave(e)
            _hover = -1
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Dim i As Integer = TabAt(e.Location)
            If i < 0 OrElse e.Button <> MouseButtons.Left Then Return
            Dim child As Form = _children(i)
            ' Activated after the click is done (inside it, Mono gives the MDI client back to the
            ' child that was active before). Mono raises the old child's Deactivate and the new one's
            ' Activated only when the form's ActiveControl is the old child.
            BeginInvoke(New MethodInvoker(Sub()
                                              If _form.ActiveMdiChild IsNot Nothing AndAlso _form.ActiveMdiChild IsNot child Then _form.ActiveControl = _form.ActiveMdiChild
                                              child.Activate()
                                              If MdiWindowState = MdiChildWindowState.Maximized Then child.WindowState = FormWindowState.Maximized
                                              Invalidate()
                                          End Sub))
        End Sub

    End Class

End Namespace
