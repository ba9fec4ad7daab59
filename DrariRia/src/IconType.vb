''' <summary>
''' None comes first, so it is the default value, 0, of any IconType variable.
''' </summary>
Public Enum IconType
    None
    IconTypeError
    Question
    Warning
    ' Names PrintDesktop uses, sharing the values above.
    itErrorStop = IconTypeError
    itQuestion = Question
    IC_INFO = Warning
End Enum
