' Stands in for the mailing web service (the SOAP port DMWSSoap at My.Settings.ApiURL,
' http://127.0.0.1:8766/Api/DMWS.asmx) that DrariRia's WebService / WebServiceProxy call.
'
' Start: mono MailingApi.exe [port, default 8766] [data folder, default "Data" beside the exe]
'
' Transport: SOAP 1.1 POSTs to any path; the operation is the local name of the first element in
' the Body, its parameters the local names of that element's children (namespaces ignored).
' ExtendedCall carries methodName plus <properties><ExtendedProperty><PropertyName/>
' <PropertyValue/>... which are read as further parameters of methodName. Every answer is
' <OpResponse><OpResult>text</OpResult></OpResponse> in https://www.cfhdocmail.com/LiveAutoAPI/.
'
' Reply text: header lines, then optionally an empty line and a body; lines end with LF.
'   Line 1: "OK", "ERROR <message>" or "MAINTENANCE <message>" (file "maintenance" in the data
'   folder switches every reply to MAINTENANCE, its first line being the message).
'   Further header lines: Key=Value, the value writing \ as \\ and LF as \n.
'   Body: list text verbatim, CSV with a header row, LF line ends.
' Every call needs username and password: the account's password or an unexpired login key (a
' single sign-on LoginToken is one). The sign-in service: GET /sso/login and /sso/jwks.json (Server.SignOn).
' Return formats other than "Text" are refused.
'
' Operations (keys / list columns):
'   GetBalance                      Balance, Terms agreed
'   ListLibraryTemplates            body Name,Product,Addressed (inserts=true: the inserts)
'   ListLibraryBackgrounds          body Name,Product
'   ListMailings                    body Mailing GUID,Order reference,Mailing name,Mailing description,
'                                   Product,Status,Created,Submitted,Despatch date,Pages,Addresses,Total cost
'   ListMailingsPageCount           Page count, Mailing count
'   GetStatus                       Mailing GUID, Order reference, Status
'   GetMailingDetails               Mailing GUID, Order reference, Mailing name, Mailing description,
'                                   Product, Status, Is mono, Is duplex, Delivery type, Despatch ASAP,
'                                   Despatch date, Address name prefix, Address name format,
'                                   Min envelope size, Discount code, PO reference, Created, Submitted,
'                                   Pages, Addresses, Pages per address, Pre-discount cost, Discount,
'                                   Cost, VAT rate, VAT, Total cost; body = proof list: Pack number,
'                                   Page count,Despatch,Title,Address line 1..8 (one pack per address,
'                                   at most 3)
'   CreateFileMailing(zipFileData)  Mailing GUID, Order reference, Status, Total cost
'   UpdateMailingOptions            as GetMailingDetails (only while "Awaiting approval")
'   UserApproveMailing              Status, Balance (needs terms agreed and enough balance)
'   CancelMailing                   Status, Balance (approved mailings are refunded)
'   DeleteMailing                   Status (not while approved)
'   ExtendedCall methods: GetPrintDriverVersionInfo (Stop versions, Upgrade warning versions,
'   Upgrade message; versions are 12 digits, "<" = below), GetUserLoginKey (Pass key, Expiry minutes,
'   Terms agreed; the real password only), GetDespatchDateRange (body Despatch date: dd/MM/yyyy,
'   working days from the next one), GetReturnAddresses (User return address, Account return
'   address, Standard envelope return address), ListClosedFaceEnvelopes (body GUID,Closed face
'   envelope name,Small image GUID,Large image GUID,Return address), AgreeToTerms(email, post,
'   telephone, textMessage), ListSyratoCampaigns / ListReplyEnvelopes / ListMailingFilters
'   (pageSize, pageNumber; bodies Campaign GUID,Campaign name / Reply envelope name /
'   Category,Filter name), SetPOReference(mailingGuid, poReference) (PO reference),
'   GetProofFile(mailingGuid, packNumber) (File name; body = the proof PDF in base64).
' Statuses: Awaiting approval -> Approved -> Despatched (once its despatch date has passed), or
' Cancelled. Paging: pages of pageSize numbered from 1.
'
' Uploaded zip: one *.pdf (the document), optionally one *.csv (addresses, header row, one record
' per recipient), any Documents/*.pdf (uploaded documents sent to every recipient) and one *.xml
' manifest whose elements (any namespace) MailingName,
' MailingDescription, ProductType, IsMono, IsDuplex, DeliveryType (First, Second, Standard,
' Airmail), DespatchASAP, DespatchDate (dd/MM/yyyy), DiscountCode, AddressNamePrefix,
' AddressNameFormat, MinEnvelopeSize, PagesPerAddress, EnvelopeName (closed-face envelope),
' ReturnAddress, SyratoCampaign, ReplyEnvelopeName, LibraryDocument (library document, attribute
' Background: its library background), UploadedDocument (an uploaded document's name, attribute
' Background) and Insert are read where present; the last three may repeat
' (GetMailingDetails: Library documents, Inserts, Reply envelope, Uploaded documents, Uploaded pages).
' Cost per address = PerPack + (pages per address + uploaded pages) * PerPageMono or PerPageColour
' (prices.txt for the product and delivery type), less the discount code's percent, plus VAT
' (settings.txt). Library documents and inserts carry no pages in library.txt and add no cost.
'
' Data folder: tab-separated text tables with a header row (same escapes as reply values):
' accounts, loginkeys, mailings, library, replyenvelopes, closedfaceenvelopes, syratocampaigns,
' mailingfilters, prices, discounts, driverversions, settings; mailings/<GUID>/ holds each mailing's
' document.pdf, addresses.csv, Documents/ (uploaded documents) and proofs. State is saved back after every change.
Imports System.Net
Imports System.Xml

Public Module Program
    Public Sub Main(args As String())
        Dim iPort As Integer = If(args.Length > 0, CInt(args(0)), 8766)
        Dim sData As String = If(args.Length > 1, args(1), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data"))
        Dim oServer As New Server(iPort, sData)
        oServer.Start()
        Console.WriteLine($"MailingApi listening on http://127.0.0.1:{iPort}/ (data: {IO.Path.GetFullPath(sData)})")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module

''' <summary>
''' The SOAP side: one HttpListener answered on a background thread, one request at a time.
''' </summary>
Public Class Server
    Private Const ApiNamespace As String = "https://www.cfhdocmail.com/LiveAutoAPI/"
    Private ReadOnly oListener As New HttpListener()
    Private ReadOnly oService As Service
    Private ReadOnly oSigningKey As New Global.System.Security.Cryptography.RSACryptoServiceProvider(2048)
    Private Const SigningKeyId As String = "mailingapi-sso"

    Public Sub New(port As Integer, dataFolder As String)
        oService = New Service(dataFolder)
        oListener.Prefixes.Add($"http://127.0.0.1:{port}/")
    End Sub

    Public Sub Start()
        oListener.Start()
        Dim oThread As New Threading.Thread(AddressOf Listen) With {.IsBackground = True, .Name = "MailingApi"}
        oThread.Start()
    End Sub

    Public Sub [Stop]()
        oListener.Close()
    End Sub

    Private Sub Listen()
        While oListener.IsListening
            Dim oContext As HttpListenerContext
            Try
                oContext = oListener.GetContext()
            Catch ex As Exception
                Return
            End Try
            Try
                If oContext.Request.HttpMethod = "GET" AndAlso oContext.Request.Url.AbsolutePath.StartsWith("/sso/") Then
                    SignOn(oContext)
                ElseIf oContext.Request.HttpMethod = "GET" Then
                    Describe(oContext)
                Else
                    Answer(oContext)
                End If
            Catch ex As Exception
                Console.WriteLine("Request failed: " & ex.Message)
                Send(oContext, 500, "text/plain", "Request failed: " & ex.Message)
            End Try
        End While
    End Sub

    ''' <summary>
    ''' GET: with ?WSDL a WSDL naming the operations answered, otherwise a plain page listing them.
    ''' </summary>
    Private Sub Describe(oContext As HttpListenerContext)
        If oContext.Request.Url.Query.ToUpperInvariant().Contains("WSDL") Then
            Dim oWsdl As New Text.StringBuilder($"<?xml version=""1.0"" encoding=""utf-8""?><wsdl:definitions xmlns:wsdl=""http://schemas.xmlsoap.org/wsdl/"" xmlns:soap=""http://schemas.xmlsoap.org/wsdl/soap/"" xmlns:tns=""{ApiNamespace}"" targetNamespace=""{ApiNamespace}""><wsdl:portType name=""DMWSSoap"">")
            For Each sOperation In Service.Operations
                oWsdl.Append($"<wsdl:operation name=""{sOperation}"" />")
            Next
            oWsdl.Append($"</wsdl:portType><wsdl:service name=""DMWS""><wsdl:port name=""DMWSSoap"" binding=""tns:DMWSSoap""><soap:address location=""{oContext.Request.Url.GetLeftPart(UriPartial.Path)}"" /></wsdl:port></wsdl:service></wsdl:definitions>")
            Send(oContext, 200, "text/xml; charset=utf-8", oWsdl.ToString())
        Else
            Send(oContext, 200, "text/plain; charset=utf-8", "MailingApi (stand-in DMWS). Operations: " & String.Join(", ", Service.Operations) & vbLf)
        End If
    End Sub

    ''' <summary>
    ''' The single sign-on service. /sso/jwks.json: the signing key as a JWK set. /sso/login?callback=
    ''' asks for username and password (a GET form); with the right ones it sends the browser to
    ''' callback?token=, a JWT signed RS256 with claims sub, LoginToken (the password for the API)
    ''' and LoginExpiryDateTime (settings.txt's SignOnTokenSeconds after the sign-in). The key is
    ''' made at start, so tokens of an earlier run fail.
    ''' </summary>
    Private Sub SignOn(oContext As HttpListenerContext)
        Dim oQuery = oContext.Request.QueryString
        If oContext.Request.Url.AbsolutePath = "/sso/jwks.json" Then
            Dim oJwk As New Jose.Jwk(oSigningKey, False) With {.KeyId = SigningKeyId}
            Send(oContext, 200, "application/json", New Jose.JwkSet(oJwk).ToJson(Jose.JWT.DefaultSettings.JsonMapper))
            Return
        End If
        Dim sUser As String = If(oQuery("username"), "")
        Dim dExpires As Date
        Dim sLoginToken As String = If(sUser = "", Nothing, oService.SignOn(sUser, If(oQuery("password"), ""), dExpires))
        If sLoginToken Is Nothing Then
            Dim sNote As String = If(sUser = "", "", "<p>Invalid username or password.</p>")
            Send(oContext, 200, "text/html; charset=utf-8", $"<html><body><h3>Sign in</h3>{sNote}<form method=""get""><input type=""hidden"" name=""callback"" value=""{Net.WebUtility.HtmlEncode(oQuery("callback"))}"">" &
                 "Username <input name=""username""><br>Password <input name=""password"" type=""password""><br><input type=""submit"" value=""Sign in""></form></body></html>")
            Return
        End If
        Dim oClaims As New Dictionary(Of String, Object) From {{"sub", sUser.Trim()}, {"LoginToken", sLoginToken}, {"LoginExpiryDateTime", dExpires.ToString("yyyy-MM-ddTHH:mm:ssZ")}}
        Dim sToken As String = Jose.JWT.Encode(oClaims, oSigningKey, Jose.JwsAlgorithm.RS256, New Dictionary(Of String, Object) From {{"kid", SigningKeyId}})
        Console.WriteLine($"{Now:HH:mm:ss} sign-in {sUser} -> {oQuery("callback")}")
        oContext.Response.Redirect(oQuery("callback") & "?token=" & sToken)
        oContext.Response.Close()
    End Sub

    Private Shared Sub Send(oContext As HttpListenerContext, iStatus As Integer, sType As String, sText As String)
        Dim oBytes() As Byte = New Text.UTF8Encoding(False).GetBytes(sText)
        oContext.Response.StatusCode = iStatus
        oContext.Response.ContentType = sType
        oContext.Response.ContentLength64 = oBytes.Length
        oContext.Response.OutputStream.Write(oBytes, 0, oBytes.Length)
        oContext.Response.Close()
    End Sub

    Private Sub Answer(oContext As HttpListenerContext)
        Dim oRequest As New XmlDocument()
        oRequest.Load(oContext.Request.InputStream)
        Dim oBody As XmlNode = oRequest.SelectSingleNode("//*[local-name()='Body']")
        Dim oOperation As XmlElement = oBody.ChildNodes.OfType(Of XmlElement)().First()

        Dim sOperation As String = oOperation.LocalName
        Dim oArgs As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each oElement As XmlElement In oOperation.ChildNodes.OfType(Of XmlElement)()
            If oElement.LocalName = "properties" Then
                For Each oProperty As XmlElement In oElement.ChildNodes.OfType(Of XmlElement)()
                    Dim oName As XmlNode = oProperty.SelectSingleNode("*[local-name()='PropertyName']")
                    Dim oValue As XmlNode = oProperty.SelectSingleNode("*[local-name()='PropertyValue']")
                    If oName IsNot Nothing Then oArgs(oName.InnerText) = If(oValue Is Nothing, "", oValue.InnerText)
                Next
            Else
                oArgs(oElement.LocalName) = oElement.InnerText
            End If
        Next

        Dim sReply As String = oService.Handle(sOperation, oArgs)
        Console.WriteLine($"{Now:HH:mm:ss} {sOperation} {If(oArgs.ContainsKey("methodName"), oArgs("methodName") & " ", "")}-> {Split(sReply, vbLf)(0)}")

        Dim oSettings As New XmlWriterSettings With {.Encoding = New Text.UTF8Encoding(False), .NewLineHandling = NewLineHandling.None}
        Using oStream As New IO.MemoryStream()
            Using oWriter As XmlWriter = XmlWriter.Create(oStream, oSettings)
                oWriter.WriteStartElement("soap", "Envelope", "http://schemas.xmlsoap.org/soap/envelope/")
                oWriter.WriteStartElement("soap", "Body", "http://schemas.xmlsoap.org/soap/envelope/")
                oWriter.WriteStartElement(sOperation & "Response", ApiNamespace)
                oWriter.WriteElementString(sOperation & "Result", ApiNamespace, sReply)
                oWriter.WriteEndDocument()
            End Using
            Send(oContext, 200, "text/xml; charset=utf-8", New Text.UTF8Encoding(False).GetString(oStream.ToArray()))
        End Using
    End Sub
End Class
