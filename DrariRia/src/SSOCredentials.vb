''' <summary>
''' Turns a login server's redirect URL into stored single sign-on credentials. Update strips the
''' "?" from the URL's query and splits it into name/value pairs, first on "&amp;" and then on "=",
''' through Globals.Split. It then requires exactly one pair, named "token" in any letter case. That
''' value goes with the configured JWK path or URL to Jwt.GetPrintDriverJwtPayload, whose subject,
''' login token and expiry are stored before HasBeenUpdated and UpdatedDateTime are set. Any
''' exception is shown in a message box instead of being rethrown, so HasBeenUpdated stays false
''' until an update succeeds.
''' </summary>
Public Class SSOCredentials

    Sub New()
        Me.HasBeenUpdated = False
    End Sub

    Property Username As String
    Property Token As String
    Property ExpiryDateTime As DateTime
    Property UpdatedDateTime As DateTime
    Property HasBeenUpdated As Boolean

    Sub Update(urlResponse As String)
        Try
            Dim parsedUrl = New Uri(urlResponse)
            Dim args As List(Of ParameterInfo) = SplitArguments(parsedUrl.Query.Replace("?", String.Empty).Trim())

            If args.Count <> 1 Then
                Throw New Exception("Invalid response received from login server")
            End If

            Dim arg = args.First()
            If arg.Tag.Trim().ToLower() <> "token" Then
                Throw New Exception("No token received from login server")
            End If

            Dim payload = Jwt.GetPrintDriverJwtPayload(My.Settings.JwkPathOrUrl, arg.Value)
            Me.Username = payload.Sub
            Me.Token = payload.LoginToken
            Me.ExpiryDateTime = payload.LoginExpiryDateTime
            Me.HasBeenUpdated = True
            Me.UpdatedDateTime = Now()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Function SplitArguments(arguments As String) As List(Of ParameterInfo)
        Dim result As New List(Of ParameterInfo)

        Dim split = Globals.Split(arguments, {"&"}).ToList()

        For Each s In split
            Dim parts As String() = Globals.Split(s, {"="})
            result.Add(New ParameterInfo With {.Tag = parts(0).Trim().ToLower(), .Value = parts(1)})
        Next

        Return result
    End Function

End Class
