' Lets the user set a profile's envelope preferences: the smallest envelope size, a closed-face
' envelope instead of a window one, and the return address. On Shown, LoadData fills the controls
' from the handler's data with bLoading set, so the change events fired while filling write
' nothing back. After that, each control change goes through ChangeData, which edits the profile,
' swaps in the handler's validated copy and saves it straight away. Envelope changes also refresh
' the document count and the return address shown, because the closed-face envelope supplies a
' default address.
Imports DrariRia

Public Class frmEnvelopePreference

    Property PanelDataHandler As IEnvelopePreferenceHandler(Of ifEnvelopePreference)

    Private oData As ifEnvelopePreference

    ''' <summary>
    ''' True while LoadData fills the controls, so their change events do not write back.
    ''' </summary>
    Private bLoading As Boolean

    ''' <summary>
    ''' The size list's entries; the first lets the service choose ("" in the profile).
    ''' </summary>
    Private ReadOnly sEnvelopeSizes() As String = {"Chosen by the service", "C5", "C4"}

#Region "LoadData"

    Sub New(ByVal _PanelDataHandler As IEnvelopePreferenceHandler(Of ifEnvelopePreference))
        InitializeComponent()
        PanelDataHandler = _PanelDataHandler
    End Sub

    Private Sub LoadData()
        bLoading = True
        oData = PanelDataHandler.Load

        cmbEnvelopeSize.Items.Clear()
        cmbEnvelopeSize.Items.AddRange(sEnvelopeSizes)
        ' A stored "C4" selects index 2; a stored "" or an unlisted size gives IndexOf -1, which
        ' Math.Max turns into 0, the "Chosen by the service" entry.
        cmbEnvelopeSize.SelectedIndex = Math.Max(0, Array.IndexOf(sEnvelopeSizes, oData.Profile.MinEnvelopeSize))

        ' The service's closed-face envelopes; where window envelopes are not offered, one of them
        ' must be used.
        cmbClosedFaceEnvelope.Items.Clear()
        For Each oEnvelope As clsProfile.OuterEnvelopeSettings In oData.ClosedFaceEnvelopes.Envelopes
            cmbClosedFaceEnvelope.Items.Add(oEnvelope.EnvelopeName)
        Next
        If oData.Profile.CFE IsNot Nothing Then cmbClosedFaceEnvelope.SelectedItem = oData.Profile.CFE.EnvelopeName
        chkClosedFaceEnvelope.Checked = oData.Profile.OuterEnvelope = clsProfile.eOuterEnvelopes.ClosedFaceEnvelope OrElse Not EnableWindowEnvelope
        chkClosedFaceEnvelope.Enabled = EnableWindowEnvelope AndAlso cmbClosedFaceEnvelope.Items.Count > 0
        cmbClosedFaceEnvelope.Enabled = chkClosedFaceEnvelope.Checked
        ' Cleared before ShowReturnAddress, which sets and clears bLoading itself.
        bLoading = False

        ShowReturnAddress()
        AssignHelpText()
    End Sub

    ''' <summary>
    ''' The profile's own return address, or else the one the envelope or the account supplies.
    ''' </summary>
    Private Sub ShowReturnAddress()
        bLoading = True
        ' bLoading is held because filling the text box raises TextChanged, which would otherwise
        ' write the shown default back into ReturnAddress.
        DrariRia.Globals.ReturnAddresses.ToTextBoxValue(oData.Profile.ReturnAddress, If(oData.Profile.CFE Is Nothing, "", oData.Profile.CFE.ReturnAddress), txtReturnAddress)
        bLoading = False
    End Sub

    Private Sub AssignHelpText()
        PanelDataHandler.SetHelpText(cmbEnvelopeSize, DrariRia.HelpText.PageContent_PrintDriver, "EnvelopePreferenceSize", "Help")
        PanelDataHandler.SetHelpText(chkClosedFaceEnvelope, DrariRia.HelpText.PageContent_PrintDriver, "EnvelopePreferenceClosedFace", "Help")
        PanelDataHandler.SetHelpText(cmbClosedFaceEnvelope, DrariRia.HelpText.PageContent_PrintDriver, "EnvelopePreferenceClosedFace", "Help")
        PanelDataHandler.SetHelpText(txtReturnAddress, DrariRia.HelpText.PageContent_PrintDriver, "EnvelopePreferenceReturnAddress", "Help")
        PanelDataHandler.SetHelpText(btnBack, DrariRia.HelpText.PageContent_PrintDriver, "NavigationDefaultBack", "Help")
    End Sub

    ''' <summary>
    ''' Every change goes through ValidateChange and Save at once, so the mailing bar follows it.
    ''' </summary>
    Private Sub ChangeData(oChange As Action(Of clsProfile))
        If bLoading OrElse oData Is Nothing Then Exit Sub
        oChange(oData.Profile)
        ' oData is replaced by the handler's result, so later changes and the save work on the
        ' validated copy.
        oData = PanelDataHandler.ValidateChange(oData)
        SaveData()
    End Sub

    ''' <summary>
    ''' The closed-face choice changes the outer envelope, one of the mailing's documents.
    ''' </summary>
    Private Sub ChangeEnvelope()
        ' Checked here as well as in ChangeData because the document count and return address
        ' updates below must also be skipped while loading. Ticking the box during LoadData
        ' reaches this method.
        If bLoading OrElse oData Is Nothing Then Exit Sub
        ChangeData(Sub(p)
                       Dim sName As String = If(cmbClosedFaceEnvelope.SelectedItem, "").ToString
                       p.OuterEnvelope = If(chkClosedFaceEnvelope.Checked, clsProfile.eOuterEnvelopes.ClosedFaceEnvelope, clsProfile.eOuterEnvelopes.WindowEnvelope)
                       ' CFE is cleared when the box is off or no name is chosen, so a
                       ' window-envelope profile keeps no closed-face envelope.
                       p.CFE = If(chkClosedFaceEnvelope.Checked AndAlso sName <> "", oData.ClosedFaceEnvelopes.GetEnvelopeFromName(sName), Nothing)
                   End Sub)
        PanelDataHandler.UpdateDocumentCount(oData)
        ' The default return address comes from the CFE just chosen, so it is shown again.
        ShowReturnAddress()
    End Sub

    Private Sub SaveData()
        PanelDataHandler.Save(oData)
    End Sub

#End Region

#Region "Form Control"

    Private Sub frmEnvelopePreference_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        PanelDataHandler.SetCursor(Cursors.WaitCursor)
        LoadData()
        PanelDataHandler.SetCursor(Cursors.Default)
        ' The handler is told only after the controls hold the data.
        PanelDataHandler.FormLoaded(Me)
    End Sub

    Private Sub frmEnvelopePreference_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' oData is still Nothing when the form closes before Shown has run, and then nothing is
        ' saved.
        If oData IsNot Nothing Then SaveData()
    End Sub

    Private Sub frmEnvelopePreference_Load(sender As Object, e As EventArgs) Handles Me.Load
        Config.ApplyStyle(pnlEnvelopePreference, True)
        DrariRia.Globals.ApplyFont(pnlMain, 0, True)
    End Sub

#End Region

#Region "Control Generators"

    Private Sub cmbEnvelopeSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEnvelopeSize.SelectedIndexChanged
        ' Index 0 is stored as "" so that the service chooses; index 1 stores "C5".
        ChangeData(Sub(p) p.MinEnvelopeSize = If(cmbEnvelopeSize.SelectedIndex > 0, sEnvelopeSizes(cmbEnvelopeSize.SelectedIndex), ""))
    End Sub

    Private Sub chkClosedFaceEnvelope_CheckedChanged(sender As Object, e As EventArgs) Handles chkClosedFaceEnvelope.CheckedChanged
        ' The list follows the box at once, even while loading, when ChangeEnvelope writes
        ' nothing.
        cmbClosedFaceEnvelope.Enabled = chkClosedFaceEnvelope.Checked
        ChangeEnvelope()
    End Sub

    Private Sub cmbClosedFaceEnvelope_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbClosedFaceEnvelope.SelectedIndexChanged
        ChangeEnvelope()
    End Sub

    ''' <summary>
    ''' Only an address of the user's own is kept in the profile; one of the defaults stays "".
    ''' </summary>
    Private Sub txtReturnAddress_TextChanged(sender As Object, e As EventArgs) Handles txtReturnAddress.TextChanged
        ' The closed-face envelope's address, or "" without one, is what the text is compared
        ' with.
        ChangeData(Sub(p) p.ReturnAddress = If(DrariRia.Globals.ReturnAddresses.IsReturnAddressUnique(txtReturnAddress.Text, If(p.CFE Is Nothing, "", p.CFE.ReturnAddress)), txtReturnAddress.Text, ""))
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        PanelDataHandler.PreviousPanel(oData)
    End Sub

#End Region

#Region "Keyboard handlers"

    Private Sub btnBack_KeyDown(sender As Object, e As KeyEventArgs) Handles btnBack.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter goes back just as a click does.
            PanelDataHandler.PreviousPanel(oData)
        End If
    End Sub

#End Region

End Class
