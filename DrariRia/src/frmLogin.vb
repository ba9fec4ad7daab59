' Runs the login dialog: it picks one of three layouts, collects credentials and reports the
' user's choice to whoever handles its events, without logging in or closing itself. A caller
' opens it through the ShowDialog overload, which stores a message and raises TopMost; the Shown
' handler then clears the fields, applies button colours, selects the login method and builds the
' layout from the SingleSignOn setting. The login buttons and Enter keys raise LoginEvent, and a
' confirmed cancel raises CancelEvent. The chosen login method lives in a field and in
' Globals.DefaultLoginMethod, and changing it in the combo box rebuilds the optional single
' sign-on layout.
Imports DalbeRex

Public Class frmLogin
    Inherits System.Windows.Forms.Form
    Public Event LoginEvent(ByVal username As String, ByVal password As String, ByVal rememberMe As Boolean, ByVal defaultLoginMethod As DrariRiaEnums.LoginMethod, ByVal callingForm As Form)
    Public Event CancelEvent(ByVal closeOnCancel As Boolean)

    ''' <summary>
    ''' Defaults to True and is passed out with CancelEvent, so the handler decides whether
    ''' cancelling closes the form; the property below reads and writes this same field.
    ''' </summary>
    Public bCloseOnCancel As Boolean = True

    Public Property CloseOnCancel As Boolean
        Get
            Return bCloseOnCancel
        End Get
        Set(value As Boolean)
            bCloseOnCancel = value
        End Set
    End Property

    Private oTooltip As ToolTip
    ''' <summary>
    ''' Read from Globals when the form is constructed, so a method chosen on an earlier instance
    ''' carries over to the next one.
    ''' </summary>
    Private DefaultLoginMethod As DrariRiaEnums.LoginMethod = Globals.DefaultLoginMethod
    ''' <summary>
    ''' True only while the Shown handler runs, so the combo box's index change handler ignores the
    ''' programmatic selection made there.
    ''' </summary>
    Private StartingUp As Boolean = False
    Private sMessageToDisplay As String = ""

#Region " Form Events "
    Public Overloads Function ShowDialog(ByVal owner As System.Windows.Forms.IWin32Window, ByVal messageToDisplay As String, ByVal buttonLoginText As String) As DialogResult
        ' An empty button text keeps whatever text the button already has.
        If buttonLoginText <> String.Empty Then
            btnLoginLogin.Text = buttonLoginText
        End If
        lblLoginMessage.Text = messageToDisplay
        ' Kept because the Shown handler's layout methods overwrite the label text; the stored
        ' copy is put back after them.
        sMessageToDisplay = messageToDisplay
        ' The logo file name is built from the configured company name plus DesktopLogo.png.
        Globals.SetupGraphic(pbLogo, pbLogo.BackgroundImage, $"{My.MySettings.Default.CompanyName}DesktopLogo.png")
        ' TopMost stays on only until the Shown handler finishes, so the dialog opens above other
        ' windows but does not stay there.
        Me.TopMost = True

        ' With no owner the parameterless ShowDialog is used, leaving the owner to the framework.
        If owner IsNot Nothing Then Return MyBase.ShowDialog(owner)
        Return MyBase.ShowDialog()
    End Function

    Private Sub frmLogin_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the tooltip only if one was created; the field may still be Nothing here.
        If oTooltip IsNot Nothing Then oTooltip.Dispose()
    End Sub

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The title joins the company name, the running assembly's version and the configured
        ' environment.
        Me.Text = $"{My.MySettings.Default.CompanyName} Print Driver - Login - V{Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString} - {My.MySettings.Default.Environment}"
    End Sub

    Private Sub frmLogin_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        StartingUp = True
        ' Each display starts with empty credentials and Remember me unchecked, even if the form
        ' instance is shown again.
        txtUsername.Text = ""
        txtPassword.Text = ""
        chkRememberMe.Checked = False

        If My.MySettings.Default.CompanyName.Trim.ToUpper.Contains("DOCMAIL") Then
        Else
        End If

        ' Buttons take their colours from settings on every show; the single sign-on layouts then
        ' replace these with fixed colours.
        btnInfo.BorderColor = My.Settings.LoginButtonColour
        btnInfo.BackColor = My.Settings.LoginButtonBorderColour
        btnInfo.ForeColor = My.Settings.LoginButtonForeColour
        btnInfo.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        btnInfo.HighlightBorderColor = My.Settings.LoginButtonHoverBorderColour

        btnLoginCancel.BorderColor = My.Settings.LoginButtonColour
        btnLoginCancel.BackColor = My.Settings.LoginButtonBorderColour
        btnLoginCancel.ForeColor = My.Settings.LoginButtonForeColour
        btnLoginCancel.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        btnLoginCancel.HighlightBorderColor = My.Settings.LoginButtonHoverBorderColour

        btnLoginLogin.BorderColor = My.Settings.LoginButtonColour
        btnLoginLogin.BackColor = My.Settings.LoginButtonBorderColour
        btnLoginLogin.ForeColor = My.Settings.LoginButtonForeColour
        btnLoginLogin.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        btnLoginLogin.HighlightBorderColor = My.Settings.LoginButtonHoverBorderColour

        ' The enum value is cast straight to a combo box index, so the combo's item order must
        ' match the LoginMethod values; StartingUp stops this assignment from triggering a second
        ' layout.
        cmbLoginMethod.SelectedIndex = CInt(DefaultLoginMethod)

        ' The layout runs after the combo is set, so the optional single sign-on layout sees the
        ' method already in DefaultLoginMethod.
        SetLoginControlsVisibility()
        ' The layouts write their own text; a caller's message (expiry, a refused login) goes over it.
        If sMessageToDisplay <> "" Then lblLoginMessage.Text = sMessageToDisplay

        ' The font pass runs after the layout methods have set their controls.
        Globals.ApplyFont(Me, 0, True)

        ' Clearing StartingUp last means only user changes to the combo box from here on rebuild
        ' the layout.
        Me.TopMost = False
        StartingUp = False
    End Sub

    Private Sub btnLoginCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoginCancel.Click
        ConfirmCancellation()
    End Sub

    Private Sub btnLoginCancel_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnLoginCancel.KeyDown
        If e.KeyCode = Keys.Enter Then
            ConfirmCancellation()
        End If
    End Sub

    Private Sub ConfirmCancellation()
        ' Only OK raises CancelEvent; any other result leaves the form open and unchanged.
        Dim res As DialogResult = Globals.ShowPrompt("OK", "Cancel", "Please note that any outstanding mailings will be deleted when cancelling the login and the application will shut down", "Cancellation confirmation", IconType.Warning, False)
        If res = Windows.Forms.DialogResult.OK Then RaiseEvent CancelEvent(Me.bCloseOnCancel)
    End Sub

    Private Sub btnLoginLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoginLogin.Click
        ' Both username and password are trimmed, so leading or trailing spaces in a password are
        ' not sent; the current form is passed so the handler can close or reuse it.
        RaiseEvent LoginEvent(txtUsername.Text.Trim, txtPassword.Text.Trim, chkRememberMe.Checked, DefaultLoginMethod, Me)
    End Sub

    Private Sub btnLoginLogin_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnLoginLogin.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the focused login button raises the same event as a click, with no check on
            ' the fields.
            RaiseEvent LoginEvent(txtUsername.Text.Trim, txtPassword.Text.Trim, chkRememberMe.Checked, DefaultLoginMethod, Me)
        End If
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Unlike the login button, Enter in the password box does nothing while the trimmed
            ' username is empty.
            If txtUsername.Text.Trim <> "" Then RaiseEvent LoginEvent(txtUsername.Text.Trim, txtPassword.Text.Trim, chkRememberMe.Checked, DefaultLoginMethod, Me)
        End If
    End Sub

    Private Sub pbSystemStatus_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Sets the whole form's cursor, not just the picture box's, so the MouseLeave handler must
        ' put it back.
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub pbSystemStatus_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        Globals.ShowSystemInfo(Me, My.Settings.CompanyName & " - System Info", False)
    End Sub
#End Region

#Region " Methods and Functions "
    Private Sub cmbLoginMethod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLoginMethod.SelectedIndexChanged
        ' Ignores the index change made by the Shown handler; only a user's selection gets past
        ' this.
        If StartingUp Then Exit Sub
        SetDefaultLoginMethod(cmbLoginMethod.SelectedIndex)
        ' Always rebuilds the optional single sign-on layout, since only that layout leaves the
        ' combo box visible.
        SetOptionalSingleSignOnLoginFormLayout()
    End Sub

    Private Sub SetDefaultLoginMethod(index As Integer)
        DefaultLoginMethod = CType(index, DrariRiaEnums.LoginMethod)
        ' Writing Globals too makes the choice the starting method for the next login form
        ' created.
        Globals.DefaultLoginMethod = CType(index, DrariRiaEnums.LoginMethod)
    End Sub

    Private Sub SetLoginControlsVisibility()
        ' A value of 1 lets the user choose between password and single sign-on, 2 allows single
        ' sign-on only, and any other value, including 0, gives the password-only form.
        Select Case My.Settings.SingleSignOn
            Case 1
                SetOptionalSingleSignOnLoginFormLayout()

            Case 2
                SetSingleSignOnOnlyFormsLayout()

            Case Else
                SetNonSingleSignOnLoginFormLayout()

        End Select
        ' Repaints at once so the moved and resized controls are not drawn half-updated.
        Me.Refresh()
    End Sub

    Private Sub SetNonSingleSignOnLoginFormLayout()
        ' Forces the password method, so LoginEvent reports Default whatever Globals holds.
        DefaultLoginMethod = DrariRiaEnums.LoginMethod.Default
        lblLoginMethod.Visible = False
        cmbLoginMethod.Visible = False
        lblPassword.Visible = True
        lblUsername.Text = "Username"
        txtPassword.Visible = True

        lblLoginMessage.Text = "Please log into your account"
        ' The logo variant shifts every control 85 pixels down: the message moves from 25,31 to
        ' 25,116 and the form grows from 322 to 407 pixels high.
        If My.MySettings.Default.CompanyName.Trim.ToUpper.Contains("DOCMAIL") Then
            pbLogo.Visible = True
            ' Equal minimum, maximum and current sizes fix the window so the user cannot resize
            ' it.
            MinimumSize = New Size(461, 407)
            MaximumSize = New Size(461, 407)
            Me.Size = New Size(461, 407)
            'label
            lblLoginMessage.Location = New Point(25, 116)

            'username label
            lblUsername.Location = New Point(26, 169)

            'username text box
            txtUsername.Location = New Point(29, 185)
            txtUsername.Size = New Size(389, 20)

            'password label
            lblPassword.Location = New Point(26, 219)

            'password text box
            txtPassword.Location = New Size(29, 235)
            txtPassword.Size = New Size(389, 20)

            'Remember me checkbox
            chkRememberMe.Location = New Point(29, 272)

            'buttons
            btnLoginLogin.Location = New Point(29, 313)
            btnLoginCancel.Location = New Point(139, 313)
            btnInfo.Location = New Point(249, 313)
        Else
            pbLogo.Visible = False
            MinimumSize = New Size(461, 322)
            MaximumSize = New Size(461, 322)
            Me.Size = New Size(461, 322)
            'label
            lblLoginMessage.Location = New Point(25, 31)

            'username label
            lblUsername.Location = New Point(26, 84)

            'username text box
            txtUsername.Location = New Point(29, 100)
            txtUsername.Size = New Size(389, 20)

            'password label
            lblPassword.Location = New Point(26, 134)

            'password text box
            txtPassword.Location = New Size(29, 150)
            txtPassword.Size = New Size(389, 20)

            'Remember me checkbox
            chkRememberMe.Location = New Point(29, 187)

            'buttons
            btnLoginLogin.Location = New Point(29, 228)
            btnLoginCancel.Location = New Point(139, 228)
            btnInfo.Location = New Point(249, 228)
        End If
    End Sub

    Private Sub SetOptionalSingleSignOnLoginFormLayout()
        'Shows Default login method / password form
        If DefaultLoginMethod = DrariRiaEnums.LoginMethod.Default Then
            DefaultLoginMethod = DrariRiaEnums.LoginMethod.Default

            'label
            lblLoginMethod.Visible = True
            cmbLoginMethod.Visible = True

            ' The single sign-on branch hides this checkbox, so switching back to the password
            ' method must show it again.
            chkRememberMe.Visible = True

            lblUsername.Text = "Username"
            lblUsername.Visible = True
            txtUsername.Visible = True

            lblPassword.Visible = True
            txtPassword.Visible = True

            ' Puts the cursor in the username box so the user can type straight after switching
            ' methods.
            txtUsername.Focus()

            ' Restores the settings colours, because the single sign-on branch paints this button
            ' with fixed colours.
            btnLoginLogin.BorderColor = My.Settings.LoginButtonColour
            btnLoginLogin.BackColor = My.Settings.LoginButtonBorderColour
            btnLoginLogin.ForeColor = My.Settings.LoginButtonForeColour
            btnLoginLogin.HighlightBackcolor = My.Settings.LoginButtonHoverColour
            btnLoginLogin.HighlightBorderColor = My.Settings.LoginButtonHoverBorderColour

            lblLoginMessage.Text = "Please log into your account"
            ' As in the password-only layout, the logo variant adds 85 pixels: the form grows from
            ' 380 to 465 and the message moves from y 31 to y 116.
            If My.MySettings.Default.CompanyName.Trim.ToUpper.Contains("DOCMAIL") Then
                pbLogo.Visible = True
                MinimumSize = New Size(461, 465)
                MaximumSize = New Size(461, 465)
                Me.Size = New Size(461, 465)

                'label
                lblLoginMessage.Location = New Point(25, 116)
                ' Resets the message size, which the single sign-on branch enlarges to 431 by 57.
                lblLoginMessage.Size = New Size(355, 33)

                lblLoginMethod.Location = New Point(26, 167)
                cmbLoginMethod.Location = New Point(29, 183)

                'username label
                lblUsername.Location = New Point(26, 224)

                'username text box
                txtUsername.Location = New Point(29, 240)
                txtUsername.Size = New Size(389, 20)

                'password label
                lblPassword.Location = New Point(26, 274)

                'password text box
                txtPassword.Location = New Size(29, 290)
                txtPassword.Size = New Size(389, 20)

                'Remember me checkbox
                chkRememberMe.Location = New Point(29, 327)

                'buttons
                btnLoginLogin.Location = New Point(29, 373)
                btnLoginCancel.Location = New Point(139, 373)
                btnInfo.Location = New Point(249, 373)
            Else
                pbLogo.Visible = False
                MinimumSize = New Size(461, 380)
                MaximumSize = New Size(461, 380)
                Me.Size = New Size(461, 380)

                'label
                lblLoginMessage.Location = New Point(25, 31)
                lblLoginMessage.Size = New Size(355, 33)

                lblLoginMethod.Location = New Point(26, 82)
                cmbLoginMethod.Location = New Point(29, 98)

                'username label
                lblUsername.Location = New Point(26, 139)

                'username text box
                txtUsername.Location = New Point(29, 155)
                txtUsername.Size = New Size(389, 20)

                'password label
                lblPassword.Location = New Point(26, 189)

                'password text box
                txtPassword.Location = New Size(29, 205)
                txtPassword.Size = New Size(389, 20)

                'Remember me checkbox
                chkRememberMe.Location = New Point(29, 242)

                'buttons
                btnLoginLogin.Location = New Point(29, 278)
                btnLoginCancel.Location = New Point(139, 278)
                btnInfo.Location = New Point(249, 278)
            End If
        Else
            'Shows SSO login form

            'default login method = SSO
            DefaultLoginMethod = DrariRiaEnums.LoginMethod.SSO

            ' Both variants use 549 by 402; only the logo's visibility depends on the company
            ' name.
            MinimumSize = New Size(549, 402)
            MaximumSize = New Size(549, 402)
            Me.Size = New Size(549, 402)

            pbLogo.Visible = My.MySettings.Default.CompanyName.Trim.ToUpper.Contains("DOCMAIL")

            ' label
            lblLoginMethod.Location = New Point(61, 156)
            cmbLoginMethod.Location = New Point(64, 172)

            pbLogo.Size = New Size(232, 80)
            pbLogo.Location = New Point(29, 24)
            ' Focus goes to the method combo box, the only input left visible in this layout.
            cmbLoginMethod.Focus()


            ' The message text, font, colour and alignment are fixed here rather than taken from
            ' settings.
            lblLoginMessage.Text = "Please log in to your Docmail account to use the Print Driver"
            lblLoginMessage.Font = New Drawing.Font(lblLoginMessage.Font.Name, 16, FontStyle.Regular)
            lblLoginMessage.ForeColor = Color.FromArgb(11, 35, 85)
            lblLoginMessage.Size = New Size(431, 57)
            lblLoginMessage.Location = New Point(59, 208)
            lblLoginMessage.TextAlign = ContentAlignment.MiddleLeft


            ' The three buttons get fixed colours with grey hover colours, replacing the settings
            ' colours from the Shown handler.
            btnLoginLogin.Style = DalbeRex.Globals.eStyleType.StyleBlack
            btnLoginLogin.Location = New Point(64, 289)
            btnLoginLogin.Size = New Size(104, 34)
            btnLoginLogin.BackColor = Color.FromArgb(11, 35, 85)
            btnLoginLogin.BorderColor = Color.FromArgb(11, 35, 85)
            btnLoginLogin.HighlightBackcolor = Drawing.Color.Gray
            btnLoginLogin.HighlightBorderColor = Drawing.Color.Gray


            'cancel button
            btnLoginCancel.Style = DalbeRex.Globals.eStyleType.StyleBlack
            btnLoginCancel.Location = New Point(189, 289)
            btnLoginCancel.Size = New Size(104, 34)
            btnLoginCancel.BackColor = Color.FromArgb(115, 189, 221)
            btnLoginCancel.BorderColor = Color.FromArgb(115, 189, 221)
            btnLoginCancel.HighlightBackcolor = Drawing.Color.Gray
            btnLoginCancel.HighlightBorderColor = Drawing.Color.Gray


            'info button
            btnInfo.Style = DalbeRex.Globals.eStyleType.StyleBlack
            btnInfo.Location = New Point(309, 289)
            btnInfo.Size = New Size(104, 34)
            btnInfo.BackColor = Color.FromArgb(115, 189, 221)
            btnInfo.BorderColor = Color.FromArgb(115, 189, 221)
            btnInfo.HighlightBackcolor = Drawing.Color.Gray
            btnInfo.HighlightBorderColor = Drawing.Color.Gray


            ' Credentials are hidden and emptied, so a login raised from this layout sends empty
            ' username and password strings with Remember me False.
            lblPassword.Visible = False
            lblLoginMethod.Visible = True
            lblUsername.Visible = False
            txtPassword.Visible = False
            txtPassword.Text = String.Empty
            txtUsername.Visible = False
            txtUsername.Text = String.Empty
            chkRememberMe.Visible = False
            chkRememberMe.Checked = False
            cmbLoginMethod.Visible = True
        End If
    End Sub

    Private Sub SetSingleSignOnOnlyFormsLayout()
        'SSO only login form
        'default login method = SSO
        DefaultLoginMethod = DrariRiaEnums.LoginMethod.SSO

        ' Height 390 is used with or without the logo; the company-name check only changes the
        ' logo and message placement.
        MinimumSize = New Size(549, 390)
        MaximumSize = New Size(549, 390)
        Me.Size = New Size(549, 390)

        If My.MySettings.Default.CompanyName.Trim.ToUpper.Contains("DOCMAIL") Then
            pbLogo.Visible = True
            lblLoginMessage.Size = New Size(265, 30)
            lblLoginMessage.Location = New Point(120, 17)
        Else
            pbLogo.Visible = False
            lblLoginMessage.Location = New Point(12, 17)
            lblLoginMessage.Size = New Size(375, 30)
        End If

        ' The logo gets the same size as in the optional layout but sits at 58,55 instead of
        ' 29,24.
        pbLogo.Size = New Size(232, 80)
        pbLogo.Location = New Point(58, 55)
        pbLogo.Focus()

        ' The message text, font, colour and alignment are set the same way as in the optional
        ' layout's single sign-on branch.
        lblLoginMessage.Text = "Please log in to your Docmail account to use the Print Driver"
        lblLoginMessage.Font = New Drawing.Font(lblLoginMessage.Font.Name, 16, FontStyle.Regular)
        lblLoginMessage.ForeColor = Color.FromArgb(11, 35, 85)
        ' These size and location values are set after the company-name branch, so they are the
        ' ones the message label ends up with in both variants.
        lblLoginMessage.Size = New Size(431, 57)
        lblLoginMessage.Location = New Point(59, 170)
        lblLoginMessage.TextAlign = ContentAlignment.MiddleLeft

        ' Buttons sit at y 278, 11 pixels higher than in the optional layout, with the same fixed
        ' colours.
        btnLoginLogin.Style = DalbeRex.Globals.eStyleType.StyleBlack
        btnLoginLogin.Location = New Point(64, 278)
        btnLoginLogin.Size = New Size(104, 34)
        btnLoginLogin.BackColor = Color.FromArgb(11, 35, 85)
        btnLoginLogin.BorderColor = Color.FromArgb(11, 35, 85)
        btnLoginLogin.HighlightBackcolor = Drawing.Color.Gray
        btnLoginLogin.HighlightBorderColor = Drawing.Color.Gray

        'cancel button
        btnLoginCancel.Style = DalbeRex.Globals.eStyleType.StyleBlack
        btnLoginCancel.Location = New Point(189, 278)
        btnLoginCancel.Size = New Size(104, 34)
        btnLoginCancel.BackColor = Color.FromArgb(115, 189, 221)
        btnLoginCancel.BorderColor = Color.FromArgb(115, 189, 221)
        btnLoginCancel.HighlightBackcolor = Drawing.Color.Gray
        btnLoginCancel.HighlightBorderColor = Drawing.Color.Gray

        'info button
        btnInfo.Style = DalbeRex.Globals.eStyleType.StyleBlack
        btnInfo.Location = New Point(309, 278)
        btnInfo.Size = New Size(104, 34)
        btnInfo.BackColor = Color.FromArgb(115, 189, 221)
        btnInfo.BorderColor = Color.FromArgb(115, 189, 221)
        btnInfo.HighlightBackcolor = Drawing.Color.Gray
        btnInfo.HighlightBorderColor = Drawing.Color.Gray

        ' Every input, including the method combo box, is hidden, and the credentials are cleared
        ' as in the optional single sign-on branch.
        lblPassword.Visible = False
        lblLoginMethod.Visible = False
        lblUsername.Visible = False
        txtPassword.Visible = False
        txtPassword.Text = String.Empty
        txtUsername.Visible = False
        txtUsername.Text = String.Empty
        chkRememberMe.Visible = False
        chkRememberMe.Checked = False
        cmbLoginMethod.Visible = False
    End Sub

#End Region
End Class
