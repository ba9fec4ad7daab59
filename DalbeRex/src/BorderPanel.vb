''' <summary>
''' Panel with an optional border and a coloured handle strip along one or two edges, with a
''' shadow line on its inner side.
''' </summary>
Public Class BorderPanel
    Inherits Panel

    ''' <summary>
    ''' Edge of the handle. Left and AlignLeft are the same edge, as are Top and eTop; TopLeft
    ''' draws the handle along both the top and the left edge.
    ''' </summary>
    Public Enum eHandleAlign
        Left
        AlignLeft
        Right
        Top
        eTop
        TopLeft
    End Enum

    Public Sub New()
        ' ResizeRedraw repaints everything on a size change, since the handle, shadow and border
        ' all span the full width or height.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    Public Property Style As Globals.eStyleType = Globals.eStyleType.Default
    Public Property DisplayBorder As Boolean = False
    Public Property BorderColor As Color = Globals.DefaultColor
    Public Property BorderWidth As Integer = 1
    Public Property HandleAlign As eHandleAlign = eHandleAlign.Left
    Public Property HandleColor As Color = Globals.DefaultColor
    Public Property HandleWidth As Integer = 10
    Public Property DisplayHandleShadow As Boolean = True
    Public Property HandleShadowColor As Color = Color.Silver
    Public Property HandleShadowWidth As Integer = 2
    Public Property ForeColorHighlighted As Color = Color.White

    Protected Overrides Sub OnScroll(ByVal se As ScrollEventArgs)
        MyBase.OnScroll(se)
        ' After a scroll the whole panel is repainted, so the strips drawn at fixed client
        ' positions are redrawn rather than left where the scroll moved them.
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        ' When the shadow is off, its width is 0, and the shadow rectangles below are zero-sized
        ' and draw nothing.
        Dim iShadow As Integer = If(DisplayHandleShadow, HandleShadowWidth, 0)
        Using bHandle As New SolidBrush(HandleColor), bShadow As New SolidBrush(HandleShadowColor)
            If HandleWidth > 0 Then
                ' Each case fills the shadow first and then the handle. For example, Right with
                ' HandleWidth 10, a shadow of 2 and Width 200 puts the shadow at x 188–190 and the
                ' handle at x 190–200.
                Select Case HandleAlign
                    Case eHandleAlign.Right
                        g.FillRectangle(bShadow, Width - HandleWidth - iShadow, 0, iShadow, Height)
                        g.FillRectangle(bHandle, Width - HandleWidth, 0, HandleWidth, Height)
                    Case eHandleAlign.Top, eHandleAlign.eTop
                        g.FillRectangle(bShadow, 0, HandleWidth, Width, iShadow)
                        g.FillRectangle(bHandle, 0, 0, Width, HandleWidth)
                    Case eHandleAlign.TopLeft
                        ' The TopLeft shadows start at (HandleWidth, HandleWidth), so both lines
                        ' run along the inner edges of the L-shaped handle.
                        g.FillRectangle(bShadow, HandleWidth, HandleWidth, Width - HandleWidth, iShadow)
                        g.FillRectangle(bShadow, HandleWidth, HandleWidth, iShadow, Height - HandleWidth)
                        g.FillRectangle(bHandle, 0, 0, Width, HandleWidth)
                        g.FillRectangle(bHandle, 0, 0, HandleWidth, Height)
                    ' This case covers Left and AlignLeft.
                    Case Else
                        g.FillRectangle(bShadow, HandleWidth, 0, iShadow, Height)
                        g.FillRectangle(bHandle, 0, 0, HandleWidth, Height)
                End Select
            End If
        End Using
        If DisplayBorder AndAlso BorderWidth > 0 Then
            Using p As New Pen(BorderColor, BorderWidth)
                ' Inset keeps the pen inside the rectangle. Width - 1 and Height - 1 are used
                ' because DrawRectangle covers one pixel beyond its width and height.
                p.Alignment = Drawing2D.PenAlignment.Inset
                g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
            End Using
        End If
    End Sub

End Class
