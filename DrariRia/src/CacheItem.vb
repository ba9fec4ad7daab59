''' <summary>
''' Holds a keyed string payload together with the local time at which it was created.
''' </summary>
Public Class CacheItem

    Public Sub New(key As String, data As String)
        Me.Key = key
        Me.Data = data
        Me.CreationDateTime = Now()
    End Sub

    Public Property Key As String = ""

    Public Property CreationDateTime As Date = Now()

    Public Property Data As String

End Class
