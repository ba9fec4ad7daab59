''' <summary>
''' This contract has no Save, NextPanel or ValidateChange.
''' </summary>
Public Interface IAddressesHandler(Of T)
    Function Load() As T
    Sub PreviousPanel(item As T)
    Sub FormLoaded(thisform As Form)
    Sub ErrorMessage(Header As String, ErrorMessage As String)
    Sub SelectPanel(Panel As frmNewProfiler.ePanelType)
    ''' <summary>
    ''' The reloaded item comes back as the return value; UpdateArrays is a separate switch for the
    ''' reload.
    ''' </summary>
    Function ReloadChanges(item As T, UpdateArrays As Boolean) As T
    Sub UpdateAddressButtonText(item As T)
    Sub SetSelected(Selected As Boolean)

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
