''' <summary>
''' The wizard's first panel: the profile the mailing starts from ("(blank mailing)", the previous
''' mailing's, "Single page mailing" or a saved one), the product, the print options and whether
''' the addresses are taken from the printed document.
''' </summary>
Public Class frmMailingOptions


    Public Property PanelDataHandler As IMailingOptionsHandler(Of ifMailingOptions)

    Public Sub New(ByVal _PanelDataHandler As IMailingOptionsHandler(Of ifMailingOptions))
        ' This call is required by the designer.
        InitializeComponent()

        Me.PanelDataHandler = _PanelDataHandler
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Dim oData As ifMailingOptions

    'Are the controls being filled from the data (their change events then do nothing)?
    Dim bSettingDefaults As Boolean

    Private Sub LoadData()
        ' Get relevant data
        oData = PanelDataHandler.Load()

        bSettingDefaults = True
        Try
            ' The fixed entries first, then the saved profiles; "(previous mailing)" only once a
            ' mailing has been saved as such.
            DrariRia.Globals.Profiles.ReadDirectory()
            cmbProfile.Items.Clear()
            cmbProfile.Items.Add(DrariRia.Globals.BlankProfileIdentifier)
            If IO.File.Exists(IO.Path.Combine(DrariRia.Globals.Profiles.DirectoryName, PDGlobal.Support.RemoveBracketsFromProfileName(DrariRia.Globals.DefaultPreviousMailingProfilename) & ".profile")) Then
                cmbProfile.Items.Add(DrariRia.Globals.DefaultPreviousMailingProfilename)
            End If
            cmbProfile.Items.Add(DrariRia.Globals.DefaultSinglePageProfilename)
            For Each sProfileName As String In DrariRia.Globals.Profiles.Keys
                cmbProfile.Items.Add(sProfileName)
            Next
            cmbProfile.SelectedItem = oData.Profilename
            If cmbProfile.SelectedIndex < 0 Then cmbProfile.SelectedIndex = 0

            cmbProduct.Items.Clear()
            For Each eProduct As DrariRia.clsProfile.eProduct In [Enum].GetValues(GetType(DrariRia.clsProfile.eProduct))
                cmbProduct.Items.Add(frmNewProfiler.GetProductName(eProduct))
            Next

            ShowProfile()
            chkExtractAddresses.Checked = oData.AddressExtractionSelected
        Finally
            bSettingDefaults = False
        End Try

        PanelDataHandler.SetInitialHelpText(DrariRia.HelpText.PageContent_PrintDriver, "MailingOptionsProduct", "Help")
        AssignHelpText()
        UpdateButtons()
        cmbProfile.Focus()
    End Sub

    ''' <summary>
    ''' The profile's product and print options in the controls.
    ''' </summary>
    Private Sub ShowProfile()
        cmbProduct.SelectedIndex = CInt(oData.Profile.Product)
        chkPrintMono.Checked = oData.Profile.PrintCompany_PrintMono
        chkPrintDuplex.Checked = oData.Profile.PrintCompany_PrintDuplex
    End Sub

    Private Sub AssignHelpText()
        'Assign help text
        PanelDataHandler.SetHelpText(cmbProfile, DrariRia.HelpText.PageContent_PrintDriver, "MailingOptionsProfile", "Help")
        PanelDataHandler.SetHelpText(cmbProduct, DrariRia.HelpText.PageContent_PrintDriver, "MailingOptionsProduct", "Help")
        PanelDataHandler.SetHelpText(chkPrintMono, DrariRia.HelpText.PageContent_PrintDriver, "MailingOptionsPrintMono", "Help")
        PanelDataHandler.SetHelpText(chkPrintDuplex, DrariRia.HelpText.PageContent_PrintDriver, "MailingOptionsPrintDuplex", "Help")
        PanelDataHandler.SetHelpText(chkExtractAddresses, DrariRia.HelpText.PageContent_PrintDriver, "MailingOptionsExtractAddresses", "Help")
        PanelDataHandler.SetHelpText(btnGenerateProof, DrariRia.HelpText.PageContent_PrintDriver, "MailingOptionsGenerateProof", "Help")
        PanelDataHandler.SetHelpText(btnStartAutomation, DrariRia.HelpText.PageContent_PrintDriver, "MailingOptionsStartAutomation", "Help")
        PanelDataHandler.SetHelpText(btnNext, DrariRia.HelpText.PageContent_PrintDriver, "NavigationDefaultNext", "Help")
    End Sub

    ''' <summary>
    ''' A proof needs what the handler asks for; automation also needs a saved profile.
    ''' </summary>
    Private Sub UpdateButtons()
        btnGenerateProof.Enabled = PanelDataHandler.EnableGenerateProofButton(oData)
        btnStartAutomation.Enabled = btnGenerateProof.Enabled AndAlso DrariRia.Globals.Profiles.ContainsKey(oData.Profilename)
    End Sub

    ''' <summary>
    ''' A change here can touch every group of the mailing bar.
    ''' </summary>
    Private Sub UpdateMailingBar()
        For Each eGroup As frmNewProfiler.eButtonGroup In [Enum].GetValues(GetType(frmNewProfiler.eButtonGroup))
            PanelDataHandler.UpdateButtonText(oData, eGroup)
        Next
        UpdateButtons()
    End Sub

    Private Sub SaveData()
        PanelDataHandler.Save(oData)
    End Sub

    Private Sub cmbProfile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbProfile.SelectedIndexChanged
        If bSettingDefaults OrElse cmbProfile.SelectedIndex < 0 Then Exit Sub
        oData.Profilename = CStr(cmbProfile.SelectedItem)
        oData = PanelDataHandler.ChangeProfile(oData)
        bSettingDefaults = True
        Try
            ShowProfile()
        Finally
            bSettingDefaults = False
        End Try
        UpdateMailingBar()
    End Sub

    ''' <summary>
    ''' Library items belong to the product, so a new product drops them.
    ''' </summary>
    Private Sub cmbProduct_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbProduct.SelectedIndexChanged
        If bSettingDefaults OrElse cmbProduct.SelectedIndex < 0 Then Exit Sub
        oData.Profile.Product = CType(cmbProduct.SelectedIndex, DrariRia.clsProfile.eProduct)
        PanelDataHandler.ResetProfileValues(oData)
        UpdateMailingBar()
    End Sub

    Private Sub chkPrint_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrintMono.CheckedChanged, chkPrintDuplex.CheckedChanged
        If bSettingDefaults Then Exit Sub
        oData.Profile.PrintCompany_PrintMono = chkPrintMono.Checked
        oData.Profile.PrintCompany_PrintDuplex = chkPrintDuplex.Checked
        UpdateMailingBar()
    End Sub

    Private Sub chkExtractAddresses_CheckedChanged(sender As Object, e As EventArgs) Handles chkExtractAddresses.CheckedChanged
        If bSettingDefaults Then Exit Sub
        oData.AddressExtractionSelected = chkExtractAddresses.Checked
    End Sub

    Private Sub btnGenerateProof_Click(sender As Object, e As EventArgs) Handles btnGenerateProof.Click
        PanelDataHandler.GenerateProof(oData)
    End Sub

    Private Sub btnStartAutomation_Click(sender As Object, e As EventArgs) Handles btnStartAutomation.Click
        PanelDataHandler.StartAutomation(oData)
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        PanelDataHandler.NextPanel(oData)
    End Sub

    Private Sub btnNext_KeyDown(sender As Object, e As KeyEventArgs) Handles btnNext.KeyDown
        If e.KeyCode = Keys.Enter Then
            PanelDataHandler.NextPanel(oData)
        End If
    End Sub

    ''' <summary>
    ''' Data is loaded on Shown, after Load has applied style and font to the fixed controls; the
    ''' handler is told the form is loaded once the controls hold it.
    ''' </summary>
    Private Sub frmMailingOptions_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LoadData()
        PanelDataHandler.FormLoaded(Me)
    End Sub

    ''' <summary>
    ''' Saves the chosen profile and options.
    ''' </summary>
    Private Sub frmMailingOptions_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        SaveData()
    End Sub

    Private Sub frmMailingOptions_Load(sender As Object, e As EventArgs) Handles Me.Load
        Config.ApplyStyle(pnlMailingOptions, True)
        DrariRia.Globals.ApplyFont(pnlMain, 0, True)
    End Sub

End Class
