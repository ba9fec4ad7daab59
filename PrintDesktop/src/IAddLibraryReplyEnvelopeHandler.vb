''' <summary>
''' Same member set as the outer-envelope and insert library handlers.
''' </summary>
Public Interface IAddLibraryReplyEnvelopeHandler(Of T)
   Sub Save(item As T)
    Function Load() As T
    Sub PreviousPanel(item As T)
    Sub SelectPanel(Panel As frmNewProfiler.ePanelType)
    Sub FormLoaded(thisform As Form)
    Sub ErrorMessage(Header As String, ErrorMessage As String)
    ''' <summary>
    ''' Keep the returned item; it may not be the instance that was passed in.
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
