''' <summary>
''' List of notification messages that can be added to, saved to or read from a file, or fetched
''' from a URL.
''' </summary>
Public Interface IUpdateNotification

    Function SaveToFile(Filename As String) As Boolean
    Function ReadFromFile(Filename As String) As Boolean
    Function GetFromURL(URL As String) As Boolean
    Sub Add(Message As NotificationMessage)
    Property Messages() As List(Of NotificationMessage)

End Interface
