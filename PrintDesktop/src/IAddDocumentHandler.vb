''' <summary>
''' Unlike most panel handlers here, this contract has no Save, NextPanel or ValidateChange;
''' PreviousPanel and SelectPanel are its only ways off the panel.
''' </summary>
Public Interface IAddDocumentHandler(Of T)
    Function Load() As T
    Sub PreviousPanel(item As T)
    Sub FormLoaded(thisform As Form)
    Sub ErrorMessage(Header As String, ErrorMessage As String)
    Sub SelectPanel(Panel As frmNewProfiler.ePanelType)
    ''' <summary>
    ''' Same panel choice as SelectPanel, but also carries a list of strings with it.
    ''' </summary>
    Sub SelectPanelWithList(Panel As frmNewProfiler.ePanelType, ItemList As List(Of String))
    Sub UpdateDocumentButtonText(item As T)
    ''' <summary>
    ''' ByRef allows the caller's control variable itself to be replaced.
    ''' </summary>
    Sub SetHelpText(ByRef oControl As Control, PageName As String, ControlName As String, HelpFieldName As String)
        ''' <summary>
        ''' determine the correct help text based on the name of the panel (pagename) and name of the field
        ''' </summary>
        ''' <param name="PageName">Name of Panel</param>
        ''' <param name="ControlName">Name of field on which the event occurred</param>
        ''' <param name="HelpFieldName">Name of help field that is being created</param>
    Sub SetInitialHelpText(PageName As String, ControlName As String, HelpFieldName As String)
        ''' <summary>
        ''' Set the initial help text and show / hide the helpfly when the program starts up
        ''' </summary>
    Sub SetMaintenanceMode(panelIdentifier As String)
        ''' <summary>
        ''' Configure AddDocument panel for Maintenance mode - e.g. for Document Library
        ''' </summary>
        ''' <remarks>
        ''' Removes some fields on panel, changes caption of some panels
        ''' </remarks>
End Interface
