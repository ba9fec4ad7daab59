Imports DrariRia

''' <summary>
''' The Documents step of the wizard: the handler members of the documents panels (frmDocuments,
''' frmAddDocument, frmUploadDocument, frmEditDocument, frmDeleteLibraryItem and the outer and reply
''' envelope library panels), and the library lists the Add document panel offers.
''' </summary>
Partial Public Class frmNewProfiler

#Region "Library lists"

    ''' <summary>
    ''' The library lists are read from the service in the background as soon as the wizard loads, so
    ''' they are ready when the user opens Add document.
    ''' </summary>
    Private Sub frmNewProfiler_RefreshLibraries(sender As Object, e As EventArgs) Handles Me.Load
        oLibraryDocuments = DrariRia.Globals.Documents
        oLibraryInserts = DrariRia.Globals.Inserts
        oLibraryReplyEnvelopes = DrariRia.Globals.ReplyEnvelopes
        oBackgrounds = DrariRia.Globals.Backgrounds
        bDocumentsRefreshDone = False
        bInsertsRefreshDone = False
        bReplyEnvelopesRefreshDone = False
        bBackgroundsRefreshDone = False

        AddHandler oLibraryDocuments.RefreshDone, AddressOf LibraryDocumentsRefreshDone
        AddHandler oLibraryInserts.RefreshDone, AddressOf LibraryInsertsRefreshDone
        AddHandler oLibraryReplyEnvelopes.RefreshDone, AddressOf LibraryReplyEnvelopesRefreshDone
        AddHandler oBackgrounds.RefreshDone, AddressOf BackgroundsRefreshDone
        AddHandler oLibraryDocuments.SetMaintenanceMode, AddressOf LibraryMaintenanceMode
        AddHandler oLibraryInserts.SetMaintenanceMode, AddressOf LibraryMaintenanceMode
        AddHandler oLibraryReplyEnvelopes.SetMaintenanceMode, AddressOf LibraryMaintenanceMode
        AddHandler oBackgrounds.SetMaintenanceMode, AddressOf LibraryMaintenanceMode

        ' The library documents are the mailing's product's, named as the service names it.
        oLibraryDocuments.Product = ProductTypeName(oProfile.Product)
        oLibraryDocuments.Refresh()
        oLibraryInserts.Refresh()
        oLibraryReplyEnvelopes.Refresh()
        oBackgrounds.Refresh()
    End Sub

    ''' <summary>
    ''' The lists outlive the wizard, so their events are let go when it closes.
    ''' </summary>
    Private Sub frmNewProfiler_ReleaseLibraries(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If oLibraryDocuments Is Nothing Then Exit Sub
        RemoveHandler oLibraryDocuments.RefreshDone, AddressOf LibraryDocumentsRefreshDone
        RemoveHandler oLibraryInserts.RefreshDone, AddressOf LibraryInsertsRefreshDone
        RemoveHandler oLibraryReplyEnvelopes.RefreshDone, AddressOf LibraryReplyEnvelopesRefreshDone
        RemoveHandler oBackgrounds.RefreshDone, AddressOf BackgroundsRefreshDone
        RemoveHandler oLibraryDocuments.SetMaintenanceMode, AddressOf LibraryMaintenanceMode
        RemoveHandler oLibraryInserts.SetMaintenanceMode, AddressOf LibraryMaintenanceMode
        RemoveHandler oLibraryReplyEnvelopes.SetMaintenanceMode, AddressOf LibraryMaintenanceMode
        RemoveHandler oBackgrounds.SetMaintenanceMode, AddressOf LibraryMaintenanceMode
    End Sub

    Private Sub LibraryDocumentsRefreshDone()
        OnUIThread(Sub() LibraryRefreshed(ePanelType.AddLibraryDocument))
    End Sub

    Private Sub LibraryInsertsRefreshDone()
        OnUIThread(Sub() LibraryRefreshed(ePanelType.AddLibraryInsert))
    End Sub

    Private Sub LibraryReplyEnvelopesRefreshDone()
        OnUIThread(Sub() LibraryRefreshed(ePanelType.AddLibraryReplyEnvelope))
    End Sub

    Private Sub BackgroundsRefreshDone()
        OnUIThread(Sub() bBackgroundsRefreshDone = True)
    End Sub

    ''' <summary>
    ''' A library request answered that the service is in maintenance: the Add document panel, when
    ''' shown, is loaded again without the library.
    ''' </summary>
    Private Sub LibraryMaintenanceMode(requestName As String)
        OnUIThread(Sub()
                       DrariRia.Globals.MaintenanceMode = True
                       If TypeOf oCurrentForm Is frmAddDocument Then LoadPanel(ePanelType.AddDocument)
                   End Sub)
    End Sub

    ''' <summary>
    ''' The lists are refreshed on worker threads; their events are handed to the form's thread.
    ''' </summary>
    Private Sub OnUIThread(oAction As Action)
        If IsDisposed OrElse Not IsHandleCreated Then Exit Sub
        BeginInvoke(oAction)
    End Sub

    ''' <summary>
    ''' Marks a list refreshed. When its library panel is showing an older copy of the list, the
    ''' panel is loaded again with the new one.
    ''' </summary>
    Private Sub LibraryRefreshed(Panel As ePanelType)
        Select Case Panel
            Case ePanelType.AddLibraryDocument
                bDocumentsRefreshDone = True
                If TypeOf oCurrentForm Is frmAddLibraryDocument AndAlso LibraryListChanged(oCurrentDocumentList, frmAddDocument.DocumentNames) Then
                    oCurrentDocumentList = frmAddDocument.DocumentNames
                    LoadPanel(Panel)
                End If
            Case ePanelType.AddLibraryInsert
                bInsertsRefreshDone = True
                If TypeOf oCurrentForm Is frmAddLibraryInsert AndAlso LibraryListChanged(oCurrentInsertList, frmAddDocument.InsertNames) Then
                    oCurrentInsertList = frmAddDocument.InsertNames
                    LoadPanel(Panel)
                End If
            Case ePanelType.AddLibraryReplyEnvelope
                bReplyEnvelopesRefreshDone = True
                If TypeOf oCurrentForm Is frmAddLibraryReplyEnvelope AndAlso LibraryListChanged(oCurrentReplyEnvelopeList, frmAddDocument.ReplyEnvelopeNames) Then
                    oCurrentReplyEnvelopeList = frmAddDocument.ReplyEnvelopeNames
                    LoadPanel(Panel)
                End If
        End Select
    End Sub

    Private Shared Function LibraryListChanged(oShown As List(Of String), oNow As List(Of String)) As Boolean
        Return oShown Is Nothing OrElse Not oShown.SequenceEqual(oNow)
    End Function

    ''' <summary>
    ''' Refreshes the Documents group of the mailing bar from the current profile.
    ''' </summary>
    Private Sub UpdateDocumentCount()
        UpdateMainButtonStatusAndImages(eButtonGroup.Document, oProfile)
    End Sub

#End Region

#Region "IDocumentsView Implementation"

    ''' <summary>
    ''' The printed PDF is the mailing's first document; it is made once from the wizard's file.
    ''' </summary>
    Private Function IDocumentsHandler_Load() As ifDocuments Implements IDocumentsHandler(Of ifDocuments).Load
        If oDefaultDocument Is Nothing Then
            Dim sFile As String = If(sCurrentPDFFile, "")
            oDefaultDocument = New clsProfile.AddedDocument(Utils.SplitMailingName(IO.Path.GetFileNameWithoutExtension(sFile), False), sFile, Guid.NewGuid, clsProfile.eAddedDocumentType.Upload, False)
        End If
        Return New ifDocuments With {.Profile = oProfile, .DefaultDocument = oDefaultDocument}
    End Function

    ''' <summary>
    ''' Stores the profile and the document chosen for editing, if any.
    ''' </summary>
    Private Sub IDocumentsHandler_Save(item As ifDocuments) Implements IDocumentsHandler(Of ifDocuments).Save
        oProfile = item.Profile
        oDocumentToEdit = item.SelectedDocument
        UpdateDocumentCount()
    End Sub

    Private Sub IDocumentsHandler_PreviousPanel(item As ifDocuments) Implements IDocumentsHandler(Of ifDocuments).PreviousPanel
        LoadPanel(ePanelType.MailingOptions)
    End Sub

    ''' <summary>
    ''' Next opens the addresses as the mailing bar's Addresses button does.
    ''' </summary>
    Private Sub IDocumentsHandler_NextPanel(item As ifDocuments) Implements IDocumentsHandler(Of ifDocuments).NextPanel
        OpenMailingBarGroup(eButtonGroup.Addresses, Nothing)
    End Sub

    Private Function IDocumentsHandler_ValidateChange(item As ifDocuments) As ifDocuments Implements IDocumentsHandler(Of ifDocuments).ValidateChange
        ' The documents list holds only what the add panels put in it, so it is always accepted.
        Return item
    End Function

    ''' <summary>
    ''' Remembers the item to remove, then asks the user to confirm on the delete panel.
    ''' </summary>
    Private Sub IDocumentsHandler_SelectDeletePanel(LibraryItemType As clsProfile.eLibraryItemType, LibraryItemName As String) Implements IDocumentsHandler(Of ifDocuments).SelectDeletePanel
        oSelectedLibraryItemType = LibraryItemType
        sSelectedLibraryItemName = LibraryItemName
        LoadPanel(ePanelType.DeleteLibraryItem)
    End Sub

#End Region

#Region "IDeleteDocumentItemView Implementation"

    Private Function IDeleteDocumentItemHandler_Load() As ifDeleteLibraryItem Implements IDeleteDocumentItemHandler(Of ifDeleteLibraryItem).Load
        Return New ifDeleteLibraryItem With {.Profile = oProfile, .DocumentType = oSelectedLibraryItemType, .DocumentName = sSelectedLibraryItemName}
    End Function

    Private Sub IDeleteDocumentItemHandler_Save(item As ifDeleteLibraryItem) Implements IDeleteDocumentItemHandler(Of ifDeleteLibraryItem).Save
        oProfile = item.Profile
        UpdateDocumentCount()
    End Sub

    Private Sub IDeleteDocumentItemHandler_PreviousPanel(item As ifDeleteLibraryItem) Implements IDeleteDocumentItemHandler(Of ifDeleteLibraryItem).PreviousPanel
        LoadPanel(ePanelType.Documents)
    End Sub

    ''' <summary>
    ''' The user confirmed: the item leaves the profile (a document of that name, the first one when
    ''' it was added twice), then the documents list shows again.
    ''' </summary>
    Private Sub IDeleteDocumentItemHandler_NextPanel(item As ifDeleteLibraryItem) Implements IDeleteDocumentItemHandler(Of ifDeleteLibraryItem).NextPanel
        With item.Profile
            Select Case item.DocumentType
                Case clsProfile.eLibraryItemType.Document
                    Dim oDocument As clsProfile.AddedDocument = .AddedDocuments.FirstOrDefault(Function(d) d.ID = item.DocumentName)
                    If oDocument IsNot Nothing Then .AddedDocuments.Remove(oDocument)
                Case clsProfile.eLibraryItemType.Insert
                    .PrintComanyInsertList.Remove(item.DocumentName)
                Case clsProfile.eLibraryItemType.ReplyEnvelope
                    .ReplyEnvelope = New clsProfile.ReplyEnvelopeSettings
                Case clsProfile.eLibraryItemType.OuterEnvelope
                    .CFE = Nothing
                    .OuterEnvelope = clsProfile.eOuterEnvelopes.WindowEnvelope
            End Select
        End With
        LoadPanel(ePanelType.Documents)
    End Sub

#End Region

#Region "IEditDocumentView Implementation"

    Private Function IEditDocumentHandler_Load() As ifEditDocument Implements IEditDocumentHandler(Of ifEditDocument).Load
        Return New ifEditDocument With {.Profile = oProfile, .Document = oDocumentToEdit, .DocumentName = oDocumentToEdit.ID, .Background = oDocumentToEdit.Background}
    End Function

    Private Sub IEditDocumentHandler_Save(item As ifEditDocument) Implements IEditDocumentHandler(Of ifEditDocument).Save
        oProfile = item.Profile
        UpdateDocumentCount()
    End Sub

    Private Sub IEditDocumentHandler_PreviousPanel(item As ifEditDocument) Implements IEditDocumentHandler(Of ifEditDocument).PreviousPanel
        LoadPanel(ePanelType.Documents)
    End Sub

    ''' <summary>
    ''' A document needs a name: without one the change is refused (Nothing) and the old values stay.
    ''' </summary>
    Private Function IEditDocumentHandler_ValidateChange(item As ifEditDocument) As ifEditDocument Implements IEditDocumentHandler(Of ifEditDocument).ValidateChange
        item.DocumentName = item.DocumentName.Trim
        If item.DocumentName = "" Then
            ShowErrorMessage("Edit document", "Please enter a name for the document.")
            item.DocumentName = item.Document.ID
            item.Background = item.Document.Background
            Return Nothing
        End If
        Return item
    End Function

    ''' <summary>
    ''' The edit is applied only here, so Back leaves the document as it was.
    ''' </summary>
    Private Sub IEditDocumentHandler_NextPanel(item As ifEditDocument) Implements IEditDocumentHandler(Of ifEditDocument).NextPanel
        item.Document.ID = item.DocumentName
        item.Document.Background = item.Background
        LoadPanel(ePanelType.Documents)
    End Sub

#End Region

#Region "IUploadDocumentView Implementation"

    Private Function IUploadDocumentHandler_Load() As ifUploadDocument Implements IUploadDocumentHandler(Of ifUploadDocument).Load
        Return New ifUploadDocument With {.Profile = oProfile}
    End Function

    Private Sub IUploadDocumentHandler_Save(item As ifUploadDocument) Implements IUploadDocumentHandler(Of ifUploadDocument).Save
        oProfile = item.Profile
        UpdateDocumentCount()
    End Sub

    Private Sub IUploadDocumentHandler_PreviousPanel(item As ifUploadDocument) Implements IUploadDocumentHandler(Of ifUploadDocument).PreviousPanel
        LoadPanel(ePanelType.AddDocument)
    End Sub

    ''' <summary>
    ''' Reads the chosen file as a PDF for its page count and marks it Selected; a file that is no
    ''' readable PDF is reported and refused (Nothing).
    ''' </summary>
    Private Function IUploadDocumentHandler_ValidateChange(item As ifUploadDocument) As ifUploadDocument Implements IUploadDocumentHandler(Of ifUploadDocument).ValidateChange
        Dim sFile As String = item.Document.FullName
        Try
            item.Document = New clsFileInfo(sFile) With {.Selected = True}
        Catch ex As Exception
            item.Document = Nothing
            ShowErrorMessage("Upload document", String.Format("{0} is not a PDF file that can be read.", IO.Path.GetFileName(sFile)))
            Return Nothing
        End Try
        Return item
    End Function

    ''' <summary>
    ''' Adds the chosen PDF to the mailing's documents; it is uploaded with the mailing.
    ''' </summary>
    Private Sub IUploadDocumentHandler_NextPanel(item As ifUploadDocument) Implements IUploadDocumentHandler(Of ifUploadDocument).NextPanel
        item.Profile.AddedDocuments.Add(New clsProfile.AddedDocument(item.Document.ShortName, item.Document.FullName, item.Document.GUID, clsProfile.eAddedDocumentType.Upload, True))
        LoadPanel(ePanelType.Documents)
    End Sub

#End Region

#Region "IAddLibraryOuterEnvelopeView and IAddLibraryReplyEnvelopeView Implementation"

    Private Function IAddLibraryOuterEnvelopeHandler_Load() As ifAddLibraryOuterEnvelope Implements IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope).Load
        Return New ifAddLibraryOuterEnvelope With {.Profile = oProfile, .ClosedFaceEnvelopes = ClosedFaceEnvelopes}
    End Function

    Private Sub IAddLibraryOuterEnvelopeHandler_PreviousPanel(item As ifAddLibraryOuterEnvelope) Implements IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope).PreviousPanel
        LoadPanel(ePanelType.AddDocument)
    End Sub

    Private Function IAddLibraryOuterEnvelopeHandler_ValidateChange(item As ifAddLibraryOuterEnvelope) As ifAddLibraryOuterEnvelope Implements IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope).ValidateChange
        Return item
    End Function

    Private Sub IAddLibraryReplyEnvelopeHandler_Save(item As ifAddLibraryReplyEnvelope) Implements IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope).Save
        oProfile = item.Profile
        UpdateDocumentCount()
    End Sub

    Private Function IAddLibraryReplyEnvelopeHandler_Load() As ifAddLibraryReplyEnvelope Implements IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope).Load
        Return New ifAddLibraryReplyEnvelope With {.Profile = oProfile, .LibraryList = oCurrentReplyEnvelopeList}
    End Function

    Private Sub IAddLibraryReplyEnvelopeHandler_PreviousPanel(item As ifAddLibraryReplyEnvelope) Implements IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope).PreviousPanel
        LoadPanel(ePanelType.AddDocument)
    End Sub

    Private Function IAddLibraryReplyEnvelopeHandler_ValidateChange(item As ifAddLibraryReplyEnvelope) As ifAddLibraryReplyEnvelope Implements IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope).ValidateChange
        Return item
    End Function

#End Region

End Class
