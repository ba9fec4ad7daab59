''' <summary>
''' The account's Syrato campaigns, refilled page by page on a worker thread like Backgrounds.
''' </summary>
Public Class SyratoCampaigns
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
    ''' Adds the campaigns of one list page (header line, then "GUID,name" records).
    ''' </summary>
    Public Function UpdateSyratoCampaigns(sCampaigns As String) As Integer
        Dim iCount As Integer = 0
        If sCampaigns = String.Empty Then Return 0

        Dim sLines() As String = Split(sCampaigns, vbLf)
        For i As Integer = 1 To sLines.Length - 1
            If sLines(i) <> String.Empty Then
                Dim sRecord As String = sLines(i)
                Dim sGuid As String = DP.ParseFld.CSV(sRecord)
                Dim sName As String = DP.ParseFld.CSV(sRecord)
                Me.Add(New SyratoCampaign(sGuid, sName))
                iCount += 1
            End If
        Next
        Return iCount
    End Function

    Public Sub Refresh()
        oThread = New Threading.Thread(AddressOf ActionRefresh) With {.Name = "SyratoCampaigns-" & Now.ToString}
        oThread.Start()
    End Sub

    Private Sub ActionRefresh()
        oWS.SetupWS()
        LockSyratoCampaigns("SyratoCampaigns Object.Initialise")
        Try
            Clear()
            ' Pages are numbered from 1; a short page ends the loop.
            Dim iPage As Integer = 1
            While UpdateSyratoCampaigns(oWS.ListSyratoCampaigns(CurrentUsername, CurrentPassword, MaximumNumberOfItemsPerPage, iPage)) = MaximumNumberOfItemsPerPage
                iPage += 1
            End While
        Catch ex As Exception
            ' Campaigns from pages loaded before the failure are kept.
        Finally
            UnlockSyratoCampaigns("SyratoCampaigns Object.Initialise")
            RaiseEvent RefreshDone()
        End Try
    End Sub

    Private Sub oWS_SetMaintenanceMode(requestName As String) Handles oWS.SetMaintenanceMode
        RaiseEvent SetMaintenanceMode(requestName)
    End Sub
End Class
