Public Class TextExtractionRect

    Public Property X As Double
    Public Property Y As Double
    Public Property Width As Double
    Public Property Height As Double

    Public Sub New(ByVal x As Double, ByVal y As Double, ByVal width As Double, ByVal height As Double)
        Me.X = x
        Me.Y = y
        Me.Width = width
        Me.Height = height
    End Sub

    ''' <summary>
    ''' Converts pixels to inches, e.g. 150 px at dpi 150 becomes 1.0. "/" returns a Double, so
    ''' fractions are kept.
    ''' </summary>
    Public Sub SetRect(ByVal rect As System.Drawing.Rectangle, ByVal dpi As Integer)
        'ABCPDF always uses an assumed dpi of 72
        'to set our values, we need to know the actual/original dpi of the document image
        'therefore, we will pass the dpi of the document that was rendered for display
        Me.X = rect.X / dpi
        Me.Y = rect.Y / dpi
        Me.Width = rect.Width / dpi
        Me.Height = rect.Height / dpi
    End Sub

    ''' <summary>
    ''' Inverse of SetRect with the same dpi. CInt rounds to the nearest integer, with ties going to
    ''' even, so 2.5 px becomes 2.
    ''' </summary>
    Public Function GetRect(ByVal dpi As Integer) As System.Drawing.Rectangle
        'ABCPDF always uses an assumed dpi of 72
        'to get actual/original dpi (screen render of the document image)
        'we will multiply out the dpi we used to render the document for display
        Dim rect As System.Drawing.Rectangle
        rect = New System.Drawing.Rectangle
        rect.X = CInt(Me.X * dpi)
        rect.Y = CInt(Me.Y * dpi)
        rect.Width = CInt(Me.Width * dpi)
        rect.Height = CInt(Me.Height * dpi)
        Return rect
    End Function

End Class
