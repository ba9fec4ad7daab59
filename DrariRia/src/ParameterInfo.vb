''' <summary>
''' One "tag=value" argument of a query string.
''' </summary>
Public Class ParameterInfo
    Public Property Tag As String = ""
    Public Property Value As String = ""
End Class
