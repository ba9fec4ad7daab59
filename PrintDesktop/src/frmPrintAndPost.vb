' A wizard panel for the print, delivery and despatch options of a mailing profile, with a summary
' of its envelope and Syrato settings. Shown runs LoadData, which fills the controls from the
' handler's data with bLoading set and then builds the summary. Each control's change event passes
' a small setter to ChangeData, which applies it to the profile, lets the handler validate and
' replace the data, saves it and rebuilds the summary. The Generate proof state therefore follows
' each change made here. The other buttons hand control to the handler, to move to another panel
' or to generate the proof.
Imports DrariRia

Public Class frmPrintAndPost

    ''' <summary>
    ''' Supplied by the constructor; every load, save, validation, help text and navigation call
    ''' goes through it.
    ''' </summary>
    Property PanelDataHandler As IPrintAndPostHandler(Of ifPrintAndPost)

    ''' <summary>
    ''' Nothing until the form is first shown; after each change it is the object returned by
    ''' ValidateChange.
    ''' </summary>
    Private oData As ifPrintAndPost

    ''' <summary>
    ''' True while LoadData fills the controls, so their change events do not write back.
    ''' </summary>
    Private bLoading As Boolean

#Region "LoadData"

    Sub New(ByVal _PanelDataHandler As IPrintAndPostHandler(Of ifPrintAndPost))
        InitializeComponent()
        PanelDataHandler = _PanelDataHandler
    End Sub

    Private Sub LoadData()
        ' Set before reading the data, since setting Checked, SelectedIndex and Value below raises
        ' the change events, and those must not save values while the controls are half filled.
        bLoading = True
        oData = PanelDataHandler.Load

        chkPrintMono.Checked = oData.Profile.PrintCompany_PrintMono
        chkPrintDuplex.Checked = oData.Profile.PrintCompany_PrintDuplex

        ' The items are the delivery types in their order, so the index is the type.
        cmbDeliveryType.Items.Clear()
        cmbDeliveryType.Items.AddRange({"First class", "Second class", "Standard class", "Airmail"})
        cmbDeliveryType.SelectedIndex = oData.Profile.DeliveryType

        ' The date picker offers the service's despatch dates; without them only ASAP is left.
        chkDespatchASAP.Checked = oData.Profile.DespatchASAP OrElse DespatchDateList.Count = 0
        chkDespatchASAP.Enabled = DespatchDateList.Count > 0
        If DespatchDateList.Count > 0 Then
            ' MinDate and MaxDate are set before Value so that the value assigned next falls
            ' inside the allowed range.
            dtpDespatchDate.MinDate = GetDateTimeFromUkFormattedString(GetMinDespatchDate())
            dtpDespatchDate.MaxDate = GetDateTimeFromUkFormattedString(GetMaxDespatchDate())
            ' A saved date that is not one of the offered despatch dates, empty included, falls
            ' back to the earliest date.
            dtpDespatchDate.Value = If(DespatchDateList.Contains(oData.Profile.DespatchDate), GetDateTimeFromUkFormattedString(oData.Profile.DespatchDate), dtpDespatchDate.MinDate)
        End If
        ' Set here as well as in chkDespatchASAP_CheckedChanged, because assigning Checked raises
        ' no event when the value does not change.
        dtpDespatchDate.Enabled = Not chkDespatchASAP.Checked

        ' The tick is loaded even when hidden, so a hidden control still holds the stored value.
        chkAutoSubmit.Visible = AllowUserToAutoSubmit
        chkAutoSubmit.Checked = oData.Profile.AutoSubmit
        bLoading = False

        ' Runs after bLoading is cleared; it reads oData, not the controls.
        ShowSummary()
        AssignHelpText()
    End Sub

    ''' <summary>
    ''' What the envelope and Syrato panels hold, and whether Generate proof can run; when it
    ''' cannot, what stops it.
    ''' </summary>
    Private Sub ShowSummary()
        Dim sEnvelope As String = "Window envelope"
        ' A window envelope needs no choice; only a closed-face envelope names the chosen CFE, or
        ' says none is chosen when CFE is Nothing.
        If oData.Profile.OuterEnvelope = clsProfile.eOuterEnvelopes.ClosedFaceEnvelope Then
            sEnvelope = "Closed-face envelope: " & If(oData.Profile.CFE Is Nothing, "none chosen", oData.Profile.CFE.EnvelopeName)
        End If
        ' For example, a window envelope with a minimum size of C5 gives "Window envelope, at
        ' least C5".
        If oData.Profile.MinEnvelopeSize <> "" Then sEnvelope &= ", at least " & oData.Profile.MinEnvelopeSize
        lblSummary.Text = sEnvelope & vbCrLf & "Syrato campaign: " & If(oData.Profile.SyratoCampaignName = "", "none", oData.Profile.SyratoCampaignName)
        ' The handler decides whether a proof can be made; when it cannot, the title and body it
        ' gives for the blocking panel are added below a blank line.
        btnGenerateProof.Enabled = PanelDataHandler.EnableGenerateProofButton(oData)
        If Not btnGenerateProof.Enabled Then
            Dim sTitle As String = "", sBody As String = ""
            PanelDataHandler.GetPanelWithError(oData, sTitle, sBody)
            lblSummary.Text &= vbCrLf & vbCrLf & sTitle & ": " & sBody
        End If
    End Sub

    Private Sub AssignHelpText()
        PanelDataHandler.SetHelpText(chkPrintMono, DrariRia.HelpText.PageContent_PrintDriver, "PrintAndPostPrintOptions", "Help")
        PanelDataHandler.SetHelpText(chkPrintDuplex, DrariRia.HelpText.PageContent_PrintDriver, "PrintAndPostPrintOptions", "Help")
        PanelDataHandler.SetHelpText(cmbDeliveryType, DrariRia.HelpText.PageContent_PrintDriver, "PrintAndPostDeliveryType", "Help")
        PanelDataHandler.SetHelpText(chkDespatchASAP, DrariRia.HelpText.PageContent_PrintDriver, "PrintAndPostDespatch", "Help")
        PanelDataHandler.SetHelpText(dtpDespatchDate, DrariRia.HelpText.PageContent_PrintDriver, "PrintAndPostDespatch", "Help")
        PanelDataHandler.SetHelpText(chkAutoSubmit, DrariRia.HelpText.PageContent_PrintDriver, "PrintAndPostAutoSubmit", "Help")
        PanelDataHandler.SetHelpText(btnEnvelopePreference, DrariRia.HelpText.PageContent_PrintDriver, "PrintAndPostEnvelopePreference", "Help")
        PanelDataHandler.SetHelpText(btnSyrato, DrariRia.HelpText.PageContent_PrintDriver, "PrintAndPostSyrato", "Help")
        PanelDataHandler.SetHelpText(btnGenerateProof, DrariRia.HelpText.PageContent_PrintDriver, "PrintAndPostGenerateProof", "Help")
        PanelDataHandler.SetHelpText(btnBack, DrariRia.HelpText.PageContent_PrintDriver, "NavigationDefaultBack", "Help")
    End Sub

    ''' <summary>
    ''' Every change goes through ValidateChange and Save at once, so the mailing bar follows it.
    ''' </summary>
    Private Sub ChangeData(oChange As Action(Of clsProfile))
        ' Skips changes raised while LoadData fills the controls, and any raised before the data
        ' was first loaded.
        If bLoading OrElse oData Is Nothing Then Exit Sub
        oChange(oData.Profile)
        ' The returned object replaces oData, so the save and the summary below use the validated
        ' data rather than the edited one.
        oData = PanelDataHandler.ValidateChange(oData)
        SaveData()
        ShowSummary()
    End Sub

    Private Sub SaveData()
        PanelDataHandler.Save(oData)
    End Sub

#End Region

#Region "Form Control"

    Private Sub frmPrintAndPost_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        LoadData()
        PanelDataHandler.FormLoaded(Me)
    End Sub

    ''' <summary>
    ''' The data is saved on every close. It stays Nothing if the form closes before it was shown.
    ''' </summary>
    Private Sub frmPrintAndPost_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Saves the last state even when no change event has fired since the last save.
        If oData IsNot Nothing Then SaveData()
    End Sub

    Private Sub frmPrintAndPost_Load(sender As Object, e As EventArgs) Handles Me.Load
        Config.ApplyStyle(pnlPrintAndPost, True)
        DrariRia.Globals.ApplyFont(pnlMain, 0, True)
    End Sub

#End Region

#Region "Control Generators"

    Private Sub chkPrintMono_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrintMono.CheckedChanged
        ChangeData(Sub(p) p.PrintCompany_PrintMono = chkPrintMono.Checked)
    End Sub

    Private Sub chkPrintDuplex_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrintDuplex.CheckedChanged
        ChangeData(Sub(p) p.PrintCompany_PrintDuplex = chkPrintDuplex.Checked)
    End Sub

    Private Sub cmbDeliveryType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDeliveryType.SelectedIndexChanged
        ChangeData(Sub(p) p.DeliveryType = CType(cmbDeliveryType.SelectedIndex, clsProfile.eDeliveryType))
    End Sub

    Private Sub chkDespatchASAP_CheckedChanged(sender As Object, e As EventArgs) Handles chkDespatchASAP.CheckedChanged
        ' Enabled is switched before ChangeData, so the picker follows the tick even while
        ' bLoading stops the save.
        dtpDespatchDate.Enabled = Not chkDespatchASAP.Checked
        ChangeData(Sub(p)
                       p.DespatchASAP = chkDespatchASAP.Checked
                       ' Ticking ASAP clears the stored date; unticking stores the date the picker
                       ' shows, which LoadData set to the saved or the earliest despatch date.
                       p.DespatchDate = If(chkDespatchASAP.Checked, "", dtpDespatchDate.Value.ToString("dd/MM/yyyy"))
                   End Sub)
    End Sub

    ''' <summary>
    ''' The picker allows any day between the first and last despatch date; a day the service does
    ''' not offer (a weekend) leaves the mailing invalid until another is chosen.
    ''' </summary>
    Private Sub dtpDespatchDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpDespatchDate.ValueChanged
        ' The wait cursor covers the validation and save that ChangeData runs before returning.
        PanelDataHandler.SetCursor(Cursors.WaitCursor)
        ChangeData(Sub(p) p.DespatchDate = dtpDespatchDate.Value.ToString("dd/MM/yyyy"))
        PanelDataHandler.SetCursor(Cursors.Default)
    End Sub

    Private Sub chkAutoSubmit_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoSubmit.CheckedChanged
        ChangeData(Sub(p) p.AutoSubmit = chkAutoSubmit.Checked)
    End Sub

    Private Sub btnEnvelopePreference_Click(sender As Object, e As EventArgs) Handles btnEnvelopePreference.Click
        PanelDataHandler.SelectPanel(frmNewProfiler.ePanelType.EnvelopePreference)
    End Sub

    ''' <summary>
    ''' An account without Syrato campaigns is told about Syrato and how to sign up instead.
    ''' </summary>
    Private Sub btnSyrato_Click(sender As Object, e As EventArgs) Handles btnSyrato.Click
        ' The Syrato panel opens if Syrato is enabled or any campaigns are loaded; otherwise the
        ' sign-up dialog is shown, and disposed when it closes.
        If SyratoEnabled OrElse DrariRia.Globals.SyratoCampaigns.Count > 0 Then
            PanelDataHandler.SelectPanel(frmNewProfiler.ePanelType.Syrato)
        Else
            Using oSignUp As New frmSyratoSignUp
                oSignUp.ShowDialog("Syrato")
            End Using
        End If
    End Sub

    Private Sub btnGenerateProof_Click(sender As Object, e As EventArgs) Handles btnGenerateProof.Click
        PanelDataHandler.GenerateProof(oData)
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        PanelDataHandler.PreviousPanel(oData)
    End Sub

#End Region

#Region "Keyboard handlers"

    Private Sub btnEnvelopePreference_KeyDown(sender As Object, e As KeyEventArgs) Handles btnEnvelopePreference.KeyDown
        ' Enter runs the same code as a click; these keyboard handlers are wired apart from the
        ' Click handlers.
        If e.KeyCode = Keys.Enter Then btnEnvelopePreference_Click(sender, e)
    End Sub

    Private Sub btnSyrato_KeyDown(sender As Object, e As KeyEventArgs) Handles btnSyrato.KeyDown
        If e.KeyCode = Keys.Enter Then btnSyrato_Click(sender, e)
    End Sub

    Private Sub btnGenerateProof_KeyDown(sender As Object, e As KeyEventArgs) Handles btnGenerateProof.KeyDown
        ' Calls the handler directly rather than the click handler; both end in GenerateProof with
        ' the current data.
        If e.KeyCode = Keys.Enter Then PanelDataHandler.GenerateProof(oData)
    End Sub

    Private Sub btnBack_KeyDown(sender As Object, e As KeyEventArgs) Handles btnBack.KeyDown
        If e.KeyCode = Keys.Enter Then
            PanelDataHandler.PreviousPanel(oData)
        End If
    End Sub

#End Region

End Class
