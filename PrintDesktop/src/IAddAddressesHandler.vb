''' <summary>
''' Interface for Add Addresses Handler
''' </summary>
Public Interface IAddAddressesHandler(Of T)
    Sub Save(item As T)
    Function Load() As T
    Sub PreviousPanel(item As T)
    Sub NextPanel(item As T)
    Sub FormLoaded(thisform As Form)
    Sub ErrorMessage(Header As String, ErrorMessage As String)
    ''' <summary>
    ''' RegenerateOutput and ValidateChange both return T, so callers should keep the returned item,
    ''' which need not be the instance passed in.
    ''' </summary>
    Function RegenerateOutput(item As T) As T
    Function ValidateChange(item As T) As T
    Sub UpdateAddressCount(item As T)
    Sub UpdateAddressButtonText(item As T)

    ''' <summary>
    ''' ByRef lets an implementation replace the caller's control reference, not only change its
    ''' properties.
    ''' </summary>
    Sub SetHelpText(ByRef oControl As Control, PageName As String, ControlName As String, HelpFieldName As String)
        ''' <summary>
        ''' determine the correct help text based on the name of the panel (pagename) and name of the field
        ''' </summary>
        ''' <param name="PageName">Name of Panel</param>
        ''' <param name="ControlName">Name of field on which the event occurred</param>
        ''' <param name="HelpFieldName">Name of help field that is being created</param>
End Interface
