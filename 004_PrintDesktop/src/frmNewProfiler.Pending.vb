' Pending part (issue: frmNewProfiler and its panels): the members frmNewProfiler needs only to compile.
' Every body throws until the issue that writes the wizard replaces this file.
Imports DrariRia

Partial Public Class frmNewProfiler

    Public Sub FormLoaded(thisform As Form) Implements IAddAddressesHandler(Of ifAddAddresses).FormLoaded,
        IAddDocumentHandler(Of ifAddDocument).FormLoaded,
        IAddLibraryDocumentHandler(Of ifAddLibraryDocument).FormLoaded,
        IAddLibraryInsertHandler(Of ifAddLibraryInsert).FormLoaded,
        IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope).FormLoaded,
        IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope).FormLoaded,
        IAddressesHandler(Of ifAddresses).FormLoaded,
        IDeleteDocumentItemHandler(Of ifDeleteLibraryItem).FormLoaded,
        IDocumentsHandler(Of ifDocuments).FormLoaded,
        IEditAddressesHandler(Of ifEditAddresses).FormLoaded,
        IEditDocumentHandler(Of ifEditDocument).FormLoaded,
        IEnvelopePreferenceHandler(Of ifEnvelopePreference).FormLoaded,
        IExtractAddressesHandler(Of ifExtractAddresses).FormLoaded,
        IMailingOptionsHandler(Of ifMailingOptions).FormLoaded,
        IPageIDOptionsHandler(Of ifPageIDOptions).FormLoaded,
        IPrintAndPostHandler(Of ifPrintAndPost).FormLoaded,
        ISyratoHandler(Of ifSyrato).FormLoaded,
        IUploadDocumentHandler(Of ifUploadDocument).FormLoaded
        Throw New NotImplementedException()
    End Sub

    Private Function IAddLibraryOuterEnvelopeHandler_Load() As ifAddLibraryOuterEnvelope Implements IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IAddLibraryOuterEnvelopeHandler_PreviousPanel(item As ifAddLibraryOuterEnvelope) Implements IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Function IAddLibraryOuterEnvelopeHandler_ValidateChange(item As ifAddLibraryOuterEnvelope) As ifAddLibraryOuterEnvelope Implements IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope).ValidateChange
        Throw New NotImplementedException()
    End Function

    Private Sub IAddLibraryReplyEnvelopeHandler_Save(item As ifAddLibraryReplyEnvelope) Implements IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope).Save
        Throw New NotImplementedException()
    End Sub

    Private Function IAddLibraryReplyEnvelopeHandler_Load() As ifAddLibraryReplyEnvelope Implements IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IAddLibraryReplyEnvelopeHandler_PreviousPanel(item As ifAddLibraryReplyEnvelope) Implements IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Function IAddLibraryReplyEnvelopeHandler_ValidateChange(item As ifAddLibraryReplyEnvelope) As ifAddLibraryReplyEnvelope Implements IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope).ValidateChange
        Throw New NotImplementedException()
    End Function

    Private Function IAddressesHandler_Load() As ifAddresses Implements IAddressesHandler(Of ifAddresses).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IAddressesHandler_PreviousPanel(item As ifAddresses) Implements IAddressesHandler(Of ifAddresses).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Function IAddressesHandler_ReloadChanges(item As ifAddresses, UpdateArrays As Boolean) As ifAddresses Implements IAddressesHandler(Of ifAddresses).ReloadChanges
        Throw New NotImplementedException()
    End Function

    Private Sub IAddressesHandler_SetSelected(Selected As Boolean) Implements IAddressesHandler(Of ifAddresses).SetSelected
        Throw New NotImplementedException()
    End Sub

    Private Sub IDeleteDocumentItemHandler_Save(item As ifDeleteLibraryItem) Implements IDeleteDocumentItemHandler(Of ifDeleteLibraryItem).Save
        Throw New NotImplementedException()
    End Sub

    Private Function IDeleteDocumentItemHandler_Load() As ifDeleteLibraryItem Implements IDeleteDocumentItemHandler(Of ifDeleteLibraryItem).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IDeleteDocumentItemHandler_PreviousPanel(item As ifDeleteLibraryItem) Implements IDeleteDocumentItemHandler(Of ifDeleteLibraryItem).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Sub IDeleteDocumentItemHandler_NextPanel(item As ifDeleteLibraryItem) Implements IDeleteDocumentItemHandler(Of ifDeleteLibraryItem).NextPanel
        Throw New NotImplementedException()
    End Sub

    Private Sub IDocumentsHandler_Save(item As ifDocuments) Implements IDocumentsHandler(Of ifDocuments).Save
        Throw New NotImplementedException()
    End Sub

    Private Function IDocumentsHandler_Load() As ifDocuments Implements IDocumentsHandler(Of ifDocuments).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IDocumentsHandler_PreviousPanel(item As ifDocuments) Implements IDocumentsHandler(Of ifDocuments).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Sub IDocumentsHandler_NextPanel(item As ifDocuments) Implements IDocumentsHandler(Of ifDocuments).NextPanel
        Throw New NotImplementedException()
    End Sub

    Private Sub IDocumentsHandler_SelectDeletePanel(LibraryItemType As DrariRia.clsProfile.eLibraryItemType, LibraryItemName As String) Implements IDocumentsHandler(Of ifDocuments).SelectDeletePanel
        Throw New NotImplementedException()
    End Sub

    Private Function IDocumentsHandler_ValidateChange(item As ifDocuments) As ifDocuments Implements IDocumentsHandler(Of ifDocuments).ValidateChange
        Throw New NotImplementedException()
    End Function

    Private Sub IEditAddressesHandler_Save(item As ifEditAddresses) Implements IEditAddressesHandler(Of ifEditAddresses).Save
        Throw New NotImplementedException()
    End Sub

    Private Function IEditAddressesHandler_Load() As ifEditAddresses Implements IEditAddressesHandler(Of ifEditAddresses).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IEditAddressesHandler_PreviousPanel(item As ifEditAddresses) Implements IEditAddressesHandler(Of ifEditAddresses).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Sub IEditAddressesHandler_NextPanel(item As ifEditAddresses) Implements IEditAddressesHandler(Of ifEditAddresses).NextPanel
        Throw New NotImplementedException()
    End Sub

    Private Function IEditAddressesHandler_ValidateChange(item As ifEditAddresses) As ifEditAddresses Implements IEditAddressesHandler(Of ifEditAddresses).ValidateChange
        Throw New NotImplementedException()
    End Function

    Private Sub IEditDocumentHandler_Save(item As ifEditDocument) Implements IEditDocumentHandler(Of ifEditDocument).Save
        Throw New NotImplementedException()
    End Sub

    Private Function IEditDocumentHandler_Load() As ifEditDocument Implements IEditDocumentHandler(Of ifEditDocument).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IEditDocumentHandler_PreviousPanel(item As ifEditDocument) Implements IEditDocumentHandler(Of ifEditDocument).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Sub IEditDocumentHandler_NextPanel(item As ifEditDocument) Implements IEditDocumentHandler(Of ifEditDocument).NextPanel
        Throw New NotImplementedException()
    End Sub

    Private Function IEditDocumentHandler_ValidateChange(item As ifEditDocument) As ifEditDocument Implements IEditDocumentHandler(Of ifEditDocument).ValidateChange
        Throw New NotImplementedException()
    End Function

    Private Sub IEnvelopePreferenceHandler_Save(item As ifEnvelopePreference) Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference).Save
        Throw New NotImplementedException()
    End Sub

    Private Function IEnvelopePreferenceHandler_Load() As ifEnvelopePreference Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IEnvelopePreferenceHandler_PreviousPanel(item As ifEnvelopePreference) Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Function IEnvelopePreferenceHandler_ValidateChange(item As ifEnvelopePreference) As ifEnvelopePreference Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference).ValidateChange
        Throw New NotImplementedException()
    End Function

    Private Sub IEnvelopePreferenceHandler_UpdateDocumentCount(item As ifEnvelopePreference) Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference).UpdateDocumentCount
        Throw New NotImplementedException()
    End Sub

    Private Sub IExtractAddressesHandler_Save(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).Save
        Throw New NotImplementedException()
    End Sub

    Private Function IExtractAddressesHandler_Load() As ifExtractAddresses Implements IExtractAddressesHandler(Of ifExtractAddresses).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IExtractAddressesHandler_PreviousPanel(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Sub IExtractAddressesHandler_NextPanel(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).NextPanel
        Throw New NotImplementedException()
    End Sub

    Private Function IExtractAddressesHandler_ReloadChanges(item As ifExtractAddresses) As ifExtractAddresses Implements IExtractAddressesHandler(Of ifExtractAddresses).ReloadChanges
        Throw New NotImplementedException()
    End Function

    Private Sub IExtractAddressesHandler_RefreshPreviewImage(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).RefreshPreviewImage
        Throw New NotImplementedException()
    End Sub

    Private Sub IExtractAddressesHandler_EnableAddressDrawing(Enable As Boolean) Implements IExtractAddressesHandler(Of ifExtractAddresses).EnableAddressDrawing
        Throw New NotImplementedException()
    End Sub

    Private Sub IExtractAddressesHandler_RefreshArrayFile(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).RefreshArrayFile
        Throw New NotImplementedException()
    End Sub

    Private Sub IExtractAddressesHandler_UpdateAddressCount(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).UpdateAddressCount
        Throw New NotImplementedException()
    End Sub

    Private Sub IMailingOptionsHandler_Save(item As ifMailingOptions) Implements IMailingOptionsHandler(Of ifMailingOptions).Save
        Throw New NotImplementedException()
    End Sub

    Private Function IMailingOptionsHandler_Load() As ifMailingOptions Implements IMailingOptionsHandler(Of ifMailingOptions).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IMailingOptionsHandler_NextPanel(item As ifMailingOptions) Implements IMailingOptionsHandler(Of ifMailingOptions).NextPanel
        Throw New NotImplementedException()
    End Sub

    Private Function IMailingOptionsHandler_ChangeProfile(item As ifMailingOptions) As ifMailingOptions Implements IMailingOptionsHandler(Of ifMailingOptions).ChangeProfile
        Throw New NotImplementedException()
    End Function

    Private Sub IMailingOptionsHandler_ResetProfileValues(item As ifMailingOptions) Implements IMailingOptionsHandler(Of ifMailingOptions).ResetProfileValues
        Throw New NotImplementedException()
    End Sub

    Private Sub IMailingOptionsHandler_StartAutomation(item As ifMailingOptions) Implements IMailingOptionsHandler(Of ifMailingOptions).StartAutomation
        Throw New NotImplementedException()
    End Sub

    Private Sub IMailingOptionsHandler_GenerateProof(item As ifMailingOptions) Implements IMailingOptionsHandler(Of ifMailingOptions).GenerateProof
        Throw New NotImplementedException()
    End Sub

    Private Function IMailingOptionsHandler_ReloadChanges(item As ifMailingOptions) As ifMailingOptions Implements IMailingOptionsHandler(Of ifMailingOptions).ReloadChanges
        Throw New NotImplementedException()
    End Function

    Private Function IMailingOptionsHandler_EnableGenerateProofButton(item As ifMailingOptions) As Boolean Implements IMailingOptionsHandler(Of ifMailingOptions).EnableGenerateProofButton
        Throw New NotImplementedException()
    End Function

    Private Sub IPageIDOptionsHandler_Save(item As ifPageIDOptions) Implements IPageIDOptionsHandler(Of ifPageIDOptions).Save
        Throw New NotImplementedException()
    End Sub

    Private Function IPageIDOptionsHandler_Load() As ifPageIDOptions Implements IPageIDOptionsHandler(Of ifPageIDOptions).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IPageIDOptionsHandler_PreviousPanel(item As ifPageIDOptions) Implements IPageIDOptionsHandler(Of ifPageIDOptions).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Sub IPageIDOptionsHandler_NextPanel(item As ifPageIDOptions) Implements IPageIDOptionsHandler(Of ifPageIDOptions).NextPanel
        Throw New NotImplementedException()
    End Sub

    Private Sub IPageIDOptionsHandler_UpdatePageCount(item As ifPageIDOptions) Implements IPageIDOptionsHandler(Of ifPageIDOptions).UpdatePageCount
        Throw New NotImplementedException()
    End Sub

    Private Sub IPrintAndPostHandler_Save(item As ifPrintAndPost) Implements IPrintAndPostHandler(Of ifPrintAndPost).Save
        Throw New NotImplementedException()
    End Sub

    Private Function IPrintAndPostHandler_Load() As ifPrintAndPost Implements IPrintAndPostHandler(Of ifPrintAndPost).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IPrintAndPostHandler_PreviousPanel(item As ifPrintAndPost) Implements IPrintAndPostHandler(Of ifPrintAndPost).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Sub IPrintAndPostHandler_GenerateProof(item As ifPrintAndPost) Implements IPrintAndPostHandler(Of ifPrintAndPost).GenerateProof
        Throw New NotImplementedException()
    End Sub

    Private Function IPrintAndPostHandler_ValidateChange(item As ifPrintAndPost) As ifPrintAndPost Implements IPrintAndPostHandler(Of ifPrintAndPost).ValidateChange
        Throw New NotImplementedException()
    End Function

    Private Function IPrintAndPostHandler_EnableGenerateProofButton(item As ifPrintAndPost) As Boolean Implements IPrintAndPostHandler(Of ifPrintAndPost).EnableGenerateProofButton
        Throw New NotImplementedException()
    End Function

    Private Function IPrintAndPostHandler_GetPanelWithError(item As ifPrintAndPost, ByRef Title As String, ByRef Body As String) As ePanelType Implements IPrintAndPostHandler(Of ifPrintAndPost).GetPanelWithError
        Throw New NotImplementedException()
    End Function

    Private Sub ISyratoHandler_Save(item As ifSyrato) Implements ISyratoHandler(Of ifSyrato).Save
        Throw New NotImplementedException()
    End Sub

    Private Function ISyratoHandler_Load() As ifSyrato Implements ISyratoHandler(Of ifSyrato).Load
        Throw New NotImplementedException()
    End Function

    Private Sub ISyratoHandler_PreviousPanel(item As ifSyrato) Implements ISyratoHandler(Of ifSyrato).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Function ISyratoHandler_ValidateChange(item As ifSyrato) As ifSyrato Implements ISyratoHandler(Of ifSyrato).ValidateChange
        Throw New NotImplementedException()
    End Function

    Private Function IUploadDocumentHandler_ValidateChange(item As ifUploadDocument) As ifUploadDocument Implements IUploadDocumentHandler(Of ifUploadDocument).ValidateChange
        Throw New NotImplementedException()
    End Function

    Private Sub IUploadDocumentHandler_Save(item As ifUploadDocument) Implements IUploadDocumentHandler(Of ifUploadDocument).Save
        Throw New NotImplementedException()
    End Sub

    Private Function IUploadDocumentHandler_Load() As ifUploadDocument Implements IUploadDocumentHandler(Of ifUploadDocument).Load
        Throw New NotImplementedException()
    End Function

    Private Sub IUploadDocumentHandler_PreviousPanel(item As ifUploadDocument) Implements IUploadDocumentHandler(Of ifUploadDocument).PreviousPanel
        Throw New NotImplementedException()
    End Sub

    Private Sub IUploadDocumentHandler_NextPanel(item As ifUploadDocument) Implements IUploadDocumentHandler(Of ifUploadDocument).NextPanel
        Throw New NotImplementedException()
    End Sub

    Private Sub LoadPanel(Panel As ePanelType)
        Throw New NotImplementedException()
    End Sub
    Private Sub UpdateMainButtonStatusAndImages(Group As eButtonGroup, Profile As DrariRia.clsProfile)
        Throw New NotImplementedException()
    End Sub
    Private Sub UpdateMainButtonStatusAndImagesFromMailingOptionsPanel(Group As eButtonGroup, Profile As DrariRia.clsProfile)
        Throw New NotImplementedException()
    End Sub
    Private Sub SetmainButtonGroupState(Group As eButtonGroup, bEnabled As Boolean, bAlert As Boolean, bSelected As Boolean)
        Throw New NotImplementedException()
    End Sub
    Private Sub SetFormattedErrorMessage(Header As String, Message As String, bShowPanel As Boolean, bLog As Boolean)
        Throw New NotImplementedException()
    End Sub
    Private Sub ResetPDFOutput()
        Throw New NotImplementedException()
    End Sub
    Private Sub MaintenanceModeShutdown(panelIdentifier As String)
        Throw New NotImplementedException()
    End Sub
    Private Function IsPrintAndPostDataValid(Profile As DrariRia.clsProfile) As Boolean
        Throw New NotImplementedException()
    End Function
    Private Function AreAllValid(Profile As DrariRia.clsProfile) As Boolean
        Throw New NotImplementedException()
    End Function
    Private Sub UpdateDocumentCount()
        Throw New NotImplementedException()
    End Sub
    Private Sub UpdateAddressCount()
        Throw New NotImplementedException()
    End Sub
    Private ReadOnly Property DataFileItem As DrariRia.DataFile.Item
        Get
            Throw New NotImplementedException()
        End Get
    End Property
    Private ReadOnly Property ClosedFaceEnvelopes As DrariRia.ClosedFaceEnvelopes
        Get
            Throw New NotImplementedException()
        End Get
    End Property

End Class
