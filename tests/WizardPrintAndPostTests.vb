Imports System.IO
Imports DrariRia
Imports PrintDesktop
Imports UglyToad.PdfPig.Core
Imports UglyToad.PdfPig.Fonts.Standard14Fonts
Imports UglyToad.PdfPig.Writer

''' <summary>
''' The wizard's print and post step against the stand-in MailingApi: frmNewProfiler opened on a
''' printed four-page letter with two recipients, whose addresses are set in the profile as the
''' address extraction leaves them. The confirmation, the proof viewer and any prompt are answered
''' with OK as they open.
''' </summary>
Public Class WizardPrintAndPostTests
    Implements IDisposable

    Private Shared sDataFolder As String
    Private Shared ReadOnly sApiUrl As String
    Private ReadOnly sPreviousApiUrl As String
    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "wizardpp_" & Guid.NewGuid.ToString("N"))
    Private ReadOnly oItem As DataFile.Item
    Private ReadOnly oWizard As frmNewProfiler
    Private ReadOnly oDialogs As New List(Of String)
    Private ReadOnly oPanels As New List(Of String)
    Private WithEvents oDialogTimer As New Timer With {.Interval = 100}
    Private bFinished As Boolean

    Shared Sub New()
        sApiUrl = StandIn.Start(sDataFolder) & "Api/DMWS.asmx"
    End Sub

    Public Sub New()
        sPreviousApiUrl = CStr(DrariRiaSettings("ApiURL"))
        DrariRiaSettings("ApiURL") = sApiUrl
        Globals.Init()
        Globals.CurrentUsername = "demo"
        Globals.CurrentPassword = "demo123"

        Directory.CreateDirectory(sFolder)
        Dim oBuilder As New PdfDocumentBuilder
        Dim oFont = oBuilder.AddStandard14Font(Standard14Font.Helvetica)
        For iPage As Integer = 1 To 4
            oBuilder.AddPage(595, 842).AddText("Letter page " & iPage, 12, New PdfPoint(72, 700), oFont)
        Next
        Dim sPdf As String = Path.Combine(sFolder, "Letter.-mr-.42.1234567.pdf")
        File.WriteAllBytes(sPdf, oBuilder.Build())
        oItem = New DataFile.Item With {.SourceTemplateFilename = sPdf, .DocumentName = Path.GetFileName(sPdf), .Status = DataFile.Item.StatusEnum.Profiler}
        Globals.JobsDataFile.Add(oItem)

        oWizard = New frmNewProfiler(oItem.Key, sPdf, Globals.ApiMainCache)
        AddHandler oWizard.Finished, Sub(s, e) bFinished = True
        AddHandler oWizard.pnlOptions.ControlAdded, Sub(s, e) oPanels.Add(e.Control.GetType.Name)
        For Each sName As String In {"Ann Lee", "Bob Ray"}
            oWizard.oProfile.oAddresses.Add(frmNewProfiler.NewAddress(oWizard.oProfile.oAddresses.Count + 1, {sName, "1 Oak Road", "Bath", "BA1 1AA"}))
        Next
        oDialogTimer.Start()
    End Sub

    ''' <summary>
    ''' Shows the wizard and lets it open its first panel, or with bUntilFinished finish.
    ''' </summary>
    Private Sub Open(Optional bUntilFinished As Boolean = False)
        oWizard.Show()
        Dim dUntil As Date = Now.AddSeconds(20)
        While Not bFinished AndAlso (bUntilFinished OrElse oPanels.Count = 0) AndAlso Now < dUntil
            Application.DoEvents()
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oDialogTimer.Dispose()
        If Not oWizard.IsDisposed Then oWizard.Dispose()
        Directory.Delete(sFolder, True)
        File.Delete(Path.Combine(Support.SentDirectory, Path.GetFileName(oItem.SourceTemplateFilename)))
        If oItem.ProofFilename <> "" Then File.Delete(oItem.ProofFilename)
        DrariRiaSettings("ApiURL") = sPreviousApiUrl
    End Sub

    ''' <summary>
    ''' Answers whatever opens modally over the wizard with OK, and notes its type.
    ''' </summary>
    Private Sub oDialogTimer_Tick(sender As Object, e As EventArgs) Handles oDialogTimer.Tick
        For Each oForm As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
            oDialogs.Add(oForm.GetType.Name)
            oForm.DialogResult = DialogResult.OK
        Next
    End Sub

    Private Function Panel(Of T As Form)() As T
        Return oWizard.pnlOptions.Controls.OfType(Of T).Single()
    End Function

    Private Shared Sub Click(oControl As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oControl, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The service's details of the mailing the wizard created last (the highest order reference).
    ''' </summary>
    Private Function LastMailing() As WebService.ReturnFormat
        Dim ws As New WebService(Nothing)
        Dim sRecord As String = ws.ListMailings("demo", "demo123", "Letter", False, 50, 1).ListData.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Skip(1).OrderBy(Function(r) r.Split(","c)(1)).Last()
        Return ws.GetMailingDetails("demo", "demo123", New Guid(DP.ParseFld.CSV(sRecord)))
    End Function

    <Fact>
    Public Sub ViewProofCreatesTheMailingWithItsAddressesPagesAndCostAndFinishes()
        Open()
        ' The documents step's additions: a library document on its background, an insert, a reply envelope and the letter uploaded again, named and on a background.
        With oWizard.oProfile
            .AddedDocuments.Add(New clsProfile.AddedDocument("Welcome letter", "", Guid.NewGuid, clsProfile.eAddedDocumentType.Library, False) With {.Background = "Company letterhead"})
            .AddedDocuments.Add(New clsProfile.AddedDocument("Letter again", oItem.SourceTemplateFilename, Guid.NewGuid, clsProfile.eAddedDocumentType.Upload, True) With {.Background = "Invoice background"})
            .PrintComanyInsertList.Add("Return form")
            .ReplyEnvelope.EnvelopeName = "DL business reply"
        End With
        Assert.Equal("View proof", oWizard.btnMenuBar_PrintAndPostSub.Text)
        Click(oWizard.btnMenuBar_PrintAndPostSub)

        Assert.True(bFinished)
        Assert.True(oWizard.IsDisposed OrElse Not oWizard.Visible)
        Assert.Equal("frmMessageBoxConfirm", oDialogs.First())
        Dim oMailing = LastMailing()
        Assert.Equal({"Letter", "Awaiting approval", "4", "2", "2"}, {"Mailing name", "Status", "Pages", "Addresses", "Pages per address"}.Select(Function(k) oMailing.GetHashValue(k)))
        Assert.Equal({"Welcome letter (on Company letterhead)", "Return form", "DL business reply", "Letter again (on Invoice background)", "4"}, {"Library documents", "Inserts", "Reply envelope", "Uploaded documents", "Uploaded pages"}.Select(Function(k) oMailing.GetHashValue(k)))
        ' 2 x (0.75 + (2 + 4 uploaded) pages x 0.20) = 3.90 second class in colour, plus 20% VAT = 4.68.
        Assert.Equal("4.68", oMailing.GetHashValue("Total cost"))
        Assert.Contains("Ann Lee,1 Oak Road,Bath,BA1 1AA", oMailing.ListData)
        ' The printed file left for the sent folder, and the job keeps its proof.
        Assert.False(File.Exists(oItem.SourceTemplateFilename))
        Assert.Equal(DataFile.Item.StatusEnum.Proofed, oItem.Status)
        Assert.True(File.Exists(oItem.ProofFilename))
    End Sub

    <Fact>
    Public Sub InvalidPrintAndPostDataLeadsToThePanelWithTheError()
        Open()
        Click(oWizard.btnMenuBar_PrintAndPostMain)
        Dim oPanel = Panel(Of frmPrintAndPost)()
        Assert.True(oPanel.btnGenerateProof.Enabled)
        oPanel.chkDespatchASAP.Checked = False
        oPanel.dtpDespatchDate.Value = oPanel.dtpDespatchDate.MaxDate.AddDays(-((CInt(oPanel.dtpDespatchDate.MaxDate.DayOfWeek) + 1) Mod 7))
        Assert.Equal(DayOfWeek.Saturday, oPanel.dtpDespatchDate.Value.DayOfWeek)
        Assert.False(oPanel.btnGenerateProof.Enabled)
        Assert.Contains("Despatch date: Choose a despatch date the service offers", oPanel.lblSummary.Text)
        Assert.Equal("Print And post", oWizard.btnMenuBar_PrintAndPostSub.Text)

        ' A closed-face envelope without its choice sends Generate proof to the envelope panel.
        oPanel.chkDespatchASAP.Checked = True
        oWizard.oProfile.OuterEnvelope = clsProfile.eOuterEnvelopes.ClosedFaceEnvelope
        Click(oPanel.btnGenerateProof)
        Assert.NotNull(Panel(Of frmEnvelopePreference)())
        Assert.Contains("closed-face envelope", oWizard.spErrorPanel.HTMLLabel.Text)
        Assert.False(bFinished)
        Assert.Empty(oDialogs)
    End Sub

    <Fact>
    Public Sub TheServicesRefusalStaysOnTheWizard()
        Open()
        oWizard.oProfile.Product = clsProfile.eProduct.Posters
        Click(oWizard.btnMenuBar_PrintAndPostSub)

        Assert.False(bFinished)
        Assert.True(oWizard.Visible)
        Assert.Contains("Product 'Posters' with delivery type 'Second' is not available.", oWizard.spErrorPanel.HTMLLabel.Text)
        Assert.True(File.Exists(oItem.SourceTemplateFilename))
    End Sub

    <Fact>
    Public Sub AnAutomatedProfileCreatesTheMailingWithNoFurtherPanel()
        Dim oSettings As UserSettings = Globals.GlobalUserSettings
        Dim sProfile As String = Path.Combine(Support.ProfilesDirectory, "First class letters.profile")
        ' Its address box lies round each page's first line: one recipient a page, not the two set.
        Dim oSaved As New clsProfile With {.DeliveryType = clsProfile.eDeliveryType.First}
        oSaved.AddressExtraction.MainRect = New TextExtractionRect(0.9, 1.7, 3, 0.5)
        oSaved.Save(sProfile)
        Dim sPrevious As String = Path.Combine(Support.ProfilesDirectory, PDGlobal.Support.RemoveBracketsFromProfileName(Globals.DefaultPreviousMailingProfilename) & ".profile")
        Dim sDefault As String = oSettings.DefaultProfile
        oSettings.DefaultProfile = "First class letters"
        oSettings.Automation = True
        Try
            Open(True)
        Finally
            ' The wizard saved the settings as it closed.
            oSettings.Automation = False
            oSettings.DefaultProfile = sDefault
            oSettings.Save()
            File.Delete(sProfile)
        End Try
        ' The finished mailing is offered as the previous one, with its box.
        Dim oPrevious As New clsProfile
        oPrevious.Load(sPrevious)
        File.Delete(sPrevious)
        Assert.Equal(3.0, oPrevious.AddressExtraction.MainRect.Width)

        Assert.True(bFinished)
        ' No confirmation, and no panel after the mailing options: only the proof viewer opened.
        Assert.DoesNotContain("frmMessageBoxConfirm", oDialogs)
        Assert.Equal({"frmMailingOptions"}, oPanels)
        Dim oMailing = LastMailing()
        Assert.Equal({"Awaiting approval", "First", "4"}, {"Status", "Delivery type", "Addresses"}.Select(Function(k) oMailing.GetHashValue(k)))
    End Sub

    <Fact>
    Public Sub EnvelopePreferenceAndSyratoCampaignReachTheMailing()
        Open()
        Click(oWizard.btnMenuBar_PrintAndPostMain)
        Click(Panel(Of frmPrintAndPost)().btnEnvelopePreference)
        Dim oEnvelope = Panel(Of frmEnvelopePreference)()
        oEnvelope.cmbEnvelopeSize.SelectedItem = "C4"
        oEnvelope.chkClosedFaceEnvelope.Checked = True
        oEnvelope.cmbClosedFaceEnvelope.SelectedItem = "C5 printed, return address"
        ' The envelope's return address is offered and is not the profile's own.
        Assert.StartsWith("Demo Trading Ltd", oEnvelope.txtReturnAddress.Text)
        Assert.Equal("", oWizard.oProfile.ReturnAddress)
        Click(oEnvelope.btnBack)

        ' The print-and-post panel started reading the campaigns.
        Dim dUntil As Date = Now.AddSeconds(10)
        While Globals.SyratoCampaigns.Count < 2 AndAlso Now < dUntil
            Application.DoEvents()
        End While
        Click(Panel(Of frmPrintAndPost)().btnSyrato)
        Panel(Of frmSyrato)().cmbSyratoCampaign.SelectedItem = "Winter sale"
        Click(Panel(Of frmSyrato)().btnBack)
        Assert.Contains("Winter sale", Panel(Of frmPrintAndPost)().lblSummary.Text)

        Click(Panel(Of frmPrintAndPost)().btnGenerateProof)
        Dim oMailing = LastMailing()
        Assert.Equal({"C4", "C5 printed, return address", "8b2f4d6e-0a1c-4e3b-8d7f-5c9a00000001"}, {"Min envelope size", "Envelope", "Syrato campaign"}.Select(Function(k) oMailing.GetHashValue(k)))
    End Sub

End Class
