' Lets the user choose which Syrato campaign a mailing's profile uses. On Shown, LoadData gets the
' data from the handler, fills the list with the no-campaign entry and the account's campaign
' names, and selects the profile's campaign, the default campaign or the no-campaign entry. Each
' later choice goes through ChangeCampaign, which writes the name and GUID into the profile, lets
' the handler validate them and saves; closing the form saves once more.
Imports DrariRia

Public Class frmSyrato

    Property PanelDataHandler As ISyratoHandler(Of ifSyrato)

    Private oData As ifSyrato

    ''' <summary>
    ''' True while LoadData fills the controls, so their change events do not write back.
    ''' </summary>
    Private bLoading As Boolean

    ''' <summary>
    ''' The list's first entry, for a mailing without a campaign.
    ''' </summary>
    Private Const NoCampaign As String = "(no Syrato campaign)"

#Region "LoadData"

    Sub New(ByVal _PanelDataHandler As ISyratoHandler(Of ifSyrato))
        InitializeComponent()
        PanelDataHandler = _PanelDataHandler
    End Sub

    Private Sub LoadData()
        bLoading = True
        oData = PanelDataHandler.Load

        cmbSyratoCampaign.Items.Clear()
        cmbSyratoCampaign.Items.Add(NoCampaign)
        ' The Finally unlocks the campaigns even when reading them throws.
        LockSyratoCampaigns("frmSyrato.LoadData")
        Try
            For Each oCampaign As SyratoCampaign In oData.SyratoCampaigns
                cmbSyratoCampaign.Items.Add(oCampaign.SyratoCampaignName)
            Next
        Finally
            UnlockSyratoCampaigns("frmSyrato.LoadData")
        End Try
        ' A mailing without a campaign starts on the account's default campaign, if it has one.
        Dim sCampaign As String = If(oData.Profile.SyratoCampaignName = "", SyratoDefaultCampaignName, oData.Profile.SyratoCampaignName)
        ' A saved name that is no longer listed falls back to the no-campaign entry. Setting
        ' SelectedItem raises SelectedIndexChanged, which ChangeCampaign ignores while bLoading is
        ' set.
        cmbSyratoCampaign.SelectedItem = If(cmbSyratoCampaign.Items.Contains(sCampaign), sCampaign, NoCampaign)
        bLoading = False

        ' Saves a selection that differs from the profile. With an empty profile name and a listed
        ' default campaign, that campaign is selected and then written. A name that is no longer
        ' listed selects the no-campaign entry, which clears the name and GUID.
        If oData.Profile.SyratoCampaignName <> CStr(cmbSyratoCampaign.SelectedItem) Then ChangeCampaign()
        AssignHelpText()
    End Sub

    Private Sub AssignHelpText()
        PanelDataHandler.SetHelpText(cmbSyratoCampaign, DrariRia.HelpText.PageContent_PrintDriver, "SyratoCampaign", "Help")
        PanelDataHandler.SetHelpText(btnBack, DrariRia.HelpText.PageContent_PrintDriver, "NavigationDefaultBack", "Help")
    End Sub

    ''' <summary>
    ''' The chosen campaign goes into the profile by name and GUID, through ValidateChange and Save.
    ''' </summary>
    Private Sub ChangeCampaign()
        ' Also exits when a selection event comes before any data has been loaded.
        If bLoading OrElse oData Is Nothing Then Exit Sub
        Dim oCampaign As SyratoCampaign = oData.SyratoCampaigns.OfType(Of SyratoCampaign).FirstOrDefault(Function(c) c.SyratoCampaignName = CStr(cmbSyratoCampaign.SelectedItem))
        ' The no-campaign entry matches no campaign, so both fields become empty strings.
        oData.Profile.SyratoCampaignName = If(oCampaign Is Nothing, "", oCampaign.SyratoCampaignName)
        oData.Profile.SyratoCampaignGUID = If(oCampaign Is Nothing, "", oCampaign.SyratoCampaignGUID)
        ' The handler's result replaces oData, and that result is what gets saved.
        oData = PanelDataHandler.ValidateChange(oData)
        SaveData()
    End Sub

    Private Sub SaveData()
        PanelDataHandler.Save(oData)
    End Sub

#End Region

#Region "Form Control"

    Private Sub frmSyrato_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        LoadData()
        PanelDataHandler.FormLoaded(Me)
    End Sub

    Private Sub frmSyrato_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If oData IsNot Nothing Then SaveData()
    End Sub

    Private Sub frmSyrato_Load(sender As Object, e As EventArgs) Handles Me.Load
        Config.ApplyStyle(pnlSyrato, True)
        DrariRia.Globals.ApplyFont(pnlMain, 0, True)
    End Sub

#End Region

#Region "Control Generators"

    Private Sub cmbSyratoCampaign_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSyratoCampaign.SelectedIndexChanged
        ChangeCampaign()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        PanelDataHandler.PreviousPanel(oData)
    End Sub

#End Region

#Region "Keyboard handlers"

    Private Sub btnBack_KeyDown(sender As Object, e As KeyEventArgs) Handles btnBack.KeyDown
        ' Pressing Enter on Back does the same as clicking it.
        If e.KeyCode = Keys.Enter Then
            PanelDataHandler.PreviousPanel(oData)
        End If
    End Sub

#End Region

End Class
