Public Class frmMessageBox

    ''' <summary>
    ''' Shows the prompt behind Globals.ShowPrompt. An empty sOKText or sCancelText hides that
    ''' button. With bAutoClose the prompt closes itself as OK after the user's auto-close delay,
    ''' but only when the user has turned auto-closing of notifications on.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal sOKText As String, ByVal sCancelText As String, ByVal sLabelText As String, ByVal sCaptionText As String, ByVal eIconType As IconType, ByVal bAutoClose As Boolean) As DialogResult

        lblMessage.Text = sLabelText
        Me.Text = sCaptionText

        Select Case eIconType
            Case IconType.None
                pbMain.Visible = False
            Case IconType.Question
                pbMain.Image = My.Resources.Resources.question
            Case IconType.Warning
                pbMain.Image = SystemIcons.Warning.ToBitmap
            Case IconType.IconTypeError
                pbMain.Image = SystemIcons.Error.ToBitmap
            Case Else
                pbMain.Image = SystemIcons.Information.ToBitmap
        End Select

        With btnHoverOK
            .Text = sOKText
            .Visible = (sOKText <> "")
        End With

        With btnHoverCancel
            .Text = sCancelText
            .Visible = (sCancelText <> "")
        End With

        ' Must follow the text assignment, because the size is measured from that text.
        SetWindowSize(300)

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

        If bAutoClose AndAlso GlobalUserSettings IsNot Nothing AndAlso GlobalUserSettings.AutoCloseNotifications Then
            ' The delay is held in seconds; the Timer needs at least 1 ms.
            tmrAutoClose.Interval = Math.Max(1, GlobalUserSettings.AutoCloseNotificationTime * 1000)
            tmrAutoClose.Enabled = True
        End If

        ApplyFont(Me, 0, True)

        If sOKText <> "" Then
            btnHoverOK.Focus()
        ElseIf sCancelText <> "" Then
            btnHoverCancel.Focus()
        End If

        Return MyBase.ShowDialog()

    End Function

    ''' <summary>
    ''' Grows the message to fit its text between iMinWidth and 434 pixels wide, then sizes the form
    ''' around it and puts the visible buttons in the bottom right corner, Cancel outermost.
    ''' </summary>
    Private Sub SetWindowSize(ByVal iMinWidth As Integer)
        Dim szText As Size

        szText = TextRenderer.MeasureText(lblMessage.Text, lblMessage.Font, New Size(434, 0), TextFormatFlags.WordBreak)

        lblMessage.Size = New Size(Math.Max(iMinWidth, Math.Min(434, szText.Width)), Math.Max(pbMain.Height, szText.Height))

        ' 56 px left of the message (icon), 45 px right, 52 px below it for the buttons.
        Me.ClientSize = New Size(lblMessage.Left + lblMessage.Width + 45, lblMessage.Top + lblMessage.Height + 52)

        btnHoverCancel.Location = New Point(Me.ClientSize.Width - btnHoverCancel.Width - 11, Me.ClientSize.Height - 31)
        ' Visible reads False until the form is shown, so the button's text tells whether it shows.
        If btnHoverCancel.Text <> "" Then
            btnHoverOK.Location = New Point(btnHoverCancel.Left - btnHoverOK.Width - 6, btnHoverCancel.Top)
        Else
            btnHoverOK.Location = btnHoverCancel.Location
        End If

    End Sub

    Private Sub tmrAutoClose_Tick(sender As Object, e As EventArgs) Handles tmrAutoClose.Tick
        tmrAutoClose.Enabled = False
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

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

End Class
