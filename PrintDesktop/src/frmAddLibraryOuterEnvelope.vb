' Shows the library's outer envelopes as image buttons so the user can pick one as the profile's
' closed-face envelope. When the form is shown, LoadData gets the data object from the handler and
' fills the flow panel with one button per envelope, skipping the profile's current one. It also
' writes the count into the header. Clicking a button, or pressing Enter on it, stores that
' envelope on the profile and asks the handler to switch to the Documents panel. The loaded data
' object is shared with the Back and Closing handlers, which hand it back to the handler, so
' LoadData must run before them.
Imports System.ComponentModel
Imports DrariRia.Globals
Imports DrariRia

Partial Public Class frmAddLibraryOuterEnvelope

#Region " Properties "

    ''' <summary>
    ''' Supplied through the constructor; every load, save, help-text and navigation call on this
    ''' form goes through it.
    ''' </summary>
    Public Property PanelDataHandler() As IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope)

#End Region

#Region " Declarations "

    ''' <summary>
    ''' Filled by LoadData; the button handlers change its profile in place, and Back and Closing
    ''' pass it back.
    ''' </summary>
    Private oData As ifAddLibraryOuterEnvelope
    ''' <summary>
    ''' Holds only the most recently built button; each pass of the loop replaces it.
    ''' </summary>
    Private oImagebutton As DalbeRex.ImageButton

#End Region

#Region " Subs and Functions "

    Public Sub New(ByVal _PanelDataHandler As IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope))

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.PanelDataHandler = _PanelDataHandler

    End Sub

    Private Sub LoadData()

        ' Buttons get tab indexes 201, 202 and so on in list order, so Tab follows the order of
        ' the envelopes.
        Const StartingTabIndex As Integer = 201
        Dim CurrentTabIndex As Integer = StartingTabIndex
        oData = PanelDataHandler.Load

        ' The count stays 0 when the envelope list is Nothing, which sends the form to the
        ' no-envelopes branch.
        Dim EnvelopeCount As Integer = 0
        If Not oData.ClosedFaceEnvelopes.Envelopes Is Nothing Then
            EnvelopeCount = oData.ClosedFaceEnvelopes.Envelopes.Count
        End If
        ' Leaves out the envelope already on the profile, the same one the loop skips. For
        ' example, 5 library envelopes where one is the profile's current one give "Showing 4
        ' outer envelopes".
        If Not oData.Profile.CFE Is Nothing AndAlso oData.Profile.CFE.EnvelopeGUID <> Guid.Empty AndAlso oData.ClosedFaceEnvelopes.EnvelopeExists(oData.Profile.CFE.EnvelopeName) = True Then
            EnvelopeCount -= 1
        End If
        ' Only a count of exactly 1 uses the singular wording; 0 and higher counts use the plural.
        If EnvelopeCount = 1 Then
            Me.pnlLibraryOuterEnvelopes.Text = String.Format("Showing {0} outer envelope", EnvelopeCount)
        Else
            Me.pnlLibraryOuterEnvelopes.Text = String.Format("Showing {0} outer envelopes", EnvelopeCount, oData.Profile.Product.ToString.Substring(0, 2))
        End If

        If EnvelopeCount > 0 Then

            ' Handlers are detached before the buttons are cleared, so old buttons from an earlier
            ' load stay unsubscribed.
            Me.Removehandlers()
            Me.fpAddLibraryOuterEnvelopes.Controls.Clear()
            ' Sets the list back to the top, with no auto-size, before the new buttons are added.
            fpAddLibraryOuterEnvelopes.AutoScrollPosition = New System.Drawing.Point(0, 0)
            fpAddLibraryOuterEnvelopes.AutoSize = False
            fpAddLibraryOuterEnvelopes.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly

            For Each oLibraryOuterEnvelope As DrariRia.clsProfile.OuterEnvelopeSettings In oData.ClosedFaceEnvelopes.Envelopes

                'if closed face envelope exists and it is the same as the library file then don't add to list
                'it will already be shown on Documents page
                If Not oData.Profile.CFE Is Nothing AndAlso oData.Profile.CFE.EnvelopeGUID <> Guid.Empty Then
                    ' Both names are upper-cased, so the skip ignores case.
                    If oData.Profile.CFE.EnvelopeName.ToUpper = oLibraryOuterEnvelope.EnvelopeName.ToUpper() Then
                        Continue For
                    End If
                End If

                oImagebutton = New DalbeRex.ImageButton
                With oImagebutton
                    ' The envelope name becomes both the control name and the ID; the click and
                    ' key handlers use the ID to look the envelope up again.
                    .Name = String.Format("btnImage_{0}", oLibraryOuterEnvelope.EnvelopeName)
                    .Text = oLibraryOuterEnvelope.EnvelopeName
                    .ID = oLibraryOuterEnvelope.EnvelopeName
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
                    .TabIndex = CurrentTabIndex
                    .TabStop = True
                    CurrentTabIndex += 1
                    .BackgroundImgHorizontalPadding = 5
                    .BackgroundImgVerticalPadding = 15
                    .BackgroundImg = My.Resources.OuterEnvelope_Small
                    .HoverBackgroundImg = My.Resources.OuterEnvelope_Small
                    .EnableHoverLogic = True
                End With
                AddHandler oImagebutton.MouseClickWithID, AddressOf Me.ButtonClicked
                AddHandler oImagebutton.KeyDownWithID, AddressOf Me.KeyPressed
                PanelDataHandler.SetHelpText(oImagebutton, HelpText.PageContent_PrintDriver,
                                             "SelectLibraryOuterEnvelope", "Help")

                ' The override is applied only when the font-override setting is not blank.
                If My.MySettings.Default.FontOverrideFont.Trim() <> "" Then
                    DrariRia.Globals.ApplyFont(oImagebutton, 0, False)
                End If
                fpAddLibraryOuterEnvelopes.Controls.Add(oImagebutton)

                ' The first button added takes focus, so a keyboard user can press Enter on it
                ' right away.
                If Me.fpAddLibraryOuterEnvelopes.Controls.Count = 1 Then
                    oImagebutton.Focus()
                End If
            Next

            AssignHelpText()

        Else
            ' With nothing to show, the header panel stays, with its Back button; the no-envelopes
            ' label takes the list's place.
            pnlAddLibraryDocumentMain.Visible = False
            AddLibraryInsert_lbl_NoDocuments.Visible = True
        End If

    End Sub

    Private Sub AssignHelpText()
        PanelDataHandler.SetHelpText(btnBack, HelpText.PageContent_PrintDriver,
                                     "NavigationDefaultBack", "Help")
    End Sub

    Private Sub Removehandlers()

        'Remove the handlers
        For Each _btn As Object In fpAddLibraryOuterEnvelopes.Controls
            ' A failure on any control is swallowed by the empty Catch, and the loop goes on to
            ' the next control.
            Try
                If TypeOf _btn Is DalbeRex.ImageButton Then
                    Dim oBtn As DalbeRex.ImageButton = CType(_btn, DalbeRex.ImageButton)
                    RemoveHandler oBtn.MouseClickWithID, AddressOf Me.ButtonClicked
                    RemoveHandler oBtn.KeyDownWithID, AddressOf Me.KeyPressed
                    oBtn = Nothing
                End If
            Catch
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Only the ID, which is the envelope name, is used. It sets the profile's closed-face envelope
    ''' and outer-envelope mode, then moves to the Documents panel.
    ''' </summary>
    Private Sub ButtonClicked(e As System.Windows.Forms.MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long)
        oData.Profile.CFE = oData.ClosedFaceEnvelopes.GetEnvelopeFromName(ID)
        oData.Profile.OuterEnvelope = clsProfile.eOuterEnvelopes.ClosedFaceEnvelope
        PanelDataHandler.SelectPanel(frmNewProfiler.ePanelType.Documents)
    End Sub

    ''' <summary>
    ''' Does the same as a click, but only for the Enter key; every other key is ignored.
    ''' </summary>
    Private Sub KeyPressed(e As System.Windows.Forms.KeyEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long)
        If e.KeyCode = Keys.Enter Then
            oData.Profile.CFE = oData.ClosedFaceEnvelopes.GetEnvelopeFromName(ID)
            oData.Profile.OuterEnvelope = clsProfile.eOuterEnvelopes.ClosedFaceEnvelope
            PanelDataHandler.SelectPanel(frmNewProfiler.ePanelType.Documents)
        End If
    End Sub

    ''' <summary>
    ''' Returns the data object to the handler, including any selection made on this form.
    ''' </summary>
    Private Sub SaveData()
        PanelDataHandler.Save(oData)
    End Sub

#End Region

#Region " Event Procedures "

    ''' <summary>
    ''' The buttons are built here, after Load has styled the header, and FormLoaded is told only
    ''' once the list exists.
    ''' </summary>
    Private Sub frmAddLibraryOuterEnvelope_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.LoadData()
        PanelDataHandler.FormLoaded(Me)
    End Sub

    ''' <summary>
    ''' Saves on every close, whether the user made a selection or not.
    ''' </summary>
    Private Sub frmAddLibraryOuterEnvelope_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Me.SaveData()
    End Sub

    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click
        PanelDataHandler.PreviousPanel(oData)
    End Sub

    ''' <summary>
    ''' Styles and fonts the header panel; the buttons, added later, get the override font one by
    ''' one in LoadData.
    ''' </summary>
    Private Sub frmAddLibraryOuterEnvelope_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Config.ApplyStyle(pnlLibraryOuterEnvelopes, True)
        ApplyFont(pnlLibraryOuterEnvelopes, 0, True)
    End Sub

    ''' <summary>
    ''' Pressing Enter on Back does the same as clicking it.
    ''' </summary>
    Private Sub btnBack_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnBack.KeyDown
        If e.KeyCode = Keys.Enter Then
            PanelDataHandler.PreviousPanel(oData)
        End If
    End Sub

#End Region

End Class
