''' <summary>
''' DataGridView that passes its HelpText to a SlidePanel on focus, slides the panel with F1, and draws a
''' FocusBorderColour frame while it has the focus.
''' </summary>
Public Class HPDataGridView
    Inherits DataGridView

    Public Property HelpText As String = ""
    Public Property SlidePanel As SlidePanel = Nothing
    Public Property FocusBorderColour As Color = Color.Black

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        Globals.ShowHelpText(SlidePanel, HelpText)
        Invalidate()
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        Globals.HelpKey(SlidePanel, e)
        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        MyBase.OnLostFocus(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Focused Then
            Using p As New Pen(FocusBorderColour)
                e.Graphics.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
            End Using
        End If
    End Sub

End Class
