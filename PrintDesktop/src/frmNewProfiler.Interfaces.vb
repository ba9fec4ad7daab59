Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.CompilerServices
Imports Observer

Partial Public Class frmNewProfiler
    Inherits System.Windows.Forms.Form
    Implements iObserver,
        IAddDocumentHandler(Of ifAddDocument),
        IAddLibraryDocumentHandler(Of ifAddLibraryDocument),
        IAddLibraryInsertHandler(Of ifAddLibraryInsert),
        IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope),
        IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope),
        IAddressesHandler(Of ifAddresses),
        IDeleteDocumentItemHandler(Of ifDeleteLibraryItem),
        IDocumentsHandler(Of ifDocuments),
        ISyratoHandler(Of ifSyrato),
        IEditAddressesHandler(Of ifEditAddresses),
        IEditDocumentHandler(Of ifEditDocument),
        IEnvelopePreferenceHandler(Of ifEnvelopePreference),
        IExtractAddressesHandler(Of ifExtractAddresses),
        IMailingOptionsHandler(Of ifMailingOptions),
        IPageIDOptionsHandler(Of ifPageIDOptions),
        IPrintAndPostHandler(Of ifPrintAndPost),
        IUploadDocumentHandler(Of ifUploadDocument),
        IAddAddressesHandler(Of ifAddAddresses)

#Region " Windows Form Designer generated code "

#End Region

End Class
