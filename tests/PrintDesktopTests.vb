' Drives FrmMain against a MailingApi server that the shared constructor starts once for the
' class, so every test shares one data folder and must leave it as it found it. Before each test
' the constructor points ApiURL at that server, resets the filter and the cap, and shows the
' window. Dispose restores all of this and removes any maintenance file. Clicks and key presses go
' through Raise.
Imports System.IO
Imports DrariRia
Imports PrintDesktop

''' <summary>
''' PrintDesktop's main window against the stand-in MailingApi, started here on a free port with a
''' fresh copy of its shipped data (four mailings of user demo, balance 250.00). The tests sign in by
''' setting the credentials a login leaves in Globals; LoginTests drives the login itself.
''' </summary>
Public Class PrintDesktopTests
    Implements IDisposable

    ''' <summary>
    ''' Filled through StandIn.Start's ByRef parameter. Tests write a "maintenance" file here to put
    ''' the server into maintenance.
    ''' </summary>
    Private Shared sDataFolder As String
    Private Shared ReadOnly sApiUrl As String
    Private ReadOnly sPreviousApiUrl As String
    Private ReadOnly oMain As FrmMain

    Shared Sub New()
        sApiUrl = StandIn.Start(sDataFolder) & "Api/DMWS.asmx"
    End Sub

    Public Sub New()
        ' ApiURL is application-scoped and shared with the other test classes: set for this test only.
        sPreviousApiUrl = CStr(DrariRiaSettings("ApiURL"))
        DrariRiaSettings("ApiURL") = sApiUrl
        Globals.Init()
        Globals.CurrentUsername = "demo"
        Globals.CurrentPassword = "demo123"
        ' Set after Init so each test starts with every mailing listed: four mailings under a cap
        ' of 50.
        Globals.GlobalUserSettings.MailingFilter = "All"
        Globals.GlobalUserSettings.MaximumMailingItems = 50
        oMain = New FrmMain()
        oMain.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ClosingHidesToTheTrayAndExitEnds leaves the form disposed, so it is disposed here only
        ' while still alive.
        If Not oMain.IsDisposed Then oMain.Dispose()
        File.Delete(Path.Combine(sDataFolder, "maintenance"))
        Globals.MaintenanceMode = False
        Globals.GlobalUserSettings.MailingFilter = "All"
        Globals.GlobalUserSettings.MaximumMailingItems = 50
        ' The filter test changes MailingFilter through the combo box, which writes to Globals, so
        ' the defaults are restored before saving.
        Globals.GlobalUserSettings.Save()
        DrariRiaSettings("ApiURL") = sPreviousApiUrl
    End Sub

    Private Function Tiles() As List(Of DalbeRex.AdvancedImageButtonWithStatus)
        ' Read afresh on each call so that assertions see the tiles as they are after the latest
        ' refresh.
        Return oMain.pnlDetails.Controls.OfType(Of DalbeRex.AdvancedImageButtonWithStatus)().ToList()
    End Function

    <Fact>
    Public Sub MainWindowListsTheMailingsWithTheirStatusAndTheBalance()
        Assert.True(oMain.Visible)
        Assert.True(oMain.pnlMailings.Visible)
        Assert.Equal({"PD100001", "PD100002", "PD100003", "PD100004"}, Tiles().Select(Function(t) t.ID))
        Assert.Equal({"Awaiting approval", "Approved", "Complete", "Cancelled"}, Tiles().Select(Function(t) t.Status_Friendly))
        Assert.Equal(100001L, Tiles()(0).OrderRef)
        Assert.False(oMain.lblNoMailings.Visible)
        Assert.Equal("Balance: £250.00", oMain.pnlMailings.ExtraText)
        ' The stand-in offers a newer driver version.
        Assert.True(oMain.pnlNotifications.Visible)
        Assert.Contains("new version", oMain.lblNotifications.Text)
    End Sub

    <Fact>
    Public Sub FilterAndRecordCountChangeTheList()
        oMain.cmbMailingFilter.SelectedItem = "Cancelled"
        Application.DoEvents()
        Assert.Equal({"PD100004"}, Tiles().Select(Function(t) t.ID))
        Assert.Equal("Cancelled", Globals.GlobalUserSettings.MailingFilter)

        oMain.cmbMailingFilter.SelectedItem = "Outstanding"
        Assert.Equal({"PD100001", "PD100002"}, Tiles().Select(Function(t) t.ID))

        ' The record count from the options caps the list.
        oMain.cmbMailingFilter.SelectedItem = "All"
        Globals.GlobalUserSettings.MaximumMailingItems = 3
        ' Changing the setting alone does not rebuild the list. RefreshMailingList reads the new
        ' cap, so four mailings become three.
        oMain.RefreshMailingList()
        Assert.Equal({"PD100001", "PD100002", "PD100003"}, Tiles().Select(Function(t) t.ID))

        ' A status filter reads further pages until the record count is reached.
        Globals.GlobalUserSettings.MaximumMailingItems = 1
        oMain.cmbMailingFilter.SelectedItem = "Despatched"
        ' Only PD100003 is Complete, and it is third in the unfiltered order. A cap of 1 is
        ' therefore met only after reading past the first two mailings.
        Assert.Equal({"PD100003"}, Tiles().Select(Function(t) t.ID))
    End Sub

    <Fact>
    Public Sub MaintenanceModeIsShownAndClearedAgain()
        File.WriteAllText(Path.Combine(sDataFolder, "maintenance"), "Back at six.")
        oMain.RefreshMailingList()
        ' RefreshMailingList is called directly so that the server is asked again after the file
        ' appears.
        Assert.True(Globals.MaintenanceMode)
        Assert.Empty(Tiles())
        Assert.True(oMain.lblNoMailings.Visible)
        Assert.Contains("Back at six.", oMain.lblNoMailings.Text)
        Assert.True(oMain.pnlNotifications.Visible)
        Assert.Contains("maintenance", oMain.lblNotifications.Text)

        File.Delete(Path.Combine(sDataFolder, "maintenance"))
        oMain.RefreshMailingList()
        Assert.False(Globals.MaintenanceMode)
        Assert.Equal(4, Tiles().Count)
        Assert.Contains("new version", oMain.lblNotifications.Text)
    End Sub

    <Fact>
    Public Sub HeaderButtonsSwitchViewsAndAboutOpens()
        oMain.btnOptions.Focus()
        Click(oMain.btnOptions)
        Assert.True(oMain.pnlOptions.Visible)
        Assert.Equal("demo", oMain.lblUsername.Text)
        Raise(oMain.btnMailings, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.False(oMain.pnlOptions.Visible)
        Assert.True(oMain.pnlMailings.Visible)

        Dim sAboutTitle As String = Nothing
        ' Clicking About shows a modal dialog, so Click returns only once the dialog closes. This
        ' timer ticks inside the dialog's message loop every 200 ms until the form exists. It then
        ' records the title and sets DialogResult to close the dialog.
        Dim oTimer As New Timer With {.Interval = 200}
        AddHandler oTimer.Tick, Sub()
                                    Dim oAbout = Application.OpenForms.OfType(Of frmAbout)().FirstOrDefault()
                                    If oAbout Is Nothing Then Exit Sub
                                    oTimer.Stop()
                                    sAboutTitle = oAbout.Text
                                    oAbout.DialogResult = DialogResult.OK
                                End Sub
        oTimer.Start()
        Click(oMain.btnAbout)
        Assert.Equal("About PrintDesktop", sAboutTitle)
    End Sub

    <Fact>
    Public Sub ClosingHidesToTheTrayAndExitEnds()
        oMain.Close()
        Application.DoEvents()
        Assert.False(oMain.IsDisposed)
        Assert.False(oMain.Visible)

        Click(oMain.btnClose)
        Application.DoEvents()
        Assert.True(oMain.IsDisposed)
    End Sub

    Friend Shared Sub Click(oControl As Control)
        Raise(oControl, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Sub Raise(oControl As Control, sOnEvent As String, e As EventArgs)
        ' OnClick, OnKeyDown and the like are protected on Control, hence the NonPublic lookup.
        ' Invoking them raises the event as user input would. An unknown name makes GetMethod
        ' return Nothing, and the Invoke call then fails.
        GetType(Control).GetMethod(sOnEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oControl, {e})
    End Sub

End Class
