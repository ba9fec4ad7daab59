''' <summary>
''' Base of AdvancedImageButtonWithStatus: the image button, whose status strips are read with
''' GetAdvancedOffsetImage (strips of several rows).
''' </summary>
Public Class AdvancedImageButton
    Inherits ImageButton
End Class
