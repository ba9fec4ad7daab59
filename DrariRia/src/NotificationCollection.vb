''' <summary>
''' The driver version notices from GetPrintDriverVersionInfo's reply: keys "Stop versions" and
''' "Upgrade warning versions" (comma separated 12-digit versions, a leading "&lt;" meaning every
''' version below it) and "Upgrade message". Stop notices win over upgrade notices.
''' </summary>
Public Class NotificationCollection
    Implements INotificationCollection

    Public Property NotificationList As New List(Of NotificationItem) Implements INotificationCollection.NotificationList
    Public Property StopVersions As String = "" Implements INotificationCollection.StopVersions
    Public Property Success As Boolean Implements INotificationCollection.Success
    Public Property UpgradeMessage As String = "" Implements INotificationCollection.UpgradeMessage
    Public Property UpgradeWarningVersions As String = "" Implements INotificationCollection.UpgradeWarningVersions

    ''' <summary>
    ''' An error reply leaves Success False, the list empty and the version strings "", so every
    ''' later lookup gives NoNotification.
    ''' </summary>
    Public Sub New(reply As String)
        Dim oReply As New WebServiceZip.WebService.ReturnFormat(reply)
        Success = Not oReply.HasError
        If Not Success Then Return

        StopVersions = oReply.GetHashValue("Stop versions")
        UpgradeWarningVersions = oReply.GetHashValue("Upgrade warning versions")
        UpgradeMessage = oReply.GetHashValue("Upgrade message")
        AddVersions(StopVersions, NotificationResult.DriverVersionNotificationType.DriverStopNotification)
        AddVersions(UpgradeWarningVersions, NotificationResult.DriverVersionNotificationType.DriverUpgradeNotification)
    End Sub

    Private Sub AddVersions(sVersions As String, eType As NotificationResult.DriverVersionNotificationType)
        ' For example, " <001002000000,, 001003000000" gives a LessThan item for 001002000000 and
        ' a second item for 001003000000, and the empty entry between the commas is skipped.
        For Each sVersion As String In sVersions.Split(","c)
            sVersion = sVersion.Trim()
            If sVersion = "" Then Continue For
            ' The text is trimmed again after the "<" is removed, so "< 001002000000" stores the
            ' digits without the space.
            Dim oItem As New NotificationItem With {.NotificationType = eType, .VersionString = sVersion.TrimStart("<"c).Trim()}
            If sVersion.StartsWith("<") Then oItem.RangeId = NotificationItem.RangeIdentifier.LessThan
            NotificationList.Add(oItem)
        Next
    End Sub

    Public ReadOnly Property Count As Integer Implements INotificationCollection.Count
        Get
            Return NotificationList.Count
        End Get
    End Property

    Public Sub ClearList() Implements INotificationCollection.ClearList
        NotificationList.Clear()
    End Sub

    ''' <summary>
    ''' versionString is 12 digits, three per part, so versions compare as text.
    ''' </summary>
    Public Function GetNotificationResult(versionString As String) As NotificationResult Implements INotificationCollection.GetNotificationResult
        ' All stop items are checked before any upgrade item, so a version that matches both kinds
        ' gets the stop notice.
        For Each eType In {NotificationResult.DriverVersionNotificationType.DriverStopNotification, NotificationResult.DriverVersionNotificationType.DriverUpgradeNotification}
            For Each oItem As NotificationItem In NotificationList
                If oItem.NotificationType <> eType Then Continue For
                ' Ordinal text order matches numeric order only because both sides are 12
                ' zero-padded digits. For example, "001002000000" sorts before "001010000000", as
                ' 1.2 comes before 1.10.
                Dim iCompare As Integer = String.CompareOrdinal(versionString, oItem.VersionString)
                If (oItem.RangeId = NotificationItem.RangeIdentifier.EqualTo AndAlso iCompare = 0) OrElse
                   (oItem.RangeId = NotificationItem.RangeIdentifier.LessThan AndAlso iCompare < 0) Then
                    ' The result carries UpgradeMessage whichever kind matched, stop notices
                    ' included.
                    Return New NotificationResult(eType, versionString, UpgradeMessage)
                End If
            Next
        Next
        ' No match, including an empty list, reports NoNotification with an empty message.
        Return New NotificationResult(NotificationResult.DriverVersionNotificationType.NoNotification, versionString, "")
    End Function
End Class
