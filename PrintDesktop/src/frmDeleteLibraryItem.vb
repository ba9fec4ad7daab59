' Loads the item on Shown, builds a confirmation sentence from the item's kind and name, and hands
' oData to the handler. Remove passes it to NextPanel and Back passes it to PreviousPanel. Closing
' saves it through the handler, but only once LoadData has filled it.
Imports DrariRia

''' <summary>
''' Confirms removing one item (a document, insert, reply envelope or outer envelope) from the
''' mailing: Remove takes it out, Back keeps it. Both return to the documents.
''' </summary>
Public Class frmDeleteLibraryItem

    Public Property PanelDataHandler As IDeleteDocumentItemHandler(Of ifDeleteLibraryItem)
    ''' <summary>
    ''' Set by LoadData on Shown. It stays Nothing if the form closes earlier, and Closing checks
    ''' for that.
    ''' </summary>
    Private oData As ifDeleteLibraryItem

    Public Sub New(ByVal _PanelDataHandler As IDeleteDocumentItemHandler(Of ifDeleteLibraryItem))
        ' This call is required by the designer.
        InitializeComponent()
        PanelDataHandler = _PanelDataHandler
    End Sub

#Region "LoadData"

    Private Sub LoadData()
        oData = PanelDataHandler.Load()
        ' Stays empty for a kind other than the four below, so the label then reads "Remove"
        ' followed directly by the quoted name.
        Dim sKind As String = ""
        Select Case oData.DocumentType
            Case clsProfile.eLibraryItemType.Document : sKind = "the document"
            Case clsProfile.eLibraryItemType.Insert : sKind = "the insert"
            Case clsProfile.eLibraryItemType.ReplyEnvelope : sKind = "the reply envelope"
            Case clsProfile.eLibraryItemType.OuterEnvelope : sKind = "the outer envelope"
        End Select
        ' The doubled quotes give literal quotes. For an insert named Flyer the label reads:
        ' Remove the insert "Flyer" from this mailing?
        lblDeleteItem.Text = String.Format("Remove {0} ""{1}"" from this mailing?", sKind, oData.DocumentName)
        btnNext.Focus()
        AssignHelpText()
    End Sub

    Private Sub AssignHelpText()
        PanelDataHandler.SetHelpText(btnNext, DrariRia.HelpText.PageContent_PrintDriver, "DeleteLibraryItemRemove", "Help")
        PanelDataHandler.SetHelpText(btnBack, DrariRia.HelpText.PageContent_PrintDriver, "NavigationDefaultBack", "Help")
    End Sub

    Private Sub SaveData()
        PanelDataHandler.Save(oData)
    End Sub

#End Region

#Region "Form Control"

    Private Sub frmDeleteLibraryItem_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LoadData()
        PanelDataHandler.FormLoaded(Me)
    End Sub

    Private Sub frmDeleteLibraryItem_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' A form closed before Shown has no data, so nothing is saved.
        If oData IsNot Nothing Then SaveData()
    End Sub

    Private Sub frmDeleteLibraryItem_Load(sender As Object, e As EventArgs) Handles Me.Load
        Config.ApplyStyle(pnlDeleteLibraryItem, True)
        DrariRia.Globals.ApplyFont(pnlMain, 0, True)
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        ' Remove and Back differ only in which handler call receives oData.
        PanelDataHandler.NextPanel(oData)
    End Sub

    Private Sub btnNext_KeyDown(sender As Object, e As KeyEventArgs) Handles btnNext.KeyDown
        If e.KeyCode = Keys.Enter Then PanelDataHandler.NextPanel(oData)
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        PanelDataHandler.PreviousPanel(oData)
    End Sub

    Private Sub btnBack_KeyDown(sender As Object, e As KeyEventArgs) Handles btnBack.KeyDown
        If e.KeyCode = Keys.Enter Then PanelDataHandler.PreviousPanel(oData)
    End Sub

#End Region

End Class
