''' <summary>
''' Carries an integer id, a time-to-live in seconds and a status message, set together by the
''' three-argument constructor.
''' </summary>
Public Class ProofMessage

    Sub New()

    End Sub

    Sub New(id As Integer, timeToLiveInSeconds As Integer, statusMessage As String)
        Me.Id = id
        Me.TimeToLiveInSeconds = timeToLiveInSeconds
        Me.StatusMessage = statusMessage
    End Sub

    Property Id As Integer
    Property TimeToLiveInSeconds As Integer
    Property StatusMessage As String
End Class
