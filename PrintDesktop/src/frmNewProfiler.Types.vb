Partial Public Class frmNewProfiler

    ''' <summary>
    ''' The wizard panels LoadPanel can show, in the order the wizard walks through them.
    ''' </summary>
    Public Enum ePanelType
        MailingOptions
        Documents
        AddDocument
        AddLibraryDocument
        AddLibraryInsert
        AddLibraryReplyEnvelope
        AddLibraryOuterEnvelope
        UploadDocument
        EditDocument
        DeleteLibraryItem
        Addresses
        ExtractAddresses
        PageIDOptions
        AddAddresses
        EditAddresses
        PrintAndPost
        EnvelopePreference
        Syrato
    End Enum

    ''' <summary>
    ''' The four button pairs of the mailing bar (btnMenuBar_*Main / btnMenuBar_*Sub).
    ''' </summary>
    Public Enum eButtonGroup
        MailingOptions
        Document
        Addresses
        PrintAndPost
    End Enum

End Class

''' <summary>
''' Raised by frmNewProfiler when the wizard has finished with its mailing.
''' </summary>
Public Delegate Sub FinishedEventHandler(sender As Object, e As EventArgs)
