' Rebuilds the list of entries on every Shown from the handler's data. The printed PDF comes
' first, then added documents, inserts, the reply envelope and the closed-face envelope. Each
' entry is a panel holding a tile and up to two buttons. Edit stores the chosen document in oData
' and opens the edit panel. Remove opens the delete panel with the item's kind and name. Next goes
' on only after the handler's ValidateChange accepts the data, and Closing saves whatever oData
' holds.
Imports DrariRia

''' <summary>
''' The Documents panel: the mailing's documents (the printed PDF, added documents, inserts, reply
''' envelope and outer envelope), each with Edit and/or Remove, and Add document. Back goes to the
''' mailing options, Next on to the addresses.
''' </summary>
Public Class frmDocuments

    Public Property PanelDataHandler As IDocumentsHandler(Of ifDocuments)
    ''' <summary>
    ''' Filled by LoadData and replaced by the accepted copy in MoveNext. Closing saves this object.
    ''' </summary>
    Private oData As ifDocuments

    Public Sub New(ByVal _PanelDataHandler As IDocumentsHandler(Of ifDocuments))
        ' This call is required by the designer.
        InitializeComponent()
        PanelDataHandler = _PanelDataHandler
    End Sub

#Region "LoadData"

    Private Sub LoadData()
        oData = PanelDataHandler.Load()
        ' Must run before Clear, because it walks the entries still in the panel to unhook their
        ' handlers.
        Removehandlers()
        fpDocuments.Controls.Clear()
        ' A rebuilt list starts scrolled back to the top.
        fpDocuments.AutoScrollPosition = New Point(0, 0)

        Dim oDocumentImage As Image = If(oData.Profile.Product = clsProfile.eProduct.Posters, My.Resources.A3Sheet_Small, My.Resources.A4Document_Small)
        If oData.DefaultDocument IsNot Nothing Then
            ' Passing Nothing for the removal gives the printed PDF an Edit button but no Remove,
            ' so it cannot be taken out of the mailing here.
            AddItem(oData.DefaultDocument.ID & " (printed)", oDocumentImage, oData.DefaultDocument, Nothing)
        End If
        For Each oDocument As clsProfile.AddedDocument In oData.Profile.AddedDocuments
            ' Added documents get both Edit and Remove, keyed by their ID.
            AddItem(oDocument.ID & If(oDocument.IsUploaded, " (uploaded)", ""), oDocumentImage, oDocument, New KeyValuePair(Of clsProfile.eLibraryItemType, String)(clsProfile.eLibraryItemType.Document, oDocument.ID))
        Next
        For Each sInsert As String In oData.Profile.PrintComanyInsertList
            ' Inserts and envelopes pass no document, so their tiles have no click handler and
            ' only a Remove button.
            AddItem(sInsert, My.Resources.Insert_small, Nothing, New KeyValuePair(Of clsProfile.eLibraryItemType, String)(clsProfile.eLibraryItemType.Insert, sInsert))
        Next
        If oData.Profile.ReplyEnvelope.EnvelopeName <> "" Then
            AddItem(oData.Profile.ReplyEnvelope.EnvelopeName, My.Resources.ReplyEnvelope_Small, Nothing, New KeyValuePair(Of clsProfile.eLibraryItemType, String)(clsProfile.eLibraryItemType.ReplyEnvelope, oData.Profile.ReplyEnvelope.EnvelopeName))
        End If
        ' The outer envelope is listed only for a closed-face envelope that has one chosen.
        If oData.Profile.OuterEnvelope = clsProfile.eOuterEnvelopes.ClosedFaceEnvelope AndAlso oData.Profile.CFE IsNot Nothing Then
            AddItem(oData.Profile.CFE.EnvelopeName, My.Resources.OuterEnvelope_Small, Nothing, New KeyValuePair(Of clsProfile.eLibraryItemType, String)(clsProfile.eLibraryItemType.OuterEnvelope, oData.Profile.CFE.EnvelopeName))
        End If

        ' Only exactly one takes the singular.
        pnlDocuments.Text = String.Format(If(fpDocuments.Controls.Count = 1, "Showing {0} document", "Showing {0} documents"), fpDocuments.Controls.Count)
        PanelDataHandler.UpdateDocumentButtonText(oData)
        btnAddDocument.Focus()
        AssignHelpText()
    End Sub

    ''' <summary>
    ''' One entry of the list: its tile, with Edit for a document (oDocument) and Remove for an item
    ''' the user added (oRemove: its kind and name).
    ''' </summary>
    Private Sub AddItem(sText As String, oImage As Image, oDocument As clsProfile.AddedDocument, oRemove As KeyValuePair(Of clsProfile.eLibraryItemType, String)?)
        ' Each entry reserves three tab indices, for the tile, Edit and Remove. The third entry
        ' (Count = 2) gets 207, 208 and 209, and Remove keeps 209 even when there is no Edit.
        Dim iTabIndex As Integer = 201 + fpDocuments.Controls.Count * 3
        Dim oItem As New Panel With {.Size = New Size(118, 154), .Margin = New Padding(3), .BackColor = Color.White}
        ' The text serves as both the tile's ID and its caption.
        Dim oTile As DalbeRex.ImageButton = frmAddDocument.NewTile(sText, sText, oImage, iTabIndex)
        oTile.Location = New Point(2, 0)
        ' Shortened from 135 so the buttons at y = 126 fit in the 154-high entry panel.
        oTile.Height = 124
        If oDocument IsNot Nothing Then
            oTile.ItemGuid = oDocument.DocumentGUID
            AddHandler oTile.MouseClickWithID, AddressOf TileClicked
            AddHandler oTile.KeyDownWithID, AddressOf TileKeyPressed
        End If
        PanelDataHandler.SetHelpText(oTile, DrariRia.HelpText.PageContent_PrintDriver, "DocumentsItem", "Help")
        oItem.Controls.Add(oTile)
        If oDocument IsNot Nothing Then oItem.Controls.Add(NewItemButton("btnEdit", "Edit", 2, iTabIndex + 1, oDocument, AddressOf EditClicked))
        ' Without Edit, Remove takes the left slot at x = 2; otherwise it sits at x = 61, beside
        ' Edit, which spans x = 2 to 57.
        If oRemove.HasValue Then oItem.Controls.Add(NewItemButton("btnRemove", "Remove", If(oDocument Is Nothing, 2, 61), iTabIndex + 2, oRemove.Value, AddressOf RemoveClicked))
        fpDocuments.Controls.Add(oItem)
    End Sub

    Private Function NewItemButton(sName As String, sText As String, iLeft As Integer, iTabIndex As Integer, oTag As Object, oClick As EventHandler) As DalbeRex.HoverButton
        ' The Tag holds either the AddedDocument or the kind-and-name pair. The click handlers and
        ' ItemButtonKeyDown read it back to choose the action.
        Dim oButton As New DalbeRex.HoverButton With {.Name = sName, .Text = sText, .Tag = oTag, .Location = New Point(iLeft, 126), .Size = New Size(55, 24),
            .Font = New Font("Verdana", 7.5!), .TabIndex = iTabIndex, .ForeColor = Color.White, .BackColor = My.MySettings.Default.CorpPanelHeaderColor,
            .BorderColor = My.MySettings.Default.CorpPanelHeaderColor, .BorderWidth = 1}
        AddHandler oButton.Click, oClick
        AddHandler oButton.KeyDown, AddressOf ItemButtonKeyDown
        PanelDataHandler.SetHelpText(oButton, DrariRia.HelpText.PageContent_PrintDriver, "DocumentsItem", "Help")
        Return oButton
    End Function

    Private Sub AssignHelpText()
        PanelDataHandler.SetHelpText(btnAddDocument, DrariRia.HelpText.PageContent_PrintDriver, "DocumentsAdd", "Help")
        PanelDataHandler.SetHelpText(btnBack, DrariRia.HelpText.PageContent_PrintDriver, "DocumentsBack", "Help")
        PanelDataHandler.SetHelpText(btnNext, DrariRia.HelpText.PageContent_PrintDriver, "DocumentsNext", "Help")
    End Sub

    ''' <summary>
    ''' The entries' buttons and tiles are dropped on every reload; their handlers go with them.
    ''' </summary>
    Private Sub Removehandlers()
        ' Both Click handlers are removed from every button, since a button carries only one of
        ' them.
        For Each oItem As Control In fpDocuments.Controls
            For Each oTile As DalbeRex.ImageButton In oItem.Controls.OfType(Of DalbeRex.ImageButton)()
                RemoveHandler oTile.MouseClickWithID, AddressOf TileClicked
                RemoveHandler oTile.KeyDownWithID, AddressOf TileKeyPressed
            Next
            For Each oButton As DalbeRex.HoverButton In oItem.Controls.OfType(Of DalbeRex.HoverButton)()
                RemoveHandler oButton.Click, AddressOf EditClicked
                RemoveHandler oButton.Click, AddressOf RemoveClicked
                RemoveHandler oButton.KeyDown, AddressOf ItemButtonKeyDown
            Next
        Next
    End Sub

    ''' <summary>
    ''' Opens the edit panel on the document: it travels to the handler with the Save on closing.
    ''' </summary>
    Friend Sub EditDocument(oDocument As clsProfile.AddedDocument)
        ' The edit panel finds the document through oData.SelectedDocument, so this must be set
        ' before the panel is selected.
        oData.SelectedDocument = oDocument
        PanelDataHandler.SelectPanel(frmNewProfiler.ePanelType.EditDocument)
    End Sub

    Friend Sub RemoveItem(LibraryItemType As clsProfile.eLibraryItemType, LibraryItemName As String)
        PanelDataHandler.SelectDeletePanel(LibraryItemType, LibraryItemName)
    End Sub

    Private Sub EditClicked(sender As Object, e As EventArgs)
        EditDocument(CType(CType(sender, Control).Tag, clsProfile.AddedDocument))
    End Sub

    Private Sub RemoveClicked(sender As Object, e As EventArgs)
        ' Unboxes the pair stored by AddItem for a Remove button.
        Dim oRemove = CType(CType(sender, Control).Tag, KeyValuePair(Of clsProfile.eLibraryItemType, String))
        RemoveItem(oRemove.Key, oRemove.Value)
    End Sub

    Private Sub ItemButtonKeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' The Tag's type tells Edit from Remove, because both buttons share this key handler.
        If TypeOf CType(sender, Control).Tag Is clsProfile.AddedDocument Then EditClicked(sender, e) Else RemoveClicked(sender, e)
    End Sub

    Private Sub TileClicked(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long)
        ' The tile carries its document's GUID: the printed PDF's or an added document's.
        If oData.DefaultDocument IsNot Nothing AndAlso oData.DefaultDocument.DocumentGUID = ItemGuid Then
            EditDocument(oData.DefaultDocument)
        Else
            EditDocument(oData.Profile.AddedDocuments.First(Function(d) d.DocumentGUID = ItemGuid))
        End If
    End Sub

    Private Sub TileKeyPressed(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long)
        ' TileClicked never reads its mouse arguments, so Nothing is passed for them.
        If e.KeyCode = Keys.Enter Then TileClicked(Nothing, Name, ID, Product, ItemGuid, OrderRef)
    End Sub

    Private Sub SaveData()
        PanelDataHandler.Save(oData)
    End Sub

    ''' <summary>
    ''' Next is allowed once the handler accepts the documents.
    ''' </summary>
    Private Sub MoveNext()
        Dim oChecked As ifDocuments = PanelDataHandler.ValidateChange(oData)
        ' A Nothing result means the handler refused the change. The panel stays open and oData is
        ' kept unchanged.
        If oChecked Is Nothing Then Exit Sub
        ' The accepted copy replaces oData, so Closing saves that copy.
        oData = oChecked
        PanelDataHandler.NextPanel(oData)
    End Sub

#End Region

#Region "Form Control"

    Private Sub frmDocuments_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LoadData()
        PanelDataHandler.FormLoaded(Me)
    End Sub

    ''' <summary>
    ''' Saved on every close; it stays Nothing if the form closes before it was shown.
    ''' </summary>
    Private Sub frmDocuments_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If oData IsNot Nothing Then SaveData()
    End Sub

    Private Sub frmDocuments_Load(sender As Object, e As EventArgs) Handles Me.Load
        Config.ApplyStyle(pnlDocuments, True)
        DrariRia.Globals.ApplyFont(pnlMain, 0, True)
    End Sub

    Private Sub btnAddDocument_Click(sender As Object, e As EventArgs) Handles btnAddDocument.Click
        ' Selecting the AddDocument panel leads to its tiles, where items are chosen.
        PanelDataHandler.SelectPanel(frmNewProfiler.ePanelType.AddDocument)
    End Sub

    Private Sub btnAddDocument_KeyDown(sender As Object, e As KeyEventArgs) Handles btnAddDocument.KeyDown
        If e.KeyCode = Keys.Enter Then PanelDataHandler.SelectPanel(frmNewProfiler.ePanelType.AddDocument)
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        PanelDataHandler.PreviousPanel(oData)
    End Sub

    Private Sub btnBack_KeyDown(sender As Object, e As KeyEventArgs) Handles btnBack.KeyDown
        If e.KeyCode = Keys.Enter Then PanelDataHandler.PreviousPanel(oData)
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        ' Click and Enter both go through the same validation.
        MoveNext()
    End Sub

    Private Sub btnNext_KeyDown(sender As Object, e As KeyEventArgs) Handles btnNext.KeyDown
        If e.KeyCode = Keys.Enter Then MoveNext()
    End Sub

#End Region

End Class
