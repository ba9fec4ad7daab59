''' <summary>
''' None comes first, so it is the default value, 0, of any IconType variable.
''' </summary>
Public Enum IconType
    None
    IconTypeError
    Question
    Warning
End Enum
