''' <summary>
''' Holds notification items with stop and upgrade-warning version strings, and turns a given
''' version string into a NotificationResult.
''' </summary>
Public Interface INotificationCollection
    ReadOnly Property Count As Integer
    Property NotificationList As List(Of NotificationItem)
    Property StopVersions As String
    Property Success As Boolean
    Property UpgradeMessage As String
    Property UpgradeWarningVersions As String

    Sub ClearList()
    Function GetNotificationResult(versionString As String) As NotificationResult
End Interface
