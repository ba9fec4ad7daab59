' Lets the user add addresses to the mailing, either typed into the name and six address fields or
' read from a CSV file, and both routes end in AddAddresses. The form gets its data from
' PanelDataHandler on Shown, after Load has restyled the panels, and oData holds the working copy
' between calls. AddAddresses keeps only the addresses that validate, and it saves and regenerates
' output only when at least one was added. Back and Next hand oData to the handler to move between
' panels.
Imports System.IO
Imports DrariRia

''' <summary>
''' Adding addresses to the mailing by hand, or from a CSV file holding one address a row (the name
''' first, then up to six address lines). Each change regenerates the output and the address count.
''' </summary>
Public Class frmAddAddresses
    Public Property PanelDataHandler As IAddAddressesHandler(Of ifAddAddresses)
    ''' <summary>
    ''' Stays Nothing until LoadData runs on Shown. The handlers below read it, and AddAddresses
    ''' replaces it with each object the handler returns.
    ''' </summary>
    Private oData As ifAddAddresses
    Public Sub New(ByVal _PanelDataHandler As IAddAddressesHandler(Of ifAddAddresses))
        ' This call is required by the designer.
        InitializeComponent()
        PanelDataHandler = _PanelDataHandler
    End Sub

    Private Sub LoadData()
        oData = PanelDataHandler.Load()
        lblAddressCount.Text = frmAddresses.AddressCountText(oData.Profile.oAddresses.Count)
        For Each oControl As Control In {txtName, txtAddress1, btnAdd, chkHasHeader, btnImport}
            ' The help key drops the first three characters of the control name, so "txtName"
            ' gives "AddAddressesName".
            PanelDataHandler.SetHelpText(oControl, HelpText.PageContent_PrintDriver, "AddAddresses" & oControl.Name.Substring(3), "Help")
        Next
        PanelDataHandler.SetHelpText(btnBack, HelpText.PageContent_PrintDriver, "NavigationDefaultBack", "Help")
        PanelDataHandler.SetHelpText(btnNext, HelpText.PageContent_PrintDriver, "NavigationDefaultNext", "Help")
        txtName.Focus()
    End Sub

    ''' <summary>
    ''' Adds the addresses that pass Address.Validate and regenerates the output; the first one failing
    ''' is reported through the error panel. Returns how many were added.
    ''' </summary>
    Private Function AddAddresses(oLinesList As List(Of String())) As Integer
        Dim sError As String = ""
        Dim iAdded As Integer = 0
        oData = PanelDataHandler.ValidateChange(oData)
        For Each sLines As String() In oLinesList
            ' The number is the list count plus one, so it only advances when an address is
            ' actually added. With two existing addresses, three valid rows get 3, 4 and 5.
            Dim oAddress As clsProfile.Address = frmNewProfiler.NewAddress(oData.Profile.oAddresses.Count + 1, sLines)
            If oAddress.Validate Then
                oData.Profile.oAddresses.Add(oAddress)
                iAdded += 1
            ElseIf sError = "" Then
                ' Only the first failure is reported. Blank fields join as ", " and are trimmed
                ' away, so {"Ann", "", "", "", "", "", ""} shows as "Ann".
                sError = String.Format("{0} ({1})", oAddress.ErrorText, String.Join(", ", sLines).Trim(" "c, ","c))
            End If
        Next
        ' When nothing was added, the data is neither saved nor regenerated, but the count label
        ' below is still refreshed.
        If iAdded > 0 Then
            PanelDataHandler.Save(oData)
            oData = PanelDataHandler.RegenerateOutput(oData)
            PanelDataHandler.UpdateAddressCount(oData)
            PanelDataHandler.UpdateAddressButtonText(oData)
        End If
        lblAddressCount.Text = frmAddresses.AddressCountText(oData.Profile.oAddresses.Count)
        If sError <> "" Then PanelDataHandler.ErrorMessage("Add addresses", sError)
        Return iAdded
    End Function

    ''' <summary>
    ''' Imports sFilename, a CSV file of one address a row (skipping the first row when it holds the
    ''' column names).
    ''' </summary>
    Friend Function ImportFile(sFilename As String) As Integer
        Dim oLinesList As New List(Of String())
        Dim sRows As String() = File.ReadAllLines(sFilename)
        ' With the header box ticked, reading starts at row 1. Blank rows are skipped and never
        ' reach validation.
        For iRow As Integer = If(chkHasHeader.Checked, 1, 0) To sRows.Length - 1
            Dim sRow As String = sRows(iRow)
            If sRow.Trim = "" Then Continue For
            ' Seven elements, index 0 to 6: the name and six address lines, the same shape btnAdd
            ' builds from its seven text boxes.
            Dim sLines(6) As String
            For i As Integer = 0 To 6
                sLines(i) = DP.ParseFld.CSV(sRow)
            Next
            oLinesList.Add(sLines)
        Next
        Return AddAddresses(oLinesList)
    End Function

    ''' <summary>
    ''' Bound to both Click and KeyDown, and frmAddresses.IsClick decides which events go on.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As System.EventArgs) Handles btnAdd.Click, btnAdd.KeyDown
        If Not frmAddresses.IsClick(e) Then Exit Sub
        Dim oFields As DalbeRex.TextBox() = {txtName, txtAddress1, txtAddress2, txtAddress3, txtAddress4, txtAddress5, txtAddress6}
        ' The fields are cleared only when the entry was accepted, so a rejected entry stays on
        ' screen for correction.
        If AddAddresses(New List(Of String()) From {Array.ConvertAll(oFields, Function(t) t.Text)}) > 0 Then
            For Each oField As DalbeRex.TextBox In oFields
                oField.Text = ""
            Next
            txtName.Focus()
        End If
    End Sub

    Private Sub btnImport_Click(sender As Object, e As System.EventArgs) Handles btnImport.Click, btnImport.KeyDown
        If Not frmAddresses.IsClick(e) Then Exit Sub
        Using oDialog As New OpenFileDialog With {.Filter = "CSV files (*.csv)|*.csv|All files (*.*)|*.*", .Title = "Import addresses"}
            If oDialog.ShowDialog(Me) = DialogResult.OK Then ImportFile(oDialog.FileName)
        End Using
    End Sub

    ''' <summary>
    ''' Shown follows Load, so the panels are already styled before the data is loaded and
    ''' FormLoaded is called.
    ''' </summary>
    Private Sub frmAddAddresses_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        LoadData()
        PanelDataHandler.FormLoaded(Me)
    End Sub

    Private Sub frmAddAddresses_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Config.ApplyStyle(pnlAddAddresses, True)
        DrariRia.Globals.ApplyFont(pnlMain, 0, True)
    End Sub

    Private Sub btnBack_Click(sender As Object, e As System.EventArgs) Handles btnBack.Click, btnBack.KeyDown
        If frmAddresses.IsClick(e) Then PanelDataHandler.PreviousPanel(oData)
    End Sub

    Private Sub btnNext_Click(sender As Object, e As System.EventArgs) Handles btnNext.Click, btnNext.KeyDown
        If frmAddresses.IsClick(e) Then PanelDataHandler.NextPanel(oData)
    End Sub
End Class
