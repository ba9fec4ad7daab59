Public Class frmAbout

#Region "Private Members"
    Dim _systemInfoTitle As String
#End Region

#Region "Public Methods"
    Public Shadows Function ShowDialog(ByVal Title As String, ByVal SystemInfoTitle As String) As DialogResult

        Me.Text = Title
        Me._systemInfoTitle = SystemInfoTitle

        ' The year comes from the current clock at each showing, formatted as four digits.
        lblMain.Text = String.Format("© {0:yyyy}", Now)
        lnkMain.Text = My.MySettings.Default.WebsiteURL

        ' All six picture boxes are cut from this one badge bitmap, each at a different index with
        ' the same 26x26 size and left alignment.
        Dim bm As Bitmap = Config.GetBadges()

        pbApproved.Image = DalbeRex.Globals.GetOffsetImage(bm, New Size(26, 26), 16, DalbeRex.Globals.eImageAlign.Left)
        pbProfiler.Image = DalbeRex.Globals.GetOffsetImage(bm, New Size(26, 26), 15, DalbeRex.Globals.eImageAlign.Left)
        pbError.Image = DalbeRex.Globals.GetOffsetImage(bm, New Size(26, 26), 18, DalbeRex.Globals.eImageAlign.Left)
        pbCancelled.Image = DalbeRex.Globals.GetOffsetImage(bm, New Size(26, 26), 19, DalbeRex.Globals.eImageAlign.Left)
        pbRefresh.Image = DalbeRex.Globals.GetOffsetImage(bm, New Size(26, 26), 20, DalbeRex.Globals.eImageAlign.Left)
        pbWaitingForApproval.Image = DalbeRex.Globals.GetOffsetImage(bm, New Size(26, 26), 17, DalbeRex.Globals.eImageAlign.Left)

        ApplyStyles()

        btnClose.Focus()

        ' Shadows only hides the base overload, so the parameterless base call is still needed to
        ' show the form modally.
        Return MyBase.ShowDialog

    End Function
#End Region

#Region "Private Methods"
    Private Sub ApplyStyles()

        Config.ApplyStyle(Me, True)
        DrariRia.Globals.ApplyFont(Me, 0, True)

    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Setting DialogResult on a modal form closes it and makes ShowDialog return OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub btnClose_KeyDown(sender As Object, e As KeyEventArgs) Handles btnClose.KeyDown
        If e.KeyCode = Keys.Enter Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub pbSystemStatus_MouseEnter(sender As Object, e As EventArgs)
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub pbSystemStatus_MouseLeave(sender As Object, e As EventArgs)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        DrariRia.Globals.ShowSystemInfo(Me, Me._systemInfoTitle & " - System Info", True)
    End Sub
    Private Sub lnkMain_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkMain.LinkClicked
        OpenLink(lnkMain.Text)
    End Sub
    ''' <summary>
    ''' Opens the link in the user's browser (the wizard's logo opens the website this way too).
    ''' </summary>
    Friend Shared Sub OpenLink(sLink As String)
        ' Any failure while starting the link's handler shows a warning prompt instead of throwing
        ' to the caller.
        Try
            Dim sInfo As ProcessStartInfo = New ProcessStartInfo(sLink)
            Process.Start(sInfo)
        Catch ex As Exception
            DrariRia.Globals.ShowPrompt("OK", "", String.Format("Unable to open link '{0}'", sLink), "Invalid Link", DrariRia.IconType.Warning, False)
        End Try
    End Sub
#End Region

End Class
