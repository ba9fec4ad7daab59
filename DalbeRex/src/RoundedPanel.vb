' Each paint builds the rounded outline with RoundedPath and layers the shadow, the gradient fill,
' the border and then the image, so each later layer covers the earlier ones. The box is shrunk by
' ShadowOffset so that the shifted shadow still fits inside the control.
Imports System.Drawing.Drawing2D

''' <summary>
''' Panel drawn as a rounded box filled with a top-to-bottom gradient, with a border, a drop shadow
''' ShadowOffset pixels down and right, and an optional image.
''' </summary>
Public Class RoundedPanel
    Inherits Panel

    Public Sub New()
        ' ResizeRedraw matters here because every shape is computed from the current size.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor, True)
        BackColor = Color.Transparent
    End Sub

    Public Property BorderColor As Color = Color.Gray
    Public Property BorderWidth As Integer = 1
    Public Property GradientStartColor As Color = Color.White
    Public Property GradientEndColor As Color = Color.LightGray
    Public Property Image As Image = Nothing
    Public Property ImageLocation As New Point(4, 4)
    Public Property RoundedCornerRadius As Integer = 8
    Public Property ShadowOffset As Integer = 5

    Private Function RoundedPath(ByVal oRect As Rectangle) As GraphicsPath
        ' The arc diameter is twice the radius, capped at the box's shorter side and at least 1.
        ' For example, radius 8 in a 94 by 20 box gives 16, and radius 20 gives 20.
        Dim iD As Integer = Math.Max(1, Math.Min(RoundedCornerRadius * 2, Math.Min(oRect.Width, oRect.Height)))
        Dim oPath As New GraphicsPath()
        oPath.AddArc(oRect.X, oRect.Y, iD, iD, 180, 90)
        oPath.AddArc(oRect.Right - iD, oRect.Y, iD, iD, 270, 90)
        oPath.AddArc(oRect.Right - iD, oRect.Bottom - iD, iD, iD, 0, 90)
        oPath.AddArc(oRect.X, oRect.Bottom - iD, iD, iD, 90, 90)
        oPath.CloseFigure()
        Return oPath
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        ' For width 100 and offset 5, the box spans x 0 to 94 and the shadow spans x 5 to 99.
        Dim oBox As New Rectangle(0, 0, Width - ShadowOffset - 1, Height - ShadowOffset - 1)
        ' Anything smaller draws nothing at all, not even the image.
        If oBox.Width < 2 OrElse oBox.Height < 2 Then Return
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias
        If ShadowOffset > 0 Then
            Using oShadow As GraphicsPath = RoundedPath(New Rectangle(oBox.X + ShadowOffset, oBox.Y + ShadowOffset, oBox.Width, oBox.Height)), b As New SolidBrush(Color.FromArgb(70, Color.Black))
                g.FillPath(b, oShadow)
            End Using
        End If
        ' The brush rectangle is one pixel taller than the box, so the bottom edge of the path
        ' still falls inside the gradient.
        Using oPath As GraphicsPath = RoundedPath(oBox), b As New LinearGradientBrush(New Rectangle(0, 0, oBox.Width, oBox.Height + 1), GradientStartColor, GradientEndColor, LinearGradientMode.Vertical)
            g.FillPath(b, oPath)
            If BorderWidth > 0 Then
                Using p As New Pen(BorderColor, BorderWidth)
                    g.DrawPath(p, oPath)
                End Using
            End If
        End Using
        ' The image keeps its own size and is not clipped to the rounded shape.
        If Image IsNot Nothing Then g.DrawImage(Image, ImageLocation.X, ImageLocation.Y, Image.Width, Image.Height)
    End Sub

End Class
