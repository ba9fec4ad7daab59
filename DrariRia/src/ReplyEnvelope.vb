''' <summary>
''' Holds one reply envelope's name, given when it is constructed and readable or replaceable
''' afterwards through a single property.
''' </summary>
Public Class ReplyEnvelope

    Private sReplyEnvelopeName As String

    Sub New(ByVal envelopeName As String)
        sReplyEnvelopeName = envelopeName
    End Sub

    Property ReplyEnvelopeName() As String
        Get
            Return sReplyEnvelopeName
        End Get
        Set(ByVal value As String)
            sReplyEnvelopeName = value
        End Set
    End Property

End Class
