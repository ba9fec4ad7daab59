Imports DrariRia.DrariRiaEnums

''' <summary>
''' How a login ended: Okay with Globals holding the user, or Cancelled (the user cancelled the
''' login or declined the terms of service).
''' </summary>
Public Enum LogOnRequestResponse
    Okay
    Cancelled
End Enum

''' <summary>
''' Drives a login: frmLogin, the credentials checked with the web service, frmTermsOfService when
''' the account has not agreed them, then Globals' current user, password and login method. With
''' key exchange on, Globals.CurrentPassword then hands out login keys (GetUserLoginKey). Single
''' sign-on opens the sign-in page in the browser and waits for its callback URL to reach
''' Globals.SetSSOTokenInfo; the token it carries is the password.
''' </summary>
Public Class LoginOrSignOn

    Private WithEvents oLoginForm As frmLogin
    Private WithEvents oSSOTimer As Timer
    Private eResponse As LogOnRequestResponse
    ''' <summary>
    ''' Set when a check failed: the form is shown again with this message.
    ''' </summary>
    Private sRetryMessage As String
    Private bCloseOnCancel As Boolean

    ''' <summary>
    ''' Without bForceLogin (start-up), a single sign-on token already held and unexpired (the
    ''' program was started with its callback URL) logs in without the form. sUsername is the user
    ''' logged in now, "" for none: then cancelling deletes the mailings waiting in the watch folder,
    ''' as frmLogin and frmTermsOfService warn, and the caller ends. sMessage is shown on the form
    ''' ("" keeps its own text).
    ''' </summary>
    Public Function Logon(ByVal bForceLogin As Boolean, ByVal sUsername As String, ByVal sMessage As String, ByVal oOwner As IWin32Window) As LogOnRequestResponse
        bCloseOnCancel = sUsername.Trim() = ""
        If Not bForceLogin AndAlso Globals.DefaultLoginMethod = LoginMethod.SSO AndAlso Globals.SSOCredentials.HasBeenUpdated AndAlso Not Globals.SSTokenHasExpired() Then
            If CheckAccount(Globals.SSOCredentials.Username, Globals.SSOCredentials.Token, LoginMethod.SSO, Nothing) Then Return LogOnRequestResponse.Okay
            If sRetryMessage Is Nothing Then Return eResponse
            sMessage = sRetryMessage
        End If

        Do
            sRetryMessage = Nothing
            eResponse = LogOnRequestResponse.Cancelled
            oLoginForm = New frmLogin With {.CloseOnCancel = bCloseOnCancel}
            Try
                oLoginForm.ShowDialog(oOwner, sMessage, "")
            Finally
                If oSSOTimer IsNot Nothing Then oSSOTimer.Stop()
                oLoginForm.Dispose()
                oLoginForm = Nothing
            End Try
            sMessage = sRetryMessage
        Loop While sRetryMessage IsNot Nothing
        Return eResponse
    End Function

    Private Sub oLoginForm_LoginEvent(username As String, password As String, rememberMe As Boolean, defaultLoginMethod As LoginMethod, callingForm As Form) Handles oLoginForm.LoginEvent
        If defaultLoginMethod = LoginMethod.SSO Then
            OpenSignInPage()
        Else
            Finish(CheckAccount(username, password, LoginMethod.Default, callingForm))
        End If
    End Sub

    Private Sub oLoginForm_CancelEvent(closeOnCancel As Boolean) Handles oLoginForm.CancelEvent
        If closeOnCancel Then Globals.DirWatcher.ClearWatchFolder("Login cancelled")
        oLoginForm.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The browser signs in; the callback URL it is sent to comes back through
    ''' Globals.SetSSOTokenInfo (the protocol handler starts PrintDesktop with it), which the
    ''' timer waits for.
    ''' </summary>
    Private Sub OpenSignInPage()
        Globals.SSOCredentials.HasBeenUpdated = False
        Dim sUrl As String = Globals.SsoSignInPage & "?callback=" & Uri.EscapeDataString(CStr(Globals.SsoCallbackRegistryIdentifier) & "://login")
        LogFile.WriteCsv("", "LoginOrSignOn.OpenSignInPage", "Opening the sign-in page " & sUrl)
        Try
            Process.Start(sUrl)
        Catch ex As Exception
            ' No browser to hand the page to: the user opens it, and the callback is awaited all the same.
            LogFile.WriteCsv("", "LoginOrSignOn.OpenSignInPage", "Unable to open the sign-in page: " & ex.Message)
            Globals.ShowPrompt("OK", "", "Please open this page in your browser to sign in:" & vbCrLf & sUrl, "Single sign-on", IconType.None, False)
        End Try
        If oSSOTimer Is Nothing Then oSSOTimer = New Timer With {.Interval = 500}
        oSSOTimer.Start()
    End Sub

    Private Sub oSSOTimer_Tick(sender As Object, e As EventArgs) Handles oSSOTimer.Tick
        If Not Globals.SSOCredentials.HasBeenUpdated Then Exit Sub
        oSSOTimer.Stop()
        Finish(CheckAccount(Globals.SSOCredentials.Username, Globals.SSOCredentials.Token, LoginMethod.SSO, oLoginForm))
    End Sub

    ''' <summary>
    ''' Closes the form: OK when logged in, Retry to show it again with sRetryMessage, else Cancel.
    ''' </summary>
    Private Sub Finish(bLoggedIn As Boolean)
        If bLoggedIn Then
            oLoginForm.DialogResult = DialogResult.OK
        ElseIf sRetryMessage IsNot Nothing Then
            oLoginForm.DialogResult = DialogResult.Retry
        Else
            oLoginForm.DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Asks the service for the account (GetBalance, which also tells whether the terms are
    ''' agreed). A refusal leaves the service's message in sRetryMessage; terms not agreed show
    ''' frmTermsOfService, and declining them cancels the login.
    ''' </summary>
    Private Function CheckAccount(sUsername As String, sPassword As String, eMethod As LoginMethod, oCallingForm As Form) As Boolean
        Dim oReply As WebService.ReturnFormat
        oReply = New WebService(Globals.ApiMainCache).GetBalance(sUsername, sPassword)
        If oReply.HasError Then
            LogFile.WriteCsv("", "LoginOrSignOn.CheckAccount", "Login refused: " & oReply.ErrorMessage)
            sRetryMessage = oReply.ErrorMessage
            Return False
        End If

        If Globals.EnableTermsAgreementValidation AndAlso Not oReply.GetHashValue("Terms agreed").Equals("True", StringComparison.OrdinalIgnoreCase) Then
            Using oTerms As New frmTermsOfService
                If oTerms.ShowDialog(sUsername, sPassword, bCloseOnCancel, oCallingForm) <> DialogResult.OK Then
                    If bCloseOnCancel Then Globals.DirWatcher.ClearWatchFolder("Terms of service not agreed")
                    eResponse = LogOnRequestResponse.Cancelled
                    Return False
                End If
            End Using
        End If

        Globals.CurrentUsername = sUsername
        Globals.CurrentPassword = sPassword
        Globals.DefaultLoginMethod = eMethod
        eResponse = LogOnRequestResponse.Okay
        Return True
    End Function

End Class
