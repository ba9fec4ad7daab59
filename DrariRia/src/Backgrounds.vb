' Keeps an ArrayList of Background objects that reloads itself on a worker thread by paging
' through ListLibraryBackgrounds. Refresh starts the thread. ActionRefresh clears the list and
' feeds each page to UpdateBackgrounds until a page comes back short, then raises RefreshDone.
' Maintenance-mode events from either WebService are re-raised as SetMaintenanceMode.
Imports System.Threading

Public Class Backgrounds
    Inherits ArrayList

    Public Event RefreshDone()
    Public Event SetMaintenanceMode(requestName As String)

    Private WithEvents oWS As WebService
    Public Property Product As String
    Private oThread As Thread
    Private ReadOnly apiCache As WebserviceCache

    ''' <summary>
    ''' Adds the Backgrounds contained in the CSV string
    ''' </summary>
    ''' <param name="background"></param>
    Public Function UpdateBackgrounds(ByVal background As String) As Integer
        Dim iCount As Integer = 0

        If background = String.Empty Then
            Return 0
        End If

        Dim sBackgrounds() As String = Split(background, vbLf)

        If sBackgrounds.Length = 1 Then
            Return 0
        End If

        For i = 1 To sBackgrounds.Length - 1
            If sBackgrounds(i) <> String.Empty AndAlso Me.Count < My.Settings.MaximumLibraryItems Then
                Dim name As String = DP.ParseFld.CSV(sBackgrounds(i))
                Me.Add(New Background(name))
                iCount += 1
            End If
        Next

        Return iCount
    End Function

    Sub New(apiCache As WebserviceCache)
        oWS = New WebService(apiCache)
        Product = String.Empty
        Me.apiCache = apiCache
    End Sub

    Public Sub Refresh()
        ' Returns at once; RefreshDone is raised later on the worker thread.
        oThread = New Thread(AddressOf Me.ActionRefresh)
        oThread.Name = "Background-" & Now.ToString
        oThread.Start()
    End Sub

    Private Sub ActionRefresh()
        Dim bMorePages As Boolean = True
        Dim oWebService As New WebService(apiCache)
        AddHandler oWebService.SetMaintenanceMode, AddressOf oWS_SetMaintenanceMode
        oWebService.SetupWS()

        LockBackgrounds("Backgrounds Object.Initialise")
        Try
            Clear()

            Dim i As Integer = 1
            While bMorePages = True
                Dim sResponse As String = oWebService.ListLibraryBackgrounds(Globals.CurrentUsername, Globals.CurrentPassword, Product, Globals.MaximumNumberOfItemsPerPage, i)
                Dim iCount As Integer = UpdateBackgrounds(sResponse)
                ' A full page may mean more pages remain. With a page size of 50, pages of 50, 50
                ' and 12 items make three requests. Hitting the library limit also shortens a page
                ' and ends the loop.
                If iCount = Globals.MaximumNumberOfItemsPerPage Then
                    bMorePages = True
                Else
                    bMorePages = False
                End If
                i += 1
            End While
        Catch e As Exception
            ' An empty string makes UpdateBackgrounds return 0 at once, so items loaded before the
            ' failure stay in the list.
            UpdateBackgrounds(String.Empty)
        Finally
            UnlockBackgrounds("Backgrounds Object.Initialise")
            If oThread IsNot Nothing Then
                oThread = Nothing
            End If
            RaiseEvent RefreshDone()
        End Try
    End Sub

    ''' <summary>
    ''' Forwards events from oWS and from the WebService created inside ActionRefresh.
    ''' </summary>
    Private Sub oWS_SetMaintenanceMode(requestName As String) Handles oWS.SetMaintenanceMode
        RaiseEvent SetMaintenanceMode(requestName)
    End Sub
End Class
