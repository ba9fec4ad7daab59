' Keeps a list of notification messages that can be added to, written to a file as JSON, or loaded
' back from a file or a URL. GetFromURL downloads into a temporary file and hands that path to
' ReadFromFile. ReadFromFile empties the list before any check, so every failed load leaves it
' empty.
Imports Newtonsoft.Json

Public Class UpdateNotification
    Implements IUpdateNotification

    Public Property messages As New List(Of NotificationMessage) Implements IUpdateNotification.Messages



    Private Function SaveToFile(Filename As String) As Boolean Implements IUpdateNotification.SaveToFile

        Try

            Dim json As String = JsonConvert.SerializeObject(messages)

            Dim sw As IO.StreamWriter
            ' Passing False for append overwrites any existing file instead of adding to it.
            sw = My.Computer.FileSystem.OpenTextFileWriter(Filename, False)
            sw.Write(json)
            sw.Close()

            Return True

        Catch

            Return False

        End Try

    End Function


    Public Sub Add(oMessage As NotificationMessage) Implements IUpdateNotification.Add
        messages.Add(oMessage)
    End Sub


    Function ReadFromFile(Filename As String) As Boolean Implements IUpdateNotification.ReadFromFile
        Dim json As String

        ' Because of this early clear, a blank name, a missing file, unreadable JSON or a null
        ' result all return False with no messages, not the old ones.
        messages.Clear()

        If Filename.Trim = "" OrElse IO.File.Exists(Filename) = False Then
            Return False
        End If

        Try
            json = IO.File.ReadAllText(Filename)
            Dim loaded = JsonConvert.DeserializeObject(Of List(Of NotificationMessage))(json)
            If loaded Is Nothing Then
                Return False
            End If
            messages = loaded
        Catch
            Return False

        End Try

        Return True

    End Function


    Function GetFromURL(URL As String) As Boolean Implements IUpdateNotification.GetFromURL
        Dim tempFilename As String
        tempFilename = IO.Path.GetTempFileName()
        Try
            ' GetTempFileName has already created an empty file at this path, so it is removed
            ' before the download writes there.
            RemoveTempFile(tempFilename)
            My.Computer.Network.DownloadFile(URL, tempFilename)
            Return ReadFromFile(tempFilename)
        Catch ex As Exception
            Return False
        Finally
            ' This runs after ReadFromFile returns as well, so the downloaded file is deleted
            ' whether the load worked or not.
            RemoveTempFile(tempFilename)
        End Try
    End Function

    Private Sub RemoveTempFile(TempFile As String)
        Try
            If IO.File.Exists(TempFile) = True Then
                IO.File.Delete(TempFile)
            End If
        Catch ex As Exception
            ' Do nothing
        End Try
    End Sub

End Class

Public Class NotificationMessage

    Public Property NotificationType As String = "None"
    Public Property ID As String
    Public Property Version As String
    Public Property Subject As String
    Public Property Message As String

    ''' <summary>
    ''' NotificationType is left as it is, keeping "None" unless it was changed.
    ''' </summary>
    Sub Clear()
        ID = ""
        Version = ""
        Subject = ""
        Message = ""
    End Sub


End Class
