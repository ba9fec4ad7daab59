' Stands in for the mailing web service's logic and store (see Program.vb for the wire format,
' operations and data files).
Imports System.Globalization
Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports UglyToad.PdfPig
Imports UglyToad.PdfPig.Core
Imports UglyToad.PdfPig.Content
Imports UglyToad.PdfPig.Fonts.Standard14Fonts
Imports UglyToad.PdfPig.Writer

''' <summary>
''' A tab-separated text table with a header row, loaded whole and saved whole.
''' </summary>
Public Class Table
    Public ReadOnly Columns As New List(Of String)
    Public ReadOnly Rows As New List(Of Dictionary(Of String, String))
    Private ReadOnly sPath As String

    Public Sub New(sPath As String, ParamArray sColumns() As String)
        Me.sPath = sPath
        Dim sLines As New List(Of String)
        If File.Exists(sPath) Then sLines.AddRange(File.ReadAllLines(sPath).Where(Function(s) s.Trim() <> "" AndAlso Not s.StartsWith("#")))
        Columns.AddRange(If(sLines.Count > 0, sLines(0).Split(ControlChars.Tab), sColumns))
        Columns.AddRange(sColumns.Except(Columns).ToList())
        For Each sLine As String In sLines.Skip(1)
            Dim sFields() As String = sLine.Split(ControlChars.Tab)
            Dim oRow As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 0 To Columns.Count - 1
                oRow(Columns(i)) = If(i < sFields.Length, Service.Unescape(sFields(i)), "")
            Next
            Rows.Add(oRow)
        Next
    End Sub

    Public Function Add(ParamArray sValues() As String) As Dictionary(Of String, String)
        Dim oRow As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For i As Integer = 0 To Columns.Count - 1
            oRow(Columns(i)) = If(i < sValues.Length, sValues(i), "")
        Next
        Rows.Add(oRow)
        Return oRow
    End Function

    Public Sub Save()
        Dim oText As New StringBuilder(String.Join(vbTab, Columns) & vbLf)
        For Each oRow In Rows
            oText.Append(String.Join(vbTab, Columns.Select(Function(c) Service.Escape(oRow(c)).Replace(vbTab, " "))) & vbLf)
        Next
        File.WriteAllText(sPath, oText.ToString())
    End Sub
End Class

''' <summary>
''' Answers one operation from the request and the stored state.
''' </summary>
Public Class Service
    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private Const UkDate As String = "dd/MM/yyyy"
    Private Const Stamp As String = "yyyy-MM-dd HH:mm:ss"

    ''' <summary>
    ''' The SOAP operations answered, then the ExtendedCall methods.
    ''' </summary>
    Public Shared ReadOnly Operations() As String = {"GetBalance", "ListLibraryTemplates", "ListLibraryBackgrounds", "ListMailings", "ListMailingsPageCount",
        "GetStatus", "GetMailingDetails", "CreateFileMailing", "UpdateMailingOptions", "UserApproveMailing", "CancelMailing", "DeleteMailing", "ExtendedCall",
        "GetPrintDriverVersionInfo", "GetUserLoginKey", "AgreeToTerms", "GetReturnAddresses", "GetDespatchDateRange", "ListClosedFaceEnvelopes",
        "ListSyratoCampaigns", "ListReplyEnvelopes", "ListMailingFilters", "SetPOReference", "GetProofFile"}

    Private ReadOnly sData As String
    Private ReadOnly Accounts, LoginKeys, Mailings, Library, ReplyEnvelopes, ClosedFace, Syrato, Filters, Prices, Discounts, Versions, Settings As Table

    ''' <summary>
    ''' A refusal that becomes an ERROR reply.
    ''' </summary>
    Private Class ApiError
        Inherits Exception
        Public Sub New(sMessage As String)
            MyBase.New(sMessage)
        End Sub
    End Class

    Public Sub New(dataFolder As String)
        sData = dataFolder
        Directory.CreateDirectory(Path.Combine(sData, "mailings"))
        Accounts = Load("accounts", "Username", "Password", "Balance", "Terms agreed", "Contact preferences", "User return address", "Account return address")
        LoginKeys = Load("loginkeys", "Username", "Key", "Expires")
        Mailings = Load("mailings", "Mailing GUID", "Order reference", "Username", "Mailing name", "Mailing description", "Product", "Is mono", "Is duplex", "Delivery type", "Despatch ASAP", "Despatch date", "Address name prefix", "Address name format", "Min envelope size", "Discount code", "PO reference", "Status", "Created", "Submitted", "Pages", "Addresses", "Pages per address", "Envelope", "Return address", "Syrato campaign", "Library documents", "Inserts", "Reply envelope", "Uploaded documents", "Uploaded pages")
        Library = Load("library", "Kind", "Name", "Product", "Addressed")
        ReplyEnvelopes = Load("replyenvelopes", "Name")
        ClosedFace = Load("closedfaceenvelopes", "GUID", "Name", "Small image GUID", "Large image GUID", "Return address")
        Syrato = Load("syratocampaigns", "Username", "GUID", "Name")
        Filters = Load("mailingfilters", "Username", "Category", "Filter name")
        Prices = Load("prices", "Product", "Delivery type", "Per pack", "Per page mono", "Per page colour")
        Discounts = Load("discounts", "Code", "Percent", "Valid until")
        Versions = Load("driverversions", "Kind", "Version")
        Settings = Load("settings", "Key", "Value")
    End Sub

    Private Function Load(sName As String, ParamArray sColumns() As String) As Table
        Return New Table(Path.Combine(sData, sName & ".txt"), sColumns)
    End Function

    Public Function Handle(sOperation As String, a As Dictionary(Of String, String)) As String
        Dim sMaintenance As String = Path.Combine(sData, "maintenance")
        If File.Exists(sMaintenance) Then
            Dim sMessage As String = File.ReadAllText(sMaintenance).Trim()
            Return "MAINTENANCE " & If(sMessage = "", "The service is closed for maintenance.", Split(sMessage, vbLf)(0).Trim())
        End If
        Try
            If sOperation = "ExtendedCall" Then sOperation = Arg(a, "methodName")
            For Each sFormat In {"returnFormat", "listFormat"}
                If a.ContainsKey(sFormat) AndAlso a(sFormat) <> "Text" Then Throw New ApiError($"Unsupported return format '{a(sFormat)}'.")
            Next
            Dim oUser = Authenticate(Arg(a, "username"), Arg(a, "password"))
            UpdateDespatched()
            Return Dispatch(sOperation, a, oUser)
        Catch ex As ApiError
            Return "ERROR " & ex.Message
        Catch ex As Exception
            Return "ERROR " & ex.GetType().Name & ": " & ex.Message.Replace(vbLf, " ")
        End Try
    End Function

    Private Function Dispatch(sOperation As String, a As Dictionary(Of String, String), oUser As Dictionary(Of String, String)) As String
        Dim sUser As String = oUser("Username")
        Select Case sOperation
            Case "GetBalance"
                Return Ok("Balance", oUser("Balance"), "Terms agreed", oUser("Terms agreed"))
            Case "GetUserLoginKey"
                If Arg(a, "password") <> oUser("Password") Then Throw New ApiError("A login key can only be requested with the account password.")
                Dim iMinutes As Integer = CInt(Setting("LoginKeyMinutes"))
                Dim sKey As String = Guid.NewGuid().ToString("N")
                LoginKeys.Add(sUser, sKey, Date.UtcNow.AddMinutes(iMinutes).ToString(Stamp, Inv))
                LoginKeys.Save()
                Return Ok("Pass key", sKey, "Expiry minutes", iMinutes, "Terms agreed", oUser("Terms agreed"))
            Case "AgreeToTerms"
                oUser("Terms agreed") = "True"
                oUser("Contact preferences") = String.Join(";", {"email", "post", "telephone", "textMessage"}.Select(Function(k) k & "=" & Bool(Arg(a, k))))
                Accounts.Save()
                Return Ok("Terms agreed", "True")
            Case "GetPrintDriverVersionInfo"
                Return Ok("Stop versions", VersionList("Stop"), "Upgrade warning versions", VersionList("Upgrade"), "Upgrade message", Setting("UpgradeMessage"))
            Case "GetReturnAddresses"
                Return Ok("User return address", oUser("User return address"), "Account return address", oUser("Account return address"), "Standard envelope return address", Setting("StandardEnvelopeReturnAddress"))
            Case "GetDespatchDateRange"
                Return Ok() & vbLf & vbLf & Csv({"Despatch date"}) & String.Concat(DespatchDates().Select(Function(d) d.ToString(UkDate, Inv) & vbLf))
            Case "ListClosedFaceEnvelopes"
                Return ListReply({"GUID", "Closed face envelope name", "Small image GUID", "Large image GUID", "Return address"}, ClosedFace.Rows.Select(Function(r) {r("GUID"), r("Name"), r("Small image GUID"), r("Large image GUID"), r("Return address")}), Nothing)
            Case "ListLibraryTemplates"
                Dim sKind As String = If(Bool(Arg(a, "inserts")), "Insert", "Document")
                Dim oItems = LibraryItems(sKind, a).Where(Function(r) Not Bool(Arg(a, "addressedDocumentsOnly")) OrElse Bool(r("Addressed")))
                Return ListReply({"Name", "Product", "Addressed"}, Sorted(oItems, "Name", Bool(Arg(a, "sortDescending"))).Select(Function(r) {r("Name"), r("Product"), r("Addressed")}), a)
            Case "ListLibraryBackgrounds"
                Return ListReply({"Name", "Product"}, Sorted(LibraryItems("Background", a), "Name", Bool(Arg(a, "sortDescending"))).Select(Function(r) {r("Name"), r("Product")}), a)
            Case "ListSyratoCampaigns"
                Return ListReply({"Campaign GUID", "Campaign name"}, Syrato.Rows.Where(Function(r) Same(r("Username"), sUser)).Select(Function(r) {r("GUID"), r("Name")}), a)
            Case "ListReplyEnvelopes"
                Return ListReply({"Reply envelope name"}, ReplyEnvelopes.Rows.Select(Function(r) {r("Name")}), a)
            Case "ListMailingFilters"
                Return ListReply({"Category", "Filter name"}, Filters.Rows.Where(Function(r) Same(r("Username"), sUser)).Select(Function(r) {r("Category"), r("Filter name")}), a)
            Case "ListMailings", "ListMailingsPageCount"
                Dim oItems = UserMailings(sUser, a)
                If sOperation = "ListMailingsPageCount" Then
                    Dim iSize As Integer = Math.Max(1, CInt(Arg(a, "pageSize", "1")))
                    Return Ok("Page count", (oItems.Count + iSize - 1) \ iSize, "Mailing count", oItems.Count)
                End If
                Dim sSort As String = Arg(a, "sortColumn", "Created")
                Dim bDescending As Boolean = Bool(Arg(a, "sortDescending"))
                Dim oSorted = If(sSort = "Created" OrElse sSort = "Submitted", If(bDescending, oItems.OrderByDescending(Function(m) ParseStamp(m(sSort))), oItems.OrderBy(Function(m) ParseStamp(m(sSort)))), Sorted(oItems, If(Mailings.Columns.Contains(sSort), sSort, "Created"), bDescending))
                Return ListReply({"Mailing GUID", "Order reference", "Mailing name", "Mailing description", "Product", "Status", "Created", "Submitted", "Despatch date", "Pages", "Addresses", "Total cost"},
                                 oSorted.Select(Function(m) {m("Mailing GUID"), m("Order reference"), m("Mailing name"), m("Mailing description"), m("Product"), m("Status"), m("Created"), m("Submitted"), m("Despatch date"), m("Pages"), m("Addresses"), Money(Costs(m)(4))}), a)
            Case "CreateFileMailing"
                RequireTerms(oUser)
                Dim oMailing = CreateMailing(sUser, Convert.FromBase64String(Arg(a, "zipFileData")))
                Return Ok("Mailing GUID", oMailing("Mailing GUID"), "Order reference", oMailing("Order reference"), "Status", oMailing("Status"), "Total cost", Money(Costs(oMailing)(4)))
        End Select

        ' The rest act on one of the user's mailings.
        If Not {"GetStatus", "GetMailingDetails", "UpdateMailingOptions", "SetPOReference", "UserApproveMailing", "CancelMailing", "DeleteMailing", "GetProofFile"}.Contains(sOperation) Then Throw New ApiError($"Unknown operation '{sOperation}'.")
        Dim oM = FindMailing(sUser, Arg(a, "mailingGuid"))
        Select Case sOperation
            Case "GetStatus"
                Return Ok("Mailing GUID", oM("Mailing GUID"), "Order reference", oM("Order reference"), "Status", oM("Status"))
            Case "GetMailingDetails"
                Return Details(oM)
            Case "UpdateMailingOptions"
                RequireStatus(oM, "Awaiting approval")
                Dim sCode As String = Arg(a, "discountCode").Trim()
                If sCode <> "" AndAlso DiscountPercent(sCode) = 0 Then Throw New ApiError($"Discount code '{sCode}' is not valid.")
                Dim bAsap As Boolean = Bool(Arg(a, "despatchAsap"))
                Dim dDespatch As Date = DespatchDates()(0)
                If Not bAsap Then
                    dDespatch = Date.Parse(Arg(a, "despatchDate"), Inv).Date
                    If Not DespatchDates().Contains(dDespatch) Then Throw New ApiError($"{dDespatch.ToString(UkDate, Inv)} is not an available despatch date.")
                End If
                Dim sDelivery As String = Arg(a, "deliveryType")
                If Not Prices.Rows.Any(Function(r) Same(r("Product"), oM("Product")) AndAlso Same(r("Delivery type"), sDelivery)) Then Throw New ApiError($"Delivery type '{sDelivery}' is not available for {oM("Product")}.")
                oM("Mailing name") = Arg(a, "mailingName") : oM("Mailing description") = Arg(a, "mailingDescription")
                oM("Is mono") = Bool(Arg(a, "isMono")).ToString() : oM("Is duplex") = Bool(Arg(a, "isDuplex")).ToString()
                oM("Delivery type") = sDelivery : oM("Despatch ASAP") = bAsap.ToString() : oM("Despatch date") = dDespatch.ToString(UkDate, Inv)
                oM("Address name prefix") = Arg(a, "addressNamePrefix") : oM("Address name format") = Arg(a, "addressnameFormat")
                oM("Discount code") = sCode.ToUpperInvariant() : oM("Min envelope size") = Arg(a, "minEnvelopeSize")
                Mailings.Save()
                Return Details(oM)
            Case "SetPOReference"
                If oM("Status") = "Cancelled" OrElse oM("Status") = "Despatched" Then Throw New ApiError($"The PO reference of a mailing that is {oM("Status").ToLower()} cannot be changed.")
                oM("PO reference") = Arg(a, "poReference")
                Mailings.Save()
                Return Ok("PO reference", oM("PO reference"))
            Case "UserApproveMailing"
                RequireTerms(oUser)
                RequireStatus(oM, "Awaiting approval")
                Dim dTotal As Decimal = Costs(oM)(4)
                Dim dBalance As Decimal = Decimal.Parse(oUser("Balance"), Inv)
                If dBalance < dTotal Then Throw New ApiError($"Insufficient balance: the mailing costs {Money(dTotal)} and the balance is {Money(dBalance)}.")
                oUser("Balance") = Money(dBalance - dTotal)
                oM("Status") = "Approved"
                oM("Submitted") = Now.ToString(Stamp, Inv)
                If Bool(oM("Despatch ASAP")) OrElse ParseUk(oM("Despatch date")) < DespatchDates()(0) Then oM("Despatch date") = DespatchDates()(0).ToString(UkDate, Inv)
                Accounts.Save() : Mailings.Save()
                Return Ok("Status", oM("Status"), "Balance", oUser("Balance"))
            Case "CancelMailing"
                If oM("Status") = "Approved" Then
                    oUser("Balance") = Money(Decimal.Parse(oUser("Balance"), Inv) + Costs(oM)(4))
                ElseIf oM("Status") <> "Awaiting approval" Then
                    Throw New ApiError($"A mailing that is {oM("Status").ToLower()} cannot be cancelled.")
                End If
                oM("Status") = "Cancelled"
                Accounts.Save() : Mailings.Save()
                Return Ok("Status", oM("Status"), "Balance", oUser("Balance"))
            Case "DeleteMailing"
                If oM("Status") = "Approved" Then Throw New ApiError("An approved mailing must be cancelled before it can be deleted.")
                Mailings.Rows.Remove(oM)
                Mailings.Save()
                Dim sFolder As String = MailingFolder(oM)
                If Directory.Exists(sFolder) Then Directory.Delete(sFolder, True)
                Return Ok("Status", "Deleted")
            Case "GetProofFile"
                Dim iPack As Integer = CInt(Arg(a, "packNumber", "0"))
                If iPack < 1 OrElse iPack > ProofCount(oM) Then Throw New ApiError($"Mailing {oM("Order reference")} has no proof {iPack}.")
                Dim sFile As String = Path.Combine(MailingFolder(oM), $"proof{iPack}.pdf")
                Directory.CreateDirectory(MailingFolder(oM))
                If Not File.Exists(sFile) Then File.WriteAllBytes(sFile, BuildProof(oM, iPack))
                Return Ok("File name", Path.GetFileName(sFile)) & vbLf & vbLf & Convert.ToBase64String(File.ReadAllBytes(sFile))
        End Select
        Return Nothing
    End Function

#Region "Accounts"

    Private Function Authenticate(sUser As String, sPassword As String) As Dictionary(Of String, String)
        Dim oUser = Accounts.Rows.FirstOrDefault(Function(r) Same(r("Username"), sUser.Trim()))
        If oUser IsNot Nothing AndAlso sPassword <> "" Then
            If oUser("Password") = sPassword Then Return oUser
            LoginKeys.Rows.RemoveAll(Function(k) ParseStamp(k("Expires")) < Date.UtcNow)
            If LoginKeys.Rows.Any(Function(k) Same(k("Username"), oUser("Username")) AndAlso k("Key") = sPassword) Then Return oUser
        End If
        Throw New ApiError("Invalid username or password.")
    End Function

    ''' <summary>
    ''' The sign-in page's check: for the right password a new login token, kept as a login key so
    ''' every call takes it as the password, and its expiry (UTC, SignOnTokenSeconds from now);
    ''' Nothing for a wrong one.
    ''' </summary>
    Public Function SignOn(sUser As String, sPassword As String, ByRef dExpires As Date) As String
        Dim oUser = Accounts.Rows.FirstOrDefault(Function(r) Same(r("Username"), sUser.Trim()))
        If oUser Is Nothing OrElse oUser("Password") <> sPassword Then Return Nothing
        dExpires = Date.UtcNow.AddSeconds(CInt(Setting("SignOnTokenSeconds")))
        Dim sToken As String = Guid.NewGuid().ToString("N")
        LoginKeys.Add(oUser("Username"), sToken, dExpires.ToString(Stamp, Inv))
        LoginKeys.Save()
        Return sToken
    End Function

    Private Sub RequireTerms(oUser As Dictionary(Of String, String))
        If Not Bool(oUser("Terms agreed")) Then Throw New ApiError("The terms of service have not been agreed.")
    End Sub

    Private Function VersionList(sKind As String) As String
        Return String.Join(",", Versions.Rows.Where(Function(r) Same(r("Kind"), sKind)).Select(Function(r) r("Version")))
    End Function

    Private Function Setting(sKey As String) As String
        Dim oRow = Settings.Rows.FirstOrDefault(Function(r) Same(r("Key"), sKey))
        Return If(oRow Is Nothing, "", oRow("Value"))
    End Function

    ''' <summary>
    ''' Working days (Monday to Friday) from the next one on, DespatchWorkingDays of them.
    ''' </summary>
    Private Function DespatchDates() As List(Of Date)
        Dim oDates As New List(Of Date)
        Dim dDay As Date = Date.Today
        While oDates.Count < CInt(Setting("DespatchWorkingDays"))
            dDay = dDay.AddDays(1)
            If dDay.DayOfWeek <> DayOfWeek.Saturday AndAlso dDay.DayOfWeek <> DayOfWeek.Sunday Then oDates.Add(dDay)
        End While
        Return oDates
    End Function

#End Region

#Region "Mailings"

    Private Function UserMailings(sUser As String, a As Dictionary(Of String, String)) As List(Of Dictionary(Of String, String))
        Dim sSearch As String = Arg(a, "searchText").Trim()
        Dim dFrom As Date = DateArg(a, "submittedFrom", Date.MinValue)
        Dim dTo As Date = DateArg(a, "submittedTo", Date.MaxValue)
        Return Mailings.Rows.Where(Function(m) Same(m("Username"), sUser) AndAlso
            (Not Bool(Arg(a, "outstandingOnly")) OrElse m("Status") = "Awaiting approval" OrElse m("Status") = "Approved") AndAlso
            (sSearch = "" OrElse {m("Mailing name"), m("Mailing description"), m("Order reference")}.Any(Function(s) s.IndexOf(sSearch, StringComparison.OrdinalIgnoreCase) >= 0)) AndAlso
            ParseStamp(m("Created")) >= dFrom AndAlso ParseStamp(m("Created")) <= dTo).ToList()
    End Function

    Private Function FindMailing(sUser As String, sGuid As String) As Dictionary(Of String, String)
        Dim oMailing = Mailings.Rows.FirstOrDefault(Function(m) Same(m("Username"), sUser) AndAlso Same(m("Mailing GUID"), sGuid.Trim()))
        If oMailing Is Nothing Then Throw New ApiError($"Mailing {sGuid} was not found.")
        Return oMailing
    End Function

    Private Sub RequireStatus(oM As Dictionary(Of String, String), sStatus As String)
        If oM("Status") <> sStatus Then Throw New ApiError($"Mailing {oM("Order reference")} is {oM("Status").ToLower()}, not {sStatus.ToLower()}.")
    End Sub

    ''' <summary>
    ''' Approved mailings whose despatch date has passed have gone.
    ''' </summary>
    Private Sub UpdateDespatched()
        Dim oGone = Mailings.Rows.Where(Function(m) m("Status") = "Approved" AndAlso ParseUk(m("Despatch date")) < Date.Today).ToList()
        oGone.ForEach(Sub(m) m("Status") = "Despatched")
        If oGone.Count > 0 Then Mailings.Save()
    End Sub

    Private Function MailingFolder(oM As Dictionary(Of String, String)) As String
        Return Path.Combine(sData, "mailings", oM("Mailing GUID"))
    End Function

    Private Function CreateMailing(sUser As String, oZip() As Byte) As Dictionary(Of String, String)
        Dim oPdf() As Byte = Nothing
        Dim oUploads As New Dictionary(Of String, Byte())
        Dim sCsv As String = Nothing
        Dim oManifest As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Using oArchive As New ZipArchive(New MemoryStream(oZip), ZipArchiveMode.Read)
            For Each oEntry In oArchive.Entries
                Using oStream As New MemoryStream()
                    oEntry.Open().CopyTo(oStream)
                    Select Case Path.GetExtension(oEntry.Name).ToLowerInvariant()
                        Case ".pdf" : If oEntry.FullName.StartsWith("Documents/") Then oUploads(oEntry.Name) = oStream.ToArray() Else oPdf = oStream.ToArray()
                        Case ".csv" : sCsv = Encoding.UTF8.GetString(oStream.ToArray())
                        Case ".xml"
                            Dim oXml As New Xml.XmlDocument()
                            oXml.LoadXml(Encoding.UTF8.GetString(oStream.ToArray()).TrimStart(ChrW(&HFEFF)))
                            For Each oNode As Xml.XmlElement In oXml.GetElementsByTagName("*")
                                If Not oNode.HasChildNodes OrElse oNode.FirstChild.NodeType = Xml.XmlNodeType.Text Then
                                    Dim sValue As String = oNode.InnerText.Trim() & If(oNode.GetAttribute("Background") = "", "", $" (on {oNode.GetAttribute("Background")})")
                                    oManifest(oNode.LocalName) = If(oManifest.ContainsKey(oNode.LocalName), oManifest(oNode.LocalName) & "; " & sValue, sValue)
                                End If
                            Next
                    End Select
                End Using
            Next
        End Using
        If oPdf Is Nothing Then Throw New ApiError("The mailing zip holds no PDF document.")

        Dim iPages As Integer = PageCount(oPdf)
        Dim iAddresses As Integer = If(sCsv Is Nothing, 0, CsvRecords(sCsv).Count - 1)
        Dim iPerAddress As Integer = CInt(Arg(oManifest, "PagesPerAddress", "0"))
        If iAddresses > 0 Then
            iPerAddress = Math.Max(1, iPages \ iAddresses)
        Else
            If iPerAddress <= 0 Then iPerAddress = iPages
            iAddresses = (iPages + iPerAddress - 1) \ iPerAddress
        End If

        Dim sProduct As String = Arg(oManifest, "ProductType", "A4 document")
        Dim sDelivery As String = Arg(oManifest, "DeliveryType", "Second")
        If Not Prices.Rows.Any(Function(r) Same(r("Product"), sProduct) AndAlso Same(r("Delivery type"), sDelivery)) Then Throw New ApiError($"Product '{sProduct}' with delivery type '{sDelivery}' is not available.")
        Dim sCode As String = Arg(oManifest, "DiscountCode").Trim()
        If sCode <> "" AndAlso DiscountPercent(sCode) = 0 Then Throw New ApiError($"Discount code '{sCode}' is not valid.")
        Dim sDespatch As String = Arg(oManifest, "DespatchDate")
        If sDespatch = "" OrElse Bool(Arg(oManifest, "DespatchASAP", "True")) Then sDespatch = DespatchDates()(0).ToString(UkDate, Inv)

        Dim iOrder As Integer = 100001 + Mailings.Rows.Select(Function(m) CInt(m("Order reference").Substring(2)) - 100000).DefaultIfEmpty(0).Max()
        Dim sGuid As String = Guid.NewGuid().ToString()
        Dim oM = Mailings.Add(sGuid, "PD" & iOrder, sUser, Arg(oManifest, "MailingName", "Mailing PD" & iOrder), Arg(oManifest, "MailingDescription"), sProduct,
                              Bool(Arg(oManifest, "IsMono")).ToString(), Bool(Arg(oManifest, "IsDuplex")).ToString(), sDelivery, Bool(Arg(oManifest, "DespatchASAP", "True")).ToString(), sDespatch,
                              Arg(oManifest, "AddressNamePrefix"), Arg(oManifest, "AddressNameFormat"), Arg(oManifest, "MinEnvelopeSize"), sCode.ToUpperInvariant(), "",
                              "Awaiting approval", Now.ToString(Stamp, Inv), "", iPages.ToString(), iAddresses.ToString(), iPerAddress.ToString(),
                              Arg(oManifest, "EnvelopeName"), Arg(oManifest, "ReturnAddress"), Arg(oManifest, "SyratoCampaign"),
                              Arg(oManifest, "LibraryDocument"), Arg(oManifest, "Insert"), Arg(oManifest, "ReplyEnvelopeName"), Arg(oManifest, "UploadedDocument"), oUploads.Values.Sum(Function(b) PageCount(b)).ToString())
        Directory.CreateDirectory(Path.Combine(MailingFolder(oM), "Documents"))
        File.WriteAllBytes(Path.Combine(MailingFolder(oM), "document.pdf"), oPdf)
        For Each oUpload In oUploads
            File.WriteAllBytes(Path.Combine(MailingFolder(oM), "Documents", oUpload.Key), oUpload.Value)
        Next
        If sCsv IsNot Nothing Then File.WriteAllText(Path.Combine(MailingFolder(oM), "addresses.csv"), sCsv)
        Mailings.Save()
        Return oM
    End Function

    Private Shared Function PageCount(oPdf() As Byte) As Integer
        Using oDoc = PdfDocument.Open(oPdf)
            Return oDoc.NumberOfPages
        End Using
    End Function

    ''' <summary>
    ''' Pre-discount cost, discount, cost, VAT and total; each pack carries the uploaded documents' pages too.
    ''' </summary>
    Private Function Costs(oM As Dictionary(Of String, String)) As Decimal()
        Dim oPrice = Prices.Rows.FirstOrDefault(Function(r) Same(r("Product"), oM("Product")) AndAlso Same(r("Delivery type"), oM("Delivery type")))
        If oPrice Is Nothing Then Return {0D, 0D, 0D, 0D, 0D}
        Dim dPerPage As Decimal = Decimal.Parse(oPrice(If(Bool(oM("Is mono")), "Per page mono", "Per page colour")), Inv)
        Dim dPre As Decimal = Math.Round(CInt(oM("Addresses")) * (Decimal.Parse(oPrice("Per pack"), Inv) + (CInt(oM("Pages per address")) + CInt(Val(oM("Uploaded pages")))) * dPerPage), 2)
        Dim dDiscount As Decimal = Math.Round(dPre * DiscountPercent(oM("Discount code")) / 100D, 2)
        Dim dVat As Decimal = Math.Round((dPre - dDiscount) * Decimal.Parse(Setting("VatRate"), Inv) / 100D, 2)
        Return {dPre, dDiscount, dPre - dDiscount, dVat, dPre - dDiscount + dVat}
    End Function

    ''' <summary>
    ''' The code's percent, 0 when it is unknown or past its date.
    ''' </summary>
    Private Function DiscountPercent(sCode As String) As Decimal
        Dim oCode = Discounts.Rows.FirstOrDefault(Function(r) Same(r("Code"), sCode.Trim()))
        If oCode Is Nothing OrElse sCode.Trim() = "" OrElse ParseUk(oCode("Valid until")) < Date.Today Then Return 0
        Return Decimal.Parse(oCode("Percent"), Inv)
    End Function

    Private Function Details(oM As Dictionary(Of String, String)) As String
        Dim dCosts() As Decimal = Costs(oM)
        Dim oKeys As New List(Of Object)
        For Each sColumn In Mailings.Columns.Where(Function(c) c <> "Username")
            oKeys.Add(sColumn) : oKeys.Add(oM(sColumn))
        Next
        oKeys.AddRange({"Pre-discount cost", Money(dCosts(0)), "Discount", Money(dCosts(1)), "Cost", Money(dCosts(2)), "VAT rate", Setting("VatRate"), "VAT", Money(dCosts(3)), "Total cost", Money(dCosts(4))})

        Dim oProofs As New StringBuilder(Csv({"Pack number", "Page count", "Despatch", "Title", "Address line 1", "Address line 2", "Address line 3", "Address line 4", "Address line 5", "Address line 6", "Address line 7", "Address line 8"}))
        Dim sDespatch As String = If(Same(oM("Delivery type"), "Airmail"), "AIRMAIL", oM("Delivery type").ToUpperInvariant() & " CLASS")
        Dim oAddresses = Addresses(oM)
        For iPack As Integer = 1 To ProofCount(oM)
            Dim oLines As New List(Of String)(oAddresses(iPack - 1))
            While oLines.Count < 8 : oLines.Add("") : End While
            Dim sTitle As String = If(oLines(0).Trim() = "", $"Pack {iPack}", oLines(0))
            oProofs.Append(Csv(New String() {iPack.ToString(), oM("Pages per address"), sDespatch, sTitle}.Concat(oLines.Take(8)).ToArray()))
        Next
        Return Ok(oKeys.ToArray()) & vbLf & vbLf & oProofs.ToString()
    End Function

    Private Function ProofCount(oM As Dictionary(Of String, String)) As Integer
        Return Math.Min(3, CInt(oM("Addresses")))
    End Function

    ''' <summary>
    ''' The address lines of each recipient, from the mailing's address file (blank without one).
    ''' </summary>
    Private Function Addresses(oM As Dictionary(Of String, String)) As List(Of String())
        Dim sFile As String = Path.Combine(MailingFolder(oM), "addresses.csv")
        Dim oRecords As New List(Of String())
        If File.Exists(sFile) Then
            Dim oFile = CsvRecords(File.ReadAllText(sFile))
            ' PrintDesktop's address files (Address.GetCSVHeader) hold the name and address among other columns.
            Dim oColumns = {"FullName", "CompanyName", "Address1", "Address2", "Address3", "Address4", "Address5", "Address6"}.Select(Function(c) Array.IndexOf(oFile(0), c)).ToArray()
            If oColumns(2) < 0 Then
                oRecords.AddRange(oFile.Skip(1))
            Else
                oRecords.AddRange(oFile.Skip(1).Select(Function(r) oColumns.Select(Function(i) r(i)).Where(Function(f) f.Trim() <> "").ToArray()))
            End If
        End If
        While oRecords.Count < CInt(oM("Addresses")) : oRecords.Add({}) : End While
        Return oRecords
    End Function

    ''' <summary>
    ''' The pages of one recipient taken from the uploaded document; a mailing shipped without a
    ''' document gets a page naming the mailing and the address.
    ''' </summary>
    Private Function BuildProof(oM As Dictionary(Of String, String), iPack As Integer) As Byte()
        Dim oBuilder As New PdfDocumentBuilder()
        Dim iPer As Integer = CInt(oM("Pages per address"))
        Dim sDocument As String = Path.Combine(MailingFolder(oM), "document.pdf")
        If File.Exists(sDocument) Then
            Using oDoc = PdfDocument.Open(File.ReadAllBytes(sDocument))
                For iPage As Integer = (iPack - 1) * iPer + 1 To Math.Min(iPack * iPer, oDoc.NumberOfPages)
                    oBuilder.AddPage(oDoc, iPage)
                Next
            End Using
        Else
            Dim oFont = oBuilder.AddStandard14Font(Standard14Font.Helvetica)
            Dim oLines = Addresses(oM)(iPack - 1).ToList()
            oLines.Insert(0, $"{oM("Mailing name")} ({oM("Order reference")}) - proof {iPack}")
            For iPage As Integer = 1 To iPer
                Dim oPage = oBuilder.AddPage(PageSize.A4)
                For i As Integer = 0 To oLines.Count - 1
                    oPage.AddText(oLines(i), 11, New PdfPoint(72, 760 - i * 16), oFont)
                Next
                oPage.AddText($"Page {iPage} of {iPer}", 9, New PdfPoint(72, 40), oFont)
            Next
        End If
        Return oBuilder.Build()
    End Function

#End Region

#Region "Text"

    Private Function LibraryItems(sKind As String, a As Dictionary(Of String, String)) As IEnumerable(Of Dictionary(Of String, String))
        Dim sProduct As String = Arg(a, "productType").Trim()
        Dim sSearch As String = Arg(a, "searchText").Trim()
        Return Library.Rows.Where(Function(r) Same(r("Kind"), sKind) AndAlso
            (sProduct = "" OrElse r("Product") = "" OrElse Same(r("Product"), sProduct)) AndAlso
            (sSearch = "" OrElse r("Name").IndexOf(sSearch, StringComparison.OrdinalIgnoreCase) >= 0))
    End Function

    Private Shared Function Sorted(oRows As IEnumerable(Of Dictionary(Of String, String)), sColumn As String, bDescending As Boolean) As IEnumerable(Of Dictionary(Of String, String))
        Return If(bDescending, oRows.OrderByDescending(Function(r) r(sColumn), StringComparer.OrdinalIgnoreCase), oRows.OrderBy(Function(r) r(sColumn), StringComparer.OrdinalIgnoreCase))
    End Function

    ''' <summary>
    ''' An OK reply whose body lists the records of page pageNumber (all of them without paging
    ''' arguments).
    ''' </summary>
    Private Function ListReply(sHeader() As String, oRecords As IEnumerable(Of String()), a As Dictionary(Of String, String)) As String
        Dim oPage = oRecords
        If a IsNot Nothing AndAlso CInt(Arg(a, "pageSize", "0")) > 0 Then
            Dim iSize As Integer = CInt(Arg(a, "pageSize"))
            oPage = oRecords.Skip((Math.Max(1, CInt(Arg(a, "pageNumber", "1"))) - 1) * iSize).Take(iSize)
        End If
        Return Ok() & vbLf & vbLf & Csv(sHeader) & String.Concat(oPage.Select(Function(r) Csv(r)))
    End Function

    ''' <summary>
    ''' "OK" and the Key=Value lines of name, value pairs.
    ''' </summary>
    Private Shared Function Ok(ParamArray oPairs() As Object) As String
        Dim oText As New StringBuilder("OK")
        For i As Integer = 0 To oPairs.Length - 2 Step 2
            oText.Append(vbLf & CStr(oPairs(i)) & "=" & Escape(Convert.ToString(oPairs(i + 1), Inv)))
        Next
        Return oText.ToString()
    End Function

    Public Shared Function Escape(sValue As String) As String
        Return If(sValue, "").Replace(vbCr, "").Replace("\", "\\").Replace(vbLf, "\n")
    End Function

    Public Shared Function Unescape(sValue As String) As String
        Dim oText As New StringBuilder()
        Dim i As Integer = 0
        While i < sValue.Length
            If sValue(i) = "\"c AndAlso i + 1 < sValue.Length Then
                oText.Append(If(sValue(i + 1) = "n"c, vbLf, sValue(i + 1).ToString()))
                i += 2
            Else
                oText.Append(sValue(i))
                i += 1
            End If
        End While
        Return oText.ToString()
    End Function

    ''' <summary>
    ''' One CSV record ending in LF; fields with a comma, quote or line break are quoted.
    ''' </summary>
    Private Shared Function Csv(sFields() As String) As String
        Return String.Join(",", sFields.Select(Function(s) If(s.IndexOfAny({","c, """"c, ControlChars.Lf}) >= 0, """" & s.Replace("""", """""") & """", s))) & vbLf
    End Function

    Private Shared Function CsvRecords(sText As String) As List(Of String())
        Dim oRecords As New List(Of String())
        Dim oFields As New List(Of String)
        Dim oField As New StringBuilder()
        Dim bQuoted As Boolean = False
        sText = sText.Replace(vbCr, "")
        For i As Integer = 0 To sText.Length - 1
            Dim c As Char = sText(i)
            If bQuoted Then
                If c = """"c AndAlso i + 1 < sText.Length AndAlso sText(i + 1) = """"c Then
                    oField.Append(c) : i += 1
                ElseIf c = """"c Then
                    bQuoted = False
                Else
                    oField.Append(c)
                End If
            ElseIf c = """"c Then
                bQuoted = True
            ElseIf c = ","c Then
                oFields.Add(oField.ToString()) : oField.Clear()
            ElseIf c = ControlChars.Lf Then
                oFields.Add(oField.ToString()) : oField.Clear()
                If oFields.Any(Function(f) f.Trim() <> "") Then oRecords.Add(oFields.ToArray())
                oFields.Clear()
            Else
                oField.Append(c)
            End If
        Next
        oFields.Add(oField.ToString())
        If oFields.Any(Function(f) f.Trim() <> "") Then oRecords.Add(oFields.ToArray())
        Return oRecords
    End Function

    Private Shared Function Arg(a As Dictionary(Of String, String), sKey As String, Optional sDefault As String = "") As String
        Dim sValue As String = Nothing
        If a.TryGetValue(sKey, sValue) AndAlso sValue <> "" Then Return sValue
        Return sDefault
    End Function

    Private Shared Function DateArg(a As Dictionary(Of String, String), sKey As String, dDefault As Date) As Date
        Dim dValue As Date
        If Date.TryParse(Arg(a, sKey), Inv, DateTimeStyles.None, dValue) AndAlso dValue.Year > 1900 AndAlso dValue.Year < 9999 Then Return dValue
        Return dDefault
    End Function

    Private Shared Function Bool(sValue As String) As Boolean
        Return sValue.Trim().ToLowerInvariant() = "true" OrElse sValue.Trim() = "1"
    End Function

    Private Shared Function Same(s1 As String, s2 As String) As Boolean
        Return String.Equals(s1, s2, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Shared Function Money(dValue As Decimal) As String
        Return dValue.ToString("0.00", Inv)
    End Function

    Private Shared Function ParseUk(sDate As String) As Date
        Dim dValue As Date
        If Date.TryParseExact(sDate, UkDate, Inv, DateTimeStyles.None, dValue) Then Return dValue
        Return Date.MaxValue
    End Function

    Private Shared Function ParseStamp(sStamp As String) As Date
        Dim dValue As Date
        If Date.TryParseExact(sStamp, Stamp, Inv, DateTimeStyles.None, dValue) Then Return dValue
        Return Date.MinValue
    End Function

#End Region
End Class
