Imports System.Security.Cryptography
Imports Newtonsoft.Json.Linq

''' <summary>
''' The single sign-on token: a JWT signed RS256 by the sign-in service, whose public key is a JWK
''' set (or one JWK) at a file path or URL.
''' </summary>
Public Class Jwt

    Public Class PrintDriverJwtPayload
        Public Property [Sub] As String
        Public Property LoginToken As String
        ''' <summary>
        ''' Local time, as SSOCredentials compares it with Now.
        ''' </summary>
        Public Property LoginExpiryDateTime As DateTime
    End Class

    ''' <summary>
    ''' Verifies the token against the key its header names (kid; the first key when it names
    ''' none) and returns its claims sub, LoginToken and LoginExpiryDateTime. An unknown key or a
    ''' bad signature throws.
    ''' </summary>
    Public Shared Function GetPrintDriverJwtPayload(ByVal sJwkPathOrUrl As String, ByVal sToken As String) As PrintDriverJwtPayload
        Dim sJwk As String
        If sJwkPathOrUrl.StartsWith("http", StringComparison.OrdinalIgnoreCase) Then
            Using oClient As New Net.WebClient()
                sJwk = oClient.DownloadString(sJwkPathOrUrl)
            End Using
        Else
            sJwk = IO.File.ReadAllText(sJwkPathOrUrl)
        End If

        Dim oJwk As JObject = JObject.Parse(sJwk)
        Dim oKeys As IEnumerable(Of JToken) = If(oJwk("keys") IsNot Nothing, oJwk("keys").Children(), {oJwk})
        Dim oHeaders As IDictionary(Of String, Object) = Jose.JWT.Headers(sToken)
        Dim sKid As String = If(oHeaders.ContainsKey("kid"), CStr(oHeaders("kid")), Nothing)
        Dim oKey As JToken = oKeys.FirstOrDefault(Function(k) sKid Is Nothing OrElse CStr(k("kid")) = sKid)
        If oKey Is Nothing Then Throw New Exception("The login token was signed with an unknown key")

        Using oRsa As New RSACryptoServiceProvider()
            oRsa.ImportParameters(New RSAParameters With {.Modulus = Jose.Base64Url.Decode(CStr(oKey("n"))), .Exponent = Jose.Base64Url.Decode(CStr(oKey("e")))})
            Dim oClaims As JObject = JObject.Parse(Jose.JWT.Decode(sToken, oRsa, Jose.JwsAlgorithm.RS256))
            Return New PrintDriverJwtPayload With {
                .Sub = CStr(oClaims("sub")),
                .LoginToken = CStr(oClaims("LoginToken")),
                .LoginExpiryDateTime = oClaims.Value(Of Date)("LoginExpiryDateTime").ToLocalTime()}
        End Using
    End Function

End Class
