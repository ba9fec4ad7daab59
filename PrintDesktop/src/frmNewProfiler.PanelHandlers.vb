' Implements the callbacks that the wizard's panels use to reach the hosting form. Each panel
' talks to the form through its own handler interface, and the form answers with shared routines.
' These routines do the following: register contextual help for controls, show formatted errors,
' refresh the status of the main menu-bar buttons, switch panels, and load or save the profile.
' The form-level oProfile is the shared state: panels get it through Load and hand it back through
' Save or update calls. The library item lists are stored by SelectPanelWithList before LoadPanel
' runs, so that the library panels' Load functions can return them.
Imports DalbeRex
Imports DrariRia

Partial Public Class frmNewProfiler
    Inherits System.Windows.Forms.Form
    Implements IAddressesHandler(Of ifAddresses),
        IDeleteDocumentItemHandler(Of ifDeleteLibraryItem),
        IDocumentsHandler(Of ifDocuments),
        ISyratoHandler(Of ifSyrato),
        IEditAddressesHandler(Of ifEditAddresses),
        IEditDocumentHandler(Of ifEditDocument),
        IEnvelopePreferenceHandler(Of ifEnvelopePreference),
        IExtractAddressesHandler(Of ifExtractAddresses),
        IMailingOptionsHandler(Of ifMailingOptions),
        IPageIDOptionsHandler(Of ifPageIDOptions),
        IPrintAndPostHandler(Of ifPrintAndPost),
        IUploadDocumentHandler(Of ifUploadDocument),
        Observer.iObserver



    Implements IAddAddressesHandler(Of ifAddAddresses)
    Implements IAddDocumentHandler(Of ifAddDocument)
    Implements IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope)
    Implements IAddLibraryDocumentHandler(Of ifAddLibraryDocument)
    Implements IAddLibraryInsertHandler(Of ifAddLibraryInsert)
    Implements IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope)

#Region "'Private Elements'"


#End Region

#Region "'IHelpHandler Implementation'"
    ''' <summary>
    ''' One routine serves every handler's SetHelpText and registers help only for the control types
    ''' listed below; a control of any other type is silently left without help. The checks are
    ''' independent Ifs rather than ElseIf, so a control matching more than one listed type is
    ''' registered once per match. All registrations use the form's spHelpPanel, so every panel's
    ''' help shows in the same place.
    ''' </summary>
    Public Sub SetHelpText(ByRef oControl As Windows.Forms.Control, PageName As String, ControlName As String, HelpFieldName As String) Implements IMailingOptionsHandler(Of ifMailingOptions).SetHelpText,
        IAddDocumentHandler(Of ifAddDocument).SetHelpText,
        IAddLibraryDocumentHandler(Of ifAddLibraryDocument).SetHelpText,
        IAddLibraryInsertHandler(Of ifAddLibraryInsert).SetHelpText,
        IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope).SetHelpText,
        IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope).SetHelpText,
        IAddressesHandler(Of ifAddresses).SetHelpText,
        IDeleteDocumentItemHandler(Of ifDeleteLibraryItem).SetHelpText,
        IDocumentsHandler(Of ifDocuments).SetHelpText,
        ISyratoHandler(Of ifSyrato).SetHelpText,
        IEditAddressesHandler(Of ifEditAddresses).SetHelpText,
        IEditDocumentHandler(Of ifEditDocument).SetHelpText,
        IEnvelopePreferenceHandler(Of ifEnvelopePreference).SetHelpText,
        IExtractAddressesHandler(Of ifExtractAddresses).SetHelpText,
        IPageIDOptionsHandler(Of ifPageIDOptions).SetHelpText,
        IPrintAndPostHandler(Of ifPrintAndPost).SetHelpText,
        IUploadDocumentHandler(Of ifUploadDocument).SetHelpText,
        IAddAddressesHandler(Of ifAddAddresses).SetHelpText
        ' Every branch passes the same arguments and differs only in the type tested, so adding
        ' support for a new control type means adding one more line of the same shape.
        If TypeOf oControl Is FlatComboBox Then oHelpTextClass.SetControlHelp(oControl, spHelpPanel, PageName, HelpFieldName, ControlName)
        If TypeOf oControl Is HoverButton Then oHelpTextClass.SetControlHelp(oControl, spHelpPanel, PageName, HelpFieldName, ControlName)
        If TypeOf oControl Is HPCheckBox Then oHelpTextClass.SetControlHelp(oControl, spHelpPanel, PageName, HelpFieldName, ControlName)
        If TypeOf oControl Is HPDataGridView Then oHelpTextClass.SetControlHelp(oControl, spHelpPanel, PageName, HelpFieldName, ControlName)
        If TypeOf oControl Is HPNumericUpDown Then oHelpTextClass.SetControlHelp(oControl, spHelpPanel, PageName, HelpFieldName, ControlName)
        If TypeOf oControl Is HRDateTimePicker Then oHelpTextClass.SetControlHelp(oControl, spHelpPanel, PageName, HelpFieldName, ControlName)
        If TypeOf oControl Is ImageButton Then oHelpTextClass.SetControlHelp(oControl, spHelpPanel, PageName, HelpFieldName, ControlName)
        If TypeOf oControl Is ImageButtonWithStatus Then oHelpTextClass.SetControlHelp(oControl, spHelpPanel, PageName, HelpFieldName, ControlName)
        If TypeOf oControl Is AdvancedImageButtonWithStatus Then oHelpTextClass.SetControlHelp(oControl, spHelpPanel, PageName, HelpFieldName, ControlName)
        If TypeOf oControl Is TabImage Then oHelpTextClass.SetControlHelp(oControl, spHelpPanel, PageName, HelpFieldName, ControlName)
        ' The type is fully qualified so the test resolves to the DalbeRex text box rather than
        ' another TextBox type visible in the form.
        If TypeOf oControl Is DalbeRex.TextBox Then oHelpTextClass.SetControlHelp(oControl, spHelpPanel, PageName, HelpFieldName, ControlName)
        If TypeOf oControl Is AdvancedOptionsPanel Then oHelpTextClass.SetControlHelp(oControl, spHelpPanel, PageName, HelpFieldName, ControlName)
        If TypeOf oControl Is HPTrackBar Then oHelpTextClass.SetControlHelp(oControl, spHelpPanel, PageName, HelpFieldName, ControlName)
    End Sub
    ''' <summary>
    ''' Sets up help text
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AssignHelpText()
        ' All eight menu-bar buttons, main and sub, share the control name "MailingBar". They
        ' therefore resolve to the same help entry on the PrintDriver page.
        oHelpTextClass.SetControlHelp(btnMenuBar_MailingOptionsMain, spHelpPanel, HelpText.PageContent_PrintDriver, sDefaultFieldName, "MailingBar")
        oHelpTextClass.SetControlHelp(btnMenuBar_MailingOptionsSub, spHelpPanel, HelpText.PageContent_PrintDriver, sDefaultFieldName, "MailingBar")
        oHelpTextClass.SetControlHelp(btnMenuBar_DocumentsMain, spHelpPanel, HelpText.PageContent_PrintDriver, sDefaultFieldName, "MailingBar")
        oHelpTextClass.SetControlHelp(btnMenuBar_DocumentsSub, spHelpPanel, HelpText.PageContent_PrintDriver, sDefaultFieldName, "MailingBar")
        oHelpTextClass.SetControlHelp(btnMenuBar_AddressesMain, spHelpPanel, HelpText.PageContent_PrintDriver, sDefaultFieldName, "MailingBar")
        oHelpTextClass.SetControlHelp(btnMenuBar_AddressesSub, spHelpPanel, HelpText.PageContent_PrintDriver, sDefaultFieldName, "MailingBar")
        oHelpTextClass.SetControlHelp(btnMenuBar_PrintAndPostMain, spHelpPanel, HelpText.PageContent_PrintDriver, sDefaultFieldName, "MailingBar")
        oHelpTextClass.SetControlHelp(btnMenuBar_PrintAndPostSub, spHelpPanel, HelpText.PageContent_PrintDriver, sDefaultFieldName, "MailingBar")

        ' The first, previous, current-page, next and last controls share one "PreviewNavigation"
        ' entry, so changing that entry changes the help for all five.
        oHelpTextClass.SetControlHelp(btnPreviewFirst, spHelpPanel, HelpText.PageContent_PrintDriver, sDefaultFieldName, "PreviewNavigation")
        oHelpTextClass.SetControlHelp(btnPreviewPrevious, spHelpPanel, HelpText.PageContent_PrintDriver, sDefaultFieldName, "PreviewNavigation")
        oHelpTextClass.SetControlHelp(txtCurrentPage, spHelpPanel, HelpText.PageContent_PrintDriver, sDefaultFieldName, "PreviewNavigation")
        oHelpTextClass.SetControlHelp(btnPreviewNext, spHelpPanel, HelpText.PageContent_PrintDriver, sDefaultFieldName, "PreviewNavigation")
        oHelpTextClass.SetControlHelp(btnPreviewLast, spHelpPanel, HelpText.PageContent_PrintDriver, sDefaultFieldName, "PreviewNavigation")
        ' The scale track bar gets its own "PreviewScaling" entry instead of the navigation one.
        oHelpTextClass.SetControlHelp(tbScale, spHelpPanel, HelpText.PageContent_PrintDriver, sDefaultFieldName, "PreviewScaling")
        ' The label is filled immediately rather than bound to a control. It is looked up with the
        ' "Help" field and the configured product name, so its content varies by product setting.
        spHelpPanel.HTMLLabel.Text = oHelpTextClass.GetHelpText(HelpText.PageContent_PrintDriver, "MailingOptionsProduct", My.MySettings.Default.ProductName, "Help")
    End Sub
    ''' <summary>
    ''' Only the mailing options and add document handlers expose this. It writes help text straight
    ''' into the label for the given page, control and field, without registering any control.
    ''' </summary>
    Public Sub SetInitialHelpText(PageName As String, ControlName As String, HelpFieldName As String) Implements IMailingOptionsHandler(Of ifMailingOptions).SetInitialHelpText,
        IAddDocumentHandler(Of ifAddDocument).SetInitialHelpText
        spHelpPanel.HTMLLabel.Text = oHelpTextClass.GetHelpText(PageName, ControlName, My.MySettings.Default.ProductName, HelpFieldName)
    End Sub
#End Region
#Region "'IErrorMessageHandler Implementation'"
    ''' <summary>
    ''' Implements ErrorMessage for every handler, so all panels report errors through the same
    ''' formatted message.
    ''' </summary>
    Public Sub ShowErrorMessage(Header As String, ErrorMessage As String) Implements IAddAddressesHandler(Of ifAddAddresses).ErrorMessage,
        IAddDocumentHandler(Of ifAddDocument).ErrorMessage,
        IAddLibraryDocumentHandler(Of ifAddLibraryDocument).ErrorMessage,
        IAddLibraryInsertHandler(Of ifAddLibraryInsert).ErrorMessage,
        IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope).ErrorMessage,
        IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope).ErrorMessage,
        IAddressesHandler(Of ifAddresses).ErrorMessage,
        IDeleteDocumentItemHandler(Of ifDeleteLibraryItem).ErrorMessage,
        IDocumentsHandler(Of ifDocuments).ErrorMessage,
        ISyratoHandler(Of ifSyrato).ErrorMessage,
        IEditAddressesHandler(Of ifEditAddresses).ErrorMessage,
        IEditDocumentHandler(Of ifEditDocument).ErrorMessage,
        IEnvelopePreferenceHandler(Of ifEnvelopePreference).ErrorMessage,
        IExtractAddressesHandler(Of ifExtractAddresses).ErrorMessage,
        IMailingOptionsHandler(Of ifMailingOptions).ErrorMessage,
        IPageIDOptionsHandler(Of ifPageIDOptions).ErrorMessage,
        IPrintAndPostHandler(Of ifPrintAndPost).ErrorMessage,
        IUploadDocumentHandler(Of ifUploadDocument).ErrorMessage
        ' Every panel's error goes through one formatter with the same two flags, so error
        ' presentation is changed in a single place for all panels.
        SetFormattedErrorMessage(Header, ErrorMessage, True, True)
    End Sub
#End Region

#Region "Maintenance Mode logic"
    ''' <summary>
    ''' Only the print and post, add document and envelope preference handlers can trigger this.
    ''' Nothing happens unless MaintenanceMode and enableMaintenanceShutdownLogic are both true, and
    ''' the panel identifier is passed through so the shutdown knows which panel asked.
    ''' </summary>
    Public Sub SetMaintenanceMode(panelIdentifier As String) Implements IPrintAndPostHandler(Of ifPrintAndPost).SetMaintenanceMode,
        IAddDocumentHandler(Of ifAddDocument).SetMaintenanceMode,
        IEnvelopePreferenceHandler(Of ifEnvelopePreference).SetMaintenanceMode
        If MaintenanceMode AndAlso enableMaintenanceShutdownLogic Then
            MaintenanceModeShutdown(panelIdentifier)
        End If
    End Sub
#End Region

#Region "UpdateMainButtonText Implementation"
    ''' <summary>
    ''' Add Document Update Text
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Public Sub UpdateDocumentButtonText(item As ifAddDocument) Implements IAddDocumentHandler(Of ifAddDocument).UpdateDocumentButtonText
        ' The status refresh uses the profile carried in the panel's item, not oProfile, so the
        ' button reflects the panel's current edits even before Save assigns them to the form.
        UpdateMainButtonStatusAndImages(eButtonGroup.Document, item.Profile)
    End Sub
    ''' <summary>
    ''' Mailing options is the only handler that chooses the button group itself, and it uses a
    ''' separate refresh routine from the other panels.
    ''' </summary>
    Public Sub UpdateButtonText(item As ifMailingOptions, MailingButtonType As eButtonGroup) Implements IMailingOptionsHandler(Of ifMailingOptions).UpdateButtonText
        UpdateMainButtonStatusAndImagesFromMailingOptionsPanel(MailingButtonType, item.Profile)
    End Sub
    ''' <summary>
    ''' Adds a document or document version
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Public Sub UpdateDocumentButtonText(item As ifAddLibraryDocument) Implements IAddLibraryDocumentHandler(Of ifAddLibraryDocument).UpdateDocumentButtonText
        UpdateMainButtonStatusAndImages(eButtonGroup.Document, item.Profile)
    End Sub
    Public Sub UpdateDocumentButtonText(item As ifDeleteLibraryItem) Implements IDeleteDocumentItemHandler(Of ifDeleteLibraryItem).UpdateDocumentButtonText
        ' Deleting a library item refreshes the Document group the same way adding one does.
        UpdateMainButtonStatusAndImages(eButtonGroup.Document, item.Profile)
    End Sub
    ''' <summary>
    ''' Adds an insert to Document
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Public Sub UpdateDocumentButtonText(item As ifAddLibraryInsert) Implements IAddLibraryInsertHandler(Of ifAddLibraryInsert).UpdateDocumentButtonText
        UpdateMainButtonStatusAndImages(eButtonGroup.Document, item.Profile)
    End Sub
    Public Sub UpdateDocumentButtonText(item As ifAddLibraryReplyEnvelope) Implements IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope).UpdateDocumentButtonText
        UpdateMainButtonStatusAndImages(eButtonGroup.Document, item.Profile)
    End Sub
    Public Sub UpdateDocumentButtonText(item As ifAddLibraryOuterEnvelope) Implements IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope).UpdateDocumentButtonText
        UpdateMainButtonStatusAndImages(eButtonGroup.Document, item.Profile)
    End Sub
    ''' <summary>
    ''' Adds Addresses Update Text
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Public Sub UpdateAddressButtonText(item As ifAddresses) Implements IAddressesHandler(Of ifAddresses).UpdateAddressButtonText
        ' Address panels refresh the Addresses group; the add, edit, extract and page ID handlers
        ' below all do the same.
        UpdateMainButtonStatusAndImages(eButtonGroup.Addresses, item.Profile)
    End Sub
    Public Sub UpdateDocumentButtonText(item As ifDocuments) Implements IDocumentsHandler(Of ifDocuments).UpdateDocumentButtonText
        UpdateMainButtonStatusAndImages(eButtonGroup.Document, item.Profile)
    End Sub
    ''' <summary>
    ''' Send Update Text
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Public Sub UpdatePrintAndPostButtonText(item As ifSyrato) Implements ISyratoHandler(Of ifSyrato).UpdatePrintAndPostButtonText
        ' The ifSyrato panel reports under the PrintAndPost group.
        UpdateMainButtonStatusAndImages(eButtonGroup.PrintAndPost, item.Profile)
    End Sub
    Public Sub UpdatePrintAndPostStatus(item As ifPrintAndPost) Implements IPrintAndPostHandler(Of ifPrintAndPost).UpdatePrintAndPostStatus
        ' The status image position is chosen from the form's own oProfile duplex and mono flags,
        ' not from item.Profile.
        If oProfile.PrintCompany_PrintDuplex Then
            If oProfile.PrintCompany_PrintMono Then
                btnMenuBar_PrintAndPostMain.StatusImageLocation = New Point(115, 38)

            Else
                btnMenuBar_PrintAndPostMain.StatusImageLocation = New Point(115, 38)
            End If
        Else
            If oProfile.PrintCompany_PrintMono Then
                btnMenuBar_PrintAndPostMain.StatusImageLocation = New Point(115, 38)

            Else
                btnMenuBar_PrintAndPostMain.StatusImageLocation = New Point(115, 38)
            End If
        End If
        ' Caption and Ok/Alert status come from item.Profile, while the group state and sub-button
        ' text below are based on oProfile.
        btnMenuBar_PrintAndPostMain.Text = PrintAndPostCaption(item.Profile)
        If IsPrintAndPostDataValid(item.Profile) Then
            btnMenuBar_PrintAndPostMain.Status = ImageButtonWithStatus.StatusEnum.Ok
        Else
            btnMenuBar_PrintAndPostMain.Status = ImageButtonWithStatus.StatusEnum.Alert
        End If

        ' The third argument is true when oProfile is not yet valid in every section, as judged by
        ' AreAllValid.
        SetmainButtonGroupState(eButtonGroup.PrintAndPost, True, Not AreAllValid(oProfile), False)
        ' Example: if everything is valid and both AllowUserToAutoSubmit and oProfile.AutoSubmit
        ' are true, the sub-button reads "Submit". If everything is valid but either flag is
        ' false, it reads "View proof". If any section is invalid, it reads "Print And post".
        If AreAllValid(oProfile) Then
            If AllowUserToAutoSubmit AndAlso oProfile.AutoSubmit Then
                btnMenuBar_PrintAndPostSub.Text = "Submit"
            Else
                btnMenuBar_PrintAndPostSub.Text = "View proof"
            End If
        Else
            btnMenuBar_PrintAndPostSub.Text = "Print And post"
        End If


    End Sub
    ''' <summary>
    ''' Edit Address Update Text
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Public Sub UpdateAddressButtonText(item As ifEditAddresses) Implements IEditAddressesHandler(Of ifEditAddresses).UpdateAddressButtonText
        UpdateMainButtonStatusAndImages(eButtonGroup.Addresses, item.Profile)
    End Sub

    ''' <summary>
    ''' Edit Document Update Text
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Public Sub UpdateDocumentButtonText(item As ifEditDocument) Implements IEditDocumentHandler(Of ifEditDocument).UpdateDocumentButtonText
        UpdateMainButtonStatusAndImages(eButtonGroup.Document, item.Profile)
    End Sub

    ''' <summary>
    ''' Envelope Preference Update Text
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Public Sub UpdatePrintAndPostButtonText(item As ifEnvelopePreference) Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference).UpdatePrintAndPostButtonText
        UpdateMainButtonStatusAndImages(eButtonGroup.PrintAndPost, item.Profile)
    End Sub

    ''' <summary>
    ''' Extract Address Update Text
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Public Sub UpdateAddressButtonText(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).UpdateAddressButtonText
        UpdateMainButtonStatusAndImages(eButtonGroup.Addresses, item.Profile)
    End Sub
    Public Sub UpdateAddressButtonText(item As ifPageIDOptions) Implements IPageIDOptionsHandler(Of ifPageIDOptions).UpdateAddressButtonText
        ' The page ID options panel refreshes the Addresses group, not the Document group.
        UpdateMainButtonStatusAndImages(eButtonGroup.Addresses, item.Profile)
    End Sub
    Public Sub UpdatePrintAndPostButtonText(item As ifPrintAndPost) Implements IPrintAndPostHandler(Of ifPrintAndPost).UpdatePrintAndPostButtonText
        ' This is the plain refresh path for the print and post panel, separate from the fuller
        ' UpdatePrintAndPostStatus above.
        UpdateMainButtonStatusAndImages(eButtonGroup.PrintAndPost, item.Profile)
    End Sub
    Public Sub UpdateDocumentButtonText(item As ifUploadDocument) Implements IUploadDocumentHandler(Of ifUploadDocument).UpdateDocumentButtonText
        UpdateMainButtonStatusAndImages(eButtonGroup.Document, item.Profile)
    End Sub
    Public Sub UpdateAddressButtonText(item As ifAddAddresses) Implements IAddAddressesHandler(Of ifAddAddresses).UpdateAddressButtonText
        UpdateMainButtonStatusAndImages(eButtonGroup.Addresses, item.Profile)
    End Sub

#End Region


#Region "Set Cursor"

    Public Sub SetCursor(Cursor As Cursor) Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference).SetCursor,
        IPrintAndPostHandler(Of ifPrintAndPost).SetCursor,
        IMailingOptionsHandler(Of ifMailingOptions).SetCursor
        ' Changes the cursor of the whole form, so a panel that sets a wait cursor must set it
        ' back itself.
        Me.Cursor = Cursor
    End Sub
#End Region
#Region "Select Panel"
    Public Sub SelectPanel(Panel As ePanelType) Implements IAddressesHandler(Of ifAddresses).SelectPanel,
        IDeleteDocumentItemHandler(Of ifDeleteLibraryItem).SelectPanel,
        IDocumentsHandler(Of ifDocuments).SelectPanel,
        IAddDocumentHandler(Of ifAddDocument).SelectPanel,
        IEditAddressesHandler(Of ifEditAddresses).SelectPanel,
        IEditDocumentHandler(Of ifEditDocument).SelectPanel,
        IExtractAddressesHandler(Of ifExtractAddresses).SelectPanel,
        IPrintAndPostHandler(Of ifPrintAndPost).SelectPanel
        ' Forwards the requested panel unchanged to LoadPanel.
        LoadPanel(Panel)
    End Sub
#End Region

#Region "SelectPanel"

    Private Sub IAddLibraryDocumentHandler_SelectPanel(Panel As ePanelType) Implements IAddLibraryDocumentHandler(Of ifAddLibraryDocument).SelectPanel, IAddLibraryInsertHandler(Of ifAddLibraryInsert).SelectPanel, IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope).SelectPanel, IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope).SelectPanel

        ' The Panel argument is ignored, so any of the four library panels asking to switch
        ' returns to the Documents panel.
        LoadPanel(ePanelType.Documents)
    End Sub

#End Region

#Region "Data Refresh Sub Add Address"
    Public Sub DataHasChanged() Implements Observer.iObserver.DataHasChanged
        ' The observer notification only recalculates the address count from current state; it
        ' does not replace oProfile.
        UpdateAddressCount()
    End Sub

#End Region

#Region "IAddAddressesView Implementation"

    ''' <summary>
    ''' Sets the profile for the Add Addresses view
    ''' </summary>
    ''' <param name="item">Add profile address container</param>
    ''' <remarks></remarks>
    Public Sub Save(item As ifAddAddresses) Implements IAddAddressesHandler(Of ifAddAddresses).Save
        ' Replaces the form's profile with the panel's copy and, unlike the library saves, does
        ' not recount anything.
        oProfile = item.Profile
    End Sub

    ''' <summary>
    ''' Loads the Add Addresses view with the current profile information
    ''' </summary>
    ''' <returns>Add profile address container</returns>
    Private Function IAddAddressesHandler_Load() As ifAddAddresses Implements IAddAddressesHandler(Of ifAddAddresses).Load
        ' A new container is built on each call, pairing the current oProfile with DataFileItem.
        Return New ifAddAddresses With {.Profile = oProfile, .DataItem = DataFileItem}
    End Function

    ''' <summary>
    ''' Executes the documents actions from the Add Addresses view
    ''' </summary>
    ''' <param name="item">Add profile address container</param>
    Public Sub PreviousPanel(item As ifAddAddresses) Implements IAddAddressesHandler(Of ifAddAddresses).PreviousPanel
        ' Back from Add Addresses goes to the Documents panel.
        LoadPanel(ePanelType.Documents)
    End Sub

    ''' <summary>
    ''' Executes the print and post actions from the Add Addresses view
    ''' </summary>
    ''' <param name="item">Add profile address container</param>
    Public Sub NextPanel(item As ifAddAddresses) Implements IAddAddressesHandler(Of ifAddAddresses).NextPanel
        ' Forward from Add Addresses goes straight to Print and Post.
        LoadPanel(ePanelType.PrintAndPost)
    End Sub

    ''' <summary>
    ''' Validate that the Save action can be completed and then return the updated profile
    ''' </summary>
    ''' <returns></returns>
    Public Function ValidateChange(item As ifAddAddresses) As ifAddAddresses Implements IAddAddressesHandler(Of ifAddAddresses).ValidateChange
        ' Returns the item unchanged, so Save receives the panel's own profile as is.
        Return item
    End Function

    ''' <summary>
    ''' Sets the profile and runs the default actions for an update address count event
    ''' </summary>
    ''' <param name="item">Add profile address container</param>
    Public Sub UpdateAddressCount(item As ifAddAddresses) Implements IAddAddressesHandler(Of ifAddAddresses).UpdateAddressCount
        ' The profile is assigned first so that the parameterless UpdateAddressCount works on the
        ' panel's data.
        oProfile = item.Profile
        UpdateAddressCount()
    End Sub

    ''' <summary>
    ''' Sets the profile, runs the default actions for a Regeneration event and returns the updated profile
    ''' </summary>
    ''' <param name="item">Add profile address container</param>
    ''' <returns></returns>
    Public Function RegenerateOutput(item As ifAddAddresses) As ifAddAddresses Implements IAddAddressesHandler(Of ifAddAddresses).RegenerateOutput
        oProfile = item.Profile
        ' ResetPDFOutput operates on the form's oProfile, which is why the panel's profile is
        ' assigned to it just before.
        ResetPDFOutput()
        ' Copies the form's profile back into the item, so the caller gets whatever state
        ' ResetPDFOutput left behind.
        item.Profile = oProfile
        Return item
    End Function

#End Region

#Region "IAddDocumentView Implementation"

    ''' <summary>
    ''' Loads the Add Document view with the current profile information
    ''' </summary>
    ''' <returns>Add profile document container</returns>
    Private Function IAddDocumentHandler_Load() As ifAddDocument Implements IAddDocumentHandler(Of ifAddDocument).Load
        ' Along with the profile, the Add Document panel receives the ClosedFaceEnvelopes list.
        Return New ifAddDocument() With {.Profile = oProfile, .CustomEnvelopeList = ClosedFaceEnvelopes}
    End Function

    ''' <summary>
    ''' Executes the document actions from the Add Document view
    ''' </summary>
    ''' <param name="item">Add profile document container</param>
    Private Sub IAddDocumentHandler_PreviousPanel(item As ifAddDocument) Implements IAddDocumentHandler(Of ifAddDocument).PreviousPanel
        ' Back from Add Document returns to the Documents panel.
        LoadPanel(ePanelType.Documents)
    End Sub

    Private Sub IAddDocumentHandler_SelectPanelWithList(Panel As ePanelType, ItemList As List(Of String)) Implements IAddDocumentHandler(Of ifAddDocument).SelectPanelWithList
        ' The list is stored in the field matching the target panel before LoadPanel runs, because
        ' that panel's Load reads it back from the field. Panel types not named here, including
        ' the outer envelope panel, store no list.
        Select Case Panel
            Case ePanelType.AddLibraryDocument : oCurrentDocumentList = ItemList
            Case ePanelType.AddLibraryInsert : oCurrentInsertList = ItemList
            Case ePanelType.AddLibraryReplyEnvelope : oCurrentReplyEnvelopeList = ItemList
        End Select
        ' Loads the panel even when no list was stored for it.
        LoadPanel(Panel)
    End Sub

#End Region

#Region "IAddLibraryDocumentView Implementation"

    ''' <summary>
    ''' Save the document or document version to profile
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Public Sub Save(item As ifAddLibraryDocument) Implements IAddLibraryDocumentHandler(Of ifAddLibraryDocument).Save
        ' The document count is refreshed after assigning the profile, so it counts the newly
        ' saved items.
        oProfile = item.Profile
        UpdateDocumentCount()
    End Sub

    ''' <summary>
    ''' Load the Documents
    ''' </summary>
    ''' <returns></returns>
    Private Function IAddLibraryDocumentHandler_Load() As ifAddLibraryDocument Implements IAddLibraryDocumentHandler(Of ifAddLibraryDocument).Load
        ' LibraryList is whatever oCurrentDocumentList holds at this moment, normally the list
        ' stored by SelectPanelWithList when this panel was opened.
        Dim t As New ifAddLibraryDocument
        With t
            .Profile = oProfile
            .LibraryList = oCurrentDocumentList
        End With
        Return t
    End Function

    ''' <summary>
    ''' Go Back to Documents
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Public Sub PreviousPanel(item As ifAddLibraryDocument) Implements IAddLibraryDocumentHandler(Of ifAddLibraryDocument).PreviousPanel
        ' Back from a library panel returns to Add Document rather than Documents.
        LoadPanel(ePanelType.AddDocument)
    End Sub

    ''' <summary>
    ''' ValidateChange called before the Save action is executed.
    ''' </summary>
    ''' <returns></returns>
    Public Function ValidateChange(item As ifAddLibraryDocument) As ifAddLibraryDocument Implements IAddLibraryDocumentHandler(Of ifAddLibraryDocument).ValidateChange
        ' Accepts the item as passed.
        Return item
    End Function


#End Region
#Region "IAdd Library Insert View Implementation"
    Public Sub Save(item As ifAddLibraryInsert) Implements IAddLibraryInsertHandler(Of ifAddLibraryInsert).Save
        ' Same save pattern as the library document panel: take the profile, then recount
        ' documents.
        oProfile = item.Profile
        UpdateDocumentCount()
    End Sub

    ''' <summary>
    ''' Returns the insert list stored when the insert panel was selected.
    ''' </summary>
    Private Function IAddLibraryInsertHandler_Load() As ifAddLibraryInsert Implements IAddLibraryInsertHandler(Of ifAddLibraryInsert).Load
        Dim t As New ifAddLibraryInsert
        With t
            .Profile = oProfile
            .LibraryList = oCurrentInsertList
        End With
        Return t
    End Function

    ''' <summary>
    ''' Back from the insert panel returns to Add Document.
    ''' </summary>
    Public Sub PreviousPanel(item As ifAddLibraryInsert) Implements IAddLibraryInsertHandler(Of ifAddLibraryInsert).PreviousPanel
        LoadPanel(ePanelType.AddDocument)
    End Sub

    ''' <summary>
    ''' Accepts the item as passed.
    ''' </summary>
    Public Function ValidateChange(item As ifAddLibraryInsert) As ifAddLibraryInsert Implements IAddLibraryInsertHandler(Of ifAddLibraryInsert).ValidateChange
        Return item
    End Function

#End Region


    ''' <summary>
    ''' Saving an outer envelope also recounts documents after assigning the profile.
    ''' </summary>
    Public Sub Save(item As ifAddLibraryOuterEnvelope) Implements IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope).Save
        oProfile = item.Profile
        UpdateDocumentCount()
    End Sub

End Class
