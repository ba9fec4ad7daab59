''' <summary>
''' Pairs a version string and its comparison kind (equal by default, or less than) with a
''' notification type.
''' </summary>
Public Class NotificationItem
    Public Property RangeId As RangeIdentifier = RangeIdentifier.EqualTo
    Public Property VersionString As String
    Public Property NotificationType As NotificationResult.DriverVersionNotificationType

    Public Enum RangeIdentifier
        EqualTo
        LessThan
    End Enum
End Class
