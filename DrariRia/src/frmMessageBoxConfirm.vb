''' <summary>
''' Shows a modal confirmation that summarises a PDF profile's page count, its extracted address
''' count and how pages are split per address. ShowDialog fills the labels from the profile and
''' extraction item, picks one of two fixed layouts depending on whether a confirmation tick is
''' required, applies colours from settings, then blocks on the base ShowDialog. Layout sizes are
''' design pixels converted through whatever factor ScaleControl has accumulated by then. Clicking a
''' button, or pressing Enter on it, sets DialogResult, which ends the modal loop and becomes the
''' return value. While a tick is required, OK stays disabled until the checkbox is checked.
''' </summary>
Public Class frmMessageBoxConfirm

    Public Declare Function HideCaret Lib "user32" (ByVal hwnd As Int32) As Int32

    ''' <summary>
    ''' The factor by which the form's font scaling has enlarged its contents. ShowDialog's fixed
    ''' sizes are design pixels and are scaled by it.
    ''' </summary>
    Private oScale As New SizeF(1, 1)

    ''' <summary>
    ''' Windows Forms can call this more than once, so factors are multiplied rather than replaced:
    ''' for example 1.25 and then 1.2 give 1.5. The base call must still run so child controls are
    ''' scaled too.
    ''' </summary>
    Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
        oScale = New SizeF(oScale.Width * factor.Width, oScale.Height * factor.Height)
        MyBase.ScaleControl(factor, specified)
    End Sub

    ''' <summary>
    ''' CInt rounds to the nearest integer. At a scale of 1.25, (580, 325) becomes (725, 406), since
    ''' 406.25 rounds down.
    ''' </summary>
    Private Function Scaled(iWidth As Integer, iHeight As Integer) As Size
        Return New Size(CInt(iWidth * oScale.Width), CInt(iHeight * oScale.Height))
    End Function

    ''' <summary>
    ''' Overloads the parameterless ShowDialog. An empty OK or Cancel text hides that button.
    ''' </summary>
    Public Function ShowDialog(sOKText As String, sCancelText As String, oProfile As clsProfile, oPageIDExtObject As ExtractionItem, bEnableTick As Boolean) As DialogResult
        lblMainPages.Text = oProfile.PDFPageCount.ToString
        lblExtractedAddresses.Text = oProfile.oAddresses.Count.ToString
        ' Default text kept for the EndsWith, LikeText and StartsWith cases. Only FixedCount and
        ' WholeDocument replace it. An enum value not listed leaves lblExtractionMethod with its
        ' previous text.
        chkConfirm.Text = "I confirm I have checked the source file has multiple pages per address"
        Select Case oPageIDExtObject.IdentifierLogic
            Case IdentifierLogic.IdentifierLogicEnum.FixedCount
                lblExtractionMethod.Text = String.Format("Fixed, {0} pages per address", oPageIDExtObject.FixedPageCount)
                chkConfirm.Text = String.Format("I confirm I have checked the source file has {0} pages per recipient.", oPageIDExtObject.FixedPageCount)
            Case IdentifierLogic.IdentifierLogicEnum.WholeDocument
                lblExtractionMethod.Text = String.Format("Whole document with {0} pages to a single address", oProfile.PDFPageCount)
                chkConfirm.Text = String.Format("I confirm I am sending the whole document with {0} pages to a single address.", oProfile.PDFPageCount)
            Case IdentifierLogic.IdentifierLogicEnum.EndsWith
                lblExtractionMethod.Text = "Idendifier logic: Ends with"
            Case IdentifierLogic.IdentifierLogicEnum.LikeText
                lblExtractionMethod.Text = "Idendifier logic: Contains text"
            Case IdentifierLogic.IdentifierLogicEnum.StartsWith
                lblExtractionMethod.Text = "Idendifier logic: Starts with"
        End Select
        ' The tick layout is 25 design pixels taller, and the buttons move down by the same 25 to
        ' leave room for the checkbox.
        If bEnableTick Then
            chkConfirm.Visible = True
            Me.MaximumSize = Scaled(580, 325)
            Me.MinimumSize = Scaled(580, 325)
            Me.Size = Scaled(580, 325)
            pnlMain.Size = Scaled(540, 230)
            ' If Checked was already False, no CheckedChanged event fires, so OK is disabled
            ' explicitly as well.
            chkConfirm.Checked = False
            btnHoverOK.Enabled = False
            btnHoverCancel.Location = Scaled(477, 254)
            btnHoverOK.Location = Scaled(396, 254)
        Else
            chkConfirm.Visible = False
            Me.MaximumSize = Scaled(580, 300)
            Me.MinimumSize = Scaled(580, 300)
            Me.Size = Scaled(580, 300)
            pnlMain.Size = Scaled(540, 205)
            ' Forcing Checked to True keeps chkConfirm_CheckedChanged from disabling OK later.
            chkConfirm.Checked = True
            btnHoverOK.Enabled = True
            btnHoverCancel.Location = Scaled(477, 229)
            btnHoverOK.Location = Scaled(396, 229)
        End If

        With btnHoverCancel
            .Text = sCancelText
            .Visible = (sCancelText <> "")
        End With

        With btnHoverOK
            .Text = sOKText
            .Visible = (sOKText <> "")
        End With

        ' The checkbox takes focus first when a tick is required, because OK is disabled until it
        ' is checked. Otherwise focus goes to the first visible, enabled button.
        If bEnableTick Then
            chkConfirm.Focus()
        ElseIf sOKText <> "" AndAlso btnHoverOK.Enabled Then
            btnHoverOK.Focus()
        ElseIf sCancelText <> "" AndAlso btnHoverCancel.Enabled Then
            btnHoverCancel.Focus()
        End If

        btnHoverOK.BackColor = My.Settings.LoginButtonColour
        btnHoverOK.BorderColor = My.Settings.LoginButtonColour
        btnHoverOK.ForeColor = My.Settings.LoginButtonForeColour
        btnHoverOK.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        btnHoverOK.HighlightBorderColor = My.Settings.LoginButtonHoverColour
        btnHoverOK.HighlightForeColor = My.Settings.LoginButtonForeColour

        btnHoverCancel.BackColor = My.Settings.LoginButtonColour
        btnHoverCancel.BorderColor = My.Settings.LoginButtonColour
        btnHoverCancel.ForeColor = My.Settings.LoginButtonForeColour
        btnHoverCancel.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        btnHoverCancel.HighlightBorderColor = My.Settings.LoginButtonHoverColour
        btnHoverCancel.HighlightForeColor = My.Settings.LoginButtonForeColour

        pnlMain.BorderColor = My.Settings.CorpPanelHeaderColor
        pnlMain.HeaderColor = My.Settings.CorpPanelHeaderColor

        Globals.ApplyFont(Me, 0, True)
        Globals.ApplyFont(pnlMain, 0, True)

        ' Returns once a handler sets DialogResult, which closes the modal form.
        Return MyBase.ShowDialog

    End Function

    Private Sub btnHoverOK_Click(sender As Object, e As EventArgs) Handles btnHoverOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnHoverCancel_Click(sender As Object, e As EventArgs) Handles btnHoverCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnHoverOK_KeyDown(sender As Object, e As KeyEventArgs) Handles btnHoverOK.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub btnHoverCancel_KeyDown(sender As Object, e As KeyEventArgs) Handles btnHoverCancel.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Ties OK to the checkbox, so in tick mode OK can only be clicked once the user confirms.
    ''' </summary>
    Private Sub chkConfirm_CheckedChanged(sender As Object, e As EventArgs) Handles chkConfirm.CheckedChanged
        btnHoverOK.Enabled = chkConfirm.Checked
    End Sub

End Class
