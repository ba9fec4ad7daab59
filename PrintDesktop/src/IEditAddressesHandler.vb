''' <summary>
''' Has both NextPanel and SelectPanel, unlike the add-addresses contract.
''' </summary>
Public Interface IEditAddressesHandler(Of T)
    Sub Save(item As T)
    Function Load() As T
    Sub PreviousPanel(item As T)
    Sub NextPanel(item As T)
    Sub FormLoaded(thisform As Form)
    Sub ErrorMessage(Header As String, ErrorMessage As String)
    ''' <summary>
    ''' The returned item, not the argument, should be kept after validation.
    ''' </summary>
    Function ValidateChange(item As T) As T
    Sub UpdateAddressButtonText(item As T)
    ''' <summary>
    ''' ByRef permits replacing the caller's control reference itself.
    ''' </summary>
    Sub SetHelpText(ByRef oControl As Control, PageName As String, ControlName As String, HelpFieldName As String)
    Sub SelectPanel(Panel As frmNewProfiler.ePanelType)
        ''' <summary>
        ''' determine the correct help text based on the name of the panel (pagename) and name of the field
        ''' </summary>
        ''' <param name="PageName">Name of Panel</param>
        ''' <param name="ControlName">Name of field on which the event occurred</param>
        ''' <param name="HelpFieldName">Name of help field that is being created</param>
End Interface
