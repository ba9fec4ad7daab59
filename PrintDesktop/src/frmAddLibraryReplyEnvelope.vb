''' <summary>
''' A WinForms panel that lets the user pick a reply envelope from a library list supplied by
''' PanelDataHandler. When the form is shown, LoadData fetches the data and counts the entries,
''' leaving out the profile's current envelope. It then fills a flow panel with one image button per
''' other name, or shows an empty-list label instead. Clicking a button, or pressing Enter on it,
''' writes that name into the profile's reply envelope and asks the handler to switch to the
''' Documents panel. The loaded data object is shared by every handler and goes back through
''' PanelDataHandler.Save on closing or PreviousPanel on Back.
''' </summary>
Public Class frmAddLibraryReplyEnvelope

    ''' <summary>
    ''' Supplied by the constructor; it does the loading, saving, help text and panel navigation for
    ''' this form.
    ''' </summary>
    Property PanelDataHandler As IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope)

    ''' <summary>
    ''' Filled by LoadData on Shown; AddReplyEnvelope edits its profile in place, and SaveData and
    ''' PreviousPanel hand the same object back to the handler.
    ''' </summary>
    Private oData As ifAddLibraryReplyEnvelope
    ''' <summary>
    ''' Reused for each newly created button, so after the loop it refers to the last one added.
    ''' </summary>
    Dim oImagebutton As DalbeRex.ImageButton

#Region "LoadData"

    Sub New(ByVal _PanelDataHandler As IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope))
        InitializeComponent()
        PanelDataHandler = _PanelDataHandler
    End Sub

    Private Sub LoadData()
        ' Tab indexes for the buttons start at 201 and rise by one per button added.
        Dim i As Integer = 201
        oData = PanelDataHandler.Load

        Dim intNumberOfItems As Integer = 0
        If Not oData.LibraryList Is Nothing Then
            intNumberOfItems = oData.LibraryList.Count
        End If

        ' The current envelope is in the list but gets no button, so it is taken off the count;
        ' Contains ignores case, matching the ToUpper comparison in the loop. For example, four
        ' names including the current one give "Showing 3 reply envelopes".
        If oData.Profile.ReplyEnvelope IsNot Nothing AndAlso oData.LibraryList IsNot Nothing AndAlso oData.LibraryList.Contains(oData.Profile.ReplyEnvelope.EnvelopeName, StringComparer.OrdinalIgnoreCase) Then
            intNumberOfItems = intNumberOfItems - 1
        End If

        ' Picks the singular wording only for exactly one item; zero and more use the plural.
        If intNumberOfItems = 1 Then
            pnlLibraryReplyEnvelopes.Text = String.Format("Showing {0} reply envelope", intNumberOfItems)
        Else
            pnlLibraryReplyEnvelopes.Text = String.Format("Showing {0} reply envelopes", intNumberOfItems, oData.Profile.Product.ToString.Substring(0, 2))
        End If

        ' With nothing to show, the empty-list label takes the flow panel's place.
        If intNumberOfItems > 0 Then

            'First up remove all handlers...
            Removehandlers()

            'Now remove all children within the flow panel then readd them in one go
            fpAddLibraryReplyEnvelopes.Controls.Clear()
            ' Scrolls back to the top before refilling, so a reload does not keep an old offset.
            fpAddLibraryReplyEnvelopes.AutoScrollPosition = New System.Drawing.Point(0, 0)
            fpAddLibraryReplyEnvelopes.AutoSize = False
            fpAddLibraryReplyEnvelopes.AutoSizeMode = AutoSizeMode.GrowOnly

            'Finally loop through all available docs adding them on as flow children
            For Each sString As String In oData.LibraryList
                ' Names are compared upper-cased, so a name differing from the current envelope
                ' only by case gets no button.
                If oData.Profile.ReplyEnvelope IsNot Nothing AndAlso oData.Profile.ReplyEnvelope.EnvelopeName.ToUpper <> sString.ToUpper Then
                    'Add an image button for each Item within the library.
                    oImagebutton = New DalbeRex.ImageButton
                    With oImagebutton
                        ' ID carries the list entry, and it is what the click and key events pass
                        ' back as the envelope name.
                        .Name = String.Format("btnImage_{0}", sString)
                        .Text = sString        'Make visible the document name
                        .ID = sString          'Make visible the document name
                        .MaxTextLines = 3
                        .Width = 114
                        .Height = 120
                        .Font = New Font("Verdana", 8)
                        .ForeColor = My.MySettings.Default.CorpImagebuttonForeColor
                        .BackgroundImgAlign = ContentAlignment.TopLeft
                        .HoverForeColor = My.MySettings.Default.CorpImagebuttonHoverForeColor
                        .HoverBackColor = My.MySettings.Default.CorpImagebuttonHoverBackColor
                        .BackColor = My.MySettings.Default.CorpImagebuttonBackColor
                        .TextAlign = ContentAlignment.TopLeft
                        .TextPaddingHorizontal = 5
                        .TextPaddingVertical = 75
                        .TabIndex = i
                        .TabStop = True
                        i = i + 1
                        .BackgroundImgHorizontalPadding = 5
                        .BackgroundImgVerticalPadding = 3
                        .BackgroundImg = My.Resources.ReplyEnvelope_Small
                        .HoverBackgroundImg = My.Resources.ReplyEnvelope_Small
                        .EnableHoverLogic = True
                    End With

                    ' These subscriptions are removed by Removehandlers before the next rebuild,
                    ' so a reload does not leave old buttons wired to the handlers.
                    AddHandler oImagebutton.MouseClickWithID, AddressOf ButtonClicked
                    AddHandler oImagebutton.KeyDownWithID, AddressOf KeyPressed

                    PanelDataHandler.SetHelpText(oImagebutton, DrariRia.HelpText.PageContent_PrintDriver, "SelectLibraryReplyEnvelope", "Help")


                    ' The font override is applied only when the setting holds non-blank text.
                    If My.MySettings.Default.FontOverrideFont.Trim <> "" Then
                        DrariRia.Globals.ApplyFont(oImagebutton, 0, False)
                    End If

                    fpAddLibraryReplyEnvelopes.Controls.Add(oImagebutton)

                    ' Add focus to the first object
                    If fpAddLibraryReplyEnvelopes.Controls.Count = 1 Then
                        ' The first button added gets focus, so Enter can select it straight away.
                        oImagebutton.Focus()
                    End If
                End If
            Next
            AssignHelpText()
        Else
            ' With no entries to show, the main panel is hidden and the no-documents label is
            ' shown.
            pnlAddLibraryDocumentMain.Visible = False
            AddLibraryInsert_lbl_NoDocuments.Visible = True
        End If
    End Sub

    Private Sub AssignHelpText()
        PanelDataHandler.SetHelpText(btnBack, DrariRia.HelpText.PageContent_PrintDriver, "NavigationDefaultBack", "Help")
    End Sub

    ''' <summary>
    ''' Any exception for a child is swallowed, so one failing control does not stop the loop.
    ''' </summary>
    Private Sub Removehandlers()
        'We may need to remove old handlers on items that were previously added to the flow panel
        For Each oChild As Object In fpAddLibraryReplyEnvelopes.Controls
            'Check for the relevant type and remove the handlers
            Try
                If TypeOf oChild Is DalbeRex.ImageButton Then
                    With DirectCast(oChild, DalbeRex.ImageButton)
                        RemoveHandler .MouseClickWithID, AddressOf ButtonClicked
                        RemoveHandler .KeyDownWithID, AddressOf KeyPressed
                    End With
                End If
            Catch
                'Object is not of a type with the relevant exception handler!
            End Try
        Next
    End Sub

    ''' <summary>
    ''' A fresh GUID is made on every selection, and Description and FilePath are cleared because
    ''' the envelope is marked as a library item found by name. The handler is then asked to move to
    ''' the Documents panel.
    ''' </summary>
    Private Sub AddReplyEnvelope(Name As String, ID As String, Product As String, ItemGuid As Guid, OrderRef As Long)
        'Name passed over is the document description, ID is the Document Name (i.e filename).
        oData.Profile.ReplyEnvelope.EnvelopeName = ID
        oData.Profile.ReplyEnvelope.EnvelopeGUID = System.Guid.NewGuid
        oData.Profile.ReplyEnvelope.Description = ""
        oData.Profile.ReplyEnvelope.FilePath = ""
        oData.Profile.ReplyEnvelope.IsLibraryItem = True

        PanelDataHandler.SelectPanel(frmNewProfiler.ePanelType.Documents)
    End Sub

    Private Sub ButtonClicked(e As System.Windows.Forms.MouseEventArgs, Name As String, ID As String, Product As String, ItemGuid As Guid, OrderRef As Long)
        AddReplyEnvelope(Name, ID, Product, ItemGuid, OrderRef)
    End Sub

    Private Sub KeyPressed(e As System.Windows.Forms.KeyEventArgs, Name As String, ID As String, Product As String, ItemGuid As Guid, OrderRef As Long)
        ' Only Enter selects; other keys are ignored.
        If e.KeyCode = Keys.Enter Then
            AddReplyEnvelope(Name, ID, Product, ItemGuid, OrderRef)
        End If
    End Sub

    Private Sub SaveData()
        ' Hands back the same object that AddReplyEnvelope changed.
        PanelDataHandler.Save(oData)

    End Sub

#End Region

#Region "Form Control"

    Private Sub frmAddLibraryReplyEnvelope_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' The buttons are built before FormLoaded tells the handler the form is ready.
        LoadData()
        PanelDataHandler.FormLoaded(Me)
    End Sub

    Private Sub frmAddLibraryReplyEnvelope_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Saves on every close, whichever way the form is closed.
        SaveData()
    End Sub

#End Region

#Region "Control Generators"

    'We need this back to head back to the New Profiler
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Returns to the previous panel with the current data.
        PanelDataHandler.PreviousPanel(oData)
    End Sub

    Private Sub frmAddLibraryReplyEnvelope_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Load runs before Shown, so style and font are set before LoadData adds the buttons.
        Config.ApplyStyle(pnlLibraryReplyEnvelopes, True)

        'Need to make sure we keep up with any changes to the config.
        DrariRia.Globals.ApplyFont(pnlMain, 0, True)
    End Sub

#End Region

#Region "Keyboard handlers"

    Private Sub btnBack_KeyDown(sender As Object, e As KeyEventArgs) Handles btnBack.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on Back acts the same as clicking it.
            PanelDataHandler.PreviousPanel(oData)
        End If
    End Sub

#End Region

End Class
