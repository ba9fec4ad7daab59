''' <summary>
''' The corporate mailing filters of the current user (names, "Category: Filter"). Refresh waits
''' for the service, since callers read Count straight after it; an account without filters is not
''' corporate.
''' </summary>
Public Class MailingFilters
    Inherits ArrayList

    Public Event SetMaintenanceMode(requestName As String)

    Private WithEvents oWS As WebService
    Private ReadOnly apiCache As WebserviceCache

    Public Sub New(apiCache As WebserviceCache)
        Me.apiCache = apiCache
        oWS = New WebService(apiCache)
    End Sub

    ''' <summary>
    ''' Adds the filters of one list page (header line, then "Category,Filter name" records).
    ''' </summary>
    Public Function UpdateMailingFilters(sFilters As String) As Integer
        Dim iCount As Integer = 0
        If sFilters = String.Empty Then Return 0

        Dim sLines() As String = Split(sFilters, vbLf)
        For i As Integer = 1 To sLines.Length - 1
            If sLines(i) <> String.Empty Then
                Dim sRecord As String = sLines(i)
                Dim sCategory As String = DP.ParseFld.CSV(sRecord)
                Me.Add(sCategory & ": " & DP.ParseFld.CSV(sRecord))
                iCount += 1
            End If
        Next
        Return iCount
    End Function

    Public Sub Refresh()
        SyncLock Me
            Clear()
            Try
                Dim iPage As Integer = 1
                While UpdateMailingFilters(oWS.ListMailingFilters(CurrentUsername, CurrentPassword, MaximumNumberOfItemsPerPage, iPage)) = MaximumNumberOfItemsPerPage
                    iPage += 1
                End While
            Catch ex As Exception
                ' Filters from pages loaded before the failure are kept.
            End Try
        End SyncLock
    End Sub

    Private Sub oWS_SetMaintenanceMode(requestName As String) Handles oWS.SetMaintenanceMode
        RaiseEvent SetMaintenanceMode(requestName)
    End Sub
End Class
