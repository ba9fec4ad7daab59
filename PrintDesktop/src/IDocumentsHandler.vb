''' <summary>
''' Interface for Document Handler
''' </summary>
Public Interface IDocumentsHandler(Of T)
    Sub Save(item As T)
    Function Load() As T
    Sub PreviousPanel(item As T)
    Sub NextPanel(item As T)
    Sub FormLoaded(thisform As Form)
    Sub SelectPanel(Panel As frmNewProfiler.ePanelType)
    ''' <summary>
    ''' Unlike SelectPanel, this takes a library item type and item name rather than a panel type.
    ''' </summary>
    Sub SelectDeletePanel(LibraryItemType As DrariRia.clsProfile.eLibraryItemType, LibraryItemName As String)
    Sub ErrorMessage(Header As String, ErrorMessage As String)
    ''' <summary>
    ''' Keep the returned item; it need not be the instance passed in.
    ''' </summary>
    Function ValidateChange(item As T) As T
    Sub UpdateDocumentButtonText(item As T)
    ''' <summary>
    ''' ByRef permits replacing the caller's control reference.
    ''' </summary>
    Sub SetHelpText(ByRef oControl As Control, PageName As String, ControlName As String, HelpFieldName As String)
        ''' <summary>
        ''' determine the correct help text based on the name of the panel (pagename) and name of the field
        ''' </summary>
        ''' <param name="PageName">Name of Panel</param>
        ''' <param name="ControlName">Name of field on which the event occurred</param>
        ''' <param name="HelpFieldName">Name of help field that is being created</param>
End Interface
