' Builds the tiles of the Add document panel and sends the chosen tile on to the next panel
' through PanelDataHandler. On Shown, LoadData fetches the panel data, unhooks and clears any
' earlier tiles, and adds one ImageButton tile for each kind of item offered. Each tile's click
' and Enter key reach AddItem with the tile's ID. For library items, AddItem passes a list of
' names to the panel it selects; the shared helpers read those names under each list's lock.
' frmEditDocument also reads BackgroundNames from here.
Imports DrariRia

''' <summary>
''' The Add document panel: what to add to the mailing. The library document, insert and reply
''' envelope tiles open their library panel with the names read from the service; the outer envelope
''' tile opens the closed-face envelopes; the upload tile lets the user pick a PDF of their own.
''' </summary>
Public Class frmAddDocument

    Public Property PanelDataHandler As IAddDocumentHandler(Of ifAddDocument)
    ''' <summary>
    ''' Set by LoadData from the handler's Load and handed back unchanged when the user goes Back.
    ''' </summary>
    Private oData As ifAddDocument

    ''' <summary>
    ''' NewTile stores these as tile IDs, the tile events pass them back, and AddItem matches on
    ''' them, so a new kind of item needs a constant, an AddTile call and a Case.
    ''' </summary>
    Private Const TileLibraryDocument As String = "LibraryDocument"
    Private Const TileInsert As String = "Insert"
    Private Const TileReplyEnvelope As String = "ReplyEnvelope"
    Private Const TileOuterEnvelope As String = "OuterEnvelope"
    Private Const TileUpload As String = "Upload"

    Public Sub New(ByVal _PanelDataHandler As IAddDocumentHandler(Of ifAddDocument))
        ' This call is required by the designer.
        InitializeComponent()
        PanelDataHandler = _PanelDataHandler
    End Sub

#Region "Library lists"

    ''' <summary>
    ''' The names in one of DrariRia's library lists, read under that list's lock, so a refresh still
    ''' running is waited for.
    ''' </summary>
    Private Shared Function LibraryNames(oList As ArrayList, oLock As Action(Of String), oUnlock As Action(Of String), oName As Func(Of Object, String)) As List(Of String)
        oLock("frmAddDocument.LibraryNames")
        Try
            ' ToList reads every name while the lock is held; the lazy Select alone would read the
            ' ArrayList after the unlock. A CType failure on an element of the wrong type still
            ' unlocks through Finally.
            Return oList.Cast(Of Object).Select(oName).ToList()
        Finally
            oUnlock("frmAddDocument.LibraryNames")
        End Try
    End Function

    Friend Shared Function DocumentNames() As List(Of String)
        Return LibraryNames(DrariRia.Globals.Documents, AddressOf LockDocuments, AddressOf UnlockDocuments, Function(o) CType(o, Document).DocumentName)
    End Function

    Friend Shared Function InsertNames() As List(Of String)
        Return LibraryNames(DrariRia.Globals.Inserts, AddressOf LockInserts, AddressOf UnlockInserts, Function(o) CType(o, Insert).InsertName)
    End Function

    Friend Shared Function ReplyEnvelopeNames() As List(Of String)
        Return LibraryNames(DrariRia.Globals.ReplyEnvelopes, AddressOf LockReplyEnvelopes, AddressOf UnlockReplyEnvelopes, Function(o) CType(o, ReplyEnvelope).ReplyEnvelopeName)
    End Function

    Friend Shared Function BackgroundNames() As List(Of String)
        ' No tile offers backgrounds; this list serves frmEditDocument's background choice.
        Return LibraryNames(DrariRia.Globals.Backgrounds, AddressOf LockBackgrounds, AddressOf UnlockBackgrounds, Function(o) CType(o, Background).BackgroundName)
    End Function

#End Region

#Region "LoadData"

    ''' <summary>
    ''' A tile as the library panels draw theirs: the image above its caption, ID passed back by the
    ''' click and key events.
    ''' </summary>
    Friend Shared Function NewTile(sID As String, sText As String, oImage As Image, iTabIndex As Integer) As DalbeRex.ImageButton
        Dim oTile As New DalbeRex.ImageButton
        With oTile
            ' For example, the ID "Insert" gives the name "btnImage_Insert".
            .Name = String.Format("btnImage_{0}", sID)
            .Text = sText
            .ID = sID
            .MaxTextLines = 3
            .Width = 114
            .Height = 135
            .Font = New Font("Verdana", 8)
            .ForeColor = My.MySettings.Default.CorpImagebuttonForeColor
            .BackgroundImgAlign = ContentAlignment.TopLeft
            .HoverForeColor = My.MySettings.Default.CorpImagebuttonHoverForeColor
            .HoverBackColor = My.MySettings.Default.CorpImagebuttonHoverBackColor
            .BackColor = My.MySettings.Default.CorpImagebuttonBackColor
            .TextAlign = ContentAlignment.TopLeft
            .TextPaddingHorizontal = 5
            ' The caption starts 90 pixels down, below the image, leaving 45 of the tile's 135
            ' pixels for up to three lines of text.
            .TextPaddingVertical = 90
            .TabIndex = iTabIndex
            .TabStop = True
            .BackgroundImgHorizontalPadding = 5
            .BackgroundImgVerticalPadding = 5
            .BackgroundImg = oImage
            ' The hover image is the same as the normal one, so hovering changes only the colours.
            .HoverBackgroundImg = oImage
            .EnableHoverLogic = True
        End With
        ' ApplyFont runs only when the font override setting holds more than blanks; otherwise the
        ' Verdana 8 set above stands.
        If My.MySettings.Default.FontOverrideFont.Trim() <> "" Then DrariRia.Globals.ApplyFont(oTile, 0, False)
        Return oTile
    End Function

    Private Sub LoadData()
        oData = PanelDataHandler.Load()
        ' Controls.Clear drops the old tiles but does not remove their event handlers, so the
        ' handlers are taken off first.
        Removehandlers()
        fpAddDocument.Controls.Clear()

        ' In maintenance the library cannot be read, so only the upload is offered.
        Dim bMaintenance As Boolean = DrariRia.Globals.MaintenanceMode
        AddDocument_lbl_Maintenance.Visible = bMaintenance
        If Not bMaintenance Then
            ' Posters products show the A3 sheet image on the library document tile; every other
            ' product shows the A4 image.
            AddTile(TileLibraryDocument, "Library document", If(oData.Profile.Product = clsProfile.eProduct.Posters, My.Resources.A3Sheet_Small, My.Resources.A4Document_Small))
            AddTile(TileInsert, "Insert", My.Resources.Insert_small)
            AddTile(TileReplyEnvelope, "Reply envelope", My.Resources.ReplyEnvelope_Small)
            ' Closed-face envelopes are offered only when the service lists some.
            If oData.CustomEnvelopeList IsNot Nothing AndAlso oData.CustomEnvelopeList.Envelopes.Count > 0 Then
                AddTile(TileOuterEnvelope, "Outer envelope", My.Resources.OuterEnvelope_Small)
            End If
        End If
        ' The upload tile is always added, so fpAddDocument is never empty when Controls(0) is
        ' focused below. In maintenance mode it is the only tile.
        AddTile(TileUpload, "Upload a PDF", My.Resources.A4Document_Small)

        fpAddDocument.Controls(0).Focus()
        AssignHelpText()
        PanelDataHandler.SetInitialHelpText(DrariRia.HelpText.PageContent_PrintDriver, "AddDocumentType", "Help")
        If bMaintenance Then PanelDataHandler.SetMaintenanceMode("AddDocument")
    End Sub

    Private Sub AddTile(sID As String, sText As String, oImage As Image)
        ' The tab index counts on from 201 in the order the tiles are added. For example, the
        ' insert tile is second and gets 202; in maintenance mode the upload tile is first and
        ' gets 201.
        Dim oTile As DalbeRex.ImageButton = NewTile(sID, sText, oImage, 201 + fpAddDocument.Controls.Count)
        AddHandler oTile.MouseClickWithID, AddressOf ButtonClicked
        AddHandler oTile.KeyDownWithID, AddressOf KeyPressed
        PanelDataHandler.SetHelpText(oTile, DrariRia.HelpText.PageContent_PrintDriver, "AddDocumentType", "Help")
        fpAddDocument.Controls.Add(oTile)
    End Sub

    Private Sub AssignHelpText()
        PanelDataHandler.SetHelpText(btnBack, DrariRia.HelpText.PageContent_PrintDriver, "NavigationDefaultBack", "Help")
    End Sub

    Private Sub Removehandlers()
        For Each oTile As DalbeRex.ImageButton In fpAddDocument.Controls.OfType(Of DalbeRex.ImageButton)()
            RemoveHandler oTile.MouseClickWithID, AddressOf ButtonClicked
            RemoveHandler oTile.KeyDownWithID, AddressOf KeyPressed
        Next
    End Sub

    ''' <summary>
    ''' Opens the panel for the chosen kind of item.
    ''' </summary>
    Friend Sub AddItem(ID As String)
        Select Case ID
            Case TileLibraryDocument
                ' The names are read when the choice is made, not when the panel loaded.
                PanelDataHandler.SelectPanelWithList(frmNewProfiler.ePanelType.AddLibraryDocument, DocumentNames())
            Case TileInsert
                PanelDataHandler.SelectPanelWithList(frmNewProfiler.ePanelType.AddLibraryInsert, InsertNames())
            Case TileReplyEnvelope
                PanelDataHandler.SelectPanelWithList(frmNewProfiler.ePanelType.AddLibraryReplyEnvelope, ReplyEnvelopeNames())
            Case TileOuterEnvelope
                ' The outer envelope and upload panels are opened without a list of names.
                PanelDataHandler.SelectPanel(frmNewProfiler.ePanelType.AddLibraryOuterEnvelope)
            Case TileUpload
                PanelDataHandler.SelectPanel(frmNewProfiler.ePanelType.UploadDocument)
        End Select
    End Sub

    Private Sub ButtonClicked(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long)
        AddItem(ID)
    End Sub

    Private Sub KeyPressed(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long)
        ' Only the Enter key chooses the tile; other keys are ignored.
        If e.KeyCode = Keys.Enter Then AddItem(ID)
    End Sub

#End Region

#Region "Form Control"

    ''' <summary>
    ''' Tiles are built on Shown, so the first one can take the focus.
    ''' </summary>
    Private Sub frmAddDocument_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LoadData()
        PanelDataHandler.FormLoaded(Me)
    End Sub

    Private Sub frmAddDocument_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Load runs before Shown builds the tiles, so ApplyStyle styles only the designer's
        ' controls. The tiles take their colours from the settings in NewTile instead.
        Config.ApplyStyle(pnlAddDocument, True)
        DrariRia.Globals.ApplyFont(pnlMain, 0, True)
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        ' oData is the data LoadData fetched; this panel changes nothing in it before handing it
        ' back.
        PanelDataHandler.PreviousPanel(oData)
    End Sub

    Private Sub btnBack_KeyDown(sender As Object, e As KeyEventArgs) Handles btnBack.KeyDown
        If e.KeyCode = Keys.Enter Then PanelDataHandler.PreviousPanel(oData)
    End Sub

#End Region

End Class
