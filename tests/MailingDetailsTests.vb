' Drives FrmMain's mailing details panel as a user would, against the service whose address
' StandIn.Start returns. xUnit makes a new instance for each fact, so every test gets a fresh form
' and data folder. The constructor switches the ApiURL setting and two user settings, and Dispose
' puts them back; ClearProofs removes downloaded proof folders at both ends. Input goes through
' Raise, which invokes Control's protected On* methods by reflection. Modal dialogs are answered
' by the Answering timer, whose ticks run inside the dialogs' own message loops while the action
' blocks.
Imports System.IO
Imports DrariRia
Imports PrintDesktop

''' <summary>
''' FrmMain's mailing details view against a fresh stand-in per test (user demo, balance 250.00):
''' PD100001 awaits approval (3 proofs of 2 pages, total 3.28), PD100002 is approved (2.05),
''' PD100004 is cancelled. Dialogs are answered by a timer while the action runs.
''' </summary>
Public Class MailingDetailsTests
    Implements IDisposable

    ''' <summary>
    ''' These values are captured before the test changes them and are restored in Dispose.
    ''' </summary>
    Private ReadOnly sPreviousApiUrl As String
    Private ReadOnly bPreviousRequiresAll As Boolean
    Private ReadOnly bPreviousInternalViewer As Boolean
    Private ReadOnly oMain As FrmMain
    ''' <summary>
    ''' Proofs are kept beside the jobs data file, in one subfolder per mailing GUID.
    ''' </summary>
    Private ReadOnly sProofsFolder As String
    ''' <summary>
    ''' For each frmPreview answered: whether Close was offered before paging.
    ''' </summary>
    Private ReadOnly oPreviewCloseAtStart As New List(Of Boolean)
    ''' <summary>Whether frmProfileName, sized by its own scale factor, showed its Cancel button whole.</summary>
    Private bProfileNameFits As Boolean
    ''' <summary>The stand-in's data folder of this test.</summary>
    Private sDataFolder As String

    Public Sub New()
        ' Saved first so Dispose can point the application back at its own service.
        sPreviousApiUrl = CStr(DrariRiaSettings("ApiURL"))
        ' StandIn.Start returns the base address and, through sDataFolder, the folder holding this
        ' test's mailing data.
        DrariRiaSettings("ApiURL") = StandIn.Start(sDataFolder) & "Api/DMWS.asmx"
        Globals.Init()
        Globals.CurrentUsername = "demo"
        Globals.CurrentPassword = "demo123"
        Globals.GlobalUserSettings.MailingFilter = "All"
        bPreviousRequiresAll = Globals.GlobalUserSettings.RequiresAllProofsToBeViewed
        bPreviousInternalViewer = Globals.GlobalUserSettings.UseInternalViewer
        ' The internal viewer is the frmPreview that the Answering timer pages through and closes.
        Globals.GlobalUserSettings.UseInternalViewer = True
        sProofsFolder = Path.Combine(Path.GetDirectoryName(Globals.JobsDataFile.Filename), "proofs")
        ' Cleared before FrmMain loads, so proofs viewed in an earlier run do not count as seen.
        ClearProofs()
        oMain = New FrmMain()
        oMain.Show()
        ' Processes pending messages so the shown form has handled its start-up events before a
        ' test reads its controls.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A test may already have closed the form, and the check avoids disposing it twice.
        If Not oMain.IsDisposed Then oMain.Dispose()
        ClearProofs()
        Globals.GlobalUserSettings.RequiresAllProofsToBeViewed = bPreviousRequiresAll
        Globals.GlobalUserSettings.UseInternalViewer = bPreviousInternalViewer
        ' Saving writes the restored values over any that the test's changes left in the stored
        ' settings.
        Globals.GlobalUserSettings.Save()
        DrariRiaSettings("ApiURL") = sPreviousApiUrl
    End Sub

    ''' <summary>
    ''' The stand-in's mailings keep their GUIDs from run to run, so their proofs (and viewing) go.
    ''' </summary>
    Private Sub ClearProofs()
        ' Only folders with the service's mailing GUID prefix are removed, so other proofs stay. A
        ' missing proofs folder gives an empty loop.
        For Each sFolder As String In If(Directory.Exists(sProofsFolder), Directory.GetDirectories(sProofsFolder, "6f1c2a10-*"), {})
            Directory.Delete(sFolder, True)
        Next
    End Sub

    Private Function Tile(sOrderRef As String) As DalbeRex.AdvancedImageButtonWithStatus
        ' Returns Nothing when no tile has that order reference, which the deletion test relies
        ' on.
        Return oMain.pnlDetails.Controls.OfType(Of DalbeRex.AdvancedImageButtonWithStatus)().FirstOrDefault(Function(t) t.ID = sOrderRef)
    End Function

    Private Sub OpenMailing(sOrderRef As String)
        ' A left click at (5,5) on the tile. The call goes straight to OnMouseClick, so no real
        ' mouse input or on-screen position is needed.
        Raise(Tile(sOrderRef), "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    ''' <summary>
    ''' Runs oAction while a timer answers its dialogs: a proof viewer is paged to its last page
    ''' and closed, frmProfileName gets sProfileName, prompts get OK.
    ''' </summary>
    Private Sub Answering(oAction As Action, Optional sProfileName As String = "")
        ' Ticks every 100 ms run on the UI thread while oAction blocks inside a modal loop. Using
        ' stops and disposes the timer once oAction returns.
        Using oTimer As New Timer With {.Interval = 100}
            AddHandler oTimer.Tick, Sub()
                                        ' The open forms are copied with ToList because answering
                                        ' a dialog can close it and change Application.OpenForms
                                        ' during the loop; hidden forms are skipped.
                                        For Each oForm As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
                                            If TypeOf oForm Is frmPreview Then
                                                Dim oPreview As frmPreview = CType(oForm, frmPreview)
                                                ' Recorded before paging, so a False entry shows
                                                ' that Close was disabled until the last page had
                                                ' been shown.
                                                oPreviewCloseAtStart.Add(oPreview.btnClose.Enabled)
                                                ' Paging to the last page comes before Close, so
                                                ' Close is clicked only after every page has been
                                                ' shown.
                                                Click(oPreview.btnLast)
                                                Click(oPreview.btnClose)
                                            ElseIf TypeOf oForm Is frmProfileName AndAlso CType(oForm, frmProfileName).txtProfileName.Text <> sProfileName Then
                                                ' Once only: OK's own prompts run while the form is still open,
                                                ' after this tick (Mono runs no tick of a timer inside its own).
                                                Dim oName As frmProfileName = CType(oForm, frmProfileName)
                                                ' Checked before the name is typed, against the
                                                ' form's client area at its actual scale.
                                                bProfileNameFits = oName.ClientRectangle.Contains(oName.btnProfileNameCancel.Bounds)
                                                ' Setting the text also makes the ElseIf condition
                                                ' false on later ticks, so this branch runs only
                                                ' once.
                                                oName.txtProfileName.Text = sProfileName
                                                ' BeginInvoke lets this tick return before OK's
                                                ' handler opens its own prompts, which later ticks
                                                ' then answer.
                                                oName.BeginInvoke(New MethodInvoker(Sub() Click(oName.btnProfileNameOK)))
                                            ElseIf TypeOf oForm Is frmMessageBox Then
                                                ' Setting DialogResult on a modal form closes it and
                                                ' returns control to the code that showed it.
                                                oForm.DialogResult = DialogResult.OK
                                            End If
                                        Next
                                    End Sub
            oTimer.Start()
            oAction()
        End Using
    End Sub

    Private Sub ViewProof(oProof As ProofPreviewControl)
        ' Clicking the proof's image opens the viewer, which the timer pages through and closes.
        Answering(Sub() Raise(oProof.pbMain, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
    End Sub

    <Fact>
    Public Sub TheDetailsAndProofsOfAMailingAreShown()
        ' Enter on the tile opens the mailing just as a click does.
        Raise(Tile("PD100001"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.True(oMain.pnlViewMailing.Visible)
        Assert.Equal("December invoices", oMain.lblMailingDetailsMailingName.Text)
        Assert.Equal("PD100001", oMain.lblMailingDetailsOrderRef.Text)
        Assert.Equal("Awaiting approval", oMain.lblMailingDetailsStatus.Text)
        Assert.Equal("3", oMain.lblMailingDetailsMailingAddresses.Text)
        Assert.Equal("£3.28", oMain.lblMailingDetailsTotalCost.Text)
        Assert.Equal("N/A", oMain.lblMailingDetailsMailingSubmittedDate.Text)
        Assert.NotNull(oMain.pbMailingDetailsStatus.Image)
        Assert.False(oMain.pnlMailingDetailsDiscountApplied.Visible)
        Assert.True(oMain.btnApproveAndSubmit.Visible)
        Assert.False(oMain.btnResubmitMailing.Visible)

        Dim oPrinted() As ProofPreviewControl = {oMain.ppPrinted1, oMain.ppPrinted2, oMain.ppPrinted3}
        ' All three proof controls are shown, and each one's proof file has been downloaded to
        ' disk.
        Assert.All(oPrinted, Sub(p) Assert.True(p.Visible AndAlso File.Exists(p.Syrato.ProofFilename)))
        Assert.Equal("Mr A Smith", oMain.ppPrinted1.Syrato.Title)
        Assert.False(oMain.pnlSyratoProofs.Visible)
        Assert.False(oMain.pnlNoProofs.Visible)

        Click(oMain.btnCloseMailingInfo)
        Assert.True(oMain.pnlMailings.Visible)
        Assert.False(oMain.pnlViewMailing.Visible)
    End Sub

    <Fact>
    Public Sub ApprovingMakesTheMailingApprovedAndTheBalanceDrops()
        ' With this option off, one viewed proof is enough for approval.
        Globals.GlobalUserSettings.RequiresAllProofsToBeViewed = False
        OpenMailing("PD100001")
        ' The button stays disabled until a proof has been viewed.
        Assert.False(oMain.btnApproveAndSubmit.Enabled)
        ' One proof seen in the internal viewer allows approval, after a confirmation.
        ViewProof(oMain.ppPrinted2)
        Assert.True(oMain.btnApproveAndSubmit.Enabled)
        ' The confirmation prompt is a frmMessageBox, which the timer answers with OK.
        Answering(Sub() Click(oMain.btnApproveAndSubmit))

        Assert.Equal("Approved", oMain.lblMailingDetailsStatus.Text)
        Assert.False(oMain.btnApproveAndSubmit.Visible)
        ' 250.00 minus the 3.28 total gives 246.72.
        Assert.Equal("Balance: £246.72", oMain.pnlMailings.ExtraText)
        Assert.Equal("Approved", Tile("PD100001").Status_Friendly)
    End Sub

    <Fact>
    Public Sub AProofSeenInTheViewerThatStandsInForTheExternalOneCounts()
        Globals.GlobalUserSettings.RequiresAllProofsToBeViewed = False
        Globals.GlobalUserSettings.UseInternalViewer = False
        OpenMailing("PD100001")
        ' No external PDF viewer starts on this machine (no xdg-open), so the internal one opens.
        ViewProof(oMain.ppPrinted2)
        Assert.True(oMain.btnApproveAndSubmit.Enabled)
    End Sub

    <Fact>
    Public Sub WhereTheOptionSaysSoApprovalWaitsForEveryProof()
        ' Every proof must be viewed, so after two of the three the button stays disabled and the
        ' warning shows.
        Globals.GlobalUserSettings.RequiresAllProofsToBeViewed = True
        OpenMailing("PD100001")
        ViewProof(oMain.ppPrinted1)
        ViewProof(oMain.ppPrinted2)
        Assert.False(oMain.btnApproveAndSubmit.Enabled)
        Assert.Equal("Please check every proof before continuing.", oMain.lblWarningMessage.Text)

        ViewProof(oMain.ppPrinted3)
        Assert.True(oMain.btnApproveAndSubmit.Enabled)
        Assert.Equal("", oMain.lblWarningMessage.Text)
        ' The viewer offered Close only once every page had been shown.
        Assert.Equal({False, False, False}, oPreviewCloseAtStart)
    End Sub

    <Fact>
    Public Sub CancellingAnApprovedMailingRefundsIt()
        OpenMailing("PD100002")
        Answering(Sub() Click(oMain.btnCancelMailing))
        Assert.Equal("Cancelled", oMain.lblMailingDetailsStatus.Text)
        ' 250.00 plus the refunded 2.05 gives 252.05.
        Assert.Equal("Balance: £252.05", oMain.pnlMailings.ExtraText)
        Assert.True(oMain.btnDeleteMailing.Visible)
        Assert.False(oMain.btnCancelMailing.Visible)
    End Sub

    <Fact>
    Public Sub DeletingRemovesTheMailingAndItsProofs()
        OpenMailing("PD100004")
        ' Enter on the delete button runs the same action as a click, and the timer answers its
        ' confirmation.
        Answering(Sub() Raise(oMain.btnDeleteMailing, "OnKeyDown", New KeyEventArgs(Keys.Enter)))
        Assert.True(oMain.pnlMailings.Visible)
        Assert.Null(Tile("PD100004"))
        ' Three of the four mailings' tiles remain, and pnlDetails holds no other controls.
        Assert.Equal(3, oMain.pnlDetails.Controls.Count)
        ' This is PD100004's GUID folder, under the same proofs folder that ClearProofs cleans.
        Assert.False(File.Exists(Path.Combine(sProofsFolder, "6f1c2a10-0001-4c6b-9a51-2d4f3e000004", "proof1.pdf")))
    End Sub

    <Fact>
    Public Sub AMailingThatCannotBeReadOffersNoActionOnTheOneShownBefore()
        ' The GUIDs are read from the tiles before the address file is broken.
        Dim gBroken As Guid = Tile("PD100001").ItemGuid
        Dim gShown As Guid = Tile("PD100004").ItemGuid
        ' A recipient of PD100001's address file lacks its fields: the stand-in cannot read its details.
        File.WriteAllText(Path.Combine(sDataFolder, "mailings", gBroken.ToString(), "addresses.csv"), "FullName,CompanyName,Address1,Address2,Address3,Address4,Address5,Address6" & vbLf & "Mr A Smith" & vbLf)
        ' PD100004 is opened first, so its details are on screen when PD100001 fails to load.
        OpenMailing("PD100004")
        OpenMailing("PD100001")
        Assert.Contains("Unable to read the mailing", oMain.pnlError.HTMLLabel.Text)
        Assert.False(oMain.lblMailingDetailsMailingName.Visible)

        ' Delete, pressed as a user can (only while it is shown), deletes nothing.
        Answering(Sub() If oMain.btnDeleteMailing.Visible Then Click(oMain.btnDeleteMailing))
        Assert.True(oMain.pnlError.Visible)
        Using oWS As New WebService(Nothing)
            ' Both mailings still report a status without error, so neither the broken mailing nor
            ' the one shown before was deleted.
            Assert.False(oWS.GetStatus("demo", "demo123", gBroken).HasError)
            Assert.False(oWS.GetStatus("demo", "demo123", gShown).HasError)
        End Using
    End Sub

    <Fact>
    Public Sub AWrongDiscountCodeShowsTheServicesErrorAndAGoodOneLowersTheTotal()
        OpenMailing("PD100001")
        oMain.txtMailingDetailsDiscountCode.Text = "NOSUCH"
        Raise(oMain.txtMailingDetailsDiscountCode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.False(oMain.pnlError.IsCollapsed)
        ' The service's message reaches the label HTML-encoded, so the apostrophes appear as
        ' &#39;.
        Assert.Contains("Discount code &#39;NOSUCH&#39; is not valid.", oMain.pnlError.HTMLLabel.Text)
        ' A refused code leaves the total unchanged.
        Assert.Equal("£3.28", oMain.lblMailingDetailsTotalCost.Text)

        ' The code is typed in lower case and is expected to be shown in upper case.
        oMain.txtMailingDetailsDiscountCode.Text = "welcome25"
        Click(oMain.btnMailingDetailsApplyDiscount)
        Assert.True(oMain.pnlError.IsCollapsed)
        Assert.True(oMain.pnlMailingDetailsDiscountApplied.Visible)
        Assert.Equal("WELCOME25", oMain.lblMailingDetailsDiscountCode.Text)
        Assert.Equal("-£0.68", oMain.lblMailingDetailsDiscount.Text)
        ' 3.28 minus the 0.68 discount gives 2.46.
        Assert.Equal("£2.46", oMain.lblMailingDetailsTotalCost.Text)

        ' Removing the code restores the undiscounted total.
        Click(oMain.btnMailingDetailsRemoveDiscount)
        Assert.False(oMain.pnlMailingDetailsDiscountApplied.Visible)
        Assert.Equal("£3.28", oMain.lblMailingDetailsTotalCost.Text)
    End Sub

    <Fact>
    Public Sub ThePOReferenceIsStoredWithTheService()
        OpenMailing("PD100002")
        ' At the start, the service holds PO-4471 for PD100002.
        Assert.Equal("PO-4471", oMain.txtMailingDetailsPOReference.Text)
        oMain.txtMailingDetailsPOReference.Text = "PO-9000"
        ' Enter in the box sends the new reference to the service; a separate WebService then
        ' reads it back under the "PO reference" key.
        Raise(oMain.txtMailingDetailsPOReference, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Using oWS As New WebService(Nothing)
            Assert.Equal("PO-9000", oWS.GetMailingDetails("demo", "demo123", Tile("PD100002").ItemGuid).GetHashValue("PO reference"))
        End Using

        ' A despatched mailing shows its reference read-only.
        Click(oMain.btnCloseMailingInfo)
        ' PD100003 is despatched, so neither cancel nor delete is offered.
        OpenMailing("PD100003")
        Assert.False(oMain.txtMailingDetailsPOReference.Visible)
        Assert.False(oMain.btnCancelMailing.Visible OrElse oMain.btnDeleteMailing.Visible)
    End Sub

    <Fact>
    Public Sub ASavedProfileAppearsAmongTheProfiles()
        Dim sName As String = "Newsletter " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim sFile As String = Path.Combine(Support.ProfilesDirectory, sName & ".profile")
        Try
            OpenMailing("PD100002")
            ' The timer fills frmProfileName with sName and clicks OK.
            Answering(Sub() Click(oMain.btnSaveProfile), sName)
            Assert.True(bProfileNameFits)
            Assert.True(Globals.Profiles.ContainsKey(sName))
            Dim oProfile As New clsProfile
            oProfile.Load(sFile)
            ' The saved profile is expected to take PD100002's print options: duplex on, mono off.
            Assert.True(oProfile.PrintCompany_PrintDuplex)
            Assert.False(oProfile.PrintCompany_PrintMono)
        Finally
            File.Delete(sFile)
            ' Rereads the folder so the deleted profile is not still listed for later tests.
            Globals.Profiles.ReadDirectory()
        End Try
    End Sub

    <Fact>
    Public Sub ResubmittingACancelledJobHandsItsDocumentToTheWatchFolder()
        Dim sDataFile As String = Globals.JobsDataFile.Filename
        ' This test adds a job to the data file, so the file is copied here and restored in
        ' Finally.
        Dim oSaved() As Byte = If(File.Exists(sDataFile), File.ReadAllBytes(sDataFile), Nothing)
        ' Where the finished wizard leaves the job's document; cancelling the mailing moves it on.
        Dim sSent As String = Path.Combine(Support.SentDirectory, "Letter-" & Guid.NewGuid().ToString("N") & ".pdf")
        Dim sCancelled As String = Path.Combine(Support.CancelledDirectory, Path.GetFileName(sSent))
        Dim sWatched As String = Path.Combine(Support.WatchDirectory, Path.GetFileName(sSent))
        Try
            File.WriteAllText(sSent, "%PDF-1.4")
            ' MailingGUID ties the job to PD100002, which is how cancelling the mailing is
            ' expected to find its document.
            Dim oItem As New DataFile.Item With {.DestTemplateFilename = sSent, .Status = DataFile.Item.StatusEnum.Proofed, .MailingGUID = Tile("PD100002").ItemGuid}
            Globals.JobsDataFile.Add(oItem)
            OpenMailing("PD100002")
            Answering(Sub() Click(oMain.btnCancelMailing))
            ' Cancelling moved the document from the sent folder to the cancelled folder under the
            ' same name.
            Assert.True(File.Exists(sCancelled))
            Assert.True(oMain.btnResubmitMailing.Visible)
            Answering(Sub() Click(oMain.btnResubmitMailing))

            Assert.True(oMain.pnlMailings.Visible)
            ' Resubmitting moves the document into the watch folder, points the job's source at it
            ' and sets the status back to Profiler.
            Assert.True(File.Exists(sWatched))
            Assert.False(File.Exists(sCancelled))
            Assert.Equal(sWatched, oItem.SourceTemplateFilename)
            Assert.Equal(DataFile.Item.StatusEnum.Profiler, oItem.Status)
        Finally
            File.Delete(sSent)
            File.Delete(sCancelled)
            File.Delete(sWatched)
            If oSaved IsNot Nothing Then File.WriteAllBytes(sDataFile, oSaved) Else File.Delete(sDataFile)
            ' A new DataFile rereads the restored file, so Globals no longer holds the test's job.
            Globals.JobsDataFile = New DataFile
        End Try
    End Sub

    Private Shared Sub Click(oControl As Control)
        ' Calling OnClick raises Click for any control, disabled ones included, which is why the
        ' broken-mailing test checks Visible first.
        Raise(oControl, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Sub Raise(oControl As Control, sOnEvent As String, e As EventArgs)
        ' On* methods are protected on Control, so they are found with NonPublic and Instance.
        ' Invoke still dispatches virtually, so overrides in the control's own class run.
        GetType(Control).GetMethod(sOnEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oControl, {e})
    End Sub

End Class
