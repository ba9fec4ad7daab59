' Exercises DrariRia's web-service client against a MailingApi server that the shared constructor
' starts once, with its own copy of the shipped data. Each test points ApiURL at that server and
' signs in as demo; Dispose restores the URL. Tests reach the server in two ways: through
' WebService calls that return HasError, ErrorMessage and named values, or through list classes
' that refresh themselves. Whatever a test changes in Globals or the data folder, it puts back in
' a Finally block.
Imports System.Globalization
Imports System.IO
Imports System.IO.Compression
Imports DrariRia

''' <summary>
''' The web-service client against the stand-in MailingApi, started here on a free port with a
''' fresh copy of its shipped data.
''' </summary>
Public Class WebServiceTests
    Implements IDisposable

    Private Shared sDataFolder As String
    Private Shared ReadOnly sApiUrl As String
    ''' <summary>
    ''' A mailing in the shipped data that has at least a second proof; the mailing test reuses that
    ''' proof as its upload.
    ''' </summary>
    Private Shared ReadOnly SeedMailing As New Guid("6f1c2a10-0001-4c6b-9a51-2d4f3e000001")
    Private ReadOnly sPreviousApiUrl As String

    Shared Sub New()
        sApiUrl = StandIn.Start(sDataFolder) & "Api/DMWS.asmx"
    End Sub

    Public Sub New()
        sPreviousApiUrl = CStr(DrariRiaSettings("ApiURL"))
        DrariRiaSettings("ApiURL") = sApiUrl
        Globals.CurrentUsername = "demo"
        Globals.CurrentPassword = "demo123"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DrariRiaSettings("ApiURL") = sPreviousApiUrl
    End Sub

    <Fact>
    Public Sub LibrariesPageAndLookupsArrive()
        ' A page size of 2 against three backgrounds forces a second request. Finally puts the
        ' default back even when an assertion fails.
        Globals.MaximumNumberOfItemsPerPage = 2
        Try
            Dim oBackgrounds As New Backgrounds(New WebserviceCache()) With {.Product = "A4 document"}
            Dim oDone As New Threading.ManualResetEvent(False)
            AddHandler oBackgrounds.RefreshDone, Sub() oDone.Set()
            ' Refresh returns before the data arrives and raises RefreshDone once it has, so the
            ' test waits on the event for up to 30 seconds. WaitOne returns False on time-out,
            ' which fails the assert.
            oBackgrounds.Refresh()
            Assert.True(oDone.WaitOne(30000))
            ' Three backgrounds at two a page: the short second page ends the paging.
            Assert.Equal({"Company letterhead", "Compliments slip", "Invoice background"}, oBackgrounds.Cast(Of Background).Select(Function(b) b.BackgroundName))
        Finally
            Globals.MaximumNumberOfItemsPerPage = 50
        End Try

        Dim oAddresses As New ReturnAddresses()
        Assert.True(oAddresses.Refresh(""))
        Assert.Equal("Demo User" & vbCrLf & "1 Example Street" & vbCrLf & "Bath" & vbCrLf & "BA1 1AA", oAddresses.UserReturnAddress)

        Dim oEnvelopes As New ClosedFaceEnvelopes(New WebserviceCache())
        Assert.True(oEnvelopes.Refresh(), oEnvelopes.ErrorMessage)
        Assert.Equal("Demo Trading Ltd" & vbCrLf & "Unit 2, Park Way" & vbCrLf & "Bath" & vbCrLf & "BA2 2BB", oEnvelopes.GetEnvelopeFromName("C5 printed, return address").ReturnAddress)

        Dim oDates As List(Of String) = New WebService(Nothing).GetDespatchDateRange()
        ' Fifteen dates make three working weeks of weekdays, starting after today. They come back
        ' as UK-formatted strings, which Globals parses.
        Assert.Equal(15, oDates.Count)
        Assert.All(oDates, Sub(s) Assert.InRange(Globals.GetDateTimeFromUkFormattedString(s).DayOfWeek, DayOfWeek.Monday, DayOfWeek.Friday))
        Assert.True(Globals.GetDateTimeFromUkFormattedString(oDates(0)) > Date.Today)
    End Sub

    <Fact>
    Public Sub MailingIsCreatedProofedPricedApprovedAndCancelled()
        Dim ws As New WebService(Nothing)
        ' The seed mailing's second proof (two pages) serves as the uploaded document: one page each for two addresses.
        Dim sProof As String = Path.Combine(sDataFolder, "proof.pdf")
        Assert.False(ws.GetProofFile("demo", "demo123", SeedMailing, 2, sProof).HasError)

        Dim oZip As New MemoryStream()
        ' leaveOpen True keeps oZip usable once the archive is disposed. The archive writes its
        ' central directory only on disposal, so ToArray must wait until after End Using.
        Using oArchive As New ZipArchive(oZip, ZipArchiveMode.Create, True)
            Using w As New StreamWriter(oArchive.CreateEntry("mailing.xml").Open())
                w.Write("<?xml version=""1.0""?><Mailing xmlns=""urn:pd""><MailingName>Test run</MailingName><DeliveryType>First</DeliveryType><IsMono>true</IsMono></Mailing>")
            End Using
            Using w As New StreamWriter(oArchive.CreateEntry("addresses.csv").Open())
                ' The first CSV row is a header, which leaves two recipients for the two document
                ' pages.
                w.Write("Name,Street,Town" & vbLf & "Ann Lee,1 Oak Road,Bath" & vbLf & "Bob Ray,2 Elm Road,Bath" & vbLf)
            End Using
            Using s As Stream = oArchive.CreateEntry("document.pdf").Open()
                Dim oPdf() As Byte = File.ReadAllBytes(sProof)
                s.Write(oPdf, 0, oPdf.Length)
            End Using
        End Using
        Dim oCreated = ws.CreateFileMailing("demo", "demo123", oZip.ToArray())
        Assert.False(oCreated.HasError, oCreated.ErrorMessage)
        Dim gMailing As New Guid(oCreated.GetHashValue("Mailing GUID"))

        Dim oProofs As New ProofItems()
        oProofs.ConvertProofListItems(gMailing.ToString(), ws.GetMailingDetails("demo", "demo123", gMailing).ListData)
        Assert.Equal(2, oProofs.Count)
        Assert.Equal(ProofItem.eIndiciaType.FirstClass, oProofs.GetProofItem(ProofItems.PreviewID.Printed2).DespatchType)
        Assert.Equal("Bob Ray", oProofs.GetProofItem(ProofItems.PreviewID.Printed2).AddressLine1)

        ' 2 x (0.95 + 1 page x 0.08) = 2.06, less 25% = 1.54, plus 20% VAT = 1.85.
        Assert.Equal("Discount code 'NOPE' is not valid.", ws.UpdateMailingOptions("demo", "demo123", gMailing, "Test run", "", True, False, "First", True, Now, "", "", "NOPE", "").ErrorMessage)
        Dim oPriced = ws.UpdateMailingOptions("demo", "demo123", gMailing, "Test run", "", True, False, "First", True, Now, "", "", "welcome25", "")
        ' Amounts are rounded to pence: 25% of 2.06 is 0.515, shown as 0.52, and 1.54 x 1.2 =
        ' 1.848 is charged as 1.85.
        Assert.Equal({"2.06", "0.52", "1.85"}, {"Pre-discount cost", "Discount", "Total cost"}.Select(Function(k) oPriced.GetHashValue(k)))

        Dim dBalance As Decimal = Decimal.Parse(ws.GetBalance("demo", "demo123").GetHashValue("Balance"), CultureInfo.InvariantCulture)
        ' Approval deducts the total, so the returned balance is the previous one less 1.85,
        ' formatted to two places. The previous balance is read live rather than assumed.
        Assert.Equal((dBalance - 1.85D).ToString("0.00", CultureInfo.InvariantCulture), ws.UserApproveMailing("demo", "demo123", gMailing).GetHashValue("Balance"))
        ' The remaining steps depend on this order. A second approval and a delete are refused
        ' while the mailing is approved. Cancelling refunds the 1.85, and only then can the
        ' mailing be deleted, after which the server no longer knows it.
        Assert.True(ws.UserApproveMailing("demo", "demo123", gMailing).HasError)
        Assert.True(ws.DeleteMailing("demo", "demo123", gMailing).HasError)
        Assert.Equal(dBalance.ToString("0.00", CultureInfo.InvariantCulture), ws.CancelMailing("demo", "demo123", gMailing).GetHashValue("Balance"))
        Assert.False(ws.DeleteMailing("demo", "demo123", gMailing).HasError)
        Assert.Equal("Mailing " & gMailing.ToString() & " was not found.", ws.GetStatus("demo", "demo123", gMailing).ErrorMessage)
    End Sub

    <Fact>
    Public Sub ErrorsAndMaintenanceReachTheCaller()
        Dim ws As New WebService(Nothing)
        Dim oBad = ws.GetUserLoginKey("demo", "wrong")
        Assert.True(oBad.HasError)
        Assert.Equal("Invalid username or password.", oBad.ErrorMessage)

        ' A login key stands in for the password.
        Dim sKey As String = ws.GetUserLoginKey("demo", "demo123").GetHashValue("Pass key")
        Assert.False(ws.GetBalance("demo", sKey).HasError)

        Assert.Equal("The terms of service have not been agreed.", ws.CreateFileMailing("newuser", "newpass", {}).ErrorMessage)
        Assert.False(ws.AgreeToTerms("newuser", "newpass", True, False, False, True).HasError)
        ' Agreeing is stored on the server, so the balance call now reports "Terms agreed" as
        ' True. The account stays agreed for the life of this server.
        Assert.Equal("True", ws.GetBalance("newuser", "newpass").GetHashValue("Terms agreed"))

        File.WriteAllText(Path.Combine(sDataFolder, "maintenance"), "Back at six")
        Try
            Dim oEnvelopes As New ClosedFaceEnvelopes(New WebserviceCache())
            Dim sRequest As String = Nothing
            AddHandler oEnvelopes.SetMaintenanceMode, Sub(s) sRequest = s
            Assert.False(oEnvelopes.Refresh())
            Assert.Equal("ListClosedFaceEnvelopes", sRequest)
            ' The refresh fails, and the text of the maintenance file becomes the error message.
            Assert.Equal("Back at six", oEnvelopes.ErrorMessage)
        Finally
            File.Delete(Path.Combine(sDataFolder, "maintenance"))
        End Try
    End Sub

    <Fact>
    Public Sub NotificationsFollowTheVersionRules()
        ' The response is plain text. The first line, OK, marks success, and each later line is
        ' one notice, three here. A \n inside a message stands for a line break.
        Dim oNotices As New NotificationCollection("OK" & vbLf & "Stop versions=<001000000000,001002000005" & vbLf & "Upgrade warning versions=<002000000000" & vbLf & "Upgrade message=Get 2.0\nnow")
        Assert.Equal(3, oNotices.Count)
        ' A version below the lower stop bound, 001000000000, gets the stop notice.
        Assert.Equal(NotificationResult.DriverVersionNotificationType.DriverStopNotification, oNotices.GetNotificationResult("000900000000").NotificationType)
        ' An exact stop version wins over the upgrade range around it.
        Assert.Equal(NotificationResult.DriverVersionNotificationType.DriverStopNotification, oNotices.GetNotificationResult("001002000005").NotificationType)
        Dim oUpgrade As NotificationResult = oNotices.GetNotificationResult("001002000006")
        ' This version is just above the exact stop version and below the upgrade bound, so the
        ' upgrade notice applies, with its message.
        Assert.Equal(NotificationResult.DriverVersionNotificationType.DriverUpgradeNotification, oUpgrade.NotificationType)
        Assert.Equal("Get 2.0" & vbLf & "now", oUpgrade.Message)
        ' "Less than" leaves the version itself alone.
        Assert.Equal(NotificationResult.DriverVersionNotificationType.NoNotification, oNotices.GetNotificationResult("002000000000").NotificationType)
        Assert.False(New NotificationCollection("ERROR Down").Success)

        ' The shipped data asks every driver below 2.0 to upgrade.
        Globals.RefreshNotifications()
        Assert.Equal(NotificationResult.DriverVersionNotificationType.DriverUpgradeNotification, Globals.NotificationResult.NotificationType)
    End Sub
End Class
