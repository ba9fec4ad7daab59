''' <summary>
''' Shows the library document names returned by the handler as image buttons, and clicking one or
''' pressing Enter on it adds that document to the profile and moves to the Documents panel. The
''' handler given to the constructor does the loading, saving, help text and panel switching. The
''' form only keeps the loaded data object, which is shared by the buttons, Back and Save. On Load
''' the form styles its panels; on Shown, LoadData builds the buttons and then the handler is told
''' the form is loaded; on Closing the same data object is saved.
''' </summary>
Public Class frmAddLibraryDocument


    Public Property PanelDataHandler As IAddLibraryDocumentHandler(Of ifAddLibraryDocument)

    Public Sub New(ByVal _PanelDataHandler As IAddLibraryDocumentHandler(Of ifAddLibraryDocument))
        ' This call is required by the designer.
        InitializeComponent()

        Me.PanelDataHandler = _PanelDataHandler
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Set only in LoadData, so the click, key, Back and Save handlers expect Shown to have run
    ''' first.
    ''' </summary>
    Dim oData As ifAddLibraryDocument
    ''' <summary>
    ''' Holds only the newest button; each loop pass replaces it.
    ''' </summary>
    Dim oImagebutton As DalbeRex.ImageButton

    Private Sub LoadData()


        ' Get relevant data
        oData = PanelDataHandler.Load()
        ' Stays 0 when LibraryList is Nothing, so a missing list is shown like an empty one.
        Dim lCount As Integer = 0
        ' Buttons get consecutive tab indexes: the first is 201 and the third is 203.
        Dim iTabIndex As Integer = 201

        If oData.LibraryList IsNot Nothing Then
            lCount = oData.LibraryList.Count

        End If


        If lCount = 1 Then
            ' Uses the first two letters of the product enum name, so Posters with one item gives
            ' "Showing 1 Po document". The name must be at least two characters long.
            pnlLibraryDocuments.Text = String.Format("Showing {0} {1} document", lCount, oData.Profile.Product.ToString.Substring(0, 2))
        Else
            pnlLibraryDocuments.Text = String.Format("Showing {0} {1} documents", lCount, oData.Profile.Product.ToString.Substring(0, 2))
        End If


        ' Handlers are removed before Controls.Clear because Removehandlers walks the current
        ' controls. Once the panel is cleared, it would find nothing to unhook.
        If lCount > 0 Then
            'First remove any event handlers that are hooked up
            Removehandlers()
            'Clear the list
            fpAddLibraryDocument.Controls.Clear()
            ' Scrolls back to the top so a rebuilt list does not open part-way down.
            fpAddLibraryDocument.AutoScrollPosition = New Point(0, 0)
            fpAddLibraryDocument.AutoSize = False
            fpAddLibraryDocument.AutoSizeMode = AutoSizeMode.GrowOnly


            For Each oItem As String In oData.LibraryList


                oImagebutton = New DalbeRex.ImageButton

                With oImagebutton
                    ' Both the name and the ID come from the item text. The ID is what
                    ' ButtonClicked and KeyPressed receive.
                    .Name = String.Format("btnImage_{0}", oItem)
                    .Text = oItem
                    ' A fresh Guid is made for each button. The click handlers ignore it and
                    ' create their own.
                    .ItemGuid = Guid.NewGuid
                    .ID = oItem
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
                    .TextPaddingVertical = 90
                    .TabIndex = iTabIndex
                    .TabStop = True


                    iTabIndex += 1

                    'Set default image location
                    Select Case oData.Profile.Product
                        ' Posters get the A3 image with 20 pixels of vertical padding; every other
                        ' product falls to the A4 image with 5.
                        Case DrariRia.clsProfile.eProduct.Posters
                            .BackgroundImgHorizontalPadding = 5
                            .BackgroundImgVerticalPadding = 20
                            .BackgroundImg = My.Resources.Resources.A3Sheet_Small
                            .HoverBackgroundImg = My.Resources.Resources.A3Sheet_Small
                        Case Else
                            .BackgroundImgHorizontalPadding = 5
                            .BackgroundImgVerticalPadding = 5
                            .BackgroundImg = My.Resources.Resources.A4Document_Small
                            .HoverBackgroundImg = My.Resources.Resources.A4Document_Small
                    End Select
                    .EnableHoverLogic = True
                End With

                AddHandler oImagebutton.MouseClickWithID, AddressOf ButtonClicked
                AddHandler oImagebutton.KeyDownWithID, AddressOf KeyPressed

                'now add help text
                PanelDataHandler.SetHelpText(oImagebutton, DrariRia.HelpText.PageContent_PrintDriver, "SelectLibraryDocument", "Help")

                ' The font override is applied only when the setting is not blank after trimming.
                If Not My.MySettings.Default.FontOverrideFont.Trim() = "" Then DrariRia.Globals.ApplyFont(oImagebutton, 0, False)
                fpAddLibraryDocument.Controls.Add(oImagebutton)



                ' The count is 1 only right after the first button is added, so only that button
                ' takes focus.
                If fpAddLibraryDocument.Controls.Count = 1 Then
                    oImagebutton.Focus()
                End If
            Next

            ' Back's help text is set only when at least one document exists.
            AssignHelpText()
        Else
            ' The header panel stays, with its Back button; the empty-list label takes the list's place.
            pnlAddLibraryDocumentMain.Visible = False
            AddLibraryDocument_lbl_NoDocuments.Visible = True
        End If

    End Sub
    Private Sub AssignHelpText()
        'Assign help text
        PanelDataHandler.SetHelpText(btnBack, DrariRia.HelpText.PageContent_PrintDriver, "NavigationDefaultBack", "Help")

    End Sub
    Private Sub ButtonClicked(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long)
        ' Each click adds a new entry with a new Guid, so clicking the same document twice adds it
        ' twice.
        oData.Profile.AddedDocuments.Add(New DrariRia.clsProfile.AddedDocument(ID, "", Guid.NewGuid, DrariRia.clsProfile.eAddedDocumentType.Library, False))
        PanelDataHandler.SelectPanel(frmNewProfiler.ePanelType.Documents)
    End Sub
    Private Sub KeyPressed(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long)
        ' Other keys are ignored; Enter does the same as a mouse click.
        If e.KeyCode = Keys.Enter Then
            oData.Profile.AddedDocuments.Add(New DrariRia.clsProfile.AddedDocument(ID, "", Guid.NewGuid, DrariRia.clsProfile.eAddedDocumentType.Library, False))
            PanelDataHandler.SelectPanel(frmNewProfiler.ePanelType.Documents)
        End If
    End Sub
    Private Sub Removehandlers()
        For Each octrl As Object In fpAddLibraryDocument.Controls
            Try
                ' Only image buttons have these events; other controls in the panel are skipped.
                If TypeOf (octrl) Is DalbeRex.ImageButton Then
                    With CType(octrl, DalbeRex.ImageButton)
                        RemoveHandler .MouseClickWithID, AddressOf ButtonClicked
                        RemoveHandler .KeyDownWithID, AddressOf KeyPressed

                    End With
                End If
            Catch
            End Try

        Next
    End Sub

    Private Sub SaveData()
        ' Saves the same object the buttons added to, so documents chosen here reach the handler
        ' on close.
        PanelDataHandler.Save(oData)
    End Sub

    Private Sub frmAddLibraryDocument_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LoadData()
        PanelDataHandler.FormLoaded(Me)
    End Sub

    Private Sub frmAddLibraryDocument_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        SaveData()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        ' Hands back the loaded data so the previous panel sees any documents added here.
        PanelDataHandler.PreviousPanel(oData)
    End Sub

    Private Sub frmAddLibraryDocument_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Runs on Load, before Shown builds the buttons.
        Config.ApplyStyle(pnlLibraryDocuments, True)
        DrariRia.Globals.ApplyFont(pnlMain, 0, True)

    End Sub

    Private Sub btnBack_KeyDown(sender As Object, e As KeyEventArgs) Handles btnBack.KeyDown
        ' Enter on Back navigates the same way as a click.
        If e.KeyCode = Keys.Enter Then
            PanelDataHandler.PreviousPanel(oData)
        End If
    End Sub
End Class
