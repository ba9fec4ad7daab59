Public Class FontWidth

    'class to hold all widths for a given font
    Public FontName As String
    Public Widths As Hashtable
    Public IsProportion As Boolean

    Public Sub New(ByVal fontName As String, ByVal isProportion As Boolean)
        ' Created empty here, so callers can add widths without a null check.
        Widths = New Hashtable
        Me.FontName = fontName
        Me.IsProportion = isProportion
    End Sub

End Class
