''' <summary>
''' Shows one image button for each library insert name that the handler supplies, and lets the user
''' pick one. Picking an insert records it on the profile and moves to the Documents panel. When the
''' form is shown, LoadData gets the data object from PanelDataHandler, rebuilds the button list and
''' wires up click and Enter-key handlers; FormLoaded is called only after that. Every event handler
''' shares oData: a selection adds to it, Back passes it to PreviousPanel, and Closing saves it. The
''' handler has to be supplied through the constructor, because every event uses it.
''' </summary>
Public Class frmAddLibraryInsert
    Public Property PanelDataHandler As IAddLibraryInsertHandler(Of ifAddLibraryInsert)
    ''' <summary>
    ''' Stays Nothing until the Shown event runs LoadData; after that, every handler reads or saves
    ''' this same instance.
    ''' </summary>
    Private oData As ifAddLibraryInsert
    ''' <summary>
    ''' Set again on each pass of the loop, so once LoadData finishes it refers to the last button
    ''' created.
    ''' </summary>
    Dim oImagebutton As DalbeRex.ImageButton
    Public Sub New(ByVal _PanelDataHandler As IAddLibraryInsertHandler(Of ifAddLibraryInsert))
        ' This call is required by the designer.
        InitializeComponent()
        PanelDataHandler = _PanelDataHandler
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub LoadData()
        ' Tab indices start at 201 and go up by one per button, so three inserts get 201, 202 and
        ' 203 in list order.
        Dim ControlTabIndex As Integer = 201
        oData = PanelDataHandler.Load()
        ' Only a count of exactly one gets the singular wording; zero gives "Showing 0 inserts".
        If oData.LibraryList.Count = 1 Then
            pnlLibraryInserts.Text = String.Format("Showing {0} insert", oData.LibraryList.Count)
        Else
            pnlLibraryInserts.Text = String.Format("Showing {0} inserts", oData.LibraryList.Count)
        End If


        If oData.LibraryList.Count > 0 Then
            ' Old buttons are detached from ButtonClicked and KeyPressed before Clear takes them
            ' out of the panel.
            Removehandlers()

            fpAddLibraryInsert.Controls.Clear()
            fpAddLibraryInsert.AutoScrollPosition = New Point(0, 0)
            fpAddLibraryInsert.AutoSize = False
            fpAddLibraryInsert.AutoSizeMode = AutoSizeMode.GrowOnly

            For Each sInsertName As String In oData.LibraryList
                oImagebutton = New DalbeRex.ImageButton
                With oImagebutton
                    ' The insert name is used as the control name suffix, the caption and the ID;
                    ' the click and key handlers receive the ID and add it to the profile.
                    .Name = String.Format("btnImage_{0}", sInsertName)
                    .Text = sInsertName
                    .ID = sInsertName
                    .MaxTextLines = 3
                    .Width = 114
                    .Height = 135
                    .Font = New Font("Verdana", 8)
                    .ForeColor = My.Settings.CorpImagebuttonForeColor
                    .BackgroundImgAlign = ContentAlignment.TopLeft
                    .HoverForeColor = My.Settings.CorpImagebuttonHoverForeColor
                    .HoverBackColor = My.Settings.CorpImagebuttonHoverBackColor
                    .BackColor = My.Settings.CorpImagebuttonBackColor
                    .TextAlign = ContentAlignment.TopLeft
                    .TextPaddingHorizontal = 5
                    ' The text starts 90 pixels down inside the 135-pixel-high button, which
                    ' leaves the top area for the background image placed 8 pixels from the top.
                    .TextPaddingVertical = 90
                    .TabIndex = ControlTabIndex
                    .TabStop = True
                    ControlTabIndex += 1
                    .BackgroundImgHorizontalPadding = 5
                    .BackgroundImgVerticalPadding = 8
                    .BackgroundImg = My.Resources.Insert_small
                    .HoverBackgroundImg = My.Resources.Insert_small
                    .EnableHoverLogic = True

                End With
                AddHandler oImagebutton.MouseClickWithID, AddressOf ButtonClicked

                ' Enable KeyDown Event
                AddHandler oImagebutton.KeyDownWithID, AddressOf KeyPressed
                PanelDataHandler.SetHelpText(oImagebutton, DrariRia.HelpText.PageContent_PrintDriver, "SelectLibraryInsert", "Help")

                ' The font override is applied only when the setting is not blank after trimming.
                If My.MySettings.Default.FontOverrideFont.Trim() <> "" Then
                    DrariRia.Globals.ApplyFont(oImagebutton, 0, False)
                End If

                fpAddLibraryInsert.Controls.Add(oImagebutton)
                ' The count is 1 only right after the first button is added, so focus goes to the
                ' first insert in the list.
                If fpAddLibraryInsert.Controls.Count = 1 Then
                    oImagebutton.Focus()
                End If

            Next

            AssignHelpText()

        Else
            ' The header panel stays, with its Back button; the empty-list label takes the list's place.
            pnlAddLibraryDocumentMain.Visible = False
            AddLibraryInsert_lbl_NoDocuments.Visible = True
        End If
    End Sub

    Private Sub AssignHelpText()
        PanelDataHandler.SetHelpText(btnBack, DrariRia.HelpText.PageContent_PrintDriver, "NavigationDefaultBack", "Help")
    End Sub
    ''' <summary>
    ''' Non-ImageButton controls are skipped, and any exception is swallowed so the remaining
    ''' buttons are still processed.
    ''' </summary>
    Private Sub Removehandlers()
        For Each templateButton In fpAddLibraryInsert.Controls
            Try
                If (TypeOf (templateButton) Is DalbeRex.ImageButton) Then
                    Dim oImagebutton = DirectCast(templateButton, DalbeRex.ImageButton)
                    RemoveHandler oImagebutton.MouseClickWithID, AddressOf ButtonClicked
                    ' Remove KeyDown Event
                    RemoveHandler oImagebutton.KeyDownWithID, AddressOf KeyPressed
                    ' This clears only the local reference; the control stays in the panel until
                    ' LoadData calls Clear.
                    oImagebutton = Nothing
                End If
            Catch
            End Try
        Next
    End Sub

    Private Sub ButtonClicked(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long)
        ' The ID is appended without a duplicate check, so selecting the same insert twice adds it
        ' twice.
        oData.Profile.PrintComanyInsertList.Add(ID)
        PanelDataHandler.SelectPanel(frmNewProfiler.ePanelType.Documents)

    End Sub

    Private Sub KeyPressed(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long)
        ' Enter has the same effect as a click; other keys are ignored.
        If (e.KeyCode = Keys.Enter) Then
            oData.Profile.PrintComanyInsertList.Add(ID)
            PanelDataHandler.SelectPanel(frmNewProfiler.ePanelType.Documents)
        End If
    End Sub

    Private Sub SaveData()
        PanelDataHandler.Save(oData)
    End Sub

    Private Sub frmAddLibraryInsert_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Building the buttons in Shown means the form is already visible when the first button is
        ' asked to take focus.
        LoadData()
        PanelDataHandler.FormLoaded(Me)
    End Sub

    Private Sub frmAddLibraryInsert_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Saves the profile with any inserts added by a selection.
        SaveData()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As System.EventArgs) Handles btnBack.Click
        ' Hands back the current data object without saving it first.
        PanelDataHandler.PreviousPanel(oData)
    End Sub

    Private Sub frmAddLibraryInsert_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Load runs before Shown, so this styling is applied before any buttons exist; LoadData
        ' handles fonts for each new button itself.
        Config.ApplyStyle(pnlLibraryInserts, True)

        DrariRia.Globals.ApplyFont(pnlMain, 0, True)
    End Sub

    Private Sub btnBack_KeyDown(sender As Object, e As KeyEventArgs) Handles btnBack.KeyDown
        ' Enter on Back does the same as clicking it.
        If (e.KeyCode = Keys.Enter) Then
            PanelDataHandler.PreviousPanel(oData)
        End If
    End Sub
End Class
