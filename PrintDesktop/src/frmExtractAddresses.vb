''' <summary>
''' Extracting the addresses from the printed document: while this panel shows, the user drags a box on
''' the preview around the address, and the text inside it on every recipient's first page becomes that
''' recipient's address.
''' </summary>
Public Class frmExtractAddresses
    Public Property PanelDataHandler As IExtractAddressesHandler(Of ifExtractAddresses)
    Private oData As ifExtractAddresses
    Public Sub New(ByVal _PanelDataHandler As IExtractAddressesHandler(Of ifExtractAddresses))
        ' This call is required by the designer.
        InitializeComponent()
        PanelDataHandler = _PanelDataHandler
    End Sub

    Private Sub LoadData()
        oData = PanelDataHandler.Load()
        PanelDataHandler.EnableAddressDrawing(True)
        PanelDataHandler.RefreshPreviewImage(oData)
        ShowExtraction()
        PanelDataHandler.SetHelpText(btnClearBox, DrariRia.HelpText.PageContent_PrintDriver, "ExtractAddressesClear", "Help")
        PanelDataHandler.SetHelpText(btnBack, DrariRia.HelpText.PageContent_PrintDriver, "NavigationDefaultBack", "Help")
        PanelDataHandler.SetHelpText(btnNext, DrariRia.HelpText.PageContent_PrintDriver, "NavigationDefaultNext", "Help")
    End Sub

    ''' <summary>
    ''' Called by frmNewProfiler when a box has been drawn on the preview: the addresses are read again
    ''' from it.
    ''' </summary>
    Friend Sub BoxDrawn()
        PanelDataHandler.RefreshArrayFile(oData)
        ShowExtraction()
        If oData.Profile.oAddresses.Count = 0 Then
            PanelDataHandler.ErrorMessage("Extract addresses", "No text was found inside the box. Drag the box around the name and address on the preview.")
        End If
    End Sub

    ''' <summary>
    ''' Shows the lines read on the page shown, and the address count.
    ''' </summary>
    Private Sub ShowExtraction()
        oData = PanelDataHandler.ReloadChanges(oData)
        oData.Profile.AddressExtraction.OutputArrayToTextBox(txtExtractedAddress, True)
        lblAddressCount.Text = frmAddresses.AddressCountText(oData.Profile.oAddresses.Count)
        PanelDataHandler.UpdateAddressCount(oData)
        PanelDataHandler.UpdateAddressButtonText(oData)
    End Sub

    Private Sub frmExtractAddresses_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        LoadData()
        PanelDataHandler.FormLoaded(Me)
    End Sub

    ''' <summary>
    ''' Drawing on the preview ends with the panel.
    ''' </summary>
    Private Sub frmExtractAddresses_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        PanelDataHandler.EnableAddressDrawing(False)
        PanelDataHandler.Save(oData)
    End Sub

    Private Sub frmExtractAddresses_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Config.ApplyStyle(pnlExtractAddresses, True)
        DrariRia.Globals.ApplyFont(pnlMain, 0, True)
    End Sub

    Private Sub btnClearBox_Click(sender As Object, e As System.EventArgs) Handles btnClearBox.Click, btnClearBox.KeyDown
        If Not frmAddresses.IsClick(e) Then Exit Sub
        oData.Profile.AddressExtraction.MainRect = New DrariRia.TextExtractionRect(0, 0, 0, 0)
        PanelDataHandler.RefreshArrayFile(oData)
        PanelDataHandler.RefreshPreviewImage(oData)
        ShowExtraction()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As System.EventArgs) Handles btnBack.Click, btnBack.KeyDown
        If frmAddresses.IsClick(e) Then PanelDataHandler.PreviousPanel(oData)
    End Sub

    ''' <summary>
    ''' The pages are grouped per recipient next, once the box has given an address.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As System.EventArgs) Handles btnNext.Click, btnNext.KeyDown
        If Not frmAddresses.IsClick(e) Then Exit Sub
        If oData.Profile.oAddresses.Count = 0 Then
            PanelDataHandler.ErrorMessage("Extract addresses", "Drag a box around the name and address on the preview first.")
        Else
            PanelDataHandler.NextPanel(oData)
        End If
    End Sub
End Class
