''' <summary>
''' Holds a list of named inserts that a background thread loads from a web service page by page.
''' Each response's lines after the first become Insert objects, and paging stops when a page adds
''' fewer items than the page size. The list is locked while it loads, and RefreshDone is raised
''' after the lock is released.
''' </summary>
Public Class Insert
    Private sInsertName As String
    Sub New(ByVal sInsertName As String)
        Me.sInsertName = sInsertName
    End Sub
    Property InsertName() As String
        Get
            Return sInsertName
        End Get
        Set(ByVal value As String)
            sInsertName = value
        End Set
    End Property
End Class


Public Class Inserts
    Inherits ArrayList
    Private ReadOnly apiCache As WebserviceCache

    Private WithEvents oWS As WebService
    Sub New(ByVal apiCache As WebserviceCache)
        Me.apiCache = apiCache
        oWS = New WebService(apiCache)
    End Sub

    Public Event RefreshDone()
    Public Event SetMaintenanceMode(ByVal requestName As String)
    Private oThread As Threading.Thread
    ''' <summary>
    ''' Returns the number of items added. Empty lines are skipped, and nothing more is added once
    ''' Count reaches MaximumLibraryItems.
    ''' </summary>
    Public Function UpdateInserts(ByVal sString As String) As Integer
        Dim iAdd = 0
        If sString = String.Empty Then Return 0
        Dim TempStr() As String = Split(sString, vbLf)

        ' Input with no line feed has only the first line, so nothing is added.
        If TempStr.Length = 1 Then Return 0
        For i As Integer = 1 To TempStr.Length - 1
            If TempStr(i) <> String.Empty AndAlso Me.Count < My.Settings.MaximumLibraryItems Then
                Dim sItem = DrariRia.DP.ParseFld.CSV(TempStr(i))
                Me.Add(New Insert(sItem))
                iAdd += 1
            End If
        Next
        Return iAdd
    End Function

    Public Sub Refresh()
        ' RefreshDone is raised on this new thread, not on the caller's thread.
        oThread = New Threading.Thread(AddressOf ActionRefresh) With {.Name = "Insert-" & DateTime.Now.ToString}
        oThread.Start()
    End Sub

    Private Sub ActionRefresh()
        Dim UpdateReq As Boolean = True
        oWS.SetupWS()
        LockInserts("Inserts Object.Initialise")
        Try
            Me.Clear()
            Dim ctr As Integer = 1
            Dim res As Integer = -1
            While UpdateReq = True
                Dim sString As String = oWS.ListLibraryInserts(CurrentUsername, CurrentPassword, MaximumNumberOfItemsPerPage, ctr)
                res = UpdateInserts(sString)
                ' With a page size of 50, 50 adds fetch the next page, while 30 adds, or fewer
                ' because of the item cap, end paging.
                UpdateReq = (res = MaximumNumberOfItemsPerPage)
                ctr += 1
            End While

        Catch ex As Exception
            ' Adds nothing, so any items already loaded are kept.
            UpdateInserts("")
        Finally
            UnlockInserts("Inserts Object.Initialise")
            RaiseEvent RefreshDone()
        End Try
    End Sub

    Private Sub oWS_SetMaintenanceMode(ByVal requestName As String) Handles oWS.SetMaintenanceMode
        RaiseEvent SetMaintenanceMode(requestName)
    End Sub

End Class
