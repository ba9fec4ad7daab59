''' <summary>
''' The hub of the Addresses step: extract the addresses from the printed document, add or import them,
''' or edit them. It shows how many addresses the mailing has.
''' </summary>
Public Class frmAddresses
    Public Property PanelDataHandler As IAddressesHandler(Of ifAddresses)
    Private oData As ifAddresses
    Public Sub New(ByVal _PanelDataHandler As IAddressesHandler(Of ifAddresses))
        ' This call is required by the designer.
        InitializeComponent()
        PanelDataHandler = _PanelDataHandler
    End Sub

    Private Sub LoadData()
        oData = PanelDataHandler.Load()
        lblAddressCount.Text = AddressCountText(oData.Profile.oAddresses.Count)
        ' There is nothing to edit until there is an address.
        btnEditAddresses.Enabled = oData.Profile.oAddresses.Count > 0
        PanelDataHandler.SetSelected(True)
        PanelDataHandler.UpdateAddressButtonText(oData)
        AssignHelpText()
        btnExtractAddresses.Focus()
    End Sub

    ''' <summary>
    ''' "No addresses yet", "1 address", "3 addresses": the count every addresses panel shows.
    ''' </summary>
    Friend Shared Function AddressCountText(iCount As Integer) As String
        If iCount = 0 Then Return "No addresses yet"
        If iCount = 1 Then Return "1 address"
        Return String.Format("{0} addresses", iCount)
    End Function

    Private Sub AssignHelpText()
        PanelDataHandler.SetHelpText(btnExtractAddresses, DrariRia.HelpText.PageContent_PrintDriver, "AddressesExtract", "Help")
        PanelDataHandler.SetHelpText(btnAddAddresses, DrariRia.HelpText.PageContent_PrintDriver, "AddressesAdd", "Help")
        PanelDataHandler.SetHelpText(btnEditAddresses, DrariRia.HelpText.PageContent_PrintDriver, "AddressesEdit", "Help")
        PanelDataHandler.SetHelpText(btnBack, DrariRia.HelpText.PageContent_PrintDriver, "NavigationDefaultBack", "Help")
    End Sub

    ''' <summary>
    ''' Built on Shown, as the library panels are, so Focus takes effect and FormLoaded sees the panel
    ''' filled.
    ''' </summary>
    Private Sub frmAddresses_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        LoadData()
        PanelDataHandler.FormLoaded(Me)
    End Sub

    Private Sub frmAddresses_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Config.ApplyStyle(pnlAddresses, True)
        DrariRia.Globals.ApplyFont(pnlMain, 0, True)
    End Sub

    ''' <summary>
    ''' The buttons of the addresses panels handle Click and KeyDown alike: a key counts only when it is
    ''' Enter.
    ''' </summary>
    Friend Shared Function IsClick(e As EventArgs) As Boolean
        Return Not TypeOf e Is KeyEventArgs OrElse CType(e, KeyEventArgs).KeyCode = Keys.Enter
    End Function

    Private Sub btnExtractAddresses_Click(sender As Object, e As System.EventArgs) Handles btnExtractAddresses.Click, btnExtractAddresses.KeyDown
        If IsClick(e) Then PanelDataHandler.SelectPanel(frmNewProfiler.ePanelType.ExtractAddresses)
    End Sub

    Private Sub btnAddAddresses_Click(sender As Object, e As System.EventArgs) Handles btnAddAddresses.Click, btnAddAddresses.KeyDown
        If IsClick(e) Then PanelDataHandler.SelectPanel(frmNewProfiler.ePanelType.AddAddresses)
    End Sub

    Private Sub btnEditAddresses_Click(sender As Object, e As System.EventArgs) Handles btnEditAddresses.Click, btnEditAddresses.KeyDown
        If IsClick(e) Then PanelDataHandler.SelectPanel(frmNewProfiler.ePanelType.EditAddresses)
    End Sub

    Private Sub btnBack_Click(sender As Object, e As System.EventArgs) Handles btnBack.Click, btnBack.KeyDown
        If IsClick(e) Then PanelDataHandler.PreviousPanel(oData)
    End Sub
End Class
