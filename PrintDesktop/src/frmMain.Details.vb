Imports System.IO
Imports DrariRia
Imports DrariRia.DataFile
Imports DalbeRex

''' <summary>
''' The mailing details view (pnlViewMailing): the service's details of one mailing, its proofs, and
''' what can be done with it: approve and submit, cancel, delete, resubmit, discount code, PO
''' reference and save as profile.
''' </summary>
Partial Public Class FrmMain

#Region "Mailing details"

    ''' <summary>
    ''' The last GetMailingDetails reply of the mailing shown; its values are sent back unchanged by
    ''' the discount code calls.
    ''' </summary>
    Private oMailingDetails As WebServiceZip.WebService.ReturnFormat

    ''' <summary>
    ''' A mailing tile, clicked or with Enter. CreateMailingTile hooks every tile to these; the
    ''' field's Handles clauses serve a tile assigned to OImagebutton.
    ''' </summary>
    Private Sub OImagebutton_MouseClickWithStatus(e As MouseEventArgs, Name As String, ID As String, Product As String, ItemGuid As Guid, OrderRef As Long, Status As AdvancedImageButtonWithStatus.AdvancedStatusEnum) Handles OImagebutton.MouseClickWithStatus
        ShowMailingDetails(ItemGuid)
    End Sub

    Private Sub OImagebutton_KeyDownWithStatus(e As KeyEventArgs, Name As String, ID As String, Product As String, ItemGuid As Guid, OrderRef As Long, Status As AdvancedImageButtonWithStatus.AdvancedStatusEnum) Handles OImagebutton.KeyDownWithStatus
        If e.KeyCode = Keys.Enter Then ShowMailingDetails(ItemGuid)
    End Sub

    ''' <summary>
    ''' Opens pnlViewMailing for the mailing, with the job it was made from when this machine has it.
    ''' </summary>
    Friend Sub ShowMailingDetails(gMailing As Guid)
        CurrentMailingGuid = gMailing
        CurrentMailing = DrariRia.Globals.JobsDataFile.FindItemByMailingGuid(gMailing)
        ClearMailingError()
        ' Mono draws no line of a label shorter than its font's line, as the designer's 13 px value
        ' labels are.
        For Each oLabel As Label In pnlMailingDetails.Controls.OfType(Of Label).Concat(pnlMailingDetailsCost.Controls.OfType(Of Label)).Concat(pnlMailingDetailsDiscountApplied.Controls.OfType(Of Label))
            oLabel.Height = Math.Max(oLabel.Height, oLabel.PreferredHeight)
        Next
        ShowView(pnlViewMailing)
        pnlViewMailing.AutoScrollPosition = Point.Empty
        GetMailingDetails()
    End Sub

    ''' <summary>
    ''' Reads the mailing from the service and fills the labels, the status picture, the cost,
    ''' discount and PO reference panels, the proofs and the buttons its status allows.
    ''' </summary>
    Friend Sub GetMailingDetails()
        Dim oReply = OWS.GetMailingDetails(DrariRia.Globals.CurrentUsername, DrariRia.Globals.CurrentPassword, CurrentMailingGuid)
        ' A mailing that cannot be read shows nothing of the one shown before, nor its actions.
        For Each oControl As Control In {pnlMailingDetails, pnlMailingProofs, btnApproveAndSubmit, btnCancelMailing, btnDeleteMailing, btnResubmitMailing, btnSaveProfile}
            oControl.Visible = Not oReply.HasError
        Next
        If oReply.HasError Then
            ShowMailingError("Unable to read the mailing: " & oReply.ErrorMessage)
            Exit Sub
        End If
        oMailingDetails = oReply

        Dim sStatus As String = oReply.GetHashValue("Status")
        Dim eStatus As AdvancedImageButtonWithStatus.AdvancedStatusEnum = GetTileStatus(sStatus)
        lblMailingDetailsMailingName.Text = oReply.GetHashValue("Mailing name")
        lblMailingDetailsMailingDescription.Text = oReply.GetHashValue("Mailing description")
        lblMailingDetailsOrderRef.Text = oReply.GetHashValue("Order reference")
        lblMailingDetailsProduct.Text = oReply.GetHashValue("Product")
        lblMailingDetailsStatus.Text = sStatus
        lblMailingDetailsMailingCreated.Text = FormatStamp(oReply.GetHashValue("Created"))
        lblMailingDetailsMailingSubmittedDate.Text = FormatStamp(oReply.GetHashValue("Submitted"))
        lblMailingDetailsMailingAddresses.Text = oReply.GetHashValue("Addresses")

        pbMailingDetailsStatus.Image = DalbeRex.Globals.GetOffsetImage(Config.GetBadges(), New Size(26, 26), eStatus, DalbeRex.Globals.eImageAlign.Left)
        MainTooltip.SetToolTip(pbMailingDetailsStatus, "Status: " & sStatus & " (click for the meaning of each status)")

        lblMailingDetailsCost.Text = "£" & oReply.GetHashValue("Cost")
        lblMailingDetailsVatRateLabel.Text = "VAT (" & oReply.GetHashValue("VAT rate") & "%)"
        lblMailingDetailsVat.Text = "£" & oReply.GetHashValue("VAT")
        lblMailingDetailsTotalCost.Text = "£" & oReply.GetHashValue("Total cost")

        ' A code can be applied or removed only while the mailing awaits approval.
        Dim sCode As String = oReply.GetHashValue("Discount code")
        Dim bAwaitingApproval As Boolean = eStatus = AdvancedImageButtonWithStatus.AdvancedStatusEnum.Proofed
        pnlMailingDetailsDiscountApplied.Visible = sCode <> ""
        lblMailingDetailsPreDiscountCost.Text = "£" & oReply.GetHashValue("Pre-discount cost")
        lblMailingDetailsDiscount.Text = "-£" & oReply.GetHashValue("Discount")
        btnMailingDetailsRemoveDiscount.Visible = bAwaitingApproval
        lblMailingDetailsDiscountCode.Text = sCode
        lblMailingDetailsDiscountCode.Visible = sCode <> ""
        txtMailingDetailsDiscountCode.Visible = sCode = "" AndAlso bAwaitingApproval
        btnMailingDetailsApplyDiscount.Visible = txtMailingDetailsDiscountCode.Visible
        lblMailingDetailsDiscountCodeLabel.Visible = sCode <> "" OrElse bAwaitingApproval

        ' The PO reference can be changed until the mailing is despatched or cancelled; a new
        ' mailing starts with the default one of the options.
        Dim sPOReference As String = oReply.GetHashValue("PO reference")
        Dim bPOEditable As Boolean = bAwaitingApproval OrElse eStatus = AdvancedImageButtonWithStatus.AdvancedStatusEnum.Approved
        txtMailingDetailsPOReference.Text = If(sPOReference = "" AndAlso bAwaitingApproval, DrariRia.Globals.GlobalUserSettings.DefaultPOReference, sPOReference)
        txtMailingDetailsPOReference.Visible = bPOEditable
        lblMailingDetailsPOReference.Text = sPOReference
        lblMailingDetailsPOReference.Visible = Not bPOEditable
        pnlMailingDetailsPOReference.Visible = bPOEditable OrElse sPOReference <> ""

        btnApproveAndSubmit.Visible = bAwaitingApproval
        btnCancelMailing.Visible = bAwaitingApproval OrElse eStatus = AdvancedImageButtonWithStatus.AdvancedStatusEnum.Approved
        btnDeleteMailing.Visible = bAwaitingApproval OrElse eStatus = AdvancedImageButtonWithStatus.AdvancedStatusEnum.Cancelled OrElse eStatus = AdvancedImageButtonWithStatus.AdvancedStatusEnum.Error
        ' Resubmitting hands the job's printed document to the wizard again, so it needs the job.
        btnResubmitMailing.Visible = (eStatus = AdvancedImageButtonWithStatus.AdvancedStatusEnum.Cancelled OrElse eStatus = AdvancedImageButtonWithStatus.AdvancedStatusEnum.Error) AndAlso
            CurrentMailing IsNot Nothing AndAlso File.Exists(CurrentMailing.DestTemplateFilename)

        LoadProofs(oReply)
        ' Mono leaves what hidden controls drew on a scrolled panel until it is drawn again.
        pnlViewMailing.PerformLayout()
        pnlViewMailing.Invalidate(True)
    End Sub

    ''' <summary>
    ''' "yyyy-MM-dd HH:mm:ss" of the service as dd/MM/yyyy HH:mm; N/A when there is none.
    ''' </summary>
    Private Shared Function FormatStamp(sStamp As String) As String
        Dim dStamp As Date
        If sStamp = "" Then Return "N/A"
        If Date.TryParseExact(sStamp, "yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dStamp) Then Return dStamp.ToString("dd/MM/yyyy HH:mm")
        Return sStamp
    End Function

    ''' <summary>
    ''' After a change: the details, the list and the balance are read again.
    ''' </summary>
    Private Sub ReadMailingAgain()
        GetMailingDetails()
        RefreshMailingList()
    End Sub

    ''' <summary>
    ''' Records the service's change on the job the mailing was made from, when there is one.
    ''' </summary>
    Private Sub UpdateMailingItem(eStatus As Item.StatusEnum)
        If CurrentMailing Is Nothing Then Exit Sub
        CurrentMailing.Status = eStatus
        DrariRia.Globals.JobsDataFile.Write()
    End Sub

    ''' <summary>
    ''' Mono scrolls by copying what the panel showed, hidden controls included; it is drawn again.
    ''' </summary>
    Private Sub pnlViewMailing_Scroll(sender As Object, e As ScrollEventArgs) Handles pnlViewMailing.Scroll
        pnlViewMailing.Invalidate(True)
    End Sub

    Private Sub CloseMailingInfo()
        ClearMailingError()
        CurrentMailing = Nothing
        CurrentMailingGuid = Guid.Empty
        OProofItems = Nothing
        oMailingDetails = Nothing
        ShowMailings()
    End Sub

    Private Sub btnCloseMailingInfo_Click(sender As Object, e As EventArgs) Handles btnCloseMailingInfo.Click
        CloseMailingInfo()
    End Sub

    Private Sub btnCloseMailingInfo_KeyDown(sender As Object, e As KeyEventArgs) Handles btnCloseMailingInfo.KeyDown
        If e.KeyCode = Keys.Enter Then CloseMailingInfo()
    End Sub

    ''' <summary>
    ''' The status picture's badges are explained by the legend of the About window.
    ''' </summary>
    Private Sub pbMailingDetailsStatus_Click(sender As Object, e As EventArgs) Handles pbMailingDetailsStatus.Click
        ShowAbout()
    End Sub

    Private Sub pbMailingDetailsStatus_MouseEnter(sender As Object, e As EventArgs) Handles pbMailingDetailsStatus.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub pbMailingDetailsStatus_MouseLeave(sender As Object, e As EventArgs) Handles pbMailingDetailsStatus.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The service's errors show at the top of the view.
    ''' </summary>
    Private Sub ShowMailingError(sMessage As String)
        pnlError.HTMLLabel.Text = "<b>" & Net.WebUtility.HtmlEncode(sMessage) & "</b>"
        ' Shut first, so that opening sizes the panel to the new text.
        pnlError.IsCollapsed = True
        pnlError.IsCollapsed = False
        pnlError.Visible = True
        pnlError.BringToFront()
        pnlViewMailing.AutoScrollPosition = Point.Empty
    End Sub

    Private Sub ClearMailingError()
        pnlError.HTMLLabel.Text = ""
        pnlError.IsCollapsed = True
        ' Hidden too: Mono shows a shut panel's window again, one text line high, when the view scrolls.
        pnlError.Visible = False
    End Sub

#End Region

#Region "Proofs"

    ''' <summary>
    ''' The proof list file of the mailing: the job's, or one in the data folder that the job then
    ''' keeps, so that the viewing is remembered and its proofs go with the job's files.
    ''' </summary>
    Private Function GetProofListFilename() As String
        If CurrentMailing IsNot Nothing AndAlso CurrentMailing.ProofFilename <> "" AndAlso Not CurrentMailing.ProofFilename.Trim.ToUpper.EndsWith("PDF") Then Return CurrentMailing.ProofFilename
        Dim sFolder As String = Path.Combine(Path.GetDirectoryName(DrariRia.Globals.JobsDataFile.Filename), "proofs", CurrentMailingGuid.ToString)
        Directory.CreateDirectory(sFolder)
        Dim sFile As String = Path.Combine(sFolder, "proofs.xml")
        If CurrentMailing IsNot Nothing Then
            CurrentMailing.ProofFilename = sFile
            DrariRia.Globals.JobsDataFile.Write()
        End If
        Return sFile
    End Function

    ''' <summary>
    ''' The proofs of the details reply, their PDFs fetched from the service once, shown on the
    ''' printed and Syrato tiles. Viewing recorded earlier is kept.
    ''' </summary>
    Private Sub LoadProofs(oReply As WebServiceZip.WebService.ReturnFormat)
        Dim sListFile As String = GetProofListFilename()
        OProofItems = New ProofItems(sListFile)
        Dim oViewed As New Dictionary(Of ProofItems.PreviewID, ProofItem)
        For Each oItem As ProofItem In OProofItems.Proofs.Values
            oViewed(oItem.ID) = oItem
        Next
        OProofItems.ConvertProofListItems(CurrentMailingGuid.ToString, oReply.ListData)

        For Each oItem As ProofItem In OProofItems.Proofs.Values
            Dim sFile As String = Path.Combine(Path.GetDirectoryName(sListFile), "proof" & oItem.PackNumber & ".pdf")
            If Not File.Exists(sFile) Then
                Dim oProof = OWS.GetProofFile(DrariRia.Globals.CurrentUsername, DrariRia.Globals.CurrentPassword, CurrentMailingGuid, CInt(oItem.PackNumber), sFile)
                If oProof.HasError Then ShowMailingError("Unable to fetch proof " & oItem.PackNumber & ": " & oProof.ErrorMessage)
            End If
            If File.Exists(sFile) Then oItem.ProofFilename = sFile
            If oViewed.ContainsKey(oItem.ID) Then
                oItem.HasBeenViewed = oViewed(oItem.ID).HasBeenViewed
                oItem.ViewedOverride = oViewed(oItem.ID).ViewedOverride
            End If
        Next
        If OProofItems.Count > 0 Then OProofItems.ExportToFile()

        Dim oTiles() As ProofPreviewControl = {ppPrinted1, ppPrinted2, ppPrinted3, ppSyrato1, ppSyrato2, ppSyrato3}
        For i As Integer = 0 To oTiles.Length - 1
            FillProofTile(oTiles(i), CType(i + 1, ProofItems.PreviewID))
        Next
        pnlPrintedProofs.Visible = OProofItems.PrintedCount() > 0
        pnlSyratoProofs.Visible = OProofItems.SyratoCount() > 0
        pnlNoProofs.Visible = OProofItems.Count = 0
        UpdateApprovalState()
    End Sub

    Private Sub FillProofTile(oTile As ProofPreviewControl, eID As ProofItems.PreviewID)
        Dim oItem As ProofItem = OProofItems.GetProofItem(eID)
        oTile.Visible = oItem IsNot Nothing
        If oItem Is Nothing Then Exit Sub
        With oTile.Syrato
            .ID = eID
            .ProofFilename = oItem.ProofFilename
            .IndiciaType = oItem.DespatchType
            .AddressList = oItem.GetAddressAsArrayList()
            .Title = oItem.SyratoTitle
            .HasBeenViewedOverwritten = oItem.ViewedOverride
            .HasBeenViewed = oItem.HasBeenViewed
            ' A proof seen through already need not be paged through again.
            .HaveAllBeenViewed = oItem.HasBeenViewed <> ""
        End With
        If DrariRia.Globals.GlobalUserSettings.DisplayTooltipMessages Then
            oTile.SetToolTipValue(If(oItem.DespatchType = ProofItem.eIndiciaType.Syrato, "Syrato proof", "Printed proof"), "Click to view the proof for " & oItem.SyratoTitle)
        Else
            oTile.SetToolTipValue("", "")
        End If
    End Sub

    ''' <summary>
    ''' A proof seen through: the viewing is recorded and approval decided again.
    ''' </summary>
    Private Sub ppProof_AllPagesViewed(ID As Integer, ViewedDateTime As DateTime) Handles ppPrinted1.AllPagesViewed, ppPrinted2.AllPagesViewed, ppPrinted3.AllPagesViewed, ppSyrato1.AllPagesViewed, ppSyrato2.AllPagesViewed, ppSyrato3.AllPagesViewed
        If OProofItems Is Nothing OrElse Not OProofItems.PreviewExists(CType(ID, ProofItems.PreviewID)) Then Exit Sub
        OProofItems.SetHasBeenViewed(CType(ID, ProofItems.PreviewID), ViewedDateTime)
        OProofItems.ExportToFile()
        UpdateApprovalState()
    End Sub

    Private Sub ppProof_PDFErrorOnDisplay(ErrorMessage As String) Handles ppPrinted1.PDFErrorOnDisplay, ppPrinted2.PDFErrorOnDisplay, ppPrinted3.PDFErrorOnDisplay, ppSyrato1.PDFErrorOnDisplay, ppSyrato2.PDFErrorOnDisplay, ppSyrato3.PDFErrorOnDisplay
        ShowMailingError(ErrorMessage)
    End Sub

    ''' <summary>
    ''' Approval needs a look at a proof of each kind; with RequiresAllProofsToBeViewed, at every
    ''' proof.
    ''' </summary>
    Private Sub UpdateApprovalState()
        Dim bCanApprove As Boolean
        Dim sMessage As String = OProofItems.GetProofApprovalMessage(bCanApprove, True)
        bNeedsToViewProofs = DrariRia.Globals.GlobalUserSettings.RequiresAllProofsToBeViewed
        If bCanApprove AndAlso bNeedsToViewProofs AndAlso Not OProofItems.HaveAllBeenViewed() Then
            bCanApprove = False
            sMessage = "Please check every proof before continuing."
        End If
        lblWarningMessage.Text = If(bCanApprove OrElse Not btnApproveAndSubmit.Visible, "", sMessage)
        btnApproveAndSubmit.Enabled = bCanApprove
    End Sub

#End Region

#Region "Approve, cancel, delete, resubmit"

    Private Sub btnApproveAndSubmit_Click(sender As Object, e As EventArgs) Handles btnApproveAndSubmit.Click
        ApproveAndSubmit()
    End Sub

    Private Sub btnApproveAndSubmit_KeyDown(sender As Object, e As KeyEventArgs) Handles btnApproveAndSubmit.KeyDown
        If e.KeyCode = Keys.Enter Then ApproveAndSubmit()
    End Sub

    ''' <summary>
    ''' Approves the mailing on the service, which takes its cost from the balance. Proofs not yet
    ''' seen are approved as such only after a confirmation.
    ''' </summary>
    Private Sub ApproveAndSubmit()
        If OProofItems Is Nothing OrElse Not btnApproveAndSubmit.Enabled Then Exit Sub
        Dim bCanApprove As Boolean
        Dim sMessage As String = OProofItems.GetProofApprovalMessage(bCanApprove, True)
        If Not OProofItems.HaveAllBeenViewed() Then
            If DrariRia.Globals.ShowPrompt("Yes", "No", sMessage, "Approve and submit", IconType.Question) <> DialogResult.OK Then Exit Sub
            OProofItems.SetAllAsViewed(True)
            OProofItems.ExportToFile()
        ElseIf DrariRia.Globals.ShowPrompt("Approve", "Cancel", String.Format("Approve and submit the mailing '{0}'? Its total cost of {1} will be taken from your balance.", lblMailingDetailsMailingName.Text, lblMailingDetailsTotalCost.Text), "Approve and submit", IconType.Question) <> DialogResult.OK Then
            Exit Sub
        End If
        If Not StorePOReference() Then Exit Sub

        Dim oReply = OWS.UserApproveMailing(DrariRia.Globals.CurrentUsername, DrariRia.Globals.CurrentPassword, CurrentMailingGuid)
        If oReply.HasError Then
            ShowMailingError("Unable to approve the mailing: " & oReply.ErrorMessage)
            Exit Sub
        End If
        UpdateMailingItem(Item.StatusEnum.Approved)
        ReadMailingAgain()
    End Sub

    Private Sub btnCancelMailing_Click(sender As Object, e As EventArgs) Handles btnCancelMailing.Click
        CancelMailing()
    End Sub

    Private Sub btnCancelMailing_KeyDown(sender As Object, e As KeyEventArgs) Handles btnCancelMailing.KeyDown
        If e.KeyCode = Keys.Enter Then CancelMailing()
    End Sub

    ''' <summary>
    ''' Cancels the mailing on the service (an approved one is refunded) and moves the job's files
    ''' from where the wizard left them (sent) to the cancelled folder.
    ''' </summary>
    Private Sub CancelMailing()
        Dim sRefund As String = If(GetTileStatus(lblMailingDetailsStatus.Text) = AdvancedImageButtonWithStatus.AdvancedStatusEnum.Approved, " Its cost of " & lblMailingDetailsTotalCost.Text & " will be refunded to your balance.", "")
        If DrariRia.Globals.ShowPrompt("Yes", "No", String.Format("Cancel the mailing '{0}'?{1}", lblMailingDetailsMailingName.Text, sRefund), "Cancel mailing", IconType.Question) <> DialogResult.OK Then Exit Sub
        Dim oReply = OWS.CancelMailing(DrariRia.Globals.CurrentUsername, DrariRia.Globals.CurrentPassword, CurrentMailingGuid)
        If oReply.HasError Then
            ShowMailingError("Unable to cancel the mailing: " & oReply.ErrorMessage)
            Exit Sub
        End If
        If CurrentMailing IsNot Nothing Then DirWatcher.MoveFiles(CurrentMailing, True, Path.GetDirectoryName(CurrentMailing.DestTemplateFilename), Support.CancelledDirectory)
        UpdateMailingItem(Item.StatusEnum.Cancelled)
        ReadMailingAgain()
    End Sub

    Private Sub btnDeleteMailing_Click(sender As Object, e As EventArgs) Handles btnDeleteMailing.Click
        DeleteMailing()
    End Sub

    Private Sub btnDeleteMailing_KeyDown(sender As Object, e As KeyEventArgs) Handles btnDeleteMailing.KeyDown
        If e.KeyCode = Keys.Enter Then DeleteMailing()
    End Sub

    ''' <summary>
    ''' Deletes the mailing on the service and its proofs here, then goes back to the list.
    ''' </summary>
    Private Sub DeleteMailing()
        If DrariRia.Globals.ShowPrompt("Yes", "No", String.Format("Delete the mailing '{0}'? It cannot be recovered.", lblMailingDetailsMailingName.Text), "Delete mailing", IconType.Question) <> DialogResult.OK Then Exit Sub
        Dim oReply = OWS.DeleteMailing(DrariRia.Globals.CurrentUsername, DrariRia.Globals.CurrentPassword, CurrentMailingGuid)
        If oReply.HasError Then
            ShowMailingError("Unable to delete the mailing: " & oReply.ErrorMessage)
            Exit Sub
        End If
        If CurrentMailing IsNot Nothing Then DirWatcher.DeleteProofFiles(CurrentMailing)
        If OProofItems IsNot Nothing Then OProofItems.DeleteAllProofData()
        UpdateMailingItem(Item.StatusEnum.Deleted)
        NeedToRefreshMailingList = True
        CloseMailingInfo()
    End Sub

    Private Sub btnResubmitMailing_Click(sender As Object, e As EventArgs) Handles btnResubmitMailing.Click
        ResubmitMailing()
    End Sub

    Private Sub btnResubmitMailing_KeyDown(sender As Object, e As KeyEventArgs) Handles btnResubmitMailing.KeyDown
        If e.KeyCode = Keys.Enter Then ResubmitMailing()
    End Sub

    ''' <summary>
    ''' Puts the job's printed document back into the watch folder, where the watcher hands the
    ''' existing job to the new-mailing wizard again.
    ''' </summary>
    Private Sub ResubmitMailing()
        If CurrentMailing Is Nothing Then Exit Sub
        If DrariRia.Globals.ShowPrompt("Yes", "No", String.Format("Resubmit the mailing '{0}'? Its printed document opens in the new-mailing wizard again.", lblMailingDetailsMailingName.Text), "Resubmit mailing", IconType.Question) <> DialogResult.OK Then Exit Sub
        DirWatcher.MoveFiles(CurrentMailing, True, Path.GetDirectoryName(CurrentMailing.DestTemplateFilename), Support.WatchDirectory)
        CurrentMailing.SourceTemplateFilename = CurrentMailing.DestTemplateFilename
        CurrentMailing.SourceCsvFilename = CurrentMailing.DestCSVFilename
        UpdateMailingItem(Item.StatusEnum.Profiler)
        CloseMailingInfo()
    End Sub

#End Region

#Region "Discount code and PO reference"

    Private Sub btnMailingDetailsApplyDiscount_Click(sender As Object, e As EventArgs) Handles btnMailingDetailsApplyDiscount.Click
        SetDiscountCode(txtMailingDetailsDiscountCode.Text.Trim())
    End Sub

    Private Sub btnMailingDetailsApplyDiscount_KeyDown(sender As Object, e As KeyEventArgs) Handles btnMailingDetailsApplyDiscount.KeyDown, txtMailingDetailsDiscountCode.KeyDown
        If e.KeyCode = Keys.Enter Then SetDiscountCode(txtMailingDetailsDiscountCode.Text.Trim())
    End Sub

    Private Sub btnMailingDetailsRemoveDiscount_Click(sender As Object, e As EventArgs) Handles btnMailingDetailsRemoveDiscount.Click
        SetDiscountCode("")
    End Sub

    Private Sub btnMailingDetailsRemoveDiscount_KeyDown(sender As Object, e As KeyEventArgs) Handles btnMailingDetailsRemoveDiscount.KeyDown
        If e.KeyCode = Keys.Enter Then SetDiscountCode("")
    End Sub

    ''' <summary>
    ''' Sends the mailing's options back unchanged with the discount code ("" removes it); the
    ''' service prices the mailing again.
    ''' </summary>
    Private Sub SetDiscountCode(sCode As String)
        If oMailingDetails Is Nothing Then Exit Sub
        Dim dDespatch As Date = Date.Today
        Date.TryParseExact(oMailingDetails.GetHashValue("Despatch date"), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dDespatch)
        With oMailingDetails
            Dim oReply = OWS.UpdateMailingOptions(DrariRia.Globals.CurrentUsername, DrariRia.Globals.CurrentPassword, CurrentMailingGuid, .GetHashValue("Mailing name"), .GetHashValue("Mailing description"),
                                                  .GetHashValue("Is mono") = "True", .GetHashValue("Is duplex") = "True", .GetHashValue("Delivery type"), .GetHashValue("Despatch ASAP") = "True", dDespatch,
                                                  .GetHashValue("Address name prefix"), .GetHashValue("Address name format"), sCode, .GetHashValue("Min envelope size"))
            If oReply.HasError Then
                ShowMailingError("Unable to change the discount code: " & oReply.ErrorMessage)
                Exit Sub
            End If
        End With
        ClearMailingError()
        txtMailingDetailsDiscountCode.Text = ""
        ReadMailingAgain()
    End Sub

    Private Sub txtMailingDetailsPOReference_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMailingDetailsPOReference.KeyDown
        If e.KeyCode = Keys.Enter AndAlso StorePOReference() Then GetMailingDetails()
    End Sub

    Private Sub txtMailingDetailsPOReference_Leave(sender As Object, e As EventArgs) Handles txtMailingDetailsPOReference.Leave
        If StorePOReference() AndAlso pnlViewMailing.Visible Then GetMailingDetails()
    End Sub

    ''' <summary>
    ''' Stores a changed PO reference with the service; False when the service refused it.
    ''' </summary>
    Private Function StorePOReference() As Boolean
        If oMailingDetails Is Nothing OrElse Not txtMailingDetailsPOReference.Visible Then Return True
        Dim sPOReference As String = txtMailingDetailsPOReference.Text.Trim()
        If sPOReference = oMailingDetails.GetHashValue("PO reference") Then Return True
        Dim oReply = OWS.SetPOReference(DrariRia.Globals.CurrentUsername, DrariRia.Globals.CurrentPassword, CurrentMailingGuid, sPOReference)
        If oReply.HasError Then
            ShowMailingError("Unable to store the PO reference: " & oReply.ErrorMessage)
            Return False
        End If
        ClearMailingError()
        Return True
    End Function

#End Region

#Region "Save as profile"

    Private Sub btnSaveProfile_Click(sender As Object, e As EventArgs) Handles btnSaveProfile.Click
        SaveMailingProfile()
    End Sub

    Private Sub btnSaveProfile_KeyDown(sender As Object, e As KeyEventArgs) Handles btnSaveProfile.KeyDown
        If e.KeyCode = Keys.Enter Then SaveMailingProfile()
    End Sub

    ''' <summary>
    ''' Asks for a profile name; frmProfileName's OK saves the profile.
    ''' </summary>
    Private Sub SaveMailingProfile()
        OProfileNameForm = New frmProfileName
        Try
            OProfileNameForm.Init(Support.ProfilesDirectory, CurrentMailing)
            OProfileNameForm.ShowDialog(Me)
        Finally
            OProfileNameForm.Dispose()
            OProfileNameForm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The mailing's settings become the profile sProfileName in the profiles folder: the job's
    ''' wizard settings where there are any, with the mailing's print options.
    ''' </summary>
    Private Sub OProfileNameForm_OK(sProfileName As String) Handles OProfileNameForm.OK
        Dim oProfile As New clsProfile
        If CurrentMailing IsNot Nothing AndAlso File.Exists(CurrentMailing.ProfileSettingsFilename) Then oProfile.Load(CurrentMailing.ProfileSettingsFilename)
        oProfile.PrintCompany_PrintMono = oMailingDetails.GetHashValue("Is mono") = "True"
        oProfile.PrintCompany_PrintDuplex = oMailingDetails.GetHashValue("Is duplex") = "True"
        Dim sFile As String = Path.Combine(Support.ProfilesDirectory, sProfileName & ".profile")
        oProfile.Save(sFile)
        DrariRia.Globals.Profiles.ReadDirectory()
        DrariRia.Globals.GlobalUserSettings.HasCreatedProfiles = True
        DrariRia.Globals.GlobalUserSettings.Save()
        If CurrentMailing IsNot Nothing Then
            CurrentMailing.SavedProfileName = sFile
            CurrentMailing.SavedProfileModifiedDateUK = Now.ToString("dd/MM/yyyy HH:mm")
            DrariRia.Globals.JobsDataFile.Write()
        End If
        DrariRia.Globals.ShowPrompt("OK", "", String.Format("The profile '{0}' has been saved.", sProfileName), "Save profile", IconType.IC_INFO)
    End Sub

    Private Sub OProfileNameForm_Cancel() Handles OProfileNameForm.Cancel
        btnSaveProfile.Focus()
    End Sub

#End Region

End Class
