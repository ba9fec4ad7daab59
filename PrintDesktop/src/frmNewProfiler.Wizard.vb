Imports System.ComponentModel
Imports DalbeRex
Imports DrariRia

''' <summary>
''' The wizard's window: its start on a printed file, the panel hosting, the mailing bar, the
''' preview of the printed PDF, the error panel and the pop-ups.
''' </summary>
Partial Public Class frmNewProfiler

#Region "Construction"

    'The printed PDF shown in the preview
    Private oPreviewDoc As WebSupergoo.ABCpdf12.Doc
    Private ReadOnly oPreviewImaging As New DrariRia.Imaging

    'The mailing-bar group whose panel is shown
    Private eSelectedGroup As eButtonGroup

    ''' <summary>
    ''' Opens the wizard on the data-file item sDataFileItemKey, whose printed PDF is sPDFFile (the
    ''' key and file DirWatcher.ProcessFile hands over). apiCache is the web-service cache the
    ''' panels read the service's lists through.
    ''' </summary>
    Public Sub New(sDataFileItemKey As String, sPDFFile As String, apiCache As DrariRia.WebserviceCache)
        InitializeComponent()

        Me.sDataFileItemKey = sDataFileItemKey
        sCurrentPDFFile = sPDFFile
        Me.apiCache = apiCache

        ' sDefaultFieldName must be set before AssignHelpText.
        oHelpTextClass = New DrariRia.HelpText
        sDefaultFieldName = "Help"
        AssignHelpText()

        ' The designer leaves the Clear button outside any container.
        spErrorPanel.Controls.Add(btnClearError)
        btnClearError.BringToFront()
        iMaxErrorLines = 8
        ' The error panel shows only while there is an error. Hidden rather than slid shut: under
        ' Mono a window's late size messages can open a shut panel again.
        spErrorPanel.Visible = False
        pnlOptions.Dock = DockStyle.Fill

        ' The please-wait overlay covers the whole window when shown.
        pnlMain.Controls.Add(pnlOpacity)
        pnlOpacity.Visible = False

        oTooltip = New ToolTip
        oDefaultMailingOptions = New DrariRia.DefaultMailingOptions
        oProfile = NewBlankProfile()
        sCurrentProfileName = DrariRia.Globals.BlankProfileIdentifier
        enableMaintenanceShutdownLogic = True
        iCurrentPage = 1
    End Sub

    ''' <summary>
    ''' The wizard's data-file item, looked up by its key; Nothing when it is gone.
    ''' </summary>
    Private ReadOnly Property DataFileItem As DrariRia.DataFile.Item
        Get
            Return DrariRia.Globals.JobsDataFile.FindItemByKey(sDataFileItemKey)
        End Get
    End Property

    ''' <summary>
    ''' The service's closed-face envelopes, read on first use.
    ''' </summary>
    Private ReadOnly Property ClosedFaceEnvelopes As DrariRia.ClosedFaceEnvelopes
        Get
            If oClosedFaceEnvelopes Is Nothing Then
                oClosedFaceEnvelopes = DrariRia.Globals.ClosedFaceEnvelopes
                If oClosedFaceEnvelopes IsNot Nothing AndAlso oClosedFaceEnvelopes.Envelopes.Count = 0 Then oClosedFaceEnvelopes.Refresh()
            End If
            Return oClosedFaceEnvelopes
        End Get
    End Property

#End Region

#Region "Form lifecycle"

    Private Sub frmNewProfiler_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim oSettings As UserSettings = DrariRia.Globals.GlobalUserSettings
        Me.Bounds = oSettings.EnsureVisible(New Rectangle(oSettings.NewProfilerLocation, oSettings.ScreenAdjustedNewProfilerSize()))
        ' The window holds the whole layout, scaled to the font (a font that measures larger than
        ' the designer's makes it taller).
        Me.PerformAutoScale()
        Me.ClientSize = New Size(Math.Max(Me.ClientSize.Width, pnlMain.Width), Math.Max(Me.ClientSize.Height, pnlMain.Height))

        Config.ApplyStyle(Me, True)
        DrariRia.Globals.ApplyFont(pnlMain, 0, True)

        pbMainLogo.Image = My.Resources.Print2Post_Banner
        pbErrorNotification.Image = My.Resources.ErrorNotificationLogo
        pbErrorNotification.Visible = False
        Panel2.AutoScroll = True

        Dim oItem As DrariRia.DataFile.Item = DataFileItem
        Dim sDocumentName As String = If(oItem Is Nothing, IO.Path.GetFileName(sCurrentPDFFile), oItem.DocumentName)
        Me.Text = String.Format("{0} - {1}", My.MySettings.Default.ProductName, sDocumentName)
        lblStatus.Text = sDocumentName

        bUIEvents = False
        tbScale.Value = Math.Max(tbScale.Minimum, Math.Min(tbScale.Maximum, oSettings.PreviewScale))
        bUIEvents = True

        LoadPreview()
    End Sub

    Private Sub frmNewProfiler_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        bShown = True
        ' The help panel slides over the preview's zoom; it starts shut and F1 opens it.
        spHelpPanel.InvokeSlide()
        ' The mailing starts from the default profile of the options, while it exists.
        Dim sDefaultProfile As String = DrariRia.Globals.GlobalUserSettings.DefaultProfile
        DrariRia.Globals.Profiles.ReadDirectory()
        If DrariRia.Globals.Profiles.ContainsKey(sDefaultProfile) Then IMailingOptionsHandler_ChangeProfile(New ifMailingOptions With {.Profilename = sDefaultProfile})
        RefreshMailingBar()
        LoadPanel(ePanelType.MailingOptions)
    End Sub

    ''' <summary>
    ''' The shown panel closes first, which saves it. Unless the wizard finished, closing it cancels
    ''' the mailing.
    ''' </summary>
    Private Sub frmNewProfiler_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If bClosed Then Exit Sub
        bClosed = True
        ClosePanel()
        DrariRia.Globals.GlobalUserSettings.Save()
        If oPreviewDoc IsNot Nothing Then oPreviewDoc.Dispose()
        oPreviewImaging.Dispose()
        If Not bFinished Then RaiseEvent Cancel(Me, New CancelEventArgs)
    End Sub

    ''' <summary>
    ''' Keeps the window's size and place (while it is neither minimised nor maximised); saved as it
    ''' closes.
    ''' </summary>
    Private Sub frmNewProfiler_Resize(sender As Object, e As EventArgs) Handles Me.Resize, Me.Move
        If pnlOpacity.Visible Then pnlOpacity.Bounds = pnlMain.ClientRectangle
        If Not bShown OrElse Me.WindowState <> FormWindowState.Normal Then Exit Sub
        DrariRia.Globals.GlobalUserSettings.NewProfilerSize = Me.Size
        DrariRia.Globals.GlobalUserSettings.NewProfilerLocation = Me.Location
    End Sub

    ''' <summary>
    ''' Called by each panel once it shows its data.
    ''' </summary>
    Public Sub FormLoaded(thisform As Form) Implements IAddAddressesHandler(Of ifAddAddresses).FormLoaded,
        IAddDocumentHandler(Of ifAddDocument).FormLoaded,
        IAddLibraryDocumentHandler(Of ifAddLibraryDocument).FormLoaded,
        IAddLibraryInsertHandler(Of ifAddLibraryInsert).FormLoaded,
        IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope).FormLoaded,
        IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope).FormLoaded,
        IAddressesHandler(Of ifAddresses).FormLoaded,
        IDeleteDocumentItemHandler(Of ifDeleteLibraryItem).FormLoaded,
        IDocumentsHandler(Of ifDocuments).FormLoaded,
        IEditAddressesHandler(Of ifEditAddresses).FormLoaded,
        IEditDocumentHandler(Of ifEditDocument).FormLoaded,
        IEnvelopePreferenceHandler(Of ifEnvelopePreference).FormLoaded,
        IExtractAddressesHandler(Of ifExtractAddresses).FormLoaded,
        IMailingOptionsHandler(Of ifMailingOptions).FormLoaded,
        IPageIDOptionsHandler(Of ifPageIDOptions).FormLoaded,
        IPrintAndPostHandler(Of ifPrintAndPost).FormLoaded,
        ISyratoHandler(Of ifSyrato).FormLoaded,
        IUploadDocumentHandler(Of ifUploadDocument).FormLoaded
        oLoadedPanel = thisform
        Me.Cursor = Cursors.Default
        HidePleaseWait()
    End Sub

    ''' <summary>
    ''' While the service is in maintenance the wizard cannot go on: the user is told once, and the
    ''' wizard closes, which cancels the mailing.
    ''' </summary>
    Private Sub MaintenanceModeShutdown(panelIdentifier As String)
        If bClosed Then Exit Sub
        If Not maintenanceModeMessageDisplayed Then
            maintenanceModeMessageDisplayed = True
            DrariRia.Globals.LogFile.WriteCsv(String.Empty, "frmNewProfiler.MaintenanceModeShutdown", "Maintenance mode reported by " & panelIdentifier)
            DrariRia.Globals.ShowPrompt("OK", "", "The mailing service is undergoing maintenance, so this mailing cannot be created at the moment. Please print your document again later.", "Maintenance", IconType.Warning)
        End If
        Me.Close()
    End Sub

#End Region

#Region "Panels"

    ''' <summary>
    ''' Shows the panel in pnlOptions. The current panel closes first, and its Closing saves it.
    ''' </summary>
    Private Sub LoadPanel(Panel As ePanelType)
        Dim oPanel As Form = CreatePanel(Panel)
        ClosePanel()

        oPanel.TopLevel = False
        oPanel.FormBorderStyle = FormBorderStyle.None
        ' Scaled to the font before it is laid out, so that it fills pnlOptions at its final size.
        oPanel.PerformAutoScale()
        oPanel.Dock = DockStyle.Fill
        pnlOptions.Controls.Add(oPanel)
        oCurrentForm = oPanel
        eSelectedGroup = GetPanelGroup(Panel)
        For Each eGroup As eButtonGroup In [Enum].GetValues(GetType(eButtonGroup))
            SetSelected(eGroup, eGroup = eSelectedGroup)
        Next
        oPanel.Show()
        ' Mono scales the form as it loads, after it was docked: dock it again at its final scale.
        pnlOptions.PerformLayout()
    End Sub

    Private Sub ClosePanel()
        If oCurrentForm Is Nothing Then Exit Sub
        Dim oPanel As Form = oCurrentForm
        oCurrentForm = Nothing
        oLoadedPanel = Nothing
        oPanel.Close()
        pnlOptions.Controls.Remove(oPanel)
        oPanel.Dispose()
    End Sub

    ''' <summary>
    ''' A new panel form, kept in its field.
    ''' </summary>
    Private Function CreatePanel(Panel As ePanelType) As Form
        Select Case Panel
            Case ePanelType.MailingOptions : oMailingOptions = New frmMailingOptions(Me) : Return oMailingOptions
            Case ePanelType.Documents : oDocuments = New frmDocuments(Me) : Return oDocuments
            Case ePanelType.AddDocument : oAddDocument = New frmAddDocument(Me) : Return oAddDocument
            Case ePanelType.AddLibraryDocument : oAddLibraryDocument = New frmAddLibraryDocument(Me) : Return oAddLibraryDocument
            Case ePanelType.AddLibraryInsert : oAddLibraryInsert = New frmAddLibraryInsert(Me) : Return oAddLibraryInsert
            Case ePanelType.AddLibraryReplyEnvelope : oAddLibraryReplyEnvelope = New frmAddLibraryReplyEnvelope(Me) : Return oAddLibraryReplyEnvelope
            Case ePanelType.AddLibraryOuterEnvelope : oAddLibraryOuterEnvelope = New frmAddLibraryOuterEnvelope(Me) : Return oAddLibraryOuterEnvelope
            Case ePanelType.UploadDocument : oUploadDocument = New frmUploadDocument(Me) : Return oUploadDocument
            Case ePanelType.EditDocument : oEditDocument = New frmEditDocument(Me) : Return oEditDocument
            Case ePanelType.DeleteLibraryItem : oDeleteLibraryItem = New frmDeleteLibraryItem(Me) : Return oDeleteLibraryItem
            Case ePanelType.Addresses : oAddresses = New frmAddresses(Me) : Return oAddresses
            Case ePanelType.ExtractAddresses : oExtractAddresses = New frmExtractAddresses(Me) : Return oExtractAddresses
            Case ePanelType.PageIDOptions : oPageIDOptions = New frmPageIDOptions(Me) : Return oPageIDOptions
            Case ePanelType.AddAddresses : oAddAddresses = New frmAddAddresses(Me) : Return oAddAddresses
            Case ePanelType.EditAddresses : oEditAddresses = New frmEditAddresses(Me) : Return oEditAddresses
            Case ePanelType.PrintAndPost : oPrintAndPost = New frmPrintAndPost(Me) : Return oPrintAndPost
            Case ePanelType.EnvelopePreference : oEnvelopePreference = New frmEnvelopePreference(Me) : Return oEnvelopePreference
            Case Else : oSyrato = New frmSyrato(Me) : Return oSyrato
        End Select
    End Function

    ''' <summary>
    ''' The mailing-bar group a panel belongs to; ePanelType lists the panels in the bar's order.
    ''' </summary>
    Private Shared Function GetPanelGroup(Panel As ePanelType) As eButtonGroup
        If Panel >= ePanelType.PrintAndPost Then Return eButtonGroup.PrintAndPost
        If Panel >= ePanelType.Addresses Then Return eButtonGroup.Addresses
        If Panel >= ePanelType.Documents Then Return eButtonGroup.Document
        Return eButtonGroup.MailingOptions
    End Function

#End Region

#Region "Mailing bar"

    Private Function MainButton(Group As eButtonGroup) As ImageButtonWithStatus
        Select Case Group
            Case eButtonGroup.MailingOptions : Return btnMenuBar_MailingOptionsMain
            Case eButtonGroup.Document : Return btnMenuBar_DocumentsMain
            Case eButtonGroup.Addresses : Return btnMenuBar_AddressesMain
            Case Else : Return btnMenuBar_PrintAndPostMain
        End Select
    End Function

    Private Function SubButton(Group As eButtonGroup) As HoverButton
        Select Case Group
            Case eButtonGroup.MailingOptions : Return btnMenuBar_MailingOptionsSub
            Case eButtonGroup.Document : Return btnMenuBar_DocumentsSub
            Case eButtonGroup.Addresses : Return btnMenuBar_AddressesSub
            Case Else : Return btnMenuBar_PrintAndPostSub
        End Select
    End Function

    Private Function GetButtonGroup(oButton As Control) As eButtonGroup
        For Each eGroup As eButtonGroup In [Enum].GetValues(GetType(eButtonGroup))
            If oButton Is MainButton(eGroup) OrElse oButton Is SubButton(eGroup) Then Return eGroup
        Next
        Return eButtonGroup.MailingOptions
    End Function

    ''' <summary>
    ''' The group's pair of buttons: enabled, a second alert badge when another step still needs
    ''' attention, and highlighted when selected (the shown panel's group always is).
    ''' </summary>
    Private Sub SetmainButtonGroupState(Group As eButtonGroup, bEnabled As Boolean, bAlert As Boolean, bSelected As Boolean)
        MainButton(Group).Enabled = bEnabled
        SubButton(Group).Enabled = bEnabled
        MainButton(Group).SecondStatusImageStatus = ImageButtonWithStatus.StatusEnum.Alert
        MainButton(Group).DisplaySecondStatusImage = bAlert
        SetSelected(Group, bSelected OrElse (oCurrentForm IsNot Nothing AndAlso Group = eSelectedGroup))
    End Sub

    Private Sub SetSelected(Group As eButtonGroup, bSelected As Boolean)
        MainButton(Group).AlwaysSelected = bSelected
        SubButton(Group).AlwaysSelected = bSelected
    End Sub

    ''' <summary>
    ''' Recomputes one group of the mailing bar from the profile: caption, badge, background and the
    ''' sub-button's caption. The print-and-post group is UpdatePrintAndPostStatus's.
    ''' </summary>
    Private Sub UpdateMainButtonStatusAndImages(Group As eButtonGroup, Profile As DrariRia.clsProfile)
        If Group = eButtonGroup.PrintAndPost Then
            UpdatePrintAndPostStatus(New ifPrintAndPost With {.Profile = Profile})
        Else
            Dim oMain As ImageButtonWithStatus = MainButton(Group)
            Select Case Group
                Case eButtonGroup.MailingOptions
                    oMain.Text = String.Format("{0}{1}{2}, {3}", GetProductName(Profile.Product).ToUpper, vbCrLf, If(Profile.PrintCompany_PrintMono, "MONO", "COLOUR"), If(Profile.PrintCompany_PrintDuplex, "DUPLEX", "SIMPLEX"))
                    oMain.Status = ImageButtonWithStatus.StatusEnum.Ok
                Case eButtonGroup.Document
                    Dim iDocuments As Integer = GetDocumentCount(Profile)
                    oMain.Text = String.Format("{0} DOCUMENT{1}", iDocuments, If(iDocuments = 1, "", "S"))
                    oMain.Status = If(bInvalidPDF, ImageButtonWithStatus.StatusEnum.Alert, ImageButtonWithStatus.StatusEnum.Ok)
                Case eButtonGroup.Addresses
                    Dim iAddresses As Integer = Profile.oAddresses.Count
                    oMain.Text = String.Format("{0} ADDRESS{1}", iAddresses, If(iAddresses = 1, "", "ES"))
                    oMain.Status = If(iAddresses > 0, ImageButtonWithStatus.StatusEnum.Ok, ImageButtonWithStatus.StatusEnum.Alert)
                    SubButton(Group).Text = If(iAddresses > 0, "Edit addresses", "Add addresses")
            End Select
            SetmainButtonGroupState(Group, True, False, False)
            ' Whether the mailing can go depends on every step.
            UpdatePrintAndPostStatus(New ifPrintAndPost With {.Profile = Profile})
        End If
        SetMailingBarImages(Group, Profile)
    End Sub

    ''' <summary>
    ''' As UpdateMainButtonStatusAndImages, for a change made on the mailing-options panel, which can
    ''' touch any group. The chosen profile names the mailing-options sub-button.
    ''' </summary>
    Private Sub UpdateMainButtonStatusAndImagesFromMailingOptionsPanel(Group As eButtonGroup, Profile As DrariRia.clsProfile)
        UpdateMainButtonStatusAndImages(Group, Profile)
        If Group = eButtonGroup.MailingOptions Then
            oTooltip.SetToolTip(btnMenuBar_MailingOptionsMain, sCurrentProfileName)
            btnMenuBar_MailingOptionsSub.Text = If(sCurrentProfileName = DrariRia.Globals.BlankProfileIdentifier OrElse sCurrentProfileName = "", "Mailing options", sCurrentProfileName)
        End If
    End Sub

    ''' <summary>
    ''' The bar's background for the brand and for mono or colour printing.
    ''' </summary>
    Private Sub SetMailingBarImages(Group As eButtonGroup, Profile As DrariRia.clsProfile)
        Dim oImage As Bitmap
        Select Case Group
            Case eButtonGroup.MailingOptions : oImage = If(DrariRia.Globals.IsSelveTor, My.Resources.RM_MailingBarMailingOptions, If(Profile.PrintCompany_PrintMono, My.Resources.MonoMailingBarMailingOptions, My.Resources.MailingBarMailingOptions))
            Case eButtonGroup.Document : oImage = If(DrariRia.Globals.IsSelveTor, My.Resources.RM_MailingBarDocuments, If(Profile.PrintCompany_PrintMono, My.Resources.MonoMailingBarDocuments, My.Resources.MailingBarDocuments))
            Case eButtonGroup.Addresses : oImage = If(DrariRia.Globals.IsSelveTor, My.Resources.RM_MailingBarAddresses, If(Profile.PrintCompany_PrintMono, My.Resources.MonoMailingBarAddresses, My.Resources.MailingBarAddresses))
            Case Else : oImage = If(DrariRia.Globals.IsSelveTor, My.Resources.RM_MailingBarPrintAndPost, If(Profile.PrintCompany_PrintMono, My.Resources.MonoMailingBarPrintAndPost, My.Resources.MailingBarPrintAndPost))
        End Select
        MainButton(Group).BackgroundImg = oImage
    End Sub

    ''' <summary>
    ''' All four groups from the current profile.
    ''' </summary>
    Private Sub RefreshMailingBar()
        For Each eGroup As eButtonGroup In [Enum].GetValues(GetType(eButtonGroup))
            UpdateMainButtonStatusAndImagesFromMailingOptionsPanel(eGroup, oProfile)
        Next
    End Sub

    ''' <summary>
    ''' What a group's buttons open: the group's first panel, or for the print-and-post sub-button
    ''' reading "View proof" or "Submit", the proof.
    ''' </summary>
    Private Sub OpenMailingBarGroup(Group As eButtonGroup, oButton As Control)
        Select Case Group
            Case eButtonGroup.MailingOptions : LoadPanel(ePanelType.MailingOptions)
            Case eButtonGroup.Document : LoadPanel(ePanelType.Documents)
            Case eButtonGroup.Addresses : LoadPanel(ePanelType.Addresses)
            Case Else
                If oButton Is btnMenuBar_PrintAndPostSub AndAlso btnMenuBar_PrintAndPostSub.Text <> "Print And post" Then
                    CType(Me, IPrintAndPostHandler(Of ifPrintAndPost)).GenerateProof(New ifPrintAndPost With {.Profile = oProfile})
                Else
                    LoadPanel(ePanelType.PrintAndPost)
                End If
        End Select
    End Sub

    Private Sub btnMenuBar_Click(sender As Object, e As EventArgs) Handles btnMenuBar_MailingOptionsMain.Click, btnMenuBar_MailingOptionsSub.Click,
        btnMenuBar_DocumentsMain.Click, btnMenuBar_DocumentsSub.Click, btnMenuBar_AddressesMain.Click, btnMenuBar_AddressesSub.Click,
        btnMenuBar_PrintAndPostMain.Click, btnMenuBar_PrintAndPostSub.Click
        OpenMailingBarGroup(GetButtonGroup(CType(sender, Control)), CType(sender, Control))
    End Sub

    Private Sub btnMenuBar_KeyDown(sender As Object, e As KeyEventArgs) Handles btnMenuBar_MailingOptionsMain.KeyDown, btnMenuBar_MailingOptionsSub.KeyDown,
        btnMenuBar_DocumentsMain.KeyDown, btnMenuBar_DocumentsSub.KeyDown, btnMenuBar_AddressesMain.KeyDown, btnMenuBar_AddressesSub.KeyDown,
        btnMenuBar_PrintAndPostMain.KeyDown, btnMenuBar_PrintAndPostSub.KeyDown
        If e.KeyCode = Keys.Enter Then OpenMailingBarGroup(GetButtonGroup(CType(sender, Control)), CType(sender, Control))
    End Sub

    ''' <summary>
    ''' The pop-ups hand the focus back to the bar's button that had it.
    ''' </summary>
    Private Sub btnMenuBar_GotFocus(sender As Object, e As EventArgs) Handles btnMenuBar_MailingOptionsMain.GotFocus, btnMenuBar_MailingOptionsSub.GotFocus,
        btnMenuBar_DocumentsMain.GotFocus, btnMenuBar_DocumentsSub.GotFocus, btnMenuBar_AddressesMain.GotFocus, btnMenuBar_AddressesSub.GotFocus,
        btnMenuBar_PrintAndPostMain.GotFocus, btnMenuBar_PrintAndPostSub.GotFocus
        oMainMenuControlWithFocus = CType(sender, Control)
    End Sub

    ''' <summary>
    ''' The logo opens the website, as frmAbout's link does.
    ''' </summary>
    Private Sub pbMainLogo_Click(sender As Object, e As EventArgs) Handles pbMainLogo.Click
        frmAbout.OpenLink(My.MySettings.Default.WebsiteURL)
    End Sub

#End Region

#Region "Profile"

    ''' <summary>
    ''' A profile with the account's default product and print options, and the printed PDF's page
    ''' count.
    ''' </summary>
    Private Function NewBlankProfile() As DrariRia.clsProfile
        Return New DrariRia.clsProfile With {
            .Product = oDefaultMailingOptions.Product,
            .PrintCompany_PrintMono = oDefaultMailingOptions.PrintMono,
            .PrintCompany_PrintDuplex = oDefaultMailingOptions.PrintDuplex,
            .PDFPageCount = If(oProfile Is Nothing, 0, oProfile.PDFPageCount)}
    End Function

    ''' <summary>
    ''' The product's name as the panels show it, e.g. "A4 letter".
    ''' </summary>
    Friend Shared Function GetProductName(eProduct As DrariRia.clsProfile.eProduct) As String
        Select Case eProduct
            Case DrariRia.clsProfile.eProduct.A4Letter : Return "A4 letter"
            Case Else : Return eProduct.ToString
        End Select
    End Function

    ''' <summary>
    ''' The printed document, the added documents and inserts, and the reply and closed-face
    ''' envelopes.
    ''' </summary>
    Private Shared Function GetDocumentCount(Profile As DrariRia.clsProfile) As Integer
        Return 1 + Profile.AddedDocuments.Count + Profile.PrintComanyInsertList.Count +
            If(Profile.ReplyEnvelope.EnvelopeName = "", 0, 1) + If(Profile.CFE Is Nothing, 0, 1)
    End Function

#End Region

#Region "Error panel"

    ''' <summary>
    ''' Shows the error in the error panel (at most iMaxErrorLines lines) with the notification icon,
    ''' opening the panel when bShowPanel is set and writing it to the log when bLog is set.
    ''' </summary>
    Private Sub SetFormattedErrorMessage(Header As String, Message As String, bShowPanel As Boolean, bLog As Boolean)
        sLastErrorHeader = Header
        sLastErrorMessage = Message
        Dim sLines As String() = If(Message, "").Replace(vbCrLf, vbLf).Split(CChar(vbLf))
        spErrorPanel.HTMLLabel.Text = String.Format("<b>{0}</b><br>{1}", Header, String.Join("<br>", sLines.Take(iMaxErrorLines)))
        pbErrorNotification.Visible = True
        oTooltip.SetToolTip(pbErrorNotification, Header)
        If bShowPanel Then
            spErrorPanel.Visible = True
            spErrorPanel.IsCollapsed = False
            spErrorPanel.BringToFront()
        End If
        If bLog Then DrariRia.Globals.LogFile.WriteCsv(String.Empty, "frmNewProfiler.SetFormattedErrorMessage", Header & ": " & Message)
    End Sub

    Private Sub btnClearError_Click(sender As Object, e As EventArgs) Handles btnClearError.Click
        sLastErrorHeader = ""
        sLastErrorMessage = ""
        spErrorPanel.HTMLLabel.Text = ""
        spErrorPanel.Visible = False
        pbErrorNotification.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the error panel again on the last error.
    ''' </summary>
    Private Sub pbErrorNotification_Click(sender As Object, e As EventArgs) Handles pbErrorNotification.Click
        SetFormattedErrorMessage(sLastErrorHeader, sLastErrorMessage, True, False)
    End Sub

    Private Sub pbErrorNotification_MouseEnter(sender As Object, e As EventArgs) Handles pbErrorNotification.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub pbErrorNotification_MouseLeave(sender As Object, e As EventArgs) Handles pbErrorNotification.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Pop-ups and overlay"

    ''' <summary>
    ''' Shows a hint of the extraction panels: the address pop-up (draw a box around the address)
    ''' at most AddressPopupTimesToShow times, the page-ID pop-up (how many sides each recipient
    ''' has) at most PageIDPopupTimesToShow times.
    ''' </summary>
    Private Sub ShowPopup(oPopup As Panel)
        With DrariRia.Globals.GlobalUserSettings
            If oPopup Is pnlAddressPopup Then
                If .AddressPopupTimesShown >= .AddressPopupTimesToShow Then Exit Sub
                .AddressPopupTimesShown += 1
                bShowAddressPopup = True
            Else
                If .PageIDPopupTimesShown >= .PageIDPopupTimesToShow Then Exit Sub
                .PageIDPopupTimesShown += 1
                bShowPageIDPopup = True
            End If
            .Save()
        End With
        oPopup.Visible = True
        oPopup.BringToFront()
    End Sub

    ''' <summary>
    ''' Close hides the pop-up; "Do not show again" also uses up its showings.
    ''' </summary>
    Private Sub btnPopupClose_Click(sender As Object, e As EventArgs) Handles btnPopupClose.Click, btnPopupDoNotShowAgain.Click, btnPageIDPopupClose.Click, btnPageIDPopupDoNotShowAgain.Click
        With DrariRia.Globals.GlobalUserSettings
            If sender Is btnPopupDoNotShowAgain Then .AddressPopupTimesShown = .AddressPopupTimesToShow
            If sender Is btnPageIDPopupDoNotShowAgain Then .PageIDPopupTimesShown = .PageIDPopupTimesToShow
            .Save()
        End With
        If sender Is btnPopupClose OrElse sender Is btnPopupDoNotShowAgain Then
            bShowAddressPopup = False
            pnlAddressPopup.Visible = False
        Else
            bShowPageIDPopup = False
            pnlPageIDPopup.Visible = False
        End If
        RestoreMailingBarFocus()
    End Sub

    Private Sub RestoreMailingBarFocus()
        If oMainMenuControlWithFocus IsNot Nothing AndAlso Not oMainMenuControlWithFocus.IsDisposed Then oMainMenuControlWithFocus.Focus()
    End Sub

    ''' <summary>
    ''' Covers the window with the please-wait message while a long step runs.
    ''' </summary>
    Private Sub ShowPleaseWait(sMessage As String)
        lblOverlayPleaseWait.Text = sMessage
        MainStatus.Style = ProgressBarStyle.Marquee
        pnlOpacity.Bounds = pnlMain.ClientRectangle
        pnlOverlayStatus.Location = New Point((pnlOpacity.Width - pnlOverlayStatus.Width) \ 2, (pnlOpacity.Height - pnlOverlayStatus.Height) \ 2)
        pnlOpacity.Visible = True
        pnlOpacity.BringToFront()
        Me.Cursor = Cursors.WaitCursor
        pnlOpacity.Refresh()
    End Sub

    Private Sub HidePleaseWait()
        pnlOpacity.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Preview"

    ''' <summary>
    ''' Reads the printed PDF and shows its first page. A PDF that cannot be read is reported in the
    ''' error panel.
    ''' </summary>
    Private Sub LoadPreview()
        Try
            oPreviewDoc = New WebSupergoo.ABCpdf12.Doc
            oPreviewDoc.Read(sCurrentPDFFile)
            oProfile.PDFPageCount = oPreviewDoc.PageCount
            bInvalidPDF = False
        Catch ex As Exception
            bInvalidPDF = True
            oPreviewDoc = Nothing
            SetFormattedErrorMessage("Unable to read the printed document", ex.Message, True, True)
        End Try
        ShowPreviewPage(1)
    End Sub

    Private ReadOnly Property PreviewPageCount As Integer
        Get
            Return If(oPreviewDoc Is Nothing, 0, oPreviewDoc.PageCount)
        End Get
    End Property

    ''' <summary>
    ''' Shows the page (kept within the document) at the zoom of tbScale.
    ''' </summary>
    Private Sub ShowPreviewPage(iPage As Integer)
        If PreviewPageCount = 0 Then
            txtCurrentPage.Text = ""
            Exit Sub
        End If
        iCurrentPage = Math.Max(1, Math.Min(iPage, PreviewPageCount))
        txtCurrentPage.Text = String.Format("{0} of {1}", iCurrentPage, PreviewPageCount)
        Dim iDpi As Integer = Math.Max(1, DrariRia.Globals.GlobalUserSettings.Display_DPI * tbScale.Value \ 100)
        Dim oOldImage As Image = imageBox.Image
        imageBox.Image = oPreviewImaging.ConvertPageToBitmap(oPreviewDoc, iCurrentPage, iDpi)
        If oOldImage IsNot Nothing Then oOldImage.Dispose()
        If bAddressDrawingEnabled Then ShowAddressLinesOfPageShown()
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreviewFirst.Click, btnPreviewPrevious.Click, btnPreviewNext.Click, btnPreviewLast.Click
        MovePreview(sender)
    End Sub

    Private Sub btnPreview_KeyDown(sender As Object, e As KeyEventArgs) Handles btnPreviewFirst.KeyDown, btnPreviewPrevious.KeyDown, btnPreviewNext.KeyDown, btnPreviewLast.KeyDown
        If e.KeyCode = Keys.Enter Then MovePreview(sender)
    End Sub

    Private Sub MovePreview(oButton As Object)
        If oButton Is btnPreviewFirst Then
            ShowPreviewPage(1)
        ElseIf oButton Is btnPreviewPrevious Then
            ShowPreviewPage(iCurrentPage - 1)
        ElseIf oButton Is btnPreviewNext Then
            ShowPreviewPage(iCurrentPage + 1)
        Else
            ShowPreviewPage(PreviewPageCount)
        End If
    End Sub

    ''' <summary>
    ''' Enter goes to the page typed (its first number); anything else shows the current page again.
    ''' </summary>
    Private Sub txtCurrentPage_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCurrentPage.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        e.SuppressKeyPress = True
        Dim oMatch As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(txtCurrentPage.Text, "\d+")
        Dim iPage As Integer
        If oMatch.Success AndAlso Integer.TryParse(oMatch.Value, iPage) Then
            ShowPreviewPage(iPage)
        Else
            ShowPreviewPage(iCurrentPage)
        End If
    End Sub

    ''' <summary>
    ''' The zoom is kept in the user's settings.
    ''' </summary>
    Private Sub tbScale_ValueChanged(sender As Object, e As EventArgs) Handles tbScale.ValueChanged
        If Not bUIEvents Then Exit Sub
        DrariRia.Globals.GlobalUserSettings.PreviewScale = tbScale.Value
        ShowPreviewPage(iCurrentPage)
    End Sub

#End Region

#Region "IMailingOptionsHandler Implementation"

    Private Function IMailingOptionsHandler_Load() As ifMailingOptions Implements IMailingOptionsHandler(Of ifMailingOptions).Load
        Return New ifMailingOptions With {.Profilename = sCurrentProfileName, .Profile = oProfile, .SlidePanel = spHelpPanel, .AddressExtractionSelected = Not bBlankProfileNoExtractionSelected}
    End Function

    Private Sub IMailingOptionsHandler_Save(item As ifMailingOptions) Implements IMailingOptionsHandler(Of ifMailingOptions).Save
        oProfile = item.Profile
        sCurrentProfileName = item.Profilename
        bBlankProfileNoExtractionSelected = Not item.AddressExtractionSelected
        ' Another product (chosen, or a profile's) has other library documents.
        If oLibraryDocuments.Product <> ProductTypeName(oProfile.Product) Then
            oLibraryDocuments.Product = ProductTypeName(oProfile.Product)
            oLibraryDocuments.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Next leads on to the documents, as the bar's Documents button does.
    ''' </summary>
    Private Sub IMailingOptionsHandler_NextPanel(item As ifMailingOptions) Implements IMailingOptionsHandler(Of ifMailingOptions).NextPanel
        OpenMailingBarGroup(eButtonGroup.Document, Nothing)
    End Sub

    ''' <summary>
    ''' Makes the profile named in item.Profilename the mailing's: a saved profile, the previous
    ''' mailing's, or a blank one for "(blank mailing)" and "Single page mailing". The printed PDF's
    ''' page count and the addresses stay with the mailing.
    ''' </summary>
    Private Function IMailingOptionsHandler_ChangeProfile(item As ifMailingOptions) As ifMailingOptions Implements IMailingOptionsHandler(Of ifMailingOptions).ChangeProfile
        Dim oNewProfile As DrariRia.clsProfile = NewBlankProfile()
        Dim sFilename As String = ""
        If DrariRia.Globals.Profiles.ContainsKey(item.Profilename) Then
            sFilename = CStr(DrariRia.Globals.Profiles(item.Profilename))
        ElseIf item.Profilename = DrariRia.Globals.DefaultPreviousMailingProfilename Then
            sFilename = IO.Path.Combine(DrariRia.Globals.Profiles.DirectoryName, PDGlobal.Support.RemoveBracketsFromProfileName(item.Profilename) & ".profile")
        End If
        If sFilename <> "" AndAlso IO.File.Exists(sFilename) Then
            Try
                oNewProfile.Load(sFilename)
            Catch ex As Exception
                SetFormattedErrorMessage("Unable to read the profile " & item.Profilename, ex.Message, True, True)
                oNewProfile = NewBlankProfile()
            End Try
        End If
        oNewProfile.PDFPageCount = oProfile.PDFPageCount
        oNewProfile.oAddresses = oProfile.oAddresses
        oProfile = oNewProfile
        sCurrentProfileName = item.Profilename
        item.Profile = oProfile
        Return item
    End Function

    ''' <summary>
    ''' The library items chosen belong to the product; they go when the product changes.
    ''' </summary>
    Private Sub IMailingOptionsHandler_ResetProfileValues(item As ifMailingOptions) Implements IMailingOptionsHandler(Of ifMailingOptions).ResetProfileValues
        item.Profile.AddedDocuments.RemoveAll(Function(d) d.DocumentType = DrariRia.clsProfile.eAddedDocumentType.Library)
        item.Profile.PrintComanyInsertList.Clear()
        item.Profile.ReplyEnvelope = New DrariRia.clsProfile.ReplyEnvelopeSettings
        item.Profile.CFE = Nothing
        item.Profile.OuterEnvelope = DrariRia.clsProfile.eOuterEnvelopes.WindowEnvelope
    End Sub

    ''' <summary>
    ''' The panel's data again, with what the other panels changed meanwhile.
    ''' </summary>
    Private Function IMailingOptionsHandler_ReloadChanges(item As ifMailingOptions) As ifMailingOptions Implements IMailingOptionsHandler(Of ifMailingOptions).ReloadChanges
        item.Profile = oProfile
        item.Profilename = sCurrentProfileName
        Return item
    End Function

#End Region

End Class
