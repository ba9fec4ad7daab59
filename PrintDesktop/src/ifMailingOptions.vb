' Holds mailing option values in auto-properties, each starting as an empty string, Nothing or
' False until set.
Imports DalbeRex
Imports DrariRia


Public Class ifMailingOptions

    Property Profilename As String = ""
    Property Profile As clsProfile = Nothing
    Property SlidePanel As SlidePanel = Nothing
    Property AddressExtractionSelected As Boolean = False
End Class
