''' <summary>
''' The library's reply envelopes, refilled page by page on a worker thread like Backgrounds.
''' </summary>
Public Class ReplyEnvelopes
    Inherits ArrayList

    Public Event RefreshDone()
    Public Event SetMaintenanceMode(requestName As String)

    Private WithEvents oWS As WebService
    Private oThread As Threading.Thread
    Private ReadOnly apiCache As WebserviceCache

    Public Sub New(apiCache As WebserviceCache)
        Me.apiCache = apiCache
        oWS = New WebService(apiCache)
    End Sub

    ''' <summary>
    ''' Adds the envelopes of one list page; line 0 is the header and the first field the name.
    ''' </summary>
    Public Function UpdateReplyEnvelopes(sEnvelopes As String) As Integer
        Dim iCount As Integer = 0
        If sEnvelopes = String.Empty Then Return 0

        Dim sLines() As String = Split(sEnvelopes, vbLf)
        For i As Integer = 1 To sLines.Length - 1
            If sLines(i) <> String.Empty AndAlso Me.Count < My.Settings.MaximumLibraryItems Then
                Me.Add(New ReplyEnvelope(DP.ParseFld.CSV(sLines(i))))
                iCount += 1
            End If
        Next
        Return iCount
    End Function

    Public Sub Refresh()
        oThread = New Threading.Thread(AddressOf ActionRefresh) With {.Name = "ReplyEnvelopes-" & Now.ToString}
        oThread.Start()
    End Sub

    Private Sub ActionRefresh()
        oWS.SetupWS()
        LockReplyEnvelopes("ReplyEnvelopes Object.Initialise")
        Try
            Clear()
            ' Pages are numbered from 1; a short page ends the loop.
            Dim iPage As Integer = 1
            While UpdateReplyEnvelopes(oWS.ListReplyEnvelopes(CurrentUsername, CurrentPassword, MaximumNumberOfItemsPerPage, iPage)) = MaximumNumberOfItemsPerPage
                iPage += 1
            End While
        Catch ex As Exception
            ' Envelopes from pages loaded before the failure are kept.
        Finally
            UnlockReplyEnvelopes("ReplyEnvelopes Object.Initialise")
            RaiseEvent RefreshDone()
        End Try
    End Sub

    Private Sub oWS_SetMaintenanceMode(requestName As String) Handles oWS.SetMaintenanceMode
        RaiseEvent SetMaintenanceMode(requestName)
    End Sub
End Class
