Public Class frmDefaultMessageBox

    ''' <summary>
    ''' Shows the prompt behind Globals.ShowDefaultPrompt, with the caption as the panel header. It
    ''' is also shown by the installer, outside the branded program, so it keeps the designer's
    ''' colours. An empty sOKText or sCancelText hides that button; closing the window gives Cancel.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal sOKText As String, ByVal sCancelText As String, ByVal sLabelText As String, ByVal sCaptionText As String, ByVal eIconType As IconType) As DialogResult
        Dim szText As Size

        lblMessage.Text = sLabelText
        pnlMain.Text = sCaptionText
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

        ' The message keeps its designer width and grows downwards; the panel, buttons and form
        ' follow it.
        szText = TextRenderer.MeasureText(lblMessage.Text, lblMessage.Font, New Size(lblMessage.Width, 0), TextFormatFlags.WordBreak)
        lblMessage.Height = Math.Max(pbMain.Height, szText.Height)
        pnlMain.Height = lblMessage.Top + lblMessage.Height + 15
        btnHoverOK.Top = pnlMain.Bottom + 12
        btnHoverCancel.Top = btnHoverOK.Top
        Me.ClientSize = New Size(Me.ClientSize.Width, btnHoverOK.Bottom + 11)

        With btnHoverOK
            .Text = sOKText
            .Visible = (sOKText <> "")
        End With

        With btnHoverCancel
            .Text = sCancelText
            .Visible = (sCancelText <> "")
        End With

        If sCancelText = "" Then btnHoverOK.Left = btnHoverCancel.Left

        If sOKText <> "" Then
            btnHoverOK.Focus()
        ElseIf sCancelText <> "" Then
            btnHoverCancel.Focus()
        End If

        Return MyBase.ShowDialog()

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

End Class
