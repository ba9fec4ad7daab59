Imports DrariRia

''' <summary>
''' The mailing's addresses in a grid (name and six address lines), to be corrected or removed. Each
''' change is saved at once, which regenerates the output and the address count.
''' </summary>
Public Class frmEditAddresses
    Public Property PanelDataHandler As IEditAddressesHandler(Of ifEditAddresses)
    Private oData As ifEditAddresses
    'Set until the panel is first filled, and while it is filled again, the grid is filled, so its change events save nothing
    Private bLoading As Boolean = True
    Private ReadOnly sColumns As String() = {"FullName", "Address1", "Address2", "Address3", "Address4", "Address5", "Address6"}
    Public Sub New(ByVal _PanelDataHandler As IEditAddressesHandler(Of ifEditAddresses))
        ' This call is required by the designer.
        InitializeComponent()
        PanelDataHandler = _PanelDataHandler
    End Sub

    Private Sub LoadData()
        oData = PanelDataHandler.Load()
        bLoading = True
        dgvAddresses.Columns.Clear()
        For Each sColumn As String In sColumns
            dgvAddresses.Columns.Add(sColumn, If(sColumn = "FullName", "Name", sColumn.Replace("Address", "Address ")))
        Next
        dgvAddresses.Rows.Clear()
        For Each oAddress As clsProfile.Address In oData.Profile.oAddresses
            dgvAddresses.Rows.Add(oAddress.FullName, oAddress.Address1, oAddress.Address2, oAddress.Address3, oAddress.Address4, oAddress.Address5, oAddress.Address6)
        Next
        bLoading = False
        ShowCount()
        PanelDataHandler.SetHelpText(dgvAddresses, HelpText.PageContent_PrintDriver, "EditAddressesGrid", "Help")
        PanelDataHandler.SetHelpText(btnRemove, HelpText.PageContent_PrintDriver, "EditAddressesRemove", "Help")
        PanelDataHandler.SetHelpText(btnBack, HelpText.PageContent_PrintDriver, "NavigationDefaultBack", "Help")
        PanelDataHandler.SetHelpText(btnNext, HelpText.PageContent_PrintDriver, "NavigationDefaultNext", "Help")
    End Sub

    Private Sub ShowCount()
        pnlEditAddresses.Text = frmAddresses.AddressCountText(oData.Profile.oAddresses.Count)
        btnRemove.Enabled = oData.Profile.oAddresses.Count > 0
    End Sub

    Private Sub SaveData()
        oData = PanelDataHandler.ValidateChange(oData)
        PanelDataHandler.Save(oData)
        PanelDataHandler.UpdateAddressButtonText(oData)
        ShowCount()
    End Sub

    ''' <summary>
    ''' A changed cell goes into its address at once; a change that leaves the address invalid is
    ''' reported, and saved all the same so the grid and the addresses agree.
    ''' </summary>
    Private Sub dgvAddresses_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAddresses.CellValueChanged
        If bLoading OrElse e.RowIndex < 0 Then Exit Sub
        Dim oAddress As clsProfile.Address = oData.Profile.oAddresses(e.RowIndex)
        CallByName(oAddress, sColumns(e.ColumnIndex), CallType.Set, If(CStr(dgvAddresses.Rows(e.RowIndex).Cells(e.ColumnIndex).Value), ""))
        If Not oAddress.Validate Then PanelDataHandler.ErrorMessage("Edit addresses", String.Format("Address {0}: {1}", e.RowIndex + 1, oAddress.ErrorText))
        SaveData()
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As System.EventArgs) Handles btnRemove.Click, btnRemove.KeyDown
        If Not frmAddresses.IsClick(e) OrElse dgvAddresses.CurrentRow Is Nothing Then Exit Sub
        Dim iRow As Integer = dgvAddresses.CurrentRow.Index
        oData.Profile.oAddresses.RemoveAt(iRow)
        bLoading = True
        dgvAddresses.Rows.RemoveAt(iRow)
        bLoading = False
        SaveData()
    End Sub

    Private Sub frmEditAddresses_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        LoadData()
        PanelDataHandler.FormLoaded(Me)
    End Sub

    Private Sub frmEditAddresses_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Config.ApplyStyle(pnlEditAddresses, True)
        DrariRia.Globals.ApplyFont(pnlMain, 0, True)
    End Sub

    Private Sub btnBack_Click(sender As Object, e As System.EventArgs) Handles btnBack.Click, btnBack.KeyDown
        If frmAddresses.IsClick(e) Then PanelDataHandler.PreviousPanel(oData)
    End Sub

    Private Sub btnNext_Click(sender As Object, e As System.EventArgs) Handles btnNext.Click, btnNext.KeyDown
        If frmAddresses.IsClick(e) Then PanelDataHandler.NextPanel(oData)
    End Sub
End Class
