Imports System.Text.RegularExpressions

Public Class frmNotifications

    ''' <summary>
    ''' Shows a print driver notification: the subject as the panel header and the message with its
    ''' web addresses as links. HtmlMessage holds the message with the addresses already turned into
    ''' anchors; it is Nothing when there is no notification, and the plain Message is shown.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal oNotification As NotificationResult) As DialogResult
        Dim sHtml As String
        Dim sText As New Text.StringBuilder
        Dim oLinks As New List(Of LinkLabel.Link)
        Dim iPos As Integer = 0
        Dim szText As Size

        pnlMain.Text = oNotification.Subject

        If oNotification.NotificationType = NotificationResult.DriverVersionNotificationType.DriverStopNotification Then
            pbMain.Image = SystemIcons.Warning.ToBitmap
        Else
            pbMain.Image = SystemIcons.Information.ToBitmap
        End If

        ' Rebuild the plain text from the HTML, remembering where each anchor's text lands so it can
        ' be made a link to its href.
        sHtml = If(oNotification.HtmlMessage, oNotification.Message).Replace("<br>", vbCrLf)
        For Each oMatch As Match In Regex.Matches(sHtml, "<a href='([^']*)'>(.*?)</a>", RegexOptions.IgnoreCase)
            sText.Append(sHtml, iPos, oMatch.Index - iPos)
            oLinks.Add(New LinkLabel.Link(sText.Length, oMatch.Groups(2).Length, oMatch.Groups(1).Value))
            sText.Append(oMatch.Groups(2).Value)
            iPos = oMatch.Index + oMatch.Length
        Next
        sText.Append(sHtml.Substring(iPos))
        lnkMessage.Text = sText.ToString
        ' Set after the text, which would otherwise reset them to one link over the whole text.
        lnkMessage.Links.Clear()
        For Each oLink As LinkLabel.Link In oLinks
            lnkMessage.Links.Add(oLink)
        Next

        ' The message keeps its designer width and grows downwards; the panel, button and form
        ' follow it.
        szText = TextRenderer.MeasureText(lnkMessage.Text, lnkMessage.Font, New Size(lnkMessage.Width, 0), TextFormatFlags.WordBreak)
        lnkMessage.Height = Math.Max(pbMain.Height, szText.Height)
        pnlMain.Height = lnkMessage.Top + lnkMessage.Height + 15
        btnHoverOK.Top = pnlMain.Bottom + 12
        Me.ClientSize = New Size(Me.ClientSize.Width, btnHoverOK.Bottom + 11)

        btnHoverOK.BackColor = My.Settings.LoginButtonColour
        btnHoverOK.BorderColor = My.Settings.LoginButtonColour
        btnHoverOK.ForeColor = My.Settings.LoginButtonForeColour
        btnHoverOK.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        btnHoverOK.HighlightBorderColor = My.Settings.LoginButtonHoverColour
        btnHoverOK.HighlightForeColor = My.Settings.LoginButtonForeColour

        pnlMain.BorderColor = My.Settings.CorpPanelHeaderColor
        pnlMain.HeaderColor = My.Settings.CorpPanelHeaderColor

        Globals.ApplyFont(Me, 0, True)

        btnHoverOK.Focus()

        Return MyBase.ShowDialog()

    End Function

    Private Sub lnkMessage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkMessage.LinkClicked
        Try
            ' The shell opens the address. Any error is ignored.
            System.Diagnostics.Process.Start(e.Link.LinkData.ToString)
        Catch
        End Try
    End Sub

    Private Sub btnHoverOK_Click(sender As Object, e As EventArgs) Handles btnHoverOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnHoverOK_KeyDown(sender As Object, e As KeyEventArgs) Handles btnHoverOK.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

End Class
