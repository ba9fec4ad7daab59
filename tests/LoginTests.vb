Imports System.IO
Imports System.Net
Imports DrariRia
Imports DrariRia.DrariRiaEnums

''' <summary>
''' The login (LoginOrSignOn, frmLogin, frmTermsOfService, single sign-on) against the stand-in
''' MailingApi, started here on a free port with a fresh copy of its shipped data. The forms are
''' answered as a user would: a timer on the test thread fills the fields and clicks.
''' </summary>
Public Class LoginTests
    Implements IDisposable

    Private Shared ReadOnly sSite As String
    Private Shared ReadOnly oSettings As System.Configuration.ApplicationSettingsBase = StandIn.DrariRiaSettings

    Shared Sub New()
        sSite = StandIn.Start(Nothing)
    End Sub

    Private ReadOnly sSaved() As String = {CStr(oSettings("ApiURL")), CStr(oSettings("JwkPathOrUrl")), Globals.CurrentUsername, Globals.CurrentPassword}

    Public Sub New()
        ' Application-scoped settings: only the in-memory values change.
        oSettings("ApiURL") = sSite & "Api/DMWS.asmx"
        oSettings("JwkPathOrUrl") = sSite & "sso/jwks.json"
        Globals.SsoSignInPage = sSite & "sso/login"
    End Sub

    ''' <summary>
    ''' Other test classes find the service and user they set.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        oSettings("ApiURL") = sSaved(0)
        oSettings("JwkPathOrUrl") = sSaved(1)
        Globals.CurrentUsername = sSaved(2)
        Globals.CurrentPassword = sSaved(3)
    End Sub

    ''' <summary>
    ''' Runs Logon while Answering answers its forms.
    ''' </summary>
    Private Shared Function Logon(bForce As Boolean, sUser As String, oSeen As List(Of String), ParamArray oSteps() As Action(Of Form)) As LogOnRequestResponse
        Dim eResponse As LogOnRequestResponse
        Answering(Sub() eResponse = New LoginOrSignOn().Logon(bForce, sUser, "", Nothing), oSeen, oSteps)
        Return eResponse
    End Function

    ''' <summary>
    ''' Runs oAction while a timer answers each form as it opens (other than those open before) with
    ''' the next step; a form beyond the steps is closed. oSeen gets the names of the forms shown
    ''' (and a failed step's error).
    ''' </summary>
    Friend Shared Sub Answering(oAction As Action, oSeen As List(Of String), ParamArray oSteps() As Action(Of Form))
        Dim oDone As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)()), iNext As Integer = 0
        Using oTimer As New Timer With {.Interval = 300}
            AddHandler oTimer.Tick, Sub()
                                        Dim oForm = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso Not oDone.Contains(f))
                                        If oForm Is Nothing Then Exit Sub
                                        oDone.Add(oForm)
                                        oSeen.Add(oForm.Name)
                                        Dim iStep As Integer = iNext
                                        iNext += 1
                                        ' Run after the tick, so a dialog the step opens gets answered too.
                                        oForm.BeginInvoke(New Action(Sub()
                                                                         Try
                                                                             If iStep >= oSteps.Length Then oForm.Close() Else oSteps(iStep)(oForm)
                                                                         Catch ex As Exception
                                                                             oSeen.Add(ex.Message)
                                                                             oForm.Close()
                                                                         End Try
                                                                     End Sub))
                                    End Sub
            oTimer.Start()
            oAction()
        End Using
    End Sub

    Friend Shared Sub Press(oForm As Form, sControl As String)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(oForm.Controls.Find(sControl, True)(0), {EventArgs.Empty})
    End Sub

    Friend Shared Sub LogIn(oForm As Form, sUser As String, sPassword As String)
        oForm.Controls.Find("txtUsername", True)(0).Text = sUser
        oForm.Controls.Find("txtPassword", True)(0).Text = sPassword
        Press(oForm, "btnLoginLogin")
    End Sub

    ''' <summary>
    ''' The sign-in page as the browser uses it: the callback URL it sends the browser to.
    ''' </summary>
    Private Shared Function SignIn(sPageUrl As String, sUser As String, sPassword As String) As String
        Dim oRequest = CType(WebRequest.Create($"{sPageUrl}&username={sUser}&password={sPassword}"), HttpWebRequest)
        oRequest.AllowAutoRedirect = False
        Using oResponse = oRequest.GetResponse()
            Return oResponse.Headers("Location")
        End Using
    End Function

    Private Shared Function Balance(sUser As String, sPassword As String) As WebService.ReturnFormat
        Return New WebService(Nothing).GetBalance(sUser, sPassword)
    End Function

    <Fact>
    Public Sub PasswordIsCheckedByTheServiceAndAWrongOneAsksAgain()
        Dim oSeen As New List(Of String), sShown As String = ""
        Assert.Equal(LogOnRequestResponse.Okay, Logon(True, "", oSeen,
            Sub(f) LogIn(f, "demo", "wrong"),
            Sub(f)
                sShown = f.Controls.Find("lblLoginMessage", True)(0).Text
                LogIn(f, "demo", "demo123")
            End Sub))
        Assert.Equal({"frmLogin", "frmLogin"}, oSeen)
        Assert.Equal("Invalid username or password.", sShown)
        Assert.Equal("demo", Globals.CurrentUsername)
        Assert.Equal("demo123", Globals.CurrentPassword)
        Assert.Equal(LoginMethod.Default, Globals.DefaultLoginMethod)

        ' Changing credentials and cancelling (confirmed in the prompt) keeps the user logged in.
        oSeen.Clear()
        Assert.Equal(LogOnRequestResponse.Cancelled, Logon(True, "demo", oSeen, Sub(f) Press(f, "btnLoginCancel"), Sub(f) Press(f, "btnHoverOK")))
        Assert.Equal({"frmLogin", "frmMessageBox"}, oSeen)
        Assert.Equal("demo", Globals.CurrentUsername)
    End Sub

    <Fact>
    Public Sub TermsAreAgreedOnceAndNotAskedAgain()
        Dim oSeen As New List(Of String)
        Dim eResponse = Logon(True, "demo", oSeen,
            Sub(f) LogIn(f, "newuser", "newpass"),
            Sub(f)
                Press(f, "chkConfirm")
                Press(f, "btnOK")
            End Sub)
        Assert.Equal({"frmLogin", "frmTermsOfService"}, oSeen)
        Assert.Equal(LogOnRequestResponse.Okay, eResponse)
        Assert.Equal("True", Balance("newuser", "newpass").GetHashValue("Terms agreed"))

        oSeen.Clear()
        Assert.Equal(LogOnRequestResponse.Okay, Logon(True, "newuser", oSeen, Sub(f) LogIn(f, "newuser", "newpass")))
        Assert.Equal({"frmLogin"}, oSeen)
        Assert.Equal("newuser", Globals.CurrentUsername)
    End Sub

    <Fact>
    Public Sub KeyExchangeHandsOutLoginKeys()
        Dim oLastUpdate = GetType(Globals).GetField("dLastUserLoginKeyUpdate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        oSettings("ApplyKeyExchange") = True
        Try
            Assert.Equal(LogOnRequestResponse.Okay, Logon(True, "", New List(Of String), Sub(f) LogIn(f, "demo", "demo123")))
            Globals.ExpiryMinutes = 0
            Dim sKey As String = Globals.CurrentPassword
            Assert.NotEqual("demo123", sKey)
            Assert.False(Balance("demo", sKey).HasError)
            Assert.Equal(sKey, Globals.CurrentPassword)

            ' Past half its 60 minutes (ExpiryMinutesPercent 50) the key is replaced.
            oLastUpdate.SetValue(Nothing, Now.ToUniversalTime.AddMinutes(-31))
            Dim sNewKey As String = Globals.CurrentPassword
            Assert.NotEqual(sKey, sNewKey)
            Assert.False(Balance("demo", sNewKey).HasError)

            ' A refused download hands out the password itself.
            Globals.CurrentPassword = "changed"
            oLastUpdate.SetValue(Nothing, Now.ToUniversalTime.AddMinutes(-31))
            Assert.Equal("changed", Globals.CurrentPassword)
        Finally
            oSettings("ApplyKeyExchange") = False
            Globals.CurrentPassword = "demo123"
        End Try
    End Sub

    <Fact>
    Public Sub SingleSignOnCallbackSetsTheCredentials()
        oSettings("SingleSignOn") = 2
        Try
            ' No browser here: the page to open is shown to the user instead.
            Dim oSeen As New List(Of String), sShown As String = ""
            Assert.Equal(LogOnRequestResponse.Okay, Logon(True, "", oSeen,
                Sub(f) Press(f, "btnLoginLogin"),
                Sub(f)
                    sShown = f.Controls.Find("lblMessage", True)(0).Text
                    Press(f, "btnHoverOK")
                    ' The browser signs in; the protocol handler passes the callback URL on.
                    Globals.SetSSOTokenInfo(SignIn(sShown.Substring(sShown.IndexOf("http")), "demo", "demo123"))
                End Sub))
            Assert.Equal({"frmLogin", "frmMessageBox"}, oSeen)
            Assert.EndsWith(vbCrLf & sSite & "sso/login?callback=com.example.docmailprintdriver%3A%2F%2Flogin", sShown)
            Assert.Equal(LoginMethod.SSO, Globals.DefaultLoginMethod)
            Assert.Equal("demo", Globals.CurrentUsername)
            Assert.Equal(Globals.SSOCredentials.Token, Globals.CurrentPassword)
            Assert.False(Balance("demo", Globals.CurrentPassword).HasError)

            ' At start-up an unexpired token (the callback URL came with the program) needs no form.
            oSeen.Clear()
            Assert.Equal(LogOnRequestResponse.Okay, Logon(False, "", oSeen))
            Assert.Empty(oSeen)
        Finally
            oSettings("SingleSignOn") = 0
            Globals.DefaultLoginMethod = LoginMethod.Default
        End Try
    End Sub

    <Fact>
    Public Sub TokenIsVerifiedAgainstTheServedKeyAndExpiryIsTold()
        Dim sCallback As String = SignIn(Globals.SsoSignInPage & "?callback=test%3A%2F%2Flogin", "demo", "demo123")
        Dim sToken As String = sCallback.Substring(sCallback.IndexOf("token=") + 6)
        Dim oPayload = Jwt.GetPrintDriverJwtPayload(sSite & "sso/jwks.json", sToken)
        Assert.Equal("demo", oPayload.Sub)
        Assert.InRange(oPayload.LoginExpiryDateTime, Now.AddMinutes(59), Now.AddMinutes(61))

        ' The same signature over another user's claims is refused.
        Dim sParts() As String = sToken.Split("."c)
        Dim sClaims As String = Text.Encoding.UTF8.GetString(Jose.Base64Url.Decode(sParts(1))).Replace("""demo""", """newuser""")
        Dim sForged As String = sParts(0) & "." & Jose.Base64Url.Encode(Text.Encoding.UTF8.GetBytes(sClaims)) & "." & sParts(2)
        Assert.ThrowsAny(Of Exception)(Function() Jwt.GetPrintDriverJwtPayload(sSite & "sso/jwks.json", sForged))

        Dim oCredentials As New SSOCredentials With {.ExpiryDateTime = Now.AddMinutes(3).AddSeconds(30)}
        Assert.True(Globals.HasSSOTokenNearlyExpired(oCredentials, 5))
        Assert.False(Globals.HasSSOTokenNearlyExpired(oCredentials, 2))
        Assert.Matches("^03:[23]\d$", Globals.GetSSOTokenRemainingTime(oCredentials))
        oCredentials.ExpiryDateTime = Now.AddHours(1).AddMinutes(5).AddSeconds(30)
        Assert.Matches("^01:05:[23]\d$", Globals.GetSSOTokenRemainingTime(oCredentials))
        Dim oSaved As SSOCredentials = Globals.SSOCredentials
        Try
            Globals.SSOCredentials = New SSOCredentials With {.ExpiryDateTime = Now.AddSeconds(-1)}
            Assert.True(Globals.SSTokenHasExpired())
            Globals.SSOCredentials.ExpiryDateTime = Now.AddMinutes(1)
            Assert.False(Globals.SSTokenHasExpired())
        Finally
            Globals.SSOCredentials = oSaved
        End Try
    End Sub

End Class
