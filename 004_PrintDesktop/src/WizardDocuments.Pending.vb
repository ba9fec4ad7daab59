' Pending part (issue: the wizard documents panels): what the code around it needs only to compile.
' Every body throws until that issue writes the real one and deletes this file.
Imports DrariRia

Public Class frmAddDocument
    Inherits Form
End Class

Public Class frmDeleteLibraryItem
    Inherits Form
End Class

Public Class frmDocuments
    Inherits Form
End Class

Public Class frmEditDocument
    Inherits Form
End Class

Public Class frmUploadDocument
    Inherits Form
End Class

Partial Public Class frmNewProfiler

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

    Private Sub UpdateDocumentCount()
        Throw New NotImplementedException()
    End Sub

End Class
