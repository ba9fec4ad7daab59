''' <summary>
''' Holds an object id with an initially empty list, flagged as not yet populated.
''' </summary>
Public Class FontRef

    Public ObjectId As Integer
    Public IsPopulated As Boolean
    Public fontObjectArray As ArrayList

    Public Sub New(ByVal objectID As Integer)
        Me.ObjectId = objectID
        Me.IsPopulated = False
        fontObjectArray = New ArrayList
    End Sub

End Class
