''' <summary>
''' DateTimePicker that passes its HelpText to a SlidePanel on focus and slides the panel with F1.
''' </summary>
Public Class HRDateTimePicker
    Inherits DateTimePicker

    Public Property HelpText As String = ""
    Public Property SlidePanel As SlidePanel = Nothing

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        Globals.ShowHelpText(SlidePanel, HelpText)
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        Globals.HelpKey(SlidePanel, e)
        MyBase.OnKeyDown(e)
    End Sub

End Class
