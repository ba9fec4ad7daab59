Imports System.IO
Imports System.IO.Compression
Imports System.Xml.Linq
Imports DrariRia

''' <summary>
''' The wizard's last step: the print and post, envelope preference and Syrato panels, the checks
''' that decide whether the mailing can go, and sending it to the service (proof, automation,
''' submission, finishing).
''' </summary>
Partial Public Class frmNewProfiler

#Region "IPrintAndPostHandler Implementation"

    Private Sub IPrintAndPostHandler_Save(item As ifPrintAndPost) Implements IPrintAndPostHandler(Of ifPrintAndPost).Save
        oProfile = item.Profile
        UpdatePrintAndPostStatus(item)
    End Sub

    ''' <summary>
    ''' The service's despatch dates are read once; the Syrato campaigns start loading for the
    ''' Syrato panel.
    ''' </summary>
    Private Function IPrintAndPostHandler_Load() As ifPrintAndPost Implements IPrintAndPostHandler(Of ifPrintAndPost).Load
        If DespatchDateList.Count = 0 Then LoadDespatchDateList()
        If DrariRia.Globals.SyratoCampaigns.Count = 0 Then DrariRia.Globals.SyratoCampaigns.Refresh()
        Return New ifPrintAndPost With {.Profile = oProfile}
    End Function

    Private Sub IPrintAndPostHandler_PreviousPanel(item As ifPrintAndPost) Implements IPrintAndPostHandler(Of ifPrintAndPost).PreviousPanel
        LoadPanel(ePanelType.Addresses)
    End Sub

    Private Sub IPrintAndPostHandler_GenerateProof(item As ifPrintAndPost) Implements IPrintAndPostHandler(Of ifPrintAndPost).GenerateProof
        oProfile = item.Profile
        GenerateProof()
    End Sub

    Private Function IPrintAndPostHandler_ValidateChange(item As ifPrintAndPost) As ifPrintAndPost Implements IPrintAndPostHandler(Of ifPrintAndPost).ValidateChange
        Return item
    End Function

    Private Function IPrintAndPostHandler_EnableGenerateProofButton(item As ifPrintAndPost) As Boolean Implements IPrintAndPostHandler(Of ifPrintAndPost).EnableGenerateProofButton
        Return AreAllValid(item.Profile)
    End Function

    ''' <summary>
    ''' The first panel, in the wizard's order, whose data stops the mailing; PrintAndPost with
    ''' empty texts when there is none.
    ''' </summary>
    Private Function IPrintAndPostHandler_GetPanelWithError(item As ifPrintAndPost, ByRef Title As String, ByRef Body As String) As ePanelType Implements IPrintAndPostHandler(Of ifPrintAndPost).GetPanelWithError
        Title = "" : Body = ""
        Return If(FindPanelWithError(item.Profile, Title, Body), ePanelType.PrintAndPost)
    End Function

#End Region

#Region "IEnvelopePreferenceHandler Implementation"

    Private Sub IEnvelopePreferenceHandler_Save(item As ifEnvelopePreference) Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference).Save
        oProfile = item.Profile
        UpdatePrintAndPostButtonText(item)
    End Sub

    ''' <summary>
    ''' The account's return addresses are read when none is known yet.
    ''' </summary>
    Private Function IEnvelopePreferenceHandler_Load() As ifEnvelopePreference Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference).Load
        If DrariRia.Globals.ReturnAddresses.GetDefaultReturnAddress("", "") = "" Then DrariRia.Globals.ReturnAddresses.Refresh(Nothing)
        Return New ifEnvelopePreference With {.Profile = oProfile, .ClosedFaceEnvelopes = ClosedFaceEnvelopes}
    End Function

    Private Sub IEnvelopePreferenceHandler_PreviousPanel(item As ifEnvelopePreference) Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference).PreviousPanel
        LoadPanel(ePanelType.PrintAndPost)
    End Sub

    Private Function IEnvelopePreferenceHandler_ValidateChange(item As ifEnvelopePreference) As ifEnvelopePreference Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference).ValidateChange
        Return item
    End Function

    ''' <summary>
    ''' A closed-face envelope counts among the mailing's documents.
    ''' </summary>
    Private Sub IEnvelopePreferenceHandler_UpdateDocumentCount(item As ifEnvelopePreference) Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference).UpdateDocumentCount
        oProfile = item.Profile
        UpdateDocumentCount()
    End Sub

#End Region

#Region "ISyratoHandler Implementation"

    Private Sub ISyratoHandler_Save(item As ifSyrato) Implements ISyratoHandler(Of ifSyrato).Save
        oProfile = item.Profile
        UpdatePrintAndPostButtonText(item)
    End Sub

    Private Function ISyratoHandler_Load() As ifSyrato Implements ISyratoHandler(Of ifSyrato).Load
        Return New ifSyrato With {.Profile = oProfile, .SyratoCampaigns = DrariRia.Globals.SyratoCampaigns}
    End Function

    Private Sub ISyratoHandler_PreviousPanel(item As ifSyrato) Implements ISyratoHandler(Of ifSyrato).PreviousPanel
        LoadPanel(ePanelType.PrintAndPost)
    End Sub

    Private Function ISyratoHandler_ValidateChange(item As ifSyrato) As ifSyrato Implements ISyratoHandler(Of ifSyrato).ValidateChange
        Return item
    End Function

#End Region

#Region "Proof and automation"

    Private Sub IMailingOptionsHandler_GenerateProof(item As ifMailingOptions) Implements IMailingOptionsHandler(Of ifMailingOptions).GenerateProof
        oProfile = item.Profile
        GenerateProof()
    End Sub

    Private Function IMailingOptionsHandler_EnableGenerateProofButton(item As ifMailingOptions) As Boolean Implements IMailingOptionsHandler(Of ifMailingOptions).EnableGenerateProofButton
        Return AreAllValid(item.Profile)
    End Function

    ''' <summary>
    ''' The profile's mode automates the mailing: it goes to the service with the profile's
    ''' settings and no further panel. Data that stops it leads to the panel at fault instead.
    ''' </summary>
    Private Sub IMailingOptionsHandler_StartAutomation(item As ifMailingOptions) Implements IMailingOptionsHandler(Of ifMailingOptions).StartAutomation
        oProfile = item.Profile
        ' The profile's address box reads the addresses of this print.
        If oProfile.AddressExtraction.MainRect.Width > 0 Then
            ExtractAddresses()
            ResetPDFOutput()
        End If
        bAutomationStoppedDueToError = Not ShowPanelWithError()
        If Not bAutomationStoppedDueToError Then SendMailing(AllowUserToAutoSubmit AndAlso oProfile.AutoSubmit)
    End Sub

    ''' <summary>
    ''' With the options' mode "Automate always" a mailing on the default profile is automated as
    ''' the wizard opens, once the profile is loaded (after the Shown handlers).
    ''' </summary>
    Private Sub frmNewProfiler_ShownAutomation(sender As Object, e As EventArgs) Handles Me.Shown
        BeginInvoke(New Action(Sub()
                                   If GlobalUserSettings.Automation AndAlso DrariRia.Globals.Profiles.ContainsKey(GlobalUserSettings.DefaultProfile) Then
                                       IMailingOptionsHandler_StartAutomation(New ifMailingOptions With {.Profile = oProfile, .Profilename = sCurrentProfileName})
                                   End If
                               End Sub))
    End Sub

    ''' <summary>
    ''' The bar's "Submit" and "View proof", and the panels' Generate proof: the checked mailing,
    ''' once the user confirms its pages and addresses, is sent to the service.
    ''' </summary>
    Private Sub GenerateProof()
        If Not ShowPanelWithError() Then Exit Sub
        If ShowConfirmation("OK", "Cancel", oProfile, oProfile.PageIDExtraction, GlobalUserSettings.ForceConfirmationTick) <> DialogResult.OK Then Exit Sub
        SendMailing(AllowUserToAutoSubmit AndAlso oProfile.AutoSubmit)
    End Sub

    ''' <summary>
    ''' Shows the panel at fault with its error; True when nothing stops the mailing.
    ''' </summary>
    Private Function ShowPanelWithError() As Boolean
        Dim sTitle As String = "", sBody As String = ""
        Dim ePanel As ePanelType? = FindPanelWithError(oProfile, sTitle, sBody)
        If ePanel Is Nothing Then Return True
        LoadPanel(ePanel.Value)
        ShowErrorMessage(sTitle, sBody)
        Return False
    End Function

    ''' <summary>
    ''' Creates the mailing on the service from the document, its addresses and the options. The
    ''' service's first proof is fetched and shown, or, with bSubmit, the mailing is approved at
    ''' once. Either way the wizard then finishes; a refusal of the service stays on the panel, and
    ''' a service in maintenance shuts the wizard as the other panels do.
    ''' </summary>
    Private Sub SendMailing(bSubmit As Boolean)
        ShowPleaseWait("Sending the mailing to the service ...")
        Try
            Using oWS As New WebService(apiCache)
                Dim oReply = oWS.CreateFileMailing(CurrentUsername, CurrentPassword, BuildMailingZip())
                If oReply.IsMaintenance Then
                    MaintenanceMode = True
                    SetMaintenanceMode("PrintAndPost")
                    Exit Sub
                ElseIf oReply.HasError Then
                    ShowErrorMessage("The mailing could not be created", oReply.ErrorMessage)
                    Exit Sub
                End If
                bHasGeneratedOutput = True
                Dim gMailing As New Guid(oReply.GetHashValue("Mailing GUID"))
                If DataFileItem IsNot Nothing Then DataFileItem.MailingGUID = gMailing
                Dim eStatus As DataFile.Item.StatusEnum = DataFile.Item.StatusEnum.Proofed
                If bSubmit Then
                    oReply = oWS.UserApproveMailing(CurrentUsername, CurrentPassword, gMailing)
                    HidePleaseWait()
                    If oReply.HasError Then
                        ShowPrompt("OK", "", "The mailing was created but not submitted: " & oReply.ErrorMessage, "Submit", IconType.Warning)
                    Else
                        eStatus = DataFile.Item.StatusEnum.Submitted
                    End If
                Else
                    Dim sProof As String = Path.Combine(Path.GetDirectoryName(JobsDataFile.Filename), gMailing.ToString & ".pdf")
                    oReply = oWS.GetProofFile(CurrentUsername, CurrentPassword, gMailing, 1, sProof)
                    HidePleaseWait()
                    If oReply.HasError Then
                        ShowPrompt("OK", "", "The mailing was created, but its proof could not be fetched: " & oReply.ErrorMessage, "View proof", IconType.Warning)
                    Else
                        If DataFileItem IsNot Nothing Then DataFileItem.ProofFilename = sProof
                        ShowProof(sProof)
                    End If
                End If
                FinishMailing(eStatus)
            End Using
        Finally
            If Not IsDisposed Then HidePleaseWait()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the proof as the mailing details do: in the internal viewer when the options ask for
    ''' it (or all proofs must be viewed), otherwise in the system's viewer.
    ''' </summary>
    Private Sub ShowProof(sProof As String)
        Try
            If GlobalUserSettings.UseInternalViewer OrElse GlobalUserSettings.RequiresAllProofsToBeViewed Then
                Using oPreview As New frmPreview
                    oPreview.MergedFile = sProof
                    oPreview.ShowDialog(frmPreview.ButtonOptions.ViewAndSave, False, True)
                End Using
            Else
                Process.Start(sProof)
            End If
        Catch ex As Exception
            ShowPrompt("OK", "", "The proof could not be shown: " & ex.Message, "View proof", IconType.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' The printed file leaves the watch folder for the sent folder, the job keeps the new status,
    ''' and Finished tells the main window to show the new mailing.
    ''' </summary>
    Private Sub FinishMailing(eStatus As DataFile.Item.StatusEnum)
        Dim oItem As DataFile.Item = DataFileItem
        If oItem IsNot Nothing Then
            oItem.Status = eStatus
            oItem.DestTemplateFilename = oItem.SourceTemplateFilename
            DirWatcher.MoveFiles(oItem, True, Path.GetDirectoryName(oItem.SourceTemplateFilename), Support.SentDirectory)
            JobsDataFile.Write()
        End If
        ' The mailing's settings are offered again as "(previous mailing)".
        oProfile.Save(Path.Combine(DrariRia.Globals.Profiles.DirectoryName, PDGlobal.Support.RemoveBracketsFromProfileName(DefaultPreviousMailingProfilename) & ".profile"))
        bFinished = True
        RaiseEvent Finished(Me, EventArgs.Empty)
        Close()
    End Sub

    ''' <summary>
    ''' The zip CreateFileMailing takes: the printed PDF, the addresses in the program's CSV layout,
    ''' the manifest with the mailing's options, library items and uploads' names, and each uploaded PDF under Documents/.
    ''' </summary>
    Private Function BuildMailingZip() As Byte()
        Dim sName As String = Utils.SplitMailingName(Path.GetFileNameWithoutExtension(sCurrentPDFFile), False)
        Dim sCsv As String = Path.GetTempFileName()
        Dim oManifest As XElement =
            <Mailing>
                <MailingName><%= sName %></MailingName>
                <MailingDescription><%= If(sCurrentProfileName = BlankProfileIdentifier, "", sCurrentProfileName) %></MailingDescription>
                <ProductType><%= ProductTypeName(oProfile.Product) %></ProductType>
                <IsMono><%= oProfile.PrintCompany_PrintMono %></IsMono>
                <IsDuplex><%= oProfile.PrintCompany_PrintDuplex %></IsDuplex>
                <DeliveryType><%= oProfile.DeliveryType.ToString %></DeliveryType>
                <DespatchASAP><%= oProfile.DespatchASAP %></DespatchASAP>
                <DespatchDate><%= oProfile.DespatchDate %></DespatchDate>
                <PagesPerAddress><%= If(oProfile.PageIDExtraction.IdentifierLogic = IdentifierLogic.IdentifierLogicEnum.WholeDocument, CStr(oProfile.PDFPageCount), oProfile.PageIDExtraction.FixedPageCount) %></PagesPerAddress>
                <MinEnvelopeSize><%= oProfile.MinEnvelopeSize %></MinEnvelopeSize>
                <EnvelopeName><%= If(oProfile.OuterEnvelope = clsProfile.eOuterEnvelopes.ClosedFaceEnvelope AndAlso oProfile.CFE IsNot Nothing, oProfile.CFE.EnvelopeName, "") %></EnvelopeName>
                <ReturnAddress><%= oProfile.ReturnAddress %></ReturnAddress>
                <SyratoCampaign><%= oProfile.SyratoCampaignGUID %></SyratoCampaign>
                <LibraryDocuments><%= From oDocument In oProfile.AddedDocuments Where oDocument.DocumentType = clsProfile.eAddedDocumentType.Library Select <LibraryDocument Background=<%= oDocument.Background %>><%= oDocument.ID %></LibraryDocument> %></LibraryDocuments>
                <UploadedDocuments><%= From oDocument In oProfile.AddedDocuments Where oDocument.DocumentType = clsProfile.eAddedDocumentType.Upload Select <UploadedDocument Background=<%= oDocument.Background %>><%= oDocument.ID %></UploadedDocument> %></UploadedDocuments>
                <Inserts><%= From sInsert In oProfile.PrintComanyInsertList Select <Insert><%= sInsert %></Insert> %></Inserts>
                <ReplyEnvelopeName><%= oProfile.ReplyEnvelope.EnvelopeName %></ReplyEnvelopeName>
            </Mailing>
        Try
            oProfile.oAddresses.WriteFile(sCsv, True, False)
            Using oZip As New MemoryStream()
                Using oArchive As New ZipArchive(oZip, ZipArchiveMode.Create, True)
                    oArchive.CreateEntryFromFile(sCurrentPDFFile, sName & ".pdf")
                    oArchive.CreateEntryFromFile(sCsv, sName & ".csv")
                    For Each oDocument In oProfile.AddedDocuments.Where(Function(d) d.DocumentType = clsProfile.eAddedDocumentType.Upload)
                        oArchive.CreateEntryFromFile(oDocument.FilePath, "Documents/" & Path.GetFileName(oDocument.FilePath))
                    Next
                    Using oWriter As New StreamWriter(oArchive.CreateEntry(sName & ".xml").Open())
                        oWriter.Write(oManifest.ToString())
                    End Using
                End Using
                Return oZip.ToArray()
            End Using
        Finally
            File.Delete(sCsv)
        End Try
    End Function

    ''' <summary>
    ''' The service's name of the product.
    ''' </summary>
    Private Shared Function ProductTypeName(eProduct As clsProfile.eProduct) As String
        Select Case eProduct
            Case clsProfile.eProduct.A4Letter : Return "A4 document"
            Case Else : Return eProduct.ToString
        End Select
    End Function

    ''' <summary>
    ''' The print-and-post group's caption: the delivery and the Syrato campaign, once they can go.
    ''' </summary>
    Private Function PrintAndPostCaption(Profile As DrariRia.clsProfile) As String
        If Not IsPrintAndPostDataValid(Profile) Then Return "SET OUTPUT OPTIONS"
        Dim sDelivery As String = If(Profile.DeliveryType = clsProfile.eDeliveryType.Airmail, "AIRMAIL", Profile.DeliveryType.ToString.ToUpper & " CLASS")
        Return sDelivery & If(Profile.SyratoCampaignGUID = "", "", " + SYRATO")
    End Function

#End Region

#Region "Validation"

    ''' <summary>
    ''' Every step's data lets the mailing go: it drives the PrintAndPost caption and Generate proof.
    ''' </summary>
    Private Function AreAllValid(Profile As DrariRia.clsProfile) As Boolean
        Return FindPanelWithError(Profile, "", "") Is Nothing
    End Function

    Private Function IsPrintAndPostDataValid(Profile As DrariRia.clsProfile) As Boolean
        Return PrintAndPostError(Profile, "", "") Is Nothing
    End Function

    ''' <summary>
    ''' The first panel, in the wizard's order, whose data stops the mailing, with the title and
    ''' text of its error; Nothing when the mailing can go.
    ''' </summary>
    Private Function FindPanelWithError(Profile As DrariRia.clsProfile, ByRef sTitle As String, ByRef sBody As String) As ePanelType?
        If Profile.PDFPageCount <= 0 Then
            sTitle = "Documents"
            sBody = "The printed document has no pages to send."
            Return ePanelType.Documents
        ElseIf Profile.oAddresses.Count = 0 Then
            sTitle = "Addresses"
            sBody = "The mailing has no addresses. Extract them from the document or add them."
            Return ePanelType.Addresses
        End If
        Return PrintAndPostError(Profile, sTitle, sBody)
    End Function

    ''' <summary>
    ''' The print and post step's own checks: the despatch date and the envelope.
    ''' </summary>
    Private Function PrintAndPostError(Profile As DrariRia.clsProfile, ByRef sTitle As String, ByRef sBody As String) As ePanelType?
        If Not Profile.DespatchASAP AndAlso Not DespatchDateList.Contains(Profile.DespatchDate) Then
            sTitle = "Despatch date"
            sBody = "Choose a despatch date the service offers, or despatch as soon as possible."
            Return ePanelType.PrintAndPost
        ElseIf Profile.OuterEnvelope = clsProfile.eOuterEnvelopes.ClosedFaceEnvelope AndAlso Profile.CFE Is Nothing Then
            sTitle = "Envelope preference"
            sBody = "Choose the closed-face envelope for the mailing."
            Return ePanelType.EnvelopePreference
        ElseIf Profile.OuterEnvelope = clsProfile.eOuterEnvelopes.WindowEnvelope AndAlso Not EnableWindowEnvelope Then
            sTitle = "Envelope preference"
            sBody = "Window envelopes are not available: choose a closed-face envelope."
            Return ePanelType.EnvelopePreference
        End If
        Return Nothing
    End Function

#End Region

End Class
