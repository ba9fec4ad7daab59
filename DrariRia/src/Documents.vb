''' <summary>
''' Holds a list of library documents fetched from a web service, where each Document stores only
''' one name string. Refresh starts a background thread that empties the list under a named lock and
''' then requests numbered pages one after another. Each page's text is split into lines, and the
''' value that DP.ParseFld.CSV returns for each line is appended as a Document. Paging stops when a
''' page adds fewer items than the page size. The thread then releases the lock and raises
''' RefreshDone, whether or not an error occurred. Maintenance-mode notifications from the web
''' service are passed on to listeners.
''' </summary>
Public Class Document
    Private sDocumentName As String

    Public Sub New(sDocumentName As String)
        Me.sDocumentName = sDocumentName
    End Sub
    Public Property DocumentName() As String
        Set(ByVal value As String)
            sDocumentName = value
        End Set
        Get
            Return sDocumentName
        End Get
    End Property
End Class
Public Class Documents
    Inherits ArrayList

    Public Event RefreshDone()

    Public Event SetMaintenanceMode(requestName As String)

    Private ReadOnly apiCache As WebserviceCache
    Private WithEvents oWS As WebService
    Public Property Product As String = String.Empty
    Public Property AddressDocumentsOnly As Boolean = False
    Public Property MaximumItemsToDisplay As Integer = My.Settings.MaximumLibraryItems
    Public Property SortDescending As Boolean = False
    Private oThread As Threading.Thread
    Public Sub New(ByVal apiCache As WebserviceCache)
        Me.apiCache = apiCache
        oWS = New WebService(apiCache)
    End Sub

    Public Function UpdateDocumentsList(documents As String)
        Dim splitArray As String()
        Dim absoluteIdentifier As String
        Dim loopCount As Integer = 0
        Dim oDocument As Document

        ' An empty response returns 0, and that 0 stops the paging loop in ActionRefresh.
        If documents = String.Empty Then Return 0

        splitArray = Split(documents, vbLf)
        ' Index 0 is always skipped, so a response of a single line adds nothing. For example, "h"
        ' & vbLf & "a" & vbLf & "b" adds "a" and "b" and returns 2.
        If splitArray.Length = 1 Then Return 0

        For ind As Integer = 1 To splitArray.Length - 1
            ' Blank lines are skipped. Once Count reaches MaximumItemsToDisplay, later lines are
            ' neither added nor counted, so the return value drops below the page size and paging
            ' ends.
            If splitArray(ind) <> String.Empty AndAlso Count < MaximumItemsToDisplay Then
                absoluteIdentifier = DP.ParseFld.CSV(splitArray(ind))
                oDocument = New Document(absoluteIdentifier)
                Add(oDocument)
                loopCount += 1
            End If
        Next

        Return loopCount
    End Function

    Public Sub Refresh()
        ' The call returns at once, and callers learn that the list is complete through the
        ' RefreshDone event.
        oThread = New Threading.Thread(AddressOf ActionRefresh)
        oThread.Name = "Documents-ActionRefresh-" & Now.ToString
        oThread.Start()
    End Sub

    Private Sub ActionRefresh()
        Dim hasMore As Boolean = True
        Dim documents As String
        Dim counter As Integer
        Dim updateDocumentsCount As Object

        oWS.SetupWS()

        LockDocuments("Documents Object.Initialise")
        Try
            Clear()
            counter = 1

            While hasMore = True
                documents = oWS.ListLibraryDocuments(CurrentUsername, CurrentPassword, Product, String.Empty, AddressDocumentsOnly, _
                                                     MaximumNumberOfItemsPerPage, counter, SortDescending)
                updateDocumentsCount = UpdateDocumentsList(documents)
                ' Only a full page requests another. With a page size of 50, pages returning 50
                ' and then 20 items stop after page 2.
                hasMore = (updateDocumentsCount = MaximumNumberOfItemsPerPage)
                counter = counter + 1
            End While

        Catch ex As Exception
            ' Items added before the failure stay in the list, and this call adds nothing because
            ' empty input returns 0.
            UpdateDocumentsList(String.Empty)
        Finally
            ' This runs in Finally so that the lock is released and RefreshDone is raised even
            ' after an exception. The key must match the one passed to LockDocuments.
            UnlockDocuments("Documents Object.Initialise")
            RaiseEvent RefreshDone()
        End Try
    End Sub


    Private Sub oWS_SetMaintenanceMode(requestName As String) Handles oWS.SetMaintenanceMode
        RaiseEvent SetMaintenanceMode(requestName)
    End Sub

End Class
