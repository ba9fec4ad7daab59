Imports DrariRia

''' <summary>
''' Edits one document of the mailing: the name of a document of the user's own (a library
''' document keeps its library name) and the library background printed behind it. Save applies
''' the change; Back leaves the document as it was.
''' </summary>
Public Class frmEditDocument

    Public Property PanelDataHandler As IEditDocumentHandler(Of ifEditDocument)
    Private oData As ifEditDocument

    Private Const NoBackground As String = "(none)"

    Public Sub New(ByVal _PanelDataHandler As IEditDocumentHandler(Of ifEditDocument))
        ' This call is required by the designer.
        InitializeComponent()
        PanelDataHandler = _PanelDataHandler
    End Sub

#Region "LoadData"

    Private Sub LoadData()
        oData = PanelDataHandler.Load()
        txtDocumentName.Text = oData.DocumentName
        txtDocumentName.ReadOnly = oData.Document.DocumentType = clsProfile.eAddedDocumentType.Library
        lblDocumentDetails.Text = If(oData.Document.DocumentType = clsProfile.eAddedDocumentType.Library, "A document from your library.", oData.Document.FilePath)

        ' The library's backgrounds, and the document's own when the library no longer lists it.
        cmbBackground.Items.Clear()
        cmbBackground.Items.Add(NoBackground)
        For Each sBackground As String In frmAddDocument.BackgroundNames()
            cmbBackground.Items.Add(sBackground)
        Next
        If oData.Background <> "" AndAlso Not cmbBackground.Items.Contains(oData.Background) Then cmbBackground.Items.Add(oData.Background)
        cmbBackground.SelectedItem = If(oData.Background = "", NoBackground, oData.Background)

        txtDocumentName.Focus()
        AssignHelpText()
    End Sub

    Private Sub AssignHelpText()
        PanelDataHandler.SetHelpText(txtDocumentName, DrariRia.HelpText.PageContent_PrintDriver, "EditDocumentName", "Help")
        PanelDataHandler.SetHelpText(cmbBackground, DrariRia.HelpText.PageContent_PrintDriver, "EditDocumentBackground", "Help")
        PanelDataHandler.SetHelpText(btnNext, DrariRia.HelpText.PageContent_PrintDriver, "EditDocumentSave", "Help")
        PanelDataHandler.SetHelpText(btnBack, DrariRia.HelpText.PageContent_PrintDriver, "NavigationDefaultBack", "Help")
    End Sub

    ''' <summary>
    ''' Hands the values to the handler, which applies them once it accepts them.
    ''' </summary>
    Private Sub SaveChanges()
        oData.DocumentName = txtDocumentName.Text
        oData.Background = If(CStr(cmbBackground.SelectedItem) = NoBackground, "", CStr(cmbBackground.SelectedItem))
        Dim oChecked As ifEditDocument = PanelDataHandler.ValidateChange(oData)
        If oChecked Is Nothing Then Exit Sub
        oData = oChecked
        PanelDataHandler.NextPanel(oData)
    End Sub

    Private Sub SaveData()
        PanelDataHandler.Save(oData)
    End Sub

#End Region

#Region "Form Control"

    Private Sub frmEditDocument_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LoadData()
        PanelDataHandler.FormLoaded(Me)
    End Sub

    Private Sub frmEditDocument_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If oData IsNot Nothing Then SaveData()
    End Sub

    Private Sub frmEditDocument_Load(sender As Object, e As EventArgs) Handles Me.Load
        Config.ApplyStyle(pnlEditDocument, True)
        DrariRia.Globals.ApplyFont(pnlMain, 0, True)
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        SaveChanges()
    End Sub

    Private Sub btnNext_KeyDown(sender As Object, e As KeyEventArgs) Handles btnNext.KeyDown
        If e.KeyCode = Keys.Enter Then SaveChanges()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        PanelDataHandler.PreviousPanel(oData)
    End Sub

    Private Sub btnBack_KeyDown(sender As Object, e As KeyEventArgs) Handles btnBack.KeyDown
        If e.KeyCode = Keys.Enter Then PanelDataHandler.PreviousPanel(oData)
    End Sub

#End Region

End Class
