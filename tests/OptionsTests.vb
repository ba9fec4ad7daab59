' Exercises the main form's options panel, saved profiles, switching accounts and single sign-on
' expiry, checking both the controls and Globals.GlobalUserSettings. The shared constructor starts
' the mailing service once per class. Each instance points ApiURL at that service, runs
' Globals.Init, snapshots the user config file and opens FrmMain as demo with the options panel
' showing. Dispose restores the file, reloads settings and puts the old URL back, so options saved
' by one test never reach the next. Restarts are simulated by disposing the form, calling
' Globals.Init again and building a new form.
Imports System.IO
Imports DrariRia
Imports DrariRia.DrariRiaEnums
Imports PrintDesktop

''' <summary>
''' FrmMain's options view, profiles, change of credentials and single sign-on expiry against the
''' stand-in MailingApi (fresh shipped data: demo has four mailings, newuser none and has not agreed
''' the terms). Dialogs are answered as a user would (LoginTests.Answering).
''' </summary>
Public Class OptionsTests
    Implements IDisposable

    Private Shared sDataFolder As String
    ''' <summary>
    ''' Built once per class, so every test instance talks to the same running service.
    ''' </summary>
    Private Shared ReadOnly sApiUrl As String
    ''' <summary>
    ''' The URL in force before this instance replaced it; Dispose writes it back.
    ''' </summary>
    Private ReadOnly sPreviousApiUrl As String
    ''' <summary>
    ''' The user config exactly as Globals.Init left it, before any test changed an option.
    ''' </summary>
    Private ReadOnly sSavedSettings As String
    Private oMain As FrmMain

    Shared Sub New()
        ' Appends the web service path to the base address that StandIn.Start returns.
        sApiUrl = StandIn.Start(sDataFolder) & "Api/DMWS.asmx"
    End Sub

    Public Sub New()
        sPreviousApiUrl = CStr(DrariRiaSettings("ApiURL"))
        DrariRiaSettings("ApiURL") = sApiUrl
        ' Init runs only after ApiURL is swapped, and the config snapshot is taken only after
        ' Init.
        Globals.Init()
        sSavedSettings = File.ReadAllText(Globals.GlobalUserSettings.UserConfigFile)
        ' The shipped demo account has four mailings, which is why TileCount starts at 4.
        Globals.CurrentUsername = "demo"
        Globals.CurrentPassword = "demo123"
        StartMain()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A test may already have disposed the form, by restarting it or pressing Quit.
        If Not oMain.IsDisposed Then oMain.Dispose()
        File.WriteAllText(Globals.GlobalUserSettings.UserConfigFile, sSavedSettings)
        ' Reloading after the rewrite keeps the in-memory settings in step with the restored file.
        Globals.GlobalUserSettings.Load()
        DrariRiaSettings("ApiURL") = sPreviousApiUrl
    End Sub

    Private Sub StartMain()
        oMain = New FrmMain()
        oMain.Show()
        ' Lets the form's pending show and load messages run before the options button is pressed.
        Application.DoEvents()
        LoginTests.Press(oMain, "btnOptions")
    End Sub

    Private Function TileCount() As Integer
        ' Only mailing tiles are counted, so labels such as lblNoMailings in the same panel do not
        ' add to the total.
        Return oMain.pnlDetails.Controls.OfType(Of DalbeRex.AdvancedImageButtonWithStatus)().Count()
    End Function

    <Fact>
    Public Sub OptionsChangedInTheViewAreStillSetAfterARestart()
        ' Each press toggles its box; after the restart the tooltip box must be clear and
        ' auto-submit ticked, which proves both toggles were saved.
        LoginTests.Press(oMain, "chkDisplayTooltip")
        LoginTests.Press(oMain, "chkAutoSubmitMailings")
        oMain.txtDefaultPOReference.Text = "PO-77"
        LoginTests.Press(oMain, "btnAdvancedOptions")
        Assert.True(oMain.pnlOptionsAdvancedOptionsPanel.Visible)
        Assert.False(oMain.btnAdvancedOptions.Visible)

        ' Dispose, Init and StartMain together act as closing and reopening the program.
        oMain.Dispose()
        Globals.Init()
        StartMain()
        Assert.False(oMain.chkDisplayTooltip.Checked)
        Assert.True(oMain.chkAutoSubmitMailings.Checked)
        Assert.Equal("PO-77", oMain.txtDefaultPOReference.Text)
        Assert.True(oMain.pnlOptionsAdvancedOptionsPanel.Visible)

        ' The panel's box folds it away, which closes it.
        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oMain.pnlOptionsAdvancedOptionsPanel,
            {New MouseEventArgs(MouseButtons.Left, 1, oMain.pnlOptionsAdvancedOptionsPanel.Width \ 2, 5, 0)})
        ' Closing through the header box must also clear the saved flag, not just hide the panel.
        Assert.False(oMain.pnlOptionsAdvancedOptionsPanel.Visible)
        Assert.True(oMain.btnAdvancedOptions.Visible)
        Assert.False(Globals.GlobalUserSettings.OptionsAdvancedOptions)
    End Sub

    <Fact>
    Public Sub RecordCountLimitsTheListOnceTheOptionsClose()
        Assert.Equal(4, TileCount())
        oMain.txtRecordsToShow.Text = "2"
        ' The new limit takes effect only when the options panel closes: 4 tiles become 2.
        LoginTests.Press(oMain, "btnCloseOptions")
        Assert.False(oMain.pnlOptions.Visible)
        Assert.Equal(2, TileCount())
        Assert.Equal(2, Globals.GlobalUserSettings.MaximumMailingItems)
    End Sub

    <Fact>
    Public Sub DeletingTheDefaultProfileResetsTheDefault()
        Dim sFile As String = Path.Combine(Support.ProfilesDirectory, "Monthly invoices.profile")
        ' An empty profile saved under this name gives cmbProfiles a third entry.
        Call New clsProfile().Save(sFile)
        Try
            ' Options were opened before the profile file existed; the test relies on this second
            ' press to list it.
            LoginTests.Press(oMain, "btnOptions")
            Assert.Equal({"(blank mailing)", "(previous mailing)", "Monthly invoices"}, oMain.cmbProfiles.Items.Cast(Of String))
            oMain.cmbProfiles.SelectedItem = "Monthly invoices"
            ' Choosing the always-automate mode stores the selected profile as default and turns
            ' Automation on.
            oMain.cmbProfileMode.SelectedItem = Globals.AutomateAlwaysText
            Assert.Equal("Monthly invoices", Globals.GlobalUserSettings.DefaultProfile)
            Assert.True(Globals.GlobalUserSettings.Automation)

            Dim oSeen As New List(Of String)
            ' One confirmation box is expected, answered with its OK button.
            LoginTests.Answering(Sub() LoginTests.Press(oMain, "btnDeleteProfile"), oSeen, Sub(f) LoginTests.Press(f, "btnHoverOK"))
            Assert.Equal({"frmMessageBox"}, oSeen)
            Assert.False(File.Exists(sFile))
            Assert.Equal("(blank mailing)", Globals.GlobalUserSettings.DefaultProfile)
            Assert.Equal({"(blank mailing)", "(previous mailing)"}, oMain.cmbProfiles.Items.Cast(Of String))
            ' With only the two built-in entries left, there is nothing to delete.
            Assert.False(oMain.btnDeleteProfile.Enabled)
        Finally
            ' File.Delete does not throw when the file is already gone, so this is harmless after
            ' a successful delete.
            File.Delete(sFile)
        End Try
    End Sub

    <Fact>
    Public Sub ChangingCredentialsShowsTheOtherAccountsMailings()
        Dim oSeen As New List(Of String)
        ' The first handler answers the login form, the second the terms form.
        LoginTests.Answering(Sub() LoginTests.Press(oMain, "btnChangeCredentials"), oSeen,
            Sub(f) LoginTests.LogIn(f, "newuser", "newpass"),
            Sub(f)
                LoginTests.Press(f, "chkConfirm")
                LoginTests.Press(f, "btnOK")
            End Sub)
        ' newuser has not agreed the terms, so the terms form follows the login.
        Assert.Equal({"frmLogin", "frmTermsOfService"}, oSeen)
        Assert.Equal("newuser", oMain.lblUsername.Text)
        Assert.Equal(0, TileCount())
        Assert.True(oMain.lblNoMailings.Visible)
        Assert.Equal("Balance: £20.00", oMain.pnlMailings.ExtraText)
    End Sub

    <Fact>
    Public Sub TokenNearExpiryShowsThePanelAndAnExpiredOneAsksToLogInAgain()
        ' Saved here and restored in Finally, since the test replaces the global credentials.
        Dim oSaved As SSOCredentials = Globals.SSOCredentials
        ' The timer's handler is private and is called directly, so the test never waits for the
        ' real timer.
        Dim oTick = GetType(FrmMain).GetMethod("CredentialsTimer_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Try
            Globals.DefaultLoginMethod = LoginMethod.SSO
            ' Thirty minutes left is too far off for the expiry panel.
            Globals.SSOCredentials = New SSOCredentials With {.HasBeenUpdated = True, .Username = "demo", .ExpiryDateTime = Now.AddMinutes(30)}
            oTick.Invoke(oMain, {Nothing, EventArgs.Empty})
            Assert.False(oMain.pnlSSOTokenExpiry.Visible)

            Globals.SSOCredentials.ExpiryDateTime = Now.AddMinutes(4).AddSeconds(30)
            oTick.Invoke(oMain, {Nothing, EventArgs.Empty})
            Assert.True(oMain.pnlSSOTokenExpiry.Visible)
            ' About 4:30 remains, so the label shows minutes and seconds; the pattern accepts
            ' 04:20 to 04:39 to allow for time passing before the tick.
            Assert.Matches("^04:[23]\d$", oMain.lblExpiryTimeInfo.Text)

            ' Expired: frmCredentialsExired, whose Login logs in again (here with the password).
            Globals.SSOCredentials.ExpiryDateTime = Now.AddSeconds(-1)
            Dim oSeen As New List(Of String)
            LoginTests.Answering(Sub() oTick.Invoke(oMain, {Nothing, EventArgs.Empty}), oSeen,
                Sub(f) LoginTests.Press(f, "btnExpiredLogin"),
                Sub(f) LoginTests.LogIn(f, "demo", "demo123"))
            Assert.Equal({"frmCredentialsExired", "frmLogin"}, oSeen)
            Assert.False(oMain.pnlSSOTokenExpiry.Visible)
            ' Logging in again with a password switches the default login method back from SSO.
            Assert.Equal(LoginMethod.Default, Globals.DefaultLoginMethod)
            ' demo's four mailings are loaded again after the new login.
            Assert.Equal(4, TileCount())

            ' Quit ends the program.
            Globals.DefaultLoginMethod = LoginMethod.SSO
            oSeen.Clear()
            LoginTests.Answering(Sub() oTick.Invoke(oMain, {Nothing, EventArgs.Empty}), oSeen, Sub(f) LoginTests.Press(f, "btnExpiredQuit"))
            Assert.Equal({"frmCredentialsExired"}, oSeen)
            ' Quit disposes the main form; Dispose then skips it.
            Assert.True(oMain.IsDisposed)
        Finally
            Globals.SSOCredentials = oSaved
            ' Put back so later tests do not start in SSO mode.
            Globals.DefaultLoginMethod = LoginMethod.Default
        End Try
    End Sub

End Class
