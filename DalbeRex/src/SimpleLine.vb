''' <summary>
''' A horizontal rule: a line of ForeColor across the middle of the control on its BackColor.
''' </summary>
Public Class SimpleLine
    Inherits Control

    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.Selectable, False)
        TabStop = False
        Size = New Size(100, 1)
    End Sub

    Public Property Style As Globals.eStyleType = Globals.eStyleType.Default

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Using p As New Pen(ForeColor, 1)
            e.Graphics.DrawLine(p, 0, (Height - 1) \ 2, Width, (Height - 1) \ 2)
        End Using
    End Sub

End Class
