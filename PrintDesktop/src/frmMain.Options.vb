Imports DrariRia
Imports DrariRia.DrariRiaEnums

''' <summary>
''' FrmMain's options view (options and advanced options, temp folder, default profile and mode,
''' change credentials) and the single sign-on expiry warning (pnlSSOTokenExpiry, then
''' frmCredentialsExired).
''' </summary>
Partial Public Class FrmMain

#Region "Options"

    ''' <summary>
    ''' Minutes before the single sign-on token expires from which pnlSSOTokenExpiry counts down.
    ''' </summary>
    Private Const SSOExpiryWarningMinutes As Integer = 10

    ''' <summary>
    ''' Called by the constructor: the temp folder's registry value and display length, the
    ''' advanced panel as last left (set before the window exists, as Mono leaves the first
    ''' windows of a control behind when Load recreates the form's), and the timer that watches
    ''' the single sign-on token.
    ''' </summary>
    Private Sub InitOptions()
        defaultActmaskOutputFolderId = "OutputFolder"
        maxOutputFolderDisplayChars = txtActmaskTempFolder.MaxLength
        ShowAdvancedOptions(DrariRia.Globals.GlobalUserSettings.OptionsAdvancedOptions)
        If components Is Nothing Then components = New System.ComponentModel.Container()
        CredentialsTimer = New Windows.Forms.Timer(components) With {.Interval = 1000}
        CredentialsTimer.Start()
    End Sub

    ''' <summary>
    ''' Opens the options view with every control read from the user settings.
    ''' </summary>
    Private Sub ShowOptions()
        LoadOptions()
        ShowView(pnlOptions)
    End Sub

    Private Sub LoadOptions()
        Dim oSettings As UserSettings = DrariRia.Globals.GlobalUserSettings
        UpdatingOptions = True
        UpdatingMergeFileDoNotPrintOnBackOfPreviousDocument = True
        Try
            lblUsername.Text = DrariRia.Globals.CurrentUsername
            txtRecordsToShow.Text = oSettings.MaximumMailingItems.ToString()
            chkDisplayTooltip.Checked = oSettings.DisplayTooltipMessages
            chkAutoCloseNotifications.Checked = oSettings.AutoCloseNotifications
            txtAutoCloseNotificationsDelayTime.Text = oSettings.AutoCloseNotificationTime.ToString()
            chkForceConfirmationTick.Checked = oSettings.ForceConfirmationTick
            chkAddressDrawingRedirect.Checked = oSettings.AddressDrawingRedirect
            chkMergeFileDoNotPrintOnBackOfPreviousDocument.Checked = oSettings.MergeFileDoNotPrintOnBackOfPreviousDocument
            txtDefaultPOReference.Text = oSettings.DefaultPOReference
            chkEnableOCR.Visible = DrariRia.Globals.MakeOCRSelectableInApp
            chkEnableOCR.Checked = oSettings.OCR_Enabled
            chkRequiresAllProofsToBeViewed.Checked = oSettings.RequiresAllProofsToBeViewed
            chkAutoSubmitMailings.Checked = oSettings.AutoSubmitMailings
            chkUseInternalViewer.Visible = True
            chkUseInternalViewer.Checked = oSettings.UseInternalViewer
            ShowAutoCloseDelay()
            ShowTempFolder()
            ShowAdvancedOptions(oSettings.OptionsAdvancedOptions)
            LoadProfiles()
        Finally
            UpdatingOptions = False
            UpdatingMergeFileDoNotPrintOnBackOfPreviousDocument = False
        End Try
    End Sub

    ''' <summary>
    ''' Every change in the view is saved at once; a new record count refreshes the list when the
    ''' view is closed.
    ''' </summary>
    Private Sub Option_Changed(sender As Object, e As EventArgs) Handles chkDisplayTooltip.CheckedChanged, chkAutoCloseNotifications.CheckedChanged,
            chkForceConfirmationTick.CheckedChanged, chkAddressDrawingRedirect.CheckedChanged, chkMergeFileDoNotPrintOnBackOfPreviousDocument.CheckedChanged,
            chkEnableOCR.CheckedChanged, chkRequiresAllProofsToBeViewed.CheckedChanged, chkAutoSubmitMailings.CheckedChanged, chkUseInternalViewer.CheckedChanged,
            txtRecordsToShow.TextChanged, txtAutoCloseNotificationsDelayTime.TextChanged, txtDefaultPOReference.TextChanged
        If UpdatingOptions OrElse UpdatingMergeFileDoNotPrintOnBackOfPreviousDocument Then Exit Sub
        Dim oSettings As UserSettings = DrariRia.Globals.GlobalUserSettings
        Dim iNumber As Integer
        With oSettings
            If Integer.TryParse(txtRecordsToShow.Text, iNumber) AndAlso iNumber > 0 AndAlso iNumber <> .MaximumMailingItems Then
                .MaximumMailingItems = iNumber
                NeedToRefreshMailingList = True
            End If
            ' The mailing tiles take their tooltips from this setting when the list is built.
            If .DisplayTooltipMessages <> chkDisplayTooltip.Checked Then NeedToRefreshMailingList = True
            .DisplayTooltipMessages = chkDisplayTooltip.Checked
            .AutoCloseNotifications = chkAutoCloseNotifications.Checked
            If Integer.TryParse(txtAutoCloseNotificationsDelayTime.Text, iNumber) AndAlso iNumber > 0 Then .AutoCloseNotificationTime = iNumber
            .ForceConfirmationTick = chkForceConfirmationTick.Checked
            .AddressDrawingRedirect = chkAddressDrawingRedirect.Checked
            .MergeFileDoNotPrintOnBackOfPreviousDocument = chkMergeFileDoNotPrintOnBackOfPreviousDocument.Checked
            .DefaultPOReference = txtDefaultPOReference.Text
            .OCR_Enabled = chkEnableOCR.Checked
            .RequiresAllProofsToBeViewed = chkRequiresAllProofsToBeViewed.Checked
            .AutoSubmitMailings = chkAutoSubmitMailings.Checked
            .UseInternalViewer = chkUseInternalViewer.Checked
            .Save()
        End With
        ShowAutoCloseDelay()
    End Sub

    ''' <summary>
    ''' These boxes do not tick themselves (AutoCheck is off in the designer).
    ''' </summary>
    Private Sub OptionBox_Click(sender As Object, e As EventArgs) Handles chkEnableOCR.Click, chkRequiresAllProofsToBeViewed.Click,
            chkAutoSubmitMailings.Click, chkUseInternalViewer.Click, chkMergeFileDoNotPrintOnBackOfPreviousDocument.Click
        Dim oBox As CheckBox = CType(sender, CheckBox)
        oBox.Checked = Not oBox.Checked
    End Sub

    Private Sub ShowAutoCloseDelay()
        txtAutoCloseNotificationsDelayTime.Visible = chkAutoCloseNotifications.Checked
        lblAutoCloseNofiticationsDelay.Visible = chkAutoCloseNotifications.Checked
    End Sub

    Private Sub btnCloseOptions_Click(sender As Object, e As EventArgs) Handles btnCloseOptions.Click
        ShowMailings()
    End Sub

    Private Sub btnCloseOptions_KeyDown(sender As Object, e As KeyEventArgs) Handles btnCloseOptions.KeyDown
        If e.KeyCode = Keys.Enter Then ShowMailings()
    End Sub

    Private Sub btnChangeCredentials_KeyDown(sender As Object, e As KeyEventArgs) Handles btnChangeCredentials.KeyDown, btnCredentialsLogin.KeyDown
        If e.KeyCode = Keys.Enter Then MenuItemCredentials_Click(sender, e)
    End Sub

#End Region

#Region "Advanced options and temp folder"

    ''' <summary>
    ''' The advanced panel stands over btnAdvancedOptions: open, it hides the button; its box folds
    ''' it, which closes it and shows the button again.
    ''' </summary>
    Private Sub ShowAdvancedOptions(bShow As Boolean)
        If bShow Then pnlOptionsAdvancedOptionsPanel.Collapsed = False
        pnlOptionsAdvancedOptionsPanel.Visible = bShow
        btnAdvancedOptions.Visible = Not bShow
    End Sub

    Private Sub SetAdvancedOptions(bShow As Boolean)
        ShowAdvancedOptions(bShow)
        DrariRia.Globals.GlobalUserSettings.OptionsAdvancedOptions = bShow
        DrariRia.Globals.GlobalUserSettings.Save()
    End Sub

    Private Sub btnAdvancedOptions_Click(sender As Object, e As EventArgs) Handles btnAdvancedOptions.Click
        SetAdvancedOptions(Not pnlOptionsAdvancedOptionsPanel.Visible)
    End Sub

    Private Sub btnAdvancedOptions_KeyDown(sender As Object, e As KeyEventArgs) Handles btnAdvancedOptions.KeyDown
        If e.KeyCode = Keys.Enter Then SetAdvancedOptions(Not pnlOptionsAdvancedOptionsPanel.Visible)
    End Sub

    Private Sub pnlOptionsAdvancedOptionsPanel_Resize(sender As Object, e As EventArgs) Handles pnlOptionsAdvancedOptionsPanel.Resize
        If pnlOptionsAdvancedOptionsPanel.Collapsed AndAlso pnlOptionsAdvancedOptionsPanel.Visible Then SetAdvancedOptions(False)
    End Sub

    ''' <summary>
    ''' The temp folder is the virtual printer's output folder (registry value
    ''' defaultActmaskOutputFolderId), shown by its last maxOutputFolderDisplayChars characters and
    ''' in full in the tooltip.
    ''' </summary>
    Private Sub ShowTempFolder()
        Dim sFolder As String = DrariRia.Globals.GetActmaskRegistryKeyValue(DrariRia.Globals.GetActmaskRegistrySection(), defaultActmaskOutputFolderId)
        txtActmaskTempFolder.Text = If(sFolder.Length > maxOutputFolderDisplayChars, "..." & sFolder.Substring(sFolder.Length - maxOutputFolderDisplayChars + 3), sFolder)
        MainTooltip.SetToolTip(txtActmaskTempFolder, sFolder)
    End Sub

    Private Sub btnChangeTempFolder_Click(sender As Object, e As EventArgs) Handles btnChangeTempFolder.Click
        Dim eSection As DrariRia.Globals.ActmaskRegistrySection = DrariRia.Globals.GetActmaskRegistrySection()
        Using oDialog As New FolderBrowserDialog With {.Description = "Choose the temp folder", .SelectedPath = DrariRia.Globals.GetActmaskRegistryKeyValue(eSection, defaultActmaskOutputFolderId)}
            If oDialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Dim sFolder As String = oDialog.SelectedPath
            ' Kept in the installer's form, ending with a separator.
            If Not sFolder.EndsWith(IO.Path.DirectorySeparatorChar) Then sFolder &= IO.Path.DirectorySeparatorChar
            If Not DrariRia.Globals.SetActmaskRegistryKeyValue(eSection, defaultActmaskOutputFolderId, sFolder) Then
                DrariRia.Globals.ShowPrompt("OK", "", "Unable to change the temp folder. Please make sure your user has the access rights to change it.", "Temp folder", IconType.Warning)
            End If
        End Using
        ShowTempFolder()
    End Sub

#End Region

#Region "Profiles"

    ''' <summary>
    ''' The fixed entries (blank mailing, previous mailing) and the saved profiles, with the default
    ''' profile chosen; the mode (UserSettings.Automation) in cmbProfileMode.
    ''' </summary>
    Friend Sub LoadProfiles()
        Dim oSettings As UserSettings = DrariRia.Globals.GlobalUserSettings
        SettingProfileModeDefaults = True
        Try
            DrariRia.Globals.Profiles.ReadDirectory()
            cmbProfiles.Items.Clear()
            cmbProfiles.Items.AddRange({DrariRia.Globals.BlankProfileIdentifier, DrariRia.Globals.DefaultPreviousMailingProfilename})
            For Each sProfileName As String In DrariRia.Globals.Profiles.Keys
                cmbProfiles.Items.Add(sProfileName)
            Next
            cmbProfiles.SelectedIndex = Math.Max(0, cmbProfiles.Items.IndexOf(oSettings.DefaultProfile))
            cmbProfileMode.Items.Clear()
            cmbProfileMode.Items.AddRange({DrariRia.Globals.AutomateAlwaysText, DrariRia.Globals.SetAsDefaultText})
            cmbProfileMode.SelectedIndex = If(oSettings.Automation, 0, 1)
            btnDeleteProfile.Enabled = IsSavedProfile()
        Finally
            SettingProfileModeDefaults = False
        End Try
    End Sub

    Private Function IsSavedProfile() As Boolean
        Return DrariRia.Globals.Profiles.ContainsKey(CStr(cmbProfiles.SelectedItem))
    End Function

    Private Sub cmbProfiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbProfiles.SelectedIndexChanged
        If SettingProfileModeDefaults OrElse cmbProfiles.SelectedIndex < 0 Then Exit Sub
        DrariRia.Globals.GlobalUserSettings.DefaultProfile = CStr(cmbProfiles.SelectedItem)
        DrariRia.Globals.GlobalUserSettings.Save()
        btnDeleteProfile.Enabled = IsSavedProfile()
    End Sub

    Private Sub cmbProfileMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbProfileMode.SelectedIndexChanged
        If SettingProfileModeDefaults OrElse cmbProfileMode.SelectedIndex < 0 Then Exit Sub
        DrariRia.Globals.GlobalUserSettings.Automation = CStr(cmbProfileMode.SelectedItem) = DrariRia.Globals.AutomateAlwaysText
        DrariRia.Globals.GlobalUserSettings.Save()
    End Sub

    Private Sub btnDeleteProfile_Click(sender As Object, e As EventArgs) Handles btnDeleteProfile.Click
        DeleteProfile()
    End Sub

    Private Sub btnDeleteProfile_KeyDown(sender As Object, e As KeyEventArgs) Handles btnDeleteProfile.KeyDown
        If e.KeyCode = Keys.Enter Then DeleteProfile()
    End Sub

    ''' <summary>
    ''' Deletes the chosen saved profile's file once confirmed; the default profile falls back to
    ''' the blank mailing when it was that one.
    ''' </summary>
    Private Sub DeleteProfile()
        If Not IsSavedProfile() Then Exit Sub
        Dim sProfileName As String = CStr(cmbProfiles.SelectedItem)
        If DrariRia.Globals.ShowPrompt("Delete", "Cancel", $"Are you sure you want to delete the profile '{sProfileName}'?", "Delete profile", IconType.Question) <> DialogResult.OK Then Exit Sub
        Try
            IO.File.Delete(CStr(DrariRia.Globals.Profiles(sProfileName)))
        Catch ex As Exception
            DrariRia.Globals.ShowPrompt("OK", "", $"Unable to delete the profile '{sProfileName}'. Reported error: {ex.Message}", "Delete profile", IconType.IconTypeError)
            Exit Sub
        End Try
        With DrariRia.Globals.GlobalUserSettings
            If String.Equals(.DefaultProfile, sProfileName, StringComparison.OrdinalIgnoreCase) Then
                .DefaultProfile = DrariRia.Globals.BlankProfileIdentifier
                .Save()
            End If
        End With
        LoadProfiles()
    End Sub

#End Region

#Region "Single sign-on expiry"

    ''' <summary>
    ''' Signed on with single sign-on, the last SSOExpiryWarningMinutes before the token expires
    ''' show pnlSSOTokenExpiry with the time left; once expired, frmCredentialsExired asks to log in
    ''' again or quit. Nothing is shown while a login runs.
    ''' </summary>
    Private Sub CredentialsTimer_Tick(sender As Object, e As EventArgs) Handles CredentialsTimer.Tick
        If CurrentlyloggingIn Then Exit Sub
        Dim oCredentials As SSOCredentials = DrariRia.Globals.SSOCredentials
        Dim bSignedOn As Boolean = DrariRia.Globals.DefaultLoginMethod = LoginMethod.SSO AndAlso oCredentials.HasBeenUpdated
        If bSignedOn AndAlso DrariRia.Globals.SSTokenHasExpired() Then
            ShowExpiryPanel(False)
            ShowExpiredForm()
        ElseIf bSignedOn AndAlso DrariRia.Globals.HasSSOTokenNearlyExpired(oCredentials, SSOExpiryWarningMinutes) Then
            lblExpiryTimeInfo.Text = DrariRia.Globals.GetSSOTokenRemainingTime(oCredentials)
            ShowExpiryPanel(True)
        Else
            ShowExpiryPanel(False)
        End If
    End Sub

    Private Sub ShowExpiryPanel(bShow As Boolean)
        If IsExpiryPanelVisible = bShow Then Exit Sub
        IsExpiryPanelVisible = bShow
        pnlSSOTokenExpiry.Visible = bShow
        pnlSSOTokenExpiry.BringToFront()
    End Sub

    Private Sub ShowExpiredForm()
        Dim eAnswer As DialogResult
        CurrentlyloggingIn = True
        ExpiredForm = New frmCredentialsExired
        Try
            eAnswer = ExpiredForm.ShowDialog(If(Me.Visible, Me, Nothing))
        Finally
            ExpiredForm.Dispose()
            ExpiredForm = Nothing
            CurrentlyloggingIn = False
        End Try
        If eAnswer = DialogResult.OK Then
            MenuItemCredentials_Click(Me, EventArgs.Empty)
        Else
            ExitApplication()
        End If
    End Sub

#End Region

End Class
