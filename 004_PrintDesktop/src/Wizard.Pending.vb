' Pending part (issue: the wizard frmNewProfiler: its window, mailing bar and preview, and the mailing-options panel): what the code around it needs only to compile.
' Every body throws until that issue writes the real one and deletes this file.
Imports DrariRia

Public Class frmMailingOptions
    Inherits Form
End Class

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

    Private Function IMailingOptionsHandler_ReloadChanges(item As ifMailingOptions) As ifMailingOptions Implements IMailingOptionsHandler(Of ifMailingOptions).ReloadChanges
        Throw New NotImplementedException()
    End Function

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

    Private Sub MaintenanceModeShutdown(panelIdentifier As String)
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
