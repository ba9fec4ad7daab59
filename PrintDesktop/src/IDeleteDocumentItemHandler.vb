''' <summary>
''' Interface for DeleteDocumentItem Handler
''' </summary>
Public Interface IDeleteDocumentItemHandler(Of T)
    Sub Save(item As T)
    Function Load() As T
    Sub PreviousPanel(item As T)
    Sub NextPanel(item As T)
    Sub FormLoaded(thisform As Form)
    Sub ErrorMessage(Header As String, ErrorMessage As String)
    ''' <summary>
    ''' Besides PreviousPanel and NextPanel, this allows a jump to any panel type.
    ''' </summary>
    Sub SelectPanel(Panel As frmNewProfiler.ePanelType)
    Sub UpdateDocumentButtonText(item As T)
    ''' <summary>
    ''' ByRef allows the caller's control variable itself to be replaced, not only its properties.
    ''' </summary>
    Sub SetHelpText(ByRef oControl As Control, PageName As String, ControlName As String, HelpFieldName As String)
        ''' <summary>
        ''' determine the correct help text based on the name of the panel (pagename) and name of the field
        ''' </summary>
        ''' <param name="PageName">Name of Panel</param>
        ''' <param name="ControlName">Name of field on which the event occurred</param>
        ''' <param name="HelpFieldName">Name of help field that is being created</param>

End Interface
