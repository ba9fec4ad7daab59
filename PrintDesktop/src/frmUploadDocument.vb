''' <summary>
''' The Upload panel: the user picks a PDF of their own (Browse, or the path typed and Enter); its
''' page count is read through clsFileInfo. Add puts it in the mailing's documents.
''' </summary>
Public Class frmUploadDocument

    Public Property PanelDataHandler As IUploadDocumentHandler(Of ifUploadDocument)
    Private oData As ifUploadDocument

    Public Sub New(ByVal _PanelDataHandler As IUploadDocumentHandler(Of ifUploadDocument))
        ' This call is required by the designer.
        InitializeComponent()
        PanelDataHandler = _PanelDataHandler
    End Sub

#Region "LoadData"

    Private Sub LoadData()
        oData = PanelDataHandler.Load()
        btnBrowse.Focus()
        AssignHelpText()
    End Sub

    Private Sub AssignHelpText()
        PanelDataHandler.SetHelpText(txtFileName, DrariRia.HelpText.PageContent_PrintDriver, "UploadDocumentFile", "Help")
        PanelDataHandler.SetHelpText(btnBrowse, DrariRia.HelpText.PageContent_PrintDriver, "UploadDocumentFile", "Help")
        PanelDataHandler.SetHelpText(btnNext, DrariRia.HelpText.PageContent_PrintDriver, "UploadDocumentAdd", "Help")
        PanelDataHandler.SetHelpText(btnBack, DrariRia.HelpText.PageContent_PrintDriver, "NavigationDefaultBack", "Help")
    End Sub

    ''' <summary>
    ''' Has the handler read the file: a PDF shows its name and page count, anything else the error.
    ''' </summary>
    Friend Sub SelectFile(sFileName As String)
        txtFileName.Text = sFileName
        ' The new entry replaces any earlier choice before it is checked; if the check fails,
        ' oData keeps this unread entry, so AddDocument's Selected test decides whether Add may go
        ' on.
        oData.Document = New clsFileInfo With {.FullName = sFileName}
        ' The handler returns Nothing for a file it cannot read as a PDF; otherwise its returned
        ' copy, with the page count filled in, becomes oData.
        Dim oChecked As ifUploadDocument = PanelDataHandler.ValidateChange(oData)
        If oChecked Is Nothing Then
            lblFileDetails.Text = String.Format("{0} is not a PDF file that can be read. Please choose another file.", IO.Path.GetFileName(sFileName))
            Exit Sub
        End If
        oData = oChecked
        ' Pages picks the wording and ShortName the shown name: 1 gives "report.pdf: 1 page", 12
        ' gives "report.pdf: 12 pages".
        lblFileDetails.Text = String.Format(If(oData.Document.Pages = 1, "{0}: {1} page", "{0}: {1} pages"), oData.Document.ShortName, oData.Document.Pages)
    End Sub

    ''' <summary>
    ''' Add needs a file the handler has read (Selected).
    ''' </summary>
    Private Sub AddDocument()
        ' OrElse keeps Selected from being read when no file has been chosen yet.
        If oData.Document Is Nothing OrElse Not oData.Document.Selected Then
            PanelDataHandler.ErrorMessage("Upload document", "Please choose a PDF file to upload.")
            Exit Sub
        End If
        ' Add saves nothing itself; oData is handed on as it stands, and the Closing handler saves
        ' it.
        PanelDataHandler.NextPanel(oData)
    End Sub

    Private Sub SaveData()
        PanelDataHandler.Save(oData)
    End Sub

#End Region

#Region "Form Control"

    Private Sub frmUploadDocument_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' oData is loaded only here, so it stays Nothing until the form is first shown.
        LoadData()
        PanelDataHandler.FormLoaded(Me)
    End Sub

    Private Sub frmUploadDocument_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' A form closed before Shown has no data to save.
        If oData IsNot Nothing Then SaveData()
    End Sub

    Private Sub frmUploadDocument_Load(sender As Object, e As EventArgs) Handles Me.Load
        Config.ApplyStyle(pnlUploadDocument, True)
        DrariRia.Globals.ApplyFont(pnlMain, 0, True)
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        ' "All files" lets any file be picked; the handler's check in SelectFile rejects ones it
        ' cannot read, and CheckFileExists keeps missing paths out.
        Using oDialog As New OpenFileDialog With {.Title = "Upload a PDF", .Filter = "PDF files (*.pdf)|*.pdf|All files (*.*)|*.*", .CheckFileExists = True}
            If oDialog.ShowDialog(Me) = DialogResult.OK Then SelectFile(oDialog.FileName)
        End Using
    End Sub

    Private Sub btnBrowse_KeyDown(sender As Object, e As KeyEventArgs) Handles btnBrowse.KeyDown
        ' Enter on Browse opens the same dialog a click does.
        If e.KeyCode = Keys.Enter Then btnBrowse_Click(sender, e)
    End Sub

    Private Sub txtFileName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFileName.KeyDown
        ' A typed path is trimmed and used as it stands; only a blank path is ignored, and reading
        ' it is left to the handler in SelectFile.
        If e.KeyCode = Keys.Enter AndAlso txtFileName.Text.Trim <> "" Then SelectFile(txtFileName.Text.Trim)
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        AddDocument()
    End Sub

    Private Sub btnNext_KeyDown(sender As Object, e As KeyEventArgs) Handles btnNext.KeyDown
        If e.KeyCode = Keys.Enter Then AddDocument()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        PanelDataHandler.PreviousPanel(oData)
    End Sub

    Private Sub btnBack_KeyDown(sender As Object, e As KeyEventArgs) Handles btnBack.KeyDown
        If e.KeyCode = Keys.Enter Then PanelDataHandler.PreviousPanel(oData)
    End Sub

#End Region

End Class
