' Stand-in for the shapes of the Visual Basic Power Packs (Microsoft.VisualBasic.PowerPacks), which
' no package registry here serves: a ShapeContainer control that draws the rounded rectangles it
' holds. Only the members the Sales menu window sets are here.
Imports System.Drawing.Drawing2D

Namespace Microsoft.VisualBasic.PowerPacks

    ''' <summary>A shape drawn by the ShapeContainer it is added to.</summary>
    Public MustInherit Class Shape
        Inherits System.ComponentModel.Component

        Public Property Name As String = ""

        Friend MustOverride Sub Draw(ByVal g As Graphics)
    End Class

    ''' <summary>A rectangle outline with rounded corners.</summary>
    Public Class RectangleShape
        Inherits Shape

        Public Property BorderColor As Color = SystemColors.WindowText
        Public Property BorderWidth As Integer = 1
        Public Property CornerRadius As Integer
        Public Property Location As Point
        Public Property Size As Size = New Size(75, 23)

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Dim r As New Rectangle(Location, Size)
            Dim d As Integer = Math.Min(CornerRadius * 2, Math.Min(r.Width, r.Height))
            Using path As New GraphicsPath, pen As New Pen(BorderColor, BorderWidth)
                If d > 0 Then
                    path.AddArc(r.X, r.Y, d, d, 180, 90)
                    path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
                    path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
                    path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
                    path.CloseFigure()
                Else
                    path.AddRectangle(r)
                End If
                g.DrawPath(pen, path)
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Shape)

        Public Sub AddRange(ByVal shapes As Shape())
            For Each s As Shape In shapes
                Add(s)
            Next
        End Sub
    End Class

    ''' <summary>The control that shapes are drawn on, behind the other controls of its parent.</summary>
    Public Class ShapeContainer
        Inherits System.Windows.Forms.Control

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public ReadOnly Property Shapes As New ShapeCollection

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            For Each s As Shape In Shapes
                s.Draw(e.Graphics)
            Next
        End Sub
    End Class

End Namespace
