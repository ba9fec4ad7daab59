''' <summary>
''' Load is the only member here that yields a T without being given one, so every other member
''' taking an item depends on an item obtained elsewhere.
''' </summary>
Public Interface IEditDocumentHandler(Of T)

    ''' <summary>
    ''' Save everything in the item record by updating the records on the database
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Sub Save(item As T)

    ''' <summary>
    ''' Load from the database all the required information for the item, or it creates a default blank item
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function Load() As T

    ''' <summary>
    ''' Called to activate the previous panel, calling the Initialise of the list
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Sub PreviousPanel(item As T)

    ''' <summary>
    ''' Called to activate the next panel, calling the Initialise of the list
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Sub NextPanel(item As T)

    ''' <summary>
    ''' Called when we move to this panel
    ''' </summary>
    ''' <param name="thisform">Current form invoking move</param>
    ''' <remarks></remarks>
    Sub FormLoaded(thisform As System.Windows.Forms.Form)

    ''' <summary>
    ''' Create a generic message
    ''' </summary>
    ''' <remarks></remarks>
    Sub ErrorMessage(Header As String, ErrorMessage As String)

    ''' <summary>
    ''' The target is a frmNewProfiler.ePanelType value, so only panels in that enum can be reached
    ''' this way, unlike SetMaintenanceMode on other screens, which takes a free string.
    ''' </summary>
    Sub SelectPanel(Panel As frmNewProfiler.ePanelType)

    ''' <summary>
    ''' The result is a T rather than a Boolean, so an implementation may hand back a different
    ''' instance; callers should carry on with the returned item, not the argument.
    ''' </summary>
    Function ValidateChange(item As T) As T

    ''' <summary>
    ''' Returns nothing, so the button text can only be worked out from the item's current state at
    ''' the moment of the call.
    ''' </summary>
    Sub UpdateDocumentButtonText(item As T)

    ''' <summary>
    ''' Sets the help text on screen the object passed in blur/enter when entering/leaving a control
    ''' </summary>
    ''' <param name="oControl"></param>
    ''' <remarks></remarks>
    Sub SetHelpText(ByRef oControl As Windows.Forms.Control, PageName As String, ControlName As String, HelpFieldName As String)

End Interface
''' <summary>
''' Has the same members as IEditDocumentHandler except SelectPanel, so this screen can move only by
''' PreviousPanel or NextPanel.
''' </summary>
Public Interface IUploadDocumentHandler(Of T)

    ''' <summary>
    ''' Save everything in the item record by updating the records on the database
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Sub Save(item As T)

    ''' <summary>
    ''' Load from the database all the required information for the item, or it creates a default blank item
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function Load() As T
    
    ''' <summary>
    ''' Called to activate the previous panel, calling the Initialise of the list
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Sub PreviousPanel(item As T)

    ''' <summary>
    ''' Called to activate the next panel, calling the Initialise of the list
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Sub NextPanel(item As T)

    ''' <summary>
    ''' Called when we move to this panel
    ''' </summary>
    ''' <param name="thisform">Current form invoking move</param>
    ''' <remarks></remarks>
    Sub FormLoaded(thisform As System.Windows.Forms.Form)

    ''' <summary>
    ''' Create a generic message
    ''' </summary>
    ''' <remarks></remarks>
    Sub ErrorMessage(Header As String, ErrorMessage As String)

    ''' <summary>
    ''' As with the edit screen, the returned T may not be the instance passed in, so the caller
    ''' should keep the result.
    ''' </summary>
    function ValidateChange(item As T) As T


    Sub UpdateDocumentButtonText(item As T)

    ''' <summary>
    ''' Sets the help text on screen the object passed in blur/enter when entering/leaving a control
    ''' </summary>
    ''' <param name="oControl"></param>
    ''' <remarks></remarks>
    Sub SetHelpText(ByRef oControl As Windows.Forms.Control, PageName As String, ControlName As String, HelpFieldName As String)


End Interface
''' <summary>
''' Offers PreviousPanel but no NextPanel or SelectPanel, so moving forward from this screen is not
''' part of this contract.
''' </summary>
Public Interface IEnvelopePreferenceHandler(Of T)

    ''' <summary>
    ''' Save from the database all the required information for the item, or it creates a default blank item
    ''' </summary>
    ''' <remarks></remarks>
    Sub Save(item As T)

    ''' <summary>
    ''' Load from the database all the required information for the item, or it creates a default blank item
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function Load() As T
    
    ''' <summary>
    ''' Called to activate the previous panel, calling the Initialise of the list
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Sub PreviousPanel(item As T)

    ''' <summary>
    ''' Called when we move to this panel
    ''' </summary>
    ''' <param name="thisform">Current form invoking move</param>
    ''' <remarks></remarks>
    Sub FormLoaded(thisform As System.Windows.Forms.Form)

    ''' <summary>
    ''' Create a generic message
    ''' </summary>
    ''' <remarks></remarks>
    Sub ErrorMessage(Header As String, ErrorMessage As String)

    ''' <summary>
    ''' The returned T may be a different instance from the argument, so later calls should use the
    ''' result.
    ''' </summary>
    Function ValidateChange(item As T) As T

    ''' <summary>
    ''' Returns nothing, so any count it shows is read from the item at call time and goes stale if
    ''' the item changes afterwards.
    ''' </summary>
    Sub UpdateDocumentCount(item As T)
    ''' <summary>
    ''' Takes the cursor to show rather than a flag, so the implementation itself never decides the
    ''' wait state; whoever sets a busy cursor must set it back.
    ''' </summary>
    Sub SetCursor(Cursor As System.Windows.Forms.Cursor)

    ''' <summary>
    ''' Sets the help text on screen the object passed in blur/enter when entering/leaving a control
    ''' </summary>
    ''' <param name="oControl"></param>
    ''' <remarks></remarks>
    Sub SetHelpText(ByRef oControl As Windows.Forms.Control, PageName As String, ControlName As String, HelpFieldName As String)

    ''' <summary>
    ''' Shares its name with IPrintAndPostHandler.UpdatePrintAndPostButtonText, so one class
    ''' implementing both satisfies both with a single method.
    ''' </summary>
    Sub UpdatePrintAndPostButtonText(item As T)
    ''' <summary>
    ''' panelIdentifier is a plain string, not ePanelType, so the compiler does not check that it
    ''' names a real panel.
    ''' </summary>
    Sub SetMaintenanceMode(ByVal panelIdentifier As String)

End Interface
''' <summary>
''' Has NextPanel but no PreviousPanel or SelectPanel, so this contract can only move the wizard
''' forward.
''' </summary>
Public Interface IMailingOptionsHandler(Of T)

    ''' <summary>
    ''' Save from the database all the required information for the item, or it creates a default blank item
    ''' </summary>
    ''' <remarks></remarks>
    Sub Save(item As T)

    ''' <summary>
    ''' Load from the database all the required information for the item, or it creates a default blank item
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function Load() As T

    ''' <summary>
    ''' Called to activate the next panel, calling the Initialise of the list
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Sub NextPanel(item As T)

    ''' <summary>
    ''' Called when we move to this panel
    ''' </summary>
    ''' <param name="thisform">Current form invoking move</param>
    ''' <remarks></remarks>
    Sub FormLoaded(thisform As System.Windows.Forms.Form)

    ''' <summary>
    ''' Create a generic message
    ''' </summary>
    ''' <remarks></remarks>
    Sub ErrorMessage(Header As String, ErrorMessage As String)

    ''' <summary>
    ''' Change which profile is active 
    ''' </summary>
    ''' <param name="item">The ProcessDefinition to make active</param>
    ''' <returns>The changed object that has now been loaded</returns>
    ''' <remarks></remarks>
    Function ChangeProfile(item As T) As T


    ''' <summary>
    ''' Update the text on the buttons
    ''' </summary>
    ''' <param name="item">The ProcessDefinition to update</param>
    ''' <remarks></remarks>
    Sub UpdateButtonText(item As T, MainButtonType As frmNewProfiler.eButtonGroup)

    ''' <summary>
    ''' Unlike ChangeProfile and ReloadChanges this returns nothing, so a reset reaches the caller
    ''' through item only when T is a reference type.
    ''' </summary>
    Sub ResetProfileValues(item As T)

    ''' <summary>
    ''' Start automation
    ''' </summary>
    ''' <param name="item">The ProcessDefinition to start</param>
    ''' <remarks></remarks>
    Sub StartAutomation(item As T)

    ''' <summary>
    ''' Set cursor for button and date changes
    ''' </summary>
    ''' <param name="Cursor"></param>
    ''' <remarks></remarks>
    Sub SetCursor(Cursor As System.Windows.Forms.Cursor)

    ''' <summary>
    ''' Generate Proof and send it to the viewer
    ''' </summary>
    ''' <remarks></remarks>
    Sub GenerateProof(item As T)

    ''' <summary>
    ''' Returns the reloaded T, which may replace the caller's instance; anything still holding the
    ''' old item will not see the reloaded values.
    ''' </summary>
    Function ReloadChanges(item As T) As T

    ''' <summary>
    ''' Enable/Disable generate proof
    ''' </summary>
    ''' <remarks></remarks>
    Function EnableGenerateProofButton(item As T) As Boolean

    ''' <summary>
    ''' Sets the help text on screen the object passed in blur/enter when entering/leaving a control
    ''' </summary>
    ''' <param name="oControl"></param>
    ''' <remarks></remarks>
    Sub SetHelpText(ByRef oControl As Windows.Forms.Control, PageName As String, ControlName As String, HelpFieldName As String)

    ''' <summary>
    ''' Sets the base text on screen
    ''' </summary>
    ''' <remarks></remarks>
    Sub SetInitialHelpText(PageName As String, ControlName As String, HelpFieldName As String)

End Interface
''' <summary>
''' Has PreviousPanel and NextPanel but no SelectPanel, so this screen cannot jump straight to an
''' arbitrary panel.
''' </summary>
Public Interface IPageIDOptionsHandler(Of T)

    ''' <summary>
    ''' Save from the database all the required information for the item, or it creates a default blank item
    ''' </summary>
    ''' <remarks></remarks>
    Sub Save(item As T)

    ''' <summary>
    ''' Load from the database all the required information for the item, or it creates a default blank item
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function Load() As T
    
    ''' <summary>
    ''' Called to activate the previous panel, calling the Initialise of the list
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Sub PreviousPanel(item As T)

    ''' <summary>
    ''' Called to activate the next panel, calling the Initialise of the list
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Sub NextPanel(item As T)

    ''' <summary>
    ''' Called when we move to this panel
    ''' </summary>
    ''' <param name="thisform">Current form invoking move</param>
    ''' <remarks></remarks>
    Sub FormLoaded(thisform As System.Windows.Forms.Form)


    ''' <summary>
    ''' Create a generic message
    ''' </summary>
    ''' <remarks></remarks>
    Sub ErrorMessage(Header As String, ErrorMessage As String)

    ''' <summary>
    ''' Update the Page count box
    ''' </summary>
    ''' <remarks></remarks>
    Sub UpdatePageCount(item As T)

    ''' <summary>
    ''' Declared with the same signature as IExtractAddressesHandler.UpdateAddressButtonText, so one
    ''' class can serve both screens with one method.
    ''' </summary>
    Sub UpdateAddressButtonText(item As T)

    ''' <summary>
    ''' Sets the help text on screen the object passed in blur/enter when entering/leaving a control
    ''' </summary>
    ''' <param name="oControl"></param>
    ''' <remarks></remarks>
    Sub SetHelpText(ByRef oControl As Windows.Forms.Control, PageName As String, ControlName As String, HelpFieldName As String)


End Interface
''' <summary>
''' Has PreviousPanel and SelectPanel but no NextPanel, so from here the wizard moves only backwards
''' or to a named panel.
''' </summary>
Public Interface IPrintAndPostHandler(Of T)

    ''' <summary>
    ''' Save from the database all the required information for the item, or it creates a default blank item
    ''' </summary>
    ''' <remarks></remarks>
    Sub Save(item As T)

    ''' <summary>
    ''' Load from the database all the required information for the item, or it creates a default blank item
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function Load() As T

    ''' <summary>
    ''' Called to activate the previous panel, calling the Initialize of the list
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Sub PreviousPanel(item As T)

    ''' <summary>
    ''' Takes the item but returns nothing, so any proof produced reaches the user through the
    ''' screen, not through the return value.
    ''' </summary>
    Sub GenerateProof(item As T)

    ''' <summary>
    ''' Paired with GetPanelWithError, which returns an ePanelType of the same kind this accepts.
    ''' </summary>
    Sub SelectPanel(Panel As frmNewProfiler.ePanelType)

    ''' <summary>
    ''' Called when we move to this panel
    ''' </summary>
    ''' <param name="thisform">Current form invoking move</param>
    ''' <remarks></remarks>
    Sub FormLoaded(thisform As System.Windows.Forms.Form)

    ''' <summary>
    ''' Create a generic message
    ''' </summary>
    ''' <remarks></remarks>
    Sub ErrorMessage(Header As String, ErrorMessage As String)

    ''' <summary>
    ''' The returned T may not be the argument instance, so callers should continue with the result.
    ''' </summary>
    Function ValidateChange(item As T) As T


    ''' <summary>
    ''' Set cursor for button and date changes
    ''' </summary>
    ''' <param name="Cursor"></param>
    ''' <remarks></remarks>
    Sub SetCursor(Cursor As System.Windows.Forms.Cursor)

    ''' <summary>
    ''' Update Print And Post Button Text
    ''' </summary>
    ''' <remarks></remarks>
    Sub UpdatePrintAndPostButtonText(item As T)

    ''' <summary>
    ''' Update the status information on the control panel to include profile name and status
    ''' </summary>
    ''' <remarks></remarks>
    Sub UpdatePrintAndPostStatus(item As T)

    ''' <summary>
    ''' Enable/Disable generate proof
    ''' </summary>
    ''' <remarks></remarks>
    Function EnableGenerateProofButton(item As T) As Boolean

    ''' <summary>
    ''' Sets the help text on screen the object passed in blur/enter when entering/leaving a control
    ''' </summary>
    ''' <param name="oControl"></param>
    ''' <remarks></remarks>
    Sub SetHelpText(ByRef oControl As Windows.Forms.Control, PageName As String, ControlName As String, HelpFieldName As String)

    ''' <summary>
    ''' Which panel has the error
    ''' </summary>
    ''' <remarks></remarks>
    Function GetPanelWithError(item As T, ByRef Title As String, ByRef Body As String) As frmNewProfiler.ePanelType

    ''' <summary>
    ''' To set a panel in maintenance mode
    ''' </summary>
    ''' <remarks></remarks>
    Sub SetMaintenanceMode(ByVal panelIdentifier As String)

End Interface
''' <summary>
''' The only contract here that declares PreviousPanel, NextPanel and SelectPanel together, so this
''' screen can be left in any direction.
''' </summary>
Public Interface IExtractAddressesHandler(Of T)

    ''' <summary>
    ''' Save from the database all the required information for the item, or it creates a default blank item
    ''' </summary>
    ''' <param name="Item">The item being loaded</param>
    ''' <remarks></remarks>
    Sub Save(item As T)

    ''' <summary>
    ''' Load from the database all the required information for the item, or it creates a default blank item
    ''' </summary>
    ''' <remarks></remarks>
    Function Load() As T
    
    ''' <summary>
    ''' Called to activate the previous panel, calling the Initialise of the list
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Sub PreviousPanel(item As T)

    ''' <summary>
    ''' Called to activate the next panel, calling the Initialise of the list
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Sub NextPanel(item As T)
    ''' <summary>
    ''' Accepts only frmNewProfiler.ePanelType values as targets.
    ''' </summary>
    Sub SelectPanel(Panel As frmNewProfiler.ePanelType)

    ''' <summary>
    ''' Called when we move to this panel
    ''' </summary>
    ''' <param name="thisform">Current form invoking move</param>
    ''' <remarks></remarks>
    Sub FormLoaded(thisform As System.Windows.Forms.Form)

    ''' <summary>
    ''' Create a generic message
    ''' </summary>
    ''' <remarks></remarks>
    Sub ErrorMessage(Header As String, ErrorMessage As String)

    ''' <summary>
    ''' ReloadChanges 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function ReloadChanges(item As T) As T
    ''' <summary>
    ''' Takes the item, so the preview reflects whatever state the item holds at the time of the
    ''' call.
    ''' </summary>
    Sub RefreshPreviewImage(item As T)
    ''' <summary>
    ''' Takes a Boolean rather than an item, so drawing is switched on or off independently of the
    ''' item's contents.
    ''' </summary>
    Sub EnableAddressDrawing(Enable As Boolean)
    ''' <summary>
    ''' Returns nothing, so any change is visible to the caller only through item when T is a
    ''' reference type.
    ''' </summary>
    Sub RefreshArrayFile(item As T)
    ''' <summary>
    ''' Returns nothing; the count shown is taken from the item at call time.
    ''' </summary>
    Sub UpdateAddressCount(item As T)

    ''' <summary>
    ''' Has the same signature as IPageIDOptionsHandler.UpdateAddressButtonText, so one
    ''' implementation can satisfy both.
    ''' </summary>
    Sub UpdateAddressButtonText(item As T)

    ''' <summary>
    ''' Sets the help text on screen the object passed in blur/enter when entering/leaving a control
    ''' </summary>
    ''' <param name="oControl"></param>
    ''' <remarks></remarks>
    Sub SetHelpText(ByRef oControl As Windows.Forms.Control, PageName As String, ControlName As String, HelpFieldName As String)

End Interface
