''' <summary>
''' Holds a single background name, set by the constructor and readable or replaceable through
''' BackgroundName.
''' </summary>
Public Class Background
    Private sBackgroundName As String

    Sub New(ByVal sBackgroundName As String)
        Me.sBackgroundName = sBackgroundName
    End Sub

    Public Property BackgroundName() As String
        Get
            Return sBackgroundName
        End Get
        Set(ByVal Value As String)
            sBackgroundName = Value
        End Set
    End Property
End Class
