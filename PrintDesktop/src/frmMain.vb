' The main window of a program that lives in the notification area: it lists the user's mailings
' from a web service as status tiles, shows the account balance and a notification strip, and
' hides instead of closing. The constructor builds the service client, the tooltips, a one-minute
' timer and the tray menu. Load restores the saved bounds, adds the filter combo, lays out the
' views, then fills the list and starts the timer. RefreshMailingList is the shared refresh path
' for load, the timer, the refresh tab, filter changes, a credentials change and a return to the
' mailing view. It reads pages through GetMailings, then the balance. The bAllowClose and
' bAllowVisible flags gate closing and showing.
Imports DrariRia
Imports DrariRia.DataFile
Imports DrariRia.DataFile.FilterOptions
Imports DrariRia.CreateMailing
Imports DalbeRex
Imports System.Timers
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports System.Web
Imports ABCpdf
Imports Bytescout

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlOptionsAdvancedOptionsPanel As DalbeRex.AdvancedOptionsPanel
    Friend WithEvents lblTempFolder As Label
    Friend WithEvents txtActmaskTempFolder As DalbeRex.TextBox
    Friend WithEvents btnChangeTempFolder As DalbeRex.HoverButton
    Friend WithEvents lblApplicationHeader As Label
    Friend WithEvents lblWarningMessage As Label
    Friend WithEvents pnlNotifications As Panel
    Friend WithEvents lblNotifications As Label
    Friend WithEvents chkRequiresAllProofsToBeViewed As CheckBox
    Friend WithEvents chkAutoSubmitMailings As CheckBox
    Friend WithEvents chkUseInternalViewer As CheckBox
    Friend WithEvents chkEnableOCR As CheckBox
    Friend WithEvents cmbProfileMode As DalbeRex.FlatComboBox
    Friend WithEvents cmbProfiles As DalbeRex.FlatComboBox
    Friend WithEvents pnlProfile As Panel
    Friend WithEvents pnlSSOTokenExpiry As Panel
    Friend WithEvents pbCredentialsWarningLogo As PictureBox
    Friend WithEvents btnCredentialsQuit As DalbeRex.HoverButton
    Friend WithEvents btnCredentialsLogin As DalbeRex.HoverButton
    Friend WithEvents lblExpiryTimeInfo As Label
    Friend WithEvents lblExpiryMessage As Label
    Friend WithEvents chkMergeFileDoNotPrintOnBackOfPreviousDocument As CheckBox
    Friend WithEvents Watcher As DrariRia.DirWatcher
    Friend WithEvents OWS As DrariRia.WebService
    Friend WithEvents OProofItems As DrariRia.ProofItems
    Friend WithEvents OImagebutton As DalbeRex.AdvancedImageButtonWithStatus
    Friend WithEvents OProfileNameForm As frmProfileName

#Region "Ext Data"

    Private UpdatingOptions As Boolean
    ''' <summary>
    ''' True while AddFilterCombo fills and selects the combo, so that its SelectedIndexChanged
    ''' handler neither saves the setting nor refreshes the list early.
    ''' </summary>
    Private SettingFilterDefaults As Boolean
    Private SettingProfileModeDefaults As Boolean
    Private UpdatingMergeMode As Boolean
    Private UpdatingMergeFileDoNotPrintOnBackOfPreviousDocument As Boolean
    Private CurrentMailing As Item
    Private CurrentMailingGuid As Guid
    Private CurrentMailingFilter As FilterOptions
    Private ExtData As ExtendedData
    Private WithEvents DefaultTimer As Timers.Timer
    Private WithEvents MergeTimer As Timers.Timer
    Private WithEvents StartupTimer As Timers.Timer
    Private WithEvents CredentialsTimer As Windows.Forms.Timer
    Private WithEvents MemoryReleaseTimer As Timers.Timer
    Private ProfilerForm As frmNewProfiler
    Private SimpleMergeForm As frmSimpleMerge
    Private WithEvents HelpTextClass As HelpText
    Private PageContentHasLoaded As Boolean
    Private UsingProfiler As Boolean
    Private UsingMergeTool As Boolean
    ''' <summary>
    ''' ShowMailings rebuilds the list only while this is set; RefreshMailingList clears it first
    ''' thing.
    ''' </summary>
    Private NeedToRefreshMailingList As Boolean
    Private IsExpiryPanelVisible
    Private MainTooltip As Windows.Forms.ToolTip
    Private FilterComboTooltip As Windows.Forms.ToolTip
    Private ExpiredForm As frmCredentialsExired
    Private WithEvents ProofingMessageUpdate As ProofingMessages
    Private bNeedsToViewProofs As Boolean
    Public LoginOrSignOnRequest As LoginOrSignOn
    Private bCanCloseForm As Boolean
    Private _firstShow As Boolean
    ''' <summary>
    ''' SetVisibleCore ANDs every show request with this flag. The constructor sets it and a tray
    ''' double-click sets it again before Show.
    ''' </summary>
    Private bAllowVisible As Boolean
    ''' <summary>
    ''' Set only by ExitApplication in this class; until then, a user close in FormClosing becomes a
    ''' hide.
    ''' </summary>
    Private bAllowClose As Boolean
    ''' <summary>
    ''' Load sets Me.Bounds, which raises Resize before the views are placed. This flag, set at the
    ''' end of Load, keeps Resize from laying out until then.
    ''' </summary>
    Private bLoadFired As Boolean
    Private WithEvents MainNotifyIcon As NotifyIcon
    Private WithEvents MainContextMenu As ContextMenu
    Private WithEvents MenuItemCredentials As MenuItem
    Private WithEvents MenuItemExit As MenuItem
    ''' <summary>
    ''' Guards the credentials handler against re-entry. The timer also skips its refresh while a
    ''' logon is in progress.
    ''' </summary>
    Private CurrentlyloggingIn As Boolean
    Private defaultActmaskOutputFolderId As String
    Private maxOutputFolderDisplayChars As Integer
    Private ReadOnly apiCache As WebserviceCache
#End Region

#Region "Construction"

    Public Sub New()
        InitializeComponent()
        ' The mailing view scrolls within the area LayoutViews gives it.
        pnlViewMailing.AutoSize = False

        ' The client shares the global API cache, not one of its own.
        apiCache = DrariRia.Globals.ApiMainCache
        OWS = New WebService(apiCache)
        MainTooltip = New Windows.Forms.ToolTip
        FilterComboTooltip = New Windows.Forms.ToolTip

        ' Every minute the list and balance are read again.
        DefaultTimer = New Timers.Timer(60000) With {.AutoReset = True}

        MenuItemCredentials = New MenuItem("Change credentials")
        MenuItemExit = New MenuItem("Exit")
        MainContextMenu = New ContextMenu({MenuItemCredentials, MenuItemExit})
        ' The tray icon is visible from construction on, so the program can be reached there even
        ' while the window is hidden.
        MainNotifyIcon = New NotifyIcon With {.ContextMenu = MainContextMenu, .Icon = My.Resources.question, .Text = My.MySettings.Default.ProductName, .Visible = True}

        ' This is only a default; AddFilterCombo in Load replaces it with the saved or default
        ' filter.
        CurrentMailingFilter = FilterOptions.All
        bAllowVisible = True
        ' Set before the window exists: changed later, Mono re-creates it and leaves the first windows of the controls behind.
        Me.ShowInTaskbar = True
        InitOptions()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then components.Dispose()
                If DefaultTimer IsNot Nothing Then DefaultTimer.Dispose()
                ' The watcher is only disabled here, not disposed.
                If Watcher IsNot Nothing Then Watcher.Enabled = False
                ' The tray icon stays on screen until it is disposed.
                If MainNotifyIcon IsNot Nothing Then MainNotifyIcon.Dispose()
                If MainContextMenu IsNot Nothing Then MainContextMenu.Dispose()
                If OWS IsNot Nothing Then OWS.Dispose()
            End If
        Finally
            ' The base Dispose runs in Finally, so the form is still torn down if one of the
            ' disposals above throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

#Region "Form lifecycle and tray"

    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim oSettings As UserSettings = DrariRia.Globals.GlobalUserSettings
        ' The state is reset to Normal before Bounds is set, so the bounds apply to the restored
        ' window and not to a maximised one.
        Me.WindowState = FormWindowState.Normal
        ' The rectangle is built from the saved location and the screen-adjusted saved size, then
        ' passed through EnsureVisible.
        Me.Bounds = oSettings.EnsureVisible(New Rectangle(oSettings.DashboardLocation, oSettings.ScreenAdjustedDashboardSize()))

        Config.ApplyStyle(Me, True)
        DrariRia.Globals.ApplyFont(Me, 0, True)

        ' AddFilterCombo must run before RefreshMailingList because it sets CurrentMailingFilter,
        ' which the first list read uses.
        AddFilterCombo()
        LayoutViews()
        ShowView(pnlMailings)
        lblUsername.Text = DrariRia.Globals.CurrentUsername

        ' Notifications are fetched and shown before the list is read; a successful read can then
        ' clear maintenance mode and update the strip again.
        DrariRia.Globals.RefreshNotifications()
        UpdateNotificationPanel()
        RefreshMailingList()
        DefaultTimer.Start()
        StartWatcher()
        InitMergeMode()
        ' This is set last, so the Resize raised by the Bounds change above does not lay out
        ' controls that are not placed yet.
        bLoadFired = True
    End Sub

    Protected Overrides Sub SetVisibleCore(value As Boolean)
        ' A request to hide always passes, because False AND anything is False. A request to show
        ' passes only while bAllowVisible is set.
        MyBase.SetVisibleCore(value AndAlso bAllowVisible)
    End Sub

    ''' <summary>
    ''' Closing the window hides it to the tray; only Exit (btnClose, tray Exit) ends the program.
    ''' </summary>
    Private Sub FrmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only a close by the user is turned into a hide; closes with other reasons, such as a
        ' Windows shutdown, go on normally.
        If Not bAllowClose AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
            Exit Sub
        End If
        ' The timer is stopped and the window place saved only on a real close, after the hide
        ' path has been ruled out.
        DefaultTimer.Stop()
        SaveWindowPlace()
    End Sub

    Private Sub FrmMain_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        If bLoadFired Then LayoutViews()
    End Sub

    Private Sub MainNotifyIcon_DoubleClick(sender As Object, e As EventArgs) Handles MainNotifyIcon.DoubleClick
        ' The flag is set before Show so that SetVisibleCore lets the window appear.
        bAllowVisible = True
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
    End Sub

    Private Sub MenuItemCredentials_Click(sender As Object, e As EventArgs) Handles MenuItemCredentials.Click, btnChangeCredentials.Click, btnCredentialsLogin.Click
        ' One handler serves the tray menu item and two buttons, so a second click while the logon
        ' dialog is open is ignored. Finally clears the flag even if Logon throws.
        If CurrentlyloggingIn Then Exit Sub
        CurrentlyloggingIn = True
        Try
            If LoginOrSignOnRequest Is Nothing Then LoginOrSignOnRequest = New LoginOrSignOn
            ' The logon gets the current username, an empty password and this form as owner. Only
            ' an Okay result updates the shown name and reloads the list for the new account.
            If LoginOrSignOnRequest.Logon(True, DrariRia.Globals.CurrentUsername, "", Me) = LogOnRequestResponse.Okay Then
                lblUsername.Text = DrariRia.Globals.CurrentUsername
                RefreshMailingList()
            End If
        Finally
            CurrentlyloggingIn = False
        End Try
    End Sub

    Private Sub MenuItemExit_Click(sender As Object, e As EventArgs) Handles MenuItemExit.Click
        ExitApplication()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click, btnCredentialsQuit.Click
        ExitApplication()
    End Sub

    Private Sub btnClose_KeyDown(sender As Object, e As KeyEventArgs) Handles btnClose.KeyDown, btnCredentialsQuit.KeyDown
        If e.KeyCode = Keys.Enter Then ExitApplication()
    End Sub

    ''' <summary>
    ''' Ends the program: the window place is saved and the tray icon removed as the form closes.
    ''' </summary>
    Private Sub ExitApplication()
        ' With bAllowClose set, FormClosing lets the close through, which stops the timer and
        ' saves the window place.
        bAllowClose = True
        bCanCloseForm = True
        DefaultTimer.Stop()
        ' The icon is hidden at once, not only later when Dispose removes it.
        MainNotifyIcon.Visible = False
        Me.Close()
    End Sub

    Private Sub SaveWindowPlace()
        ' Only a Normal window is saved. A minimised or maximised window's size and location are
        ' not its restored bounds and would be reloaded at the next start.
        If Me.WindowState <> FormWindowState.Normal Then Exit Sub
        With DrariRia.Globals.GlobalUserSettings
            .DashboardSize = Me.Size
            .DashboardLocation = Me.Location
            .Save()
        End With
    End Sub

#End Region

#Region "Views"

    ''' <summary>
    ''' The views sit at design-time places: the mailing list and the mailing details fill the area
    ''' under the header, the options panel stands on its right.
    ''' </summary>
    Private Sub LayoutViews()
        ' Worked example: a 800×600 client area, a header bottom at 60 and a visible 40-high
        ' notification strip. iBottom is 595, the strip goes at y 555, and iBottom becomes 550.
        ' The shared area is then (5, 65, 790, 485).
        Dim iBottom As Integer = Me.ClientSize.Height - 5
        If pnlNotifications.Visible Then
            pnlNotifications.SetBounds(5, iBottom - pnlNotifications.Height, Me.ClientSize.Width - 10, pnlNotifications.Height)
            iBottom = pnlNotifications.Top - 5
        End If
        Dim oArea As New Rectangle(5, pnlMainHeader.Bottom + 5, Me.ClientSize.Width - 10, iBottom - pnlMainHeader.Bottom - 5)
        pnlMailings.Bounds = oArea
        pnlViewMailing.Bounds = oArea
        ' The options panel keeps its own width, is right-aligned in the shared area and takes the
        ' area's full height.
        pnlOptions.SetBounds(oArea.Right - pnlOptions.Width, oArea.Top, pnlOptions.Width, oArea.Height)
    End Sub

    Private Sub ShowView(oView As Control)
        ' Choosing options leaves the mailing list visible underneath, and BringToFront puts the
        ' options panel above it.
        pnlMailings.Visible = oView Is pnlMailings OrElse oView Is pnlOptions
        pnlViewMailing.Visible = oView Is pnlViewMailing
        pnlOptions.Visible = oView Is pnlOptions
        oView.BringToFront()
    End Sub

    Private Sub btnMailings_Click(sender As Object, e As EventArgs) Handles btnMailings.Click
        ShowMailings()
    End Sub

    Private Sub btnMailings_KeyDown(sender As Object, e As KeyEventArgs) Handles btnMailings.KeyDown
        If e.KeyCode = Keys.Enter Then ShowMailings()
    End Sub

    Private Sub ShowMailings()
        ShowView(pnlMailings)
        ' The list is reloaded here only if a refresh was flagged while another view was showing.
        If NeedToRefreshMailingList Then RefreshMailingList()
    End Sub

    Private Sub btnOptions_Click(sender As Object, e As EventArgs) Handles btnOptions.Click
        ShowOptions()
    End Sub

    Private Sub btnOptions_KeyDown(sender As Object, e As KeyEventArgs) Handles btnOptions.KeyDown
        If e.KeyCode = Keys.Enter Then ShowOptions()
    End Sub

    Private Sub btnAbout_Click(sender As Object, e As EventArgs) Handles btnAbout.Click
        ShowAbout()
    End Sub

    Private Sub btnAbout_KeyDown(sender As Object, e As KeyEventArgs) Handles btnAbout.KeyDown
        If e.KeyCode = Keys.Enter Then ShowAbout()
    End Sub

    Private Sub ShowAbout()
        ' Using disposes the dialog once ShowDialog returns.
        Using oAbout As New frmAbout
            oAbout.ShowDialog("About " & My.MySettings.Default.ProductName, My.MySettings.Default.ProductName)
        End Using
    End Sub

#End Region

#Region "Mailing list"

    ''' <summary>
    ''' The filter names the combo offers, in FilterOptions order.
    ''' </summary>
    Friend Shared ReadOnly FilterNames() As String = {"All", "Outstanding", "Awaiting approval", "Approved", "Despatched", "Cancelled"}

    Friend WithEvents cmbMailingFilter As DalbeRex.FlatComboBox

    ''' <summary>
    ''' The filter combo sits in the header of the mailing list, FilterComboOffset from its right
    ''' edge (left of the refresh tab), with the balance text to its left.
    ''' </summary>
    Private Sub AddFilterCombo()
        SettingFilterDefaults = True
        cmbMailingFilter = New DalbeRex.FlatComboBox With {.Name = "cmbMailingFilter", .Width = 180, .Anchor = AnchorStyles.Top Or AnchorStyles.Right}
        cmbMailingFilter.Items.AddRange(FilterNames)
        ' The saved filter is stored as its name. IndexOf gives -1 if the name is not in the list,
        ' and then the default name is tried.
        Dim iFilter As Integer = Array.IndexOf(FilterNames, DrariRia.Globals.GlobalUserSettings.MailingFilter)
        If iFilter < 0 Then iFilter = Array.IndexOf(FilterNames, DrariRia.Globals.DefaultMailingFilter)
        ' If neither name is found, Math.Max turns -1 into 0, so the combo shows "All".
        cmbMailingFilter.SelectedIndex = Math.Max(0, iFilter)
        CurrentMailingFilter = CType(cmbMailingFilter.SelectedIndex, FilterOptions)
        cmbMailingFilter.Visible = DrariRia.Globals.EnableMailingFilters
        pnlMailings.Controls.Add(cmbMailingFilter)
        ' Example with a 800-wide panel, a FilterComboOffset of 40, a header height of 30 and a
        ' 21-high combo: x = 800 − 40 − 180 = 580, and y = 9 \ 2 = 4. The combo is anchored right,
        ' so it keeps that offset when the panel is resized.
        cmbMailingFilter.Location = New Point(pnlMailings.Width - pnlMailings.FilterComboOffset - cmbMailingFilter.Width, Math.Max(0, (pnlMailings.HeaderHeight - cmbMailingFilter.Height) \ 2))
        cmbMailingFilter.BringToFront()
        FilterComboTooltip.SetToolTip(cmbMailingFilter, "Show only the mailings with this status")
        SettingFilterDefaults = False
    End Sub

    Private Sub cmbMailingFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMailingFilter.SelectedIndexChanged
        ' A SelectedIndex of -1 means there is no selection, and indexing FilterNames with it
        ' would fail.
        If SettingFilterDefaults OrElse cmbMailingFilter.SelectedIndex < 0 Then Exit Sub
        CurrentMailingFilter = CType(cmbMailingFilter.SelectedIndex, FilterOptions)
        ' The name is saved, not the index, which is the form that AddFilterCombo looks up on the
        ' next start.
        DrariRia.Globals.GlobalUserSettings.MailingFilter = FilterNames(cmbMailingFilter.SelectedIndex)
        DrariRia.Globals.GlobalUserSettings.Save()
        RefreshMailingList()
    End Sub

    Private Sub tabRefresh_Click(sender As Object, e As EventArgs) Handles tabRefresh.Click
        RefreshMailingList()
    End Sub

    Private Sub tabRefresh_KeyDown(sender As Object, e As KeyEventArgs) Handles tabRefresh.KeyDown
        If e.KeyCode = Keys.Enter Then RefreshMailingList()
    End Sub

    Private Sub DefaultTimer_Elapsed(sender As Object, e As ElapsedEventArgs) Handles DefaultTimer.Elapsed
        ' Elapsed runs on a pool thread; the list is rebuilt on the UI thread.
        If Me.IsHandleCreated AndAlso Not CurrentlyloggingIn Then Me.BeginInvoke(New MethodInvoker(AddressOf RefreshMailingList))
    End Sub

    ''' <summary>
    ''' One mailing of the service's list (ListMailings record).
    ''' </summary>
    Friend Class MailingListItem
        ''' <summary>
        ''' Filled in GetMailings from the record fields it keeps; the CSV fields it skips are not
        ''' stored.
        ''' </summary>
        Public Property MailingGuid As Guid
        Public Property OrderReference As String = ""
        Public Property MailingName As String = ""
        Public Property Product As String = ""
        Public Property Status As String = ""
        Public Property TotalCost As String = ""
    End Class

    ''' <summary>
    ''' Reads the mailings and the balance from the service and shows one tile per mailing.
    ''' </summary>
    Friend Sub RefreshMailingList()
        ' The flag is cleared before the read, so a refresh requested while this one runs is not
        ' lost.
        NeedToRefreshMailingList = False
        Dim sError As String = ""
        ' If an error occurs, sError is set and the list holds what was gathered before the
        ' failure, which may be nothing.
        Dim oMailings As List(Of MailingListItem) = GetMailings(CurrentMailingFilter, DrariRia.Globals.GlobalUserSettings.MaximumMailingItems, sError)

        pnlDetails.SuspendLayout()
        ' The controls are copied to a list first because disposing a child control removes it
        ' from the Controls collection being looped over.
        For Each oOld As Control In pnlDetails.Controls.Cast(Of Control).ToList()
            oOld.Dispose()
        Next
        ' One strip serves every tile: each resource read decodes a new bitmap.
        Dim oBadges As Bitmap = Config.GetBadges()
        For Each oMailing As MailingListItem In oMailings
            pnlDetails.Controls.Add(CreateMailingTile(oMailing, oBadges))
        Next
        pnlDetails.ResumeLayout()

        ' A successful read while in maintenance mode ends that mode, which the service event set,
        ' and redraws the strip.
        If sError = "" AndAlso DrariRia.Globals.MaintenanceMode Then
            DrariRia.Globals.MaintenanceMode = False
            UpdateNotificationPanel()
        End If

        ' The message is set every time but shown only when no tiles were added. If an error
        ' happens after some tiles were added, it is not shown.
        lblNoMailings.Text = If(sError <> "", sError, "There are no mailings available to view")
        lblNoMailings.Visible = oMailings.Count = 0
        If lblNoMailings.Visible Then lblNoMailings.BringToFront()

        ' The balance is read after the list, so a failed balance call still leaves the new tiles
        ' in place.
        RefreshBalance()
    End Sub

    ''' <summary>
    ''' Up to iMaximum mailings of the filter, newest first. Outstanding is filtered by the
    ''' service; the status filters read page after page until enough mailings match.
    ''' </summary>
    Friend Function GetMailings(eFilter As FilterOptions, iMaximum As Integer, ByRef sError As String) As List(Of MailingListItem)
        Dim oList As New List(Of MailingListItem)
        ' A zero or negative maximum falls back to the global page size.
        If iMaximum <= 0 Then iMaximum = DrariRia.Globals.MaximumNumberOfItemsPerPage
        Dim iPage As Integer = 1
        Do
            ' The flag is True only for Outstanding, which the service filters. iMaximum is also
            ' the page size, and iPage starts at 1.
            Dim oReply = OWS.ListMailings(DrariRia.Globals.CurrentUsername, DrariRia.Globals.CurrentPassword, "", eFilter = FilterOptions.Outstanding, iMaximum, iPage)
            If oReply.HasError Then
                sError = "Unable to list the mailings: " & oReply.ErrorMessage
                Exit Do
            End If
            ' Records are separated by LF. Index 0 is skipped as a header, and CR is trimmed from
            ' each record so that CRLF replies parse the same way.
            Dim sLines() As String = oReply.ListData.Split({vbLf}, StringSplitOptions.None)
            Dim iRecords As Integer = 0
            For i As Integer = 1 To sLines.Length - 1
                Dim sRecord As String = sLines(i).TrimEnd(ControlChars.Cr)
                If sRecord = "" Then Continue For
                iRecords += 1
                Dim oItem As New MailingListItem
                Dim gMailing As Guid
                ' Each ParseFld.CSV call on sRecord gives the next field, so the order of the
                ' calls must match the column order; calls whose result is dropped skip columns. A
                ' GUID that does not parse leaves Guid.Empty.
                Guid.TryParse(DrariRia.DP.ParseFld.CSV(sRecord), gMailing)
                oItem.MailingGuid = gMailing
                oItem.OrderReference = DrariRia.DP.ParseFld.CSV(sRecord)
                oItem.MailingName = DrariRia.DP.ParseFld.CSV(sRecord)
                DrariRia.DP.ParseFld.CSV(sRecord) ' description
                oItem.Product = DrariRia.DP.ParseFld.CSV(sRecord)
                oItem.Status = DrariRia.DP.ParseFld.CSV(sRecord)
                For j As Integer = 1 To 5 ' created, submitted, despatch date, pages, addresses
                    DrariRia.DP.ParseFld.CSV(sRecord)
                Next
                oItem.TotalCost = DrariRia.DP.ParseFld.CSV(sRecord)
                ' Matching records beyond iMaximum are still counted in iRecords but are not
                ' added.
                If MatchesFilter(oItem.Status, eFilter) AndAlso oList.Count < iMaximum Then oList.Add(oItem)
            Next
            ' Example for Approved with a maximum of 20: page 1 has 20 records, 5 of them
            ' approved, so page 2 is read. If page 2 returns 12 records, that is fewer than 20, so
            ' the loop stops even if fewer than 20 matched. All and Outstanding always stop after
            ' one page.
            If eFilter = FilterOptions.All OrElse eFilter = FilterOptions.Outstanding OrElse iRecords < iMaximum OrElse oList.Count >= iMaximum Then Exit Do
            iPage += 1
        Loop
        Return oList
    End Function

    Friend Shared Function MatchesFilter(sStatus As String, eFilter As FilterOptions) As Boolean
        Select Case eFilter
            ' All has no status filter, and for Outstanding the service has already filtered the
            ' records.
            Case FilterOptions.All, FilterOptions.Outstanding
                Return True
            Case Else
                ' The status must equal the filter's own name, ignoring case. For example, a
                ' "complete" status does not match Despatched, even though GetTileStatus treats
                ' the two alike.
                Return String.Equals(sStatus, FilterNames(eFilter), StringComparison.OrdinalIgnoreCase)
        End Select
    End Function

    ''' <summary>
    ''' The tile status for a status text of the service.
    ''' </summary>
    Friend Shared Function GetTileStatus(sStatus As String) As AdvancedImageButtonWithStatus.AdvancedStatusEnum
        ' Matching is done after trimming and lower-casing. Any status not listed, including an
        ' empty one, gives Waiting.
        Select Case sStatus.Trim().ToLower()
            Case "awaiting approval" : Return AdvancedImageButtonWithStatus.AdvancedStatusEnum.Proofed
            Case "approved" : Return AdvancedImageButtonWithStatus.AdvancedStatusEnum.Approved
            Case "submitted" : Return AdvancedImageButtonWithStatus.AdvancedStatusEnum.Submitted
            Case "despatched", "complete" : Return AdvancedImageButtonWithStatus.AdvancedStatusEnum.Complete
            Case "cancelled" : Return AdvancedImageButtonWithStatus.AdvancedStatusEnum.Cancelled
            Case "deleted" : Return AdvancedImageButtonWithStatus.AdvancedStatusEnum.Deleted
            Case "error" : Return AdvancedImageButtonWithStatus.AdvancedStatusEnum.Error
            Case Else : Return AdvancedImageButtonWithStatus.AdvancedStatusEnum.Waiting
        End Select
    End Function

    Private Function CreateMailingTile(oMailing As MailingListItem, oBadges As Bitmap) As AdvancedImageButtonWithStatus
        Dim oTile As New AdvancedImageButtonWithStatus
        Dim lOrderRef As Long = 0
        ' Only the digits of the reference are kept: "MX-00123" gives 123. A reference with no
        ' digits gives an empty string, TryParse fails, and OrderRef stays 0.
        Long.TryParse(New String(oMailing.OrderReference.Where(Function(c) Char.IsDigit(c)).ToArray()), lOrderRef)
        With oTile
            .Name = "btnMailing_" & oMailing.OrderReference
            .Text = oMailing.MailingName & vbCrLf & oMailing.OrderReference & vbCrLf & oMailing.Status
            .ID = oMailing.OrderReference
            .ItemGuid = oMailing.MailingGuid
            .OrderRef = lOrderRef
            .Product = oMailing.Product
            .Size = New Size(150, 120)
            .StatusImages = oBadges
            .StatusImageSize = New Size(26, 26)
            ' The 26-pixel badge sits 4 pixels from the top, at x = 150 − 30 = 120 on a 150-wide
            ' tile.
            .StatusImageLocation = New Point(.Width - 30, 4)
            .DisplayStatusImage = True
            .Status = GetTileStatus(oMailing.Status)
            ' Status must be set before this line, because Status_Friendly is read from it.
            .Tooltip = oMailing.MailingName & " (" & .Status_Friendly & ")"
            .ToolTipEnabled = DrariRia.Globals.GlobalUserSettings.DisplayTooltipMessages
        End With
        ' Every tile is wired to the same two handlers, which get the tile's status from the
        ' event.
        AddHandler oTile.MouseClickWithStatus, AddressOf OImagebutton_MouseClickWithStatus
        AddHandler oTile.KeyDownWithStatus, AddressOf OImagebutton_KeyDownWithStatus
        Return oTile
    End Function

    Private Sub RefreshBalance()
        Dim oReply = OWS.GetBalance(DrariRia.Globals.CurrentUsername, DrariRia.Globals.CurrentPassword)
        ' On an error, the previous balance text and global values stay as they were.
        If oReply.HasError Then Exit Sub
        Dim dBalance As Double
        ' The invariant culture means "1234.50" parses the same whatever the user's locale is. If
        ' parsing fails, nothing is updated.
        If Double.TryParse(oReply.GetHashValue("Balance"), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, dBalance) Then
            DrariRia.Globals.CurrentBalance = dBalance
            DrariRia.Globals.AccountBalance = dBalance
            pnlMailings.ExtraText = "Balance: £" & dBalance.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
        End If
    End Sub

#End Region

#Region "Notifications and maintenance mode"

    ''' <summary>
    ''' Shows the driver notification (new version, or the driver must be upgraded) at the bottom.
    ''' </summary>
    Private Sub UpdateNotificationPanel()
        Dim oResult As NotificationResult = DrariRia.Globals.NotificationResult
        ' Maintenance mode alone is enough to show the strip. Otherwise a result must exist and
        ' carry a notification type other than NoNotification.
        Dim bShow As Boolean = DrariRia.Globals.MaintenanceMode OrElse (oResult IsNot Nothing AndAlso oResult.NotificationType <> NotificationResult.DriverVersionNotificationType.NoNotification)
        If DrariRia.Globals.MaintenanceMode Then
            lblNotifications.Text = "The mailing service is undergoing maintenance; some actions are not available at the moment."
        ElseIf bShow Then
            ' bShow is True here only because oResult exists with a real notification, so
            ' WarningMessage can be read without a null check.
            lblNotifications.Text = oResult.WarningMessage
        End If
        ' The layout is redone only when the strip's visibility changes, since the strip takes
        ' space from the shared view area.
        If pnlNotifications.Visible <> bShow Then
            pnlNotifications.Visible = bShow
            LayoutViews()
        End If
    End Sub

    Private Sub lblNotifications_Click(sender As Object, e As EventArgs) Handles lblNotifications.Click, pnlNotifications.Click
        Dim oResult As NotificationResult = DrariRia.Globals.NotificationResult
        ' The details prompt is shown only for a driver notification; while in maintenance mode, a
        ' click does nothing.
        If DrariRia.Globals.MaintenanceMode OrElse oResult Is Nothing OrElse oResult.NotificationType = NotificationResult.DriverVersionNotificationType.NoNotification Then Exit Sub
        DrariRia.Globals.ShowPrompt("OK", "", oResult.Message, oResult.Subject, IconType.Warning)
    End Sub

    Private Sub OWS_SetMaintenanceMode(requestName As String) Handles OWS.SetMaintenanceMode
        DrariRia.Globals.MaintenanceMode = True
        ' The service can raise this event off the UI thread, so the strip update is posted to the
        ' form's thread when needed.
        If Me.InvokeRequired Then
            Me.BeginInvoke(New MethodInvoker(AddressOf UpdateNotificationPanel))
        Else
            UpdateNotificationPanel()
        End If
    End Sub

#End Region

End Class
