''' <summary>
''' Interface for "Print and Post" Handler
''' </summary>
Public Interface ISyratoHandler(Of T)
    Sub Save(item As T)
    Function Load() As T
    Sub PreviousPanel(item As T)
    ''' <summary>
    ''' PreviousPanel is the only navigation member; there is no NextPanel or SelectPanel.
    ''' </summary>
    Sub FormLoaded(thisform As Form)
    Sub ErrorMessage(Header As String, ErrorMessage As String)
    ''' <summary>
    ''' Use the returned item, which may differ from the argument.
    ''' </summary>
    Function ValidateChange(item As T) As T
    Sub UpdatePrintAndPostButtonText(item As T)
    ''' <summary>
    ''' ByRef lets the caller's control reference be replaced.
    ''' </summary>
    Sub SetHelpText(ByRef oControl As Control, PageName As String, ControlName As String, HelpFieldName As String)
        ''' <summary>
        ''' determine the correct help text based on the name of the panel (pagename) and name of the field
        ''' </summary>
        ''' <param name="PageName">Name of Panel</param>
        ''' <param name="ControlName">Name of field on which the event occurred</param>
        ''' <param name="HelpFieldName">Name of help field that is being created</param>
End Interface
