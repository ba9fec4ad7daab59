' Builds the texts shown for a driver-version notification. The constructor picks a fixed warning
' and subject from the notification type and, for stop or upgrade notices, keeps the caller's
' message plus an HTML copy of it. ReformatURLToHTML makes that copy by wrapping each URL in an
' anchor and turning CrLf into <br>.
Imports System.Text.RegularExpressions

Public Class NotificationResult
    Public ReadOnly Property WarningMessage As String
    Public ReadOnly Property Subject As String
    Public ReadOnly Property Message As String
    Public ReadOnly Property NotificationType As DriverVersionNotificationType = DriverVersionNotificationType.NoNotification
    Public ReadOnly Property HtmlMessage As String
    Public ReadOnly Property VersionString As String = ""

    ''' <summary>
    ''' The read-only properties can be assigned only here, so a result's texts are fixed once it is
    ''' built.
    ''' </summary>
    Public Sub New(ByVal notificationType As DriverVersionNotificationType, ByVal versionString As String, ByVal message As String)
        Me.NotificationType = notificationType
        Me.VersionString = versionString

        Select Case notificationType
            Case DriverVersionNotificationType.DriverStopNotification
                WarningMessage = "The print driver must be upgraded for new mailings to be created, click for details …"
                Subject = "The print driver must be upgraded for new mailings to be created"
                Me.Message = message
                HtmlMessage = ReformatURLToHTML(message)
            Case DriverVersionNotificationType.DriverUpgradeNotification
                WarningMessage = "A new version of the print driver is available, click for details …"
                Subject = "A new version of the print driver is available"
                Me.Message = message
                HtmlMessage = ReformatURLToHTML(message)
            ' NoNotification gets empty texts, and HtmlMessage is never assigned, so it stays
            ' Nothing.
            Case Else
                WarningMessage = ""
                Subject = ""
                Me.Message = ""
        End Select
    End Sub
    Public Function ReformatURLToHTML(ByVal message As String) As String
        'Match a URL. 
        Dim rgx = New Regex("http(s)?://([\w+?\.\w+])+([a-zA-Z0-9\~\!\@\#\$\%\^\&amp;\*\(\)_\-\=\+\\\/\?\.\:\;\'\,]*)?",
                                     RegexOptions.IgnoreCase)
        Dim str = message
        Dim matches As MatchCollection
        matches = rgx.Matches(str)
        Dim cleanedURL As String = ""
        Dim lastIndex As Integer = 0
        ' The output is rebuilt from empty: the text between matches is copied from the original
        ' message, and each match becomes an anchor.
        str = ""
        For Each match As Match In matches
            cleanedURL = match.Value
            While cleanedURL.Trim().EndsWith(".")
                cleanedURL = cleanedURL.Remove(cleanedURL.Length - 1)
            End While
            str &= message.Substring(lastIndex, match.Index - lastIndex) & "<a href='" & cleanedURL & "'>" & cleanedURL & "</a>"
            ' Advancing by the trimmed length leaves the stripped dots to be copied as plain text.
            lastIndex = match.Index + cleanedURL.Length
        Next
        ' Copies the tail after the last link, or the whole message when nothing matched.
        str &= message.Substring(lastIndex)
        ' This runs after the loop, so CrLf becomes <br> whether or not any URL matched.
        str = str.Replace(vbCrLf, "<br>")
        Return str
    End Function
    Public Enum DriverVersionNotificationType
        DriverStopNotification
        DriverUpgradeNotification
        NoNotification
    End Enum
End Class
