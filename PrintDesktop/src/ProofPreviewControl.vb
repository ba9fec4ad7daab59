' Draws an envelope preview for one proof item and opens that proof's file when the preview is
' clicked or Enter is pressed. Per-item state lives in the SyratoProperties object held in
' oSyrato: the proof file name, the viewed stamps, the indicia type and the mouse-over flag. That
' object's events drive the redraw, the title and the border colour. Mouse and focus handlers
' switch colours and IsMouseOver. ViewProof routes through ShowPreview to an internal or external
' viewer, and on success it stamps HasBeenViewed and raises AllPagesViewed.
Imports System.Drawing.Drawing2D
Imports System.IO
Imports DrariRia

Public Class ProofPreviewControl
#Region "Events"
    ''' <summary>
    ''' Raised from pbMain's MouseHover with the bound item's ID and the current local time.
    ''' </summary>
    Public Event OnPictureBoxHover(ByVal ID As Integer, ByVal ViewedDateTime As DateTime)
    ''' <summary>
    ''' Raised only after ShowPreview returns True, in the same step that stamps HasBeenViewed.
    ''' </summary>
    Public Event AllPagesViewed(ByVal ID As Integer, ByVal ViewedDateTime As DateTime)
    ''' <summary>
    ''' Raised when any exception escapes the viewer call; the exception's own text is not passed
    ''' on.
    ''' </summary>
    Public Event PDFErrorOnDisplay(ByVal ErrorMessage As String)
#End Region


    ''' <summary>
    ''' Created in the constructor, and created again by either tooltip setter if it is Nothing.
    ''' </summary>
    Dim oTooltip As ToolTip
    ''' <summary>
    ''' Because the field is WithEvents, the Handles clauses below follow whatever object is
    ''' assigned through the Syrato property, and the previous object's events stop reaching this
    ''' control.
    ''' </summary>
    WithEvents oSyrato As New SyratoProperties(Me.DesignMode)
    ''' <summary>
    ''' Keeps the raw message as it was set. The displayed text adds a viewed-status suffix, so
    ''' reapplying this value rebuilds that suffix from the current state.
    ''' </summary>
    Dim sToolTipMessage As String = ""
    Dim sTooTipTitle As String = ""

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        oTooltip = New ToolTip


        oSyrato.Title_Colour = Color.Gray
        oSyrato.Title_HighlightColour = Color.Black
        ' Equal minimum and maximum sizes pin the title strip at 299x30 under the image, so layout
        ' cannot stretch it.
        pnlTitle.Location = New Point(1, 187)
        pnlTitle.Size = New Size(299, 30)
        pnlTitle.MaximumSize = New Size(299, 30)
        pnlTitle.MinimumSize = New Size(299, 30)
        ' Draws the default artwork so pbMain shows an envelope before any Syrato settings
        ' arrive.
        UpdatePreviewImage()
    End Sub


#Region "Syrato properties"
    ''' <summary>
    ''' These attributes make the designer list and persist the property.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Syrato() As SyratoProperties
        Get
            Return oSyrato
        End Get
        Set(ByVal value As SyratoProperties)
            ' Replacing the object does not redraw anything here; the preview changes on the next
            ' UpdatePreviewImage call or event.
            oSyrato = value
        End Set
    End Property

    Private Sub oSyrato_ResetToolTipMessage() Handles oSyrato.ResetToolTipMessage
        ' Passing the value through the property setter recomputes the status suffix from the
        ' current file and viewed fields.
        TooltipMessage = sToolTipMessage
    End Sub

    Private Sub oSyrato_SetPanelBackgroundColour(oColour As Color) Handles oSyrato.SetPanelBackgroundColour
        pnlHighLight.BackColor = oColour
    End Sub

    Private Sub oSyrato_UpdatePreviewImage() Handles oSyrato.UpdatePreviewImage
        UpdatePreviewImage()
    End Sub

    Private Sub oSyrato_UpdateTitle(sTitle As String, oFont As Font, oColour As Color) Handles oSyrato.UpdateTitle
        lblTitle.Text = sTitle
        lblTitle.Font = oFont
        lblTitle.ForeColor = oColour
        ' Position and centring are set again on every update, so a new font or text keeps the
        ' same placement.
        lblTitle.Location = New Point(17, 1)
        lblTitle.TextAlign = ContentAlignment.TopCenter
        lblTitle.Refresh()
    End Sub

    Public Property TooltipMessage() As String

        Get
            Return sToolTipMessage
        End Get
        Set(ByVal value As String)
            'Make sure that there is a tooltip object...
            If oTooltip Is Nothing Then oTooltip = New ToolTip
            sToolTipMessage = value
            ' An empty message turns the tooltip off even when a title is set; only the title
            ' setter can turn it back on.
            If value <> "" Then
                oTooltip.AutoPopDelay = 3000
                oTooltip.IsBalloon = True
                oTooltip.ToolTipTitle = sTooTipTitle

                Dim mToolTipMessage As String = value

                ' Example: the file exists and both HasBeenViewed and HasBeenViewedOverwritten
                ' hold the same text, which gives "approved, but not viewed". If the override is
                ' empty or differs, the suffix is "viewed". If HasBeenViewed is empty, it is "not
                ' viewed".
                If File.Exists(oSyrato.ProofFilename) Then
                    If oSyrato.HasBeenViewed <> "" Then
                        If oSyrato.HasBeenViewedOverwritten <> "" AndAlso oSyrato.HasBeenViewed = oSyrato.HasBeenViewedOverwritten Then
                            mToolTipMessage += " (this proof has been approved, but not viewed)"
                        Else
                            mToolTipMessage += " (this proof has been viewed)"
                        End If
                    Else
                        mToolTipMessage += " (this proof has not been viewed)"
                    End If
                Else
                    mToolTipMessage += " (no proof file available to view)"
                End If

                ' The tip is attached to pbMain only, so it appears over the image and not over
                ' the title panel.
                oTooltip.SetToolTip(pbMain, mToolTipMessage)
                oTooltip.Active = sToolTipMessage <> "" OrElse sTooTipTitle <> ""
            Else
                oTooltip.Active = False
            End If

        End Set
    End Property

    Public Property ToolTipTitle() As String
        Get
            Return sTooTipTitle
        End Get
        Set(ByVal value As String)
            sTooTipTitle = value
            If oTooltip Is Nothing Then oTooltip = New ToolTip
            oTooltip.ToolTipTitle = value
            ' Either a message or a title is enough to keep the tooltip active.
            oTooltip.Active = sToolTipMessage <> "" OrElse sTooTipTitle <> ""
        End Set
    End Property

    ''' <summary>
    ''' The message is applied first, so an empty message switches the tip off and then a non-empty
    ''' title switches it back on.
    ''' </summary>
    Public Sub SetToolTipValue(ByVal sTitle As String, ByVal sMessage As String)
        TooltipMessage = sMessage
        ToolTipTitle = sTitle
    End Sub

#End Region

#Region "UI updates"
    ''' <summary>
    ''' Copies the base artwork, then draws the address and envelope name onto the copy. It is
    ''' called by the constructor and by oSyrato's UpdatePreviewImage event; the mouse handlers only
    ''' set IsMouseOver and do not redraw.
    ''' </summary>
    Public Sub UpdatePreviewImage()
        Try
            ' Any IndiciaType not matched below keeps this blank canvas.
            Dim mImageWithoutText = My.Resources.blank_canvas

            Select Case oSyrato.IndiciaType
                Case ProofItem.eIndiciaType.eFirst
                    If oSyrato.IsMouseOver Then 'highlighted
                        mImageWithoutText = My.Resources.first_envelope_highlight
                    Else
                        mImageWithoutText = My.Resources.first_envelope_normal
                    End If
                Case ProofItem.eIndiciaType.eSecond
                    If oSyrato.IsMouseOver Then 'highlighted
                        mImageWithoutText = My.Resources.second_envelope_highlight
                    Else
                        mImageWithoutText = My.Resources.second_envelope_normal
                    End If
                Case ProofItem.eIndiciaType.eStandard
                    ' Under Royal Mail, the standard indicia reuses the second-class envelope
                    ' artwork.
                    If Globals.IsRoyalMail() Then
                        If oSyrato.IsMouseOver Then 'highlighted
                            mImageWithoutText = My.Resources.second_envelope_highlight
                        Else
                            mImageWithoutText = My.Resources.second_envelope_normal
                        End If
                    Else
                        If oSyrato.IsMouseOver Then 'highlighted
                            mImageWithoutText = My.Resources.standard_envelope_highlight
                        Else
                            mImageWithoutText = My.Resources.standard_envelope_normal
                        End If
                    End If
                Case ProofItem.eIndiciaType.eDocmail
                    If oSyrato.IsMouseOver Then 'highlighted
                        mImageWithoutText = My.Resources.docmail_standard_envelope_highlight
                    Else
                        mImageWithoutText = My.Resources.docmail_standard_envelope_normal
                    End If
                Case ProofItem.eIndiciaType.eAirMail
                    If oSyrato.IsMouseOver Then 'highlighted
                        mImageWithoutText = My.Resources.airmail_envelope_highlight
                    Else
                        mImageWithoutText = My.Resources.airmail_envelope_normal
                    End If
                Case ProofItem.eIndiciaType.eSyrato
                    If oSyrato.IsMouseOver Then 'highlighted
                        mImageWithoutText = My.Resources.syrato_envelope_highlight
                    Else
                        mImageWithoutText = My.Resources.syrato_envelope_normal
                    End If
            End Select

            ' Drawing goes onto a new Bitmap, so the shared resource image is never altered.
            Dim mBitmapImage As Bitmap = New Bitmap(mImageWithoutText)
            Dim g As Graphics = Graphics.FromImage(mBitmapImage)
            g.InterpolationMode = InterpolationMode.HighQualityBicubic
            g.PixelOffsetMode = PixelOffsetMode.HighQuality
            g.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighQuality
            'Add recipient's address
            If oSyrato.AddressList IsNot Nothing AndAlso oSyrato.AddressList.Count > 0 Then
                ' Each line ends in CRLF, trailing one included. DrawString wraps inside a
                ' rectangle that runs from the offsets to the image's right and bottom edges; for
                ' example, a 300-wide image with X offset 40 gives a width of 260.
                Dim sAddress As String = ""
                For Each sLine As String In oSyrato.AddressList
                    sAddress += sLine & vbCrLf
                Next
                ' The default font is stored back on oSyrato, so later redraws and the
                ' envelope-name measurement reuse it.
                If oSyrato.Address_Font Is Nothing Then oSyrato.Address_Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
                If oSyrato.IsMouseOver Then
                    Using oBrush As New SolidBrush(oSyrato.Address_Highlight_Font_Colour)
                        g.DrawString(sAddress, oSyrato.Address_Font, oBrush, New System.Drawing.RectangleF(oSyrato.Address_X_Offset, oSyrato.Address_Y_Offset, mImageWithoutText.Width - oSyrato.Address_X_Offset, mImageWithoutText.Height - oSyrato.Address_Y_Offset))
                    End Using
                Else
                    Using oBrush As New SolidBrush(oSyrato.Address_Font_Colour)
                        g.DrawString(sAddress, oSyrato.Address_Font, oBrush, New System.Drawing.RectangleF(oSyrato.Address_X_Offset, oSyrato.Address_Y_Offset, mImageWithoutText.Width - oSyrato.Address_X_Offset, mImageWithoutText.Height - oSyrato.Address_Y_Offset))
                    End Using
                End If
            End If
            ' The name sits at the bottom right, placed from its measured size. For example, a
            ' 300x200 image and 60x13 text give the point (240, 182).
            If oSyrato.EnvelopeName.Trim <> "" Then
                Using oBrush As New SolidBrush(Color.Gray)
                    Dim oSize As Size = TextRenderer.MeasureText(oSyrato.EnvelopeName.Trim, oSyrato.Address_Font)
                    g.DrawString(oSyrato.EnvelopeName.Trim, oSyrato.Address_Font, oBrush, New Point(mImageWithoutText.Width - oSize.Width, mImageWithoutText.Height - oSize.Height - 5))
                End Using
            End If
            'Draw the original bitmap and pasted text onto the empty canvas

            If Me.DesignMode Then g.DrawString(Me.Name, New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point), Brushes.Gray, New RectangleF(80, 90, mImageWithoutText.Height, mImageWithoutText.Width))
            g.Dispose()
            ' The old image is disposed only after pbMain holds the new bitmap, so the box never
            ' paints a disposed image.
            Dim oOldImage As Image = pbMain.Image
            pbMain.Image = mBitmapImage
            If oOldImage IsNot Nothing Then oOldImage.Dispose()
        Finally
        End Try


    End Sub
#End Region

#Region "Image control events"
    Private Sub pbMain_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbMain.MouseClick
        ViewProof()
    End Sub

    Private Sub pbMain_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbMain.MouseEnter
        ' Border highlighting applies only to unviewed proofs; once HasBeenViewed holds text, the
        ' border is left as set through SetPanelBackgroundColour.
        If oSyrato.HasBeenViewed = "" Then pnlHighLight.BackColor = oSyrato.BorderHighlightColour
        lblTitle.ForeColor = oSyrato.Title_HighlightColour
        oSyrato.IsMouseOver = True
        Cursor = System.Windows.Forms.Cursors.Hand
    End Sub

    Private Sub pbMain_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbMain.MouseHover
        RaiseEvent OnPictureBoxHover(oSyrato.ID, Now())
    End Sub

    Private Sub pbMain_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbMain.MouseLeave
        If oSyrato.HasBeenViewed = "" Then pnlHighLight.BackColor = oSyrato.BorderColour
        lblTitle.ForeColor = oSyrato.Title_Colour
        oSyrato.IsMouseOver = False
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
#End Region

#Region "User control events"
    ''' <summary>
    ''' Keyboard focus gives the same highlight as the pointer entering, without the cursor change.
    ''' </summary>
    Private Sub ProofPreviewControl_GotFocus(sender As Object, e As System.EventArgs) Handles Me.GotFocus
        If oSyrato.HasBeenViewed = "" Then pnlHighLight.BackColor = oSyrato.BorderHighlightColour
        lblTitle.ForeColor = oSyrato.Title_HighlightColour
        oSyrato.IsMouseOver = True
    End Sub

    Private Sub ProofPreviewControl_LostFocus(sender As Object, e As System.EventArgs) Handles Me.LostFocus
        If oSyrato.HasBeenViewed = "" Then pnlHighLight.BackColor = oSyrato.BorderColour
        lblTitle.ForeColor = oSyrato.Title_Colour
        oSyrato.IsMouseOver = False
    End Sub

    ''' <summary>
    ''' Enter opens the proof just as a click does.
    ''' </summary>
    Private Sub ProofPreviewControl_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Return Then
            ViewProof()
        End If
    End Sub
#End Region

#Region "Preview functionality"
    Private Sub ViewProof()
        ' An empty file name or a missing file does nothing and raises no event.
        If oSyrato.ProofFilename <> "" Then
            If File.Exists(oSyrato.ProofFilename) Then
                Try
                    If ShowPreview(oSyrato.ProofFilename) Then
                        ' The timestamp is stored as text; the checks elsewhere only test whether
                        ' this string is empty.
                        oSyrato.HasBeenViewed = Now.ToString
                        RaiseEvent AllPagesViewed(oSyrato.ID, Now())
                    End If
                Catch ex As Exception
                    RaiseEvent PDFErrorOnDisplay("An error has occurred, trying to view the PDF proof." & vbCrLf & vbCrLf & "Please make sure you have a PDF viewer installed to be able to ")
                End Try

                ' This runs after every attempt: if the proof is still unviewed, the border
                ' returns to its normal colour.
                If oSyrato.HasBeenViewed = String.Empty Then pnlHighLight.BackColor = oSyrato.BorderColour
            End If
        End If
    End Sub

    Private Function ShowPreview(ByVal filename As String) As Boolean
        ' When every proof must be viewed, the internal viewer is always used; otherwise the
        ' user's viewer preference decides.
        If Not Globals.GlobalUserSettings.RequiresAllProofsToBeViewed Then
            If Globals.GlobalUserSettings.UseInternalViewer Then
                Return ShowPreviewUsingInternalViewer(filename, False)
            Else
                Return ShowPreviewUsingExternalViewer(filename)
            End If
        Else
            Return ShowPreviewUsingInternalViewer(filename, Globals.GlobalUserSettings.RequiresAllProofsToBeViewed)
        End If
    End Function


    ''' <summary>
    ''' Returns True only when the dialog closes with OK and the form reports AllPagesViewed; a
    ''' missing file shows a prompt and returns False.
    ''' </summary>
    Private Function ShowPreviewUsingInternalViewer(filename As String, allPagesNeedToBeViewed As Boolean) As Boolean
        Dim bAllPagesViewed As Boolean = False
        'Preview print file (Proof) and set flags on data tables
        If File.Exists(filename) Then
            Using previewFrm As New frmPreview
                previewFrm.MergedFile = filename
                previewFrm.StartPosition = FormStartPosition.Manual
                previewFrm.Focus()
                previewFrm.BringToFront()
                If Not allPagesNeedToBeViewed Then 'viewing files from a item using internal viewer and not forced to see all pages.
                    bAllPagesViewed = previewFrm.ShowDialog(frmPreview.ButtonOptions.ViewAndSave, False, True) = Windows.Forms.DialogResult.OK AndAlso previewFrm.AllPagesViewed
                Else
                    ' The second argument becomes False once Syrato.HaveAllBeenViewed is set.
                    bAllPagesViewed = previewFrm.ShowDialog(frmPreview.ButtonOptions.ViewAndSave, (Not (Syrato.HaveAllBeenViewed)), True) = Windows.Forms.DialogResult.OK AndAlso previewFrm.AllPagesViewed
                End If
            End Using
        Else
            Globals.ShowPrompt("OK", "", "Unable to display preview. Document does not exist.", "Show preview", IconType.Warning, False)
        End If
        Return bAllPagesViewed
    End Function

    ''' <summary>
    ''' Starting a Process with the document as FileName lets the shell open it in the associated
    ''' application. Success here means only that a process started, not that any page was read. The
    ''' Using block frees the Process object, not the launched viewer.
    ''' </summary>
    Private Function ShowPreviewUsingExternalViewer(ByVal filename As String) As Boolean
        Dim bSuccess As Boolean = False
        Try
            Using pView As New Process
                pView.StartInfo.FileName = filename
                bSuccess = pView.Start
            End Using
        Catch
            bSuccess = False
        End Try

        ' A failed start, whether Start returned False or threw, for example when no application
        ' is associated, falls through to the internal viewer.
        If Not bSuccess Then
            ' The fallback's result is returned, so a proof seen through this fallback is
            ' stamped as viewed when all its pages were viewed.
            bSuccess = ShowPreviewUsingInternalViewer(filename, False)
        End If

        Return bSuccess
    End Function


#End Region

End Class
