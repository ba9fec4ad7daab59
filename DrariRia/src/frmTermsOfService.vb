' Shows a modal terms-of-service dialog that records the user's agreement and their contact
' preferences. The ShowDialog overload stores the credentials and the deletion flag, resets and
' themes the controls, and then blocks until a DialogResult is set. The OK button is enabled only
' while the confirm box is ticked. OK sends the four contact choices to the web service and closes
' the dialog only if the call succeeds. Cancel first asks the user to confirm, and the warning
' text depends on the deletion flag.
Imports DalbeRex.Globals

Public Class frmTermsOfService

    Dim username As String = ""
    Dim password As String = ""
    Dim deleteWatchFolderFiles As Boolean = False
    Dim initialSetup As Boolean = False

    'Stop initial blue highlight on button
    Public Declare Function HideCaret Lib "user32" (ByVal hwnd As Integer) As Integer

    ''' <summary>
    ''' The credentials are kept in fields because the later API call reads them. All setup runs
    ''' before MyBase.ShowDialog, since that call blocks until the form closes.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal username As String, ByVal password As String, ByVal deleteWatchFolderFiles As Boolean, ByVal callingForm As Form) As DialogResult

        Me.username = username
        Me.password = password
        Me.deleteWatchFolderFiles = deleteWatchFolderFiles

        If callingForm IsNot Nothing Then
            callingForm.SendToBack()
        End If

#Region "*** Form Setup ***"

        initialSetup = True

        SetDefaultValues()
        SetControlTheme()

        ApplyFont(Me, 0, True)
        ApplyFont(pnlMain, 0, True)

        chkEmail.Focus()

        ' Turning TopMost on and then off brings the form to the front without keeping it pinned
        ' above other windows.
        Me.TopMost = True
        Me.TopMost = False

        initialSetup = False

#End Region

        Return MyBase.ShowDialog
    End Function

    Private Sub SetDefaultValues()

        chkEmail.Checked = False
        chkPost.Checked = False
        chkTelephone.Checked = False
        chkTextMessage.Checked = False

        chkConfirm.Checked = False

        btnOK.Enabled = False


        ' Places btnTOS 9 pixels to the right of chkConfirm's right edge. For example, with
        ' chkConfirm at X=20 and Width=150, x is 179. The y value is 246 when IsSelveTor returns
        ' True and 247 otherwise.
        Dim x As Integer = chkConfirm.Location.X + chkConfirm.Width + 9
        Dim y As Integer = 247
        If IsSelveTor() Then
            y = 246
        Else
            y = 247
        End If

        btnTOS.Location = New Point(x, y)

    End Sub

    Private Sub SetControlTheme()
        btnOK.BackColor = My.Settings.LoginButtonColour
        btnOK.BorderColor = My.Settings.LoginButtonColour
        btnOK.ForeColor = My.Settings.LoginButtonForeColour
        btnOK.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        btnOK.HighlightBorderColor = My.Settings.LoginButtonHoverColour
        btnOK.HighlightForeColor = My.Settings.LoginButtonForeColour

        btnCancel.BackColor = My.Settings.LoginButtonColour
        btnCancel.BorderColor = My.Settings.LoginButtonColour
        btnCancel.ForeColor = My.Settings.LoginButtonForeColour
        btnCancel.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        btnCancel.HighlightBorderColor = My.Settings.LoginButtonHoverColour
        btnCancel.HighlightForeColor = My.Settings.LoginButtonForeColour

        pnlMain.BorderColor = My.Settings.CorpPanelHeaderColor
        pnlMain.HeaderColor = My.Settings.CorpPanelHeaderColor

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        PromptCancellation()

    End Sub

    Private Sub PromptCancellation()
        Dim Message As String = ""

        If deleteWatchFolderFiles Then
            Message = String.Format("Please note:{0}{1}You will not be able to use the print driver and any mailings waiting to be printed will be deleted unless you agree to the terms of service.", vbCrLf, vbCrLf)
        Else
            Message = String.Format("Please note:{0}{1}You will not be able to use the print driver unless you agree to the terms of service.", vbCrLf, vbCrLf)
        End If

        ' The dialog closes only if the user picks OK in the prompt, and ShowDialog then returns
        ' Cancel to the caller. Picking Cancel in the prompt leaves the terms form open.
        If ShowPrompt("OK", "Cancel", Message, "Agree to terms of service", IconType.Warning, False) = Windows.Forms.DialogResult.OK Then

            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        End If

    End Sub

    Private Sub btnCancel_KeyDown(sender As Object, e As KeyEventArgs) Handles btnCancel.KeyDown
        ' Pressing Enter on the Cancel button goes through the same confirmation as clicking it.
        If e.KeyCode = Keys.Enter Then
            PromptCancellation()
        End If
    End Sub

    ''' <summary>
    ''' Returns an empty string on success and the service's error message otherwise.
    ''' UpdateTermsOfService treats any non-blank result as a failure.
    ''' </summary>
    Private Function UpdateTermsOfServiceApiCall() As String

        Dim ErrorMessage As String = ""

        Dim ws As New WebService(ApiMainCache)
        ws.SetupWS()

        Dim ret As WebServiceZip.WebService.ReturnFormat = Nothing
        ret = ws.AgreeToTerms(username, password, chkEmail.Checked, chkPost.Checked, chkTelephone.Checked, chkTextMessage.Checked)

        If ret.HasError Then
            Return ret.ErrorMessage
        Else
            Return ""
        End If

    End Function

    Private Sub chkConfirm_Click(sender As Object, e As EventArgs) Handles chkConfirm.Click

        ' Flips the checked state in code and makes the OK button's enabled state match it, so
        ' agreement can be submitted only while the box is ticked.
        chkConfirm.Checked = Not chkConfirm.Checked

        btnOK.Enabled = chkConfirm.Checked

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        UpdateTermsOfService()
    End Sub

    Private Sub UpdateTermsOfService()

        Dim errorMessage As String = UpdateTermsOfServiceApiCall()

        ' On failure the form stays open so the user can retry. On success, setting DialogResult
        ' closes the dialog and returns OK.
        If errorMessage.Trim() <> "" Then
            ShowPrompt("OK", "", String.Format("Unable to update terms of service. Reported error {0}. Please contact support for help or try again later.", errorMessage), "Unable to update terms of sevice", IconType.IconTypeError, False)
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Sub

    Private Sub btnTOS_Click(sender As Object, e As EventArgs) Handles btnTOS.Click

        Dim url As String = My.Settings.TosWebPage

        ' A blank setting or an unreachable page shows an error. Otherwise Process.Start opens the
        ' URL with the system's default handler.
        If url.Trim() = "" OrElse Not SysInfo.IsWebPageAvailable(url) Then
            ShowPrompt("OK", "", String.Format("Unable to display Terms of service.{0}{1}Please log into your web portal to view the terms of service.", vbCrLf, vbCrLf), "Terms of service", IconType.IconTypeError, False)
        Else
            Process.Start(url)
        End If

    End Sub
End Class
