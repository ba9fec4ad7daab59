' Holds the application's shared state and helpers in one module: the web-service cache and the
' cached lists built from it, the lock objects that guard those lists, the shell settings, and the
' current user's credentials. Password reads go through CurrentPassword. It returns an SSO token,
' asking the user to log in again once the token has lapsed. Otherwise, when key exchange is on,
' it returns a short-lived login key fetched from the web service and refreshed after a set share
' of its lifetime, falling back to the plain password when that fails. The list fields stay
' Nothing until Init runs, and Init also creates ApiMainCache, which the list objects,
' notifications and despatch dates all share. The rest covers shell checks derived from
' CompanyName, font loading, dialogs, registry access, despatch-date formatting, XML escaping and
' diagnostic dumps to the log.
#Region "Imports"

Imports System.Text.RegularExpressions
Imports System.Threading
Imports ABCpdf11
Imports LumenWorks.Framework.IO.Csv
Imports DrariRia.DrariRiaEnums
Imports DrariRia.ServiceReference
Imports PDGlobal.RegistryManager
Imports DrariRia.WebServiceZip

#End Region

Public Module Globals

#Region "DP Globals"

    ''' <summary>
    ''' Created in Init and passed to every list object and every WebService built in this module,
    ''' so they all share one cache. It is Nothing until Init runs.
    ''' </summary>
    Public ApiMainCache As WebserviceCache

    Private oLogFile As New LogFile 'Logging file
    Private oLogFileLock As New Object 'Lock file for logging updates

    Private oDataFile As New DataFile 'Data file 
    Public oDataFileLock As New Object 'Lock for data file

    Private oBackgrounds As Backgrounds 'Backgrounds list
    Private oBackgroundsLock As New Object 'Backgrounds list lock

    Private oDirWatcher As New DirWatcher 'Directory Watcher
    Private oDirWatcherLock As New Object 'Directory Watcher lock

    Private oInserts As Inserts 'Inserts list
    Private oInsertsLock As New Object 'Inserts list lock

    Private oReplyEnvelopes As ReplyEnvelopes 'ReplyEnvelopes list
    Private oReplyEnvelopesLock As New Object 'ReplyEnvelopes list lock

    Private oDocuments As Documents 'Documents awaiting upload/mailing
    Private oDocumentsLock As New Object 'Documents list lock

    Private oSyratoCampaigns As SyratoCampaigns 'Syrato campaigns list
    Private oSyratoCampaignsLock As New Object 'Syrato campaigns list lock

    ''' <summary>
    ''' Serialises the login-key check and download in GetDocmailPasswordOrToken, so concurrent
    ''' password reads cannot start overlapping key requests.
    ''' </summary>
    Private oKeyExchangeLock As New Object


#End Region

#Region "Company Settings Globals/Settings"

    ''' <summary>
    ''' Used to build the SOFTWARE\&lt;name&gt;\ key that the Actmask registry helpers read and
    ''' write in both the LocalMachine and CurrentUser hives.
    ''' </summary>
    Public RegistryKeyCompanyName As String = "Docmail"


    Public PrinterName As String = "Docmail"
    Public KnownPrinters() As String = {"Docmail",
                                        "zenvemex",
                                        "SelveTor Print & Post",
                                        "SelveTor Hybrid Mail",
                                        "Canon Hybrid Mail",
                                        "Complete Mail",
                                        "BrineTro",
                                        "Hybrid Mail"}

    Public AllowUserToAutoSubmit As Boolean = False

    ''' <summary>
    ''' this allows the execution path to be overridden and go to the location of the settings filename app settings
    ''' </summary>
    Public AllowUserToOverrideTheInstallationPath = True

    ''' <summary>
    ''' this is a string used to get or set the SSO callback url's registry value
    ''' </summary>
    Public SsoCallbackRegistryIdentifier = "com.example.docmailprintdriver"
    Public OtherKnownPrinters() As String = {"Docbox"}

    Public PrinterListRegKey As String = "SOFTWARE\PrintDesktop\"
    Public PrinterListRegValue As String = "InstalledPrinters"

    Public ActMaskPassword As String = "YOUR_ACTMASK_PASSWORD"
    Public ActMaskInstallerApp As String = "prninst.exe"
    Public ActmaskTempFolder As String = "C:\ProgramData\Temp\PrintDesktop\"

    Public EnableTermsAgreementValidation As Boolean = True 'Supports turning off the agree to terms.
    'Default setting should be True but if this option is turned off then the driver installation will not automatiaclly agree 
    'to terms and confitions

    ''' <summary>
    ''' these are used to identify what the Signed For for option name will be for each shell
    ''' </summary>
    Public SignedForMailingOptionName = "Envelope"
    Public SignedForMailingOptionValue = "Recorded signed for"


#End Region

#Region "SSO Globals"
    ''' <summary>
    ''' Updated from the callback string by SetSSOTokenInfo. Its ExpiryDateTime drives
    ''' SSTokenHasExpired and the remaining-time helpers, and its Token is what CurrentPassword
    ''' returns in SSO mode.
    ''' </summary>
    Public SSOCredentials As New SSOCredentials
    ''' <summary>
    ''' The sign-in service's page, opened in the browser with ?callback=&lt;SsoCallbackRegistryIdentifier&gt;://login.
    ''' </summary>
    Public SsoSignInPage As String = "http://127.0.0.1:8766/sso/login"
#End Region

#Region "Syrato Globals"

    Public PaysOnAccount As Boolean = False 'Determines whether user has the pays on account option enabled
    Public SyratoEnabled As Boolean = False 'Determines whether the choose a syrato campaign target will be shown
    Public SyratoCanAddCampaigns As Boolean = False 'Determines whether can add campaign is enabled
    Public SyratoDefaultCampaignName As String = "" 'Default Syrato campaign name
    Public SyratoDefaultCampaignGUID As String = "" 'Default Syrato campaign guid
    Public NeedsToViewProofs As Boolean = True 'Determines whether the arrow to toggle profile can be displayed
#End Region

#Region "Proof Gui"

    Public MakeOCRSelectableInApp As Boolean = True 'Determines whether the OCR can be seleted in app

#End Region

#Region "Latest Despatch Dates List"

    ''' <summary>
    ''' Replaced as a whole by LoadDespatchDateList. GetMinDespatchDate and GetMaxDespatchDate read
    ''' the first and last entries, so they rely on the service returning the dates in order.
    ''' </summary>
    Public DespatchDateList As New List(Of String)

#End Region

#Region "Return Address"

    ''' <summary>
    ''' A single shared instance is created when the module is first used, not in Init.
    ''' </summary>
    Public ReturnAddresses As New ReturnAddresses

#End Region

#Region "Can Add Campaigns"

    Public EnableCanAddCampaigns As Boolean = False 'Determines whether can add campaigns is enabled/disabled for zip companies

#End Region

#Region "Mailing Filters"

    Public EnableMailingFilters As Boolean = True

#End Region

#Region "Enable New Zip Mailing logic"

    Public EnableNewZipMailingLogic As Boolean = True

#End Region

#Region "Current Account Balance"

    Public CurrentBalance As Double = 0.0R

#End Region

#Region "DirectPrinter Global Variables"

    Public MaintenanceMode As Boolean = False 'Details whether the directprinter is in maintenance mode
    Public WaitingForUpdates As Boolean = False 'Determines whether the user is waiting for updates

    Public OCR_TempPath As String = ""

    Public BlankProfileIdentifier As String = "(blank mailing)"
    Public MailingFiltersPleaseSelect As String = "Please select"

    Public DefaultMailingFilter As String = "All"

    Public DefaultSinglePageProfilename As String = "Single page mailing"
    Public DefaultPreviousMailingProfilename As String = "(previous mailing)"
    ''' <summary>
    ''' Built when the module is first used, before Init runs; after DefaultPreviousMailingProfilename, which ReadDirectory reads.
    ''' </summary>
    Private oProfiles As New Profiles(DrariRia.Support.ProfilesDirectory)
    Public AutomateAlwaysText As String = "Automate always"
    Public SetAsDefaultText As String = "Set as default"

    Private SelveTorPrintAndPostIdentifier As String = "SelveTor Print & Post"
    Private SelveTorHybridMailIdentifier As String = "SelveTor Hybrid Mail"
    Private CanonHybridMailIdentifier As String = "Canon Hybrid Mail"
    Private LorvaTorIdentifier As String = "LorvaTor"
    Private DocmailIdentifier As String = "Docmail"
    Private BrineTroIdentifier As String = "BrineTro"
    Private HybridMailIdentifier As String = "Hybrid Mail"
    Private CompleteMailIdentifier As String = "Complete Mail"
#End Region

#Region "Closed Face Envelopes"

    ''' <summary>
    ''' Nothing until Init builds it with the shared ApiMainCache.
    ''' </summary>
    Public ClosedFaceEnvelopes As ClosedFaceEnvelopes

#End Region

#Region "Mailing Filters"

    Public MailingFilters As MailingFilters

#End Region

#Region "Notifications"

    Public NotificationBackgroundColour As Color
    Public NotificationTextColour As Color

#End Region

#Region "User Specific Settings"

    ''' <summary>
    ''' Nothing until InitializeUserSettings runs from Init.
    ''' </summary>
    Public GlobalUserSettings As UserSettings

#End Region

#Region "PasswordProtected error message"

    Public PasswordProtectedErrorMessage As String = "PASSWORD IS INCORRECT"

#End Region

#Region "Max number of items to display per page"

    Public MaximumNumberOfItemsPerPage As Integer = 50

#End Region

#Region "Events"

    Public Event SetMaintenanceMode(requestName As String)

#End Region

#Region "Company"

    ''' <summary>
    ''' The values are set explicitly. CompanyType maps the trimmed, upper-cased CompanyName setting
    ''' onto them, and the Is... helpers below compare against them.
    ''' </summary>
    Public Enum eCompanyType
        Docmail = 0
        SelveTor = 1
        CompleteMail = 2
        LorvaTor = 3
        DefaultWhiteLabel = 4
        HybridMail = 5
        BrineTro = 6
        CanonHybridMail = 7
    End Enum

    Public ReadOnly Property CompanyType As eCompanyType
        Get
            ' Matching is trimmed and case-insensitive. Both SelveTor names map to SelveTor. Any
            ' unlisted name, including an empty one, becomes DefaultWhiteLabel.
            Dim sCompany As String = My.Settings.CompanyName.Trim.ToUpper
            If sCompany = DocmailIdentifier.ToUpper Then
                Return eCompanyType.Docmail
            ElseIf sCompany = SelveTorPrintAndPostIdentifier.ToUpper OrElse sCompany = SelveTorHybridMailIdentifier.ToUpper Then
                Return eCompanyType.SelveTor
            ElseIf sCompany = LorvaTorIdentifier.ToUpper Then
                Return eCompanyType.LorvaTor
            ElseIf sCompany = CompleteMailIdentifier.ToUpper Then
                Return eCompanyType.CompleteMail
            ElseIf sCompany = BrineTroIdentifier.ToUpper Then
                Return eCompanyType.BrineTro
            ElseIf sCompany = HybridMailIdentifier.ToUpper Then
                Return eCompanyType.HybridMail
            ElseIf sCompany = CanonHybridMailIdentifier.ToUpper Then
                Return eCompanyType.CanonHybridMail
            Else
                Return eCompanyType.DefaultWhiteLabel
            End If
        End Get
    End Property
#End Region

#Region "Shell Notifications"

    ''' <summary>
    ''' Starts as a NoNotification result with empty strings, so readers get a usable value before
    ''' any refresh has succeeded.
    ''' </summary>
    Public Property NotificationResult As NotificationResult = New NotificationResult(NotificationResult.DriverVersionNotificationType.NoNotification, "", "")

#End Region

    Private _DefaultLoginMethod As LoginMethod

    ''' <summary>
    ''' Backed by user settings, and the setter saves immediately so the choice persists.
    ''' CurrentPassword reads this on every call to choose between the SSO token and the password or
    ''' key path.
    ''' </summary>
    Public Property DefaultLoginMethod As LoginMethod
        Get
            Return My.Settings.DefaultLoginMethod
        End Get
        Set(value As LoginMethod)
            My.Settings.DefaultLoginMethod = value
            My.Settings.Save()
        End Set
    End Property

    ''' <summary>
    ''' Entry point for the SSO callback passed in through the application arguments. Parsing the
    ''' string and setting the token and expiry are left to SSOCredentials.Update.
    ''' </summary>
    Public Sub SetSSOTokenInfo(UrlResponse As String)
        LogFile.WriteCsv("", "Globals.SetSSOTokenInfo", "Request received via app args to update credentials")
        SSOCredentials.Update(UrlResponse)
    End Sub

    ''' <summary>
    ''' True once the current time is within expiryOffsetInMinutes of the expiry. For example, with
    ''' the expiry 30 minutes after the hour and an offset of 5, it turns true from 25 minutes after
    ''' the hour onward.
    ''' </summary>
    Public Function HasSSOTokenNearlyExpired(ssoCredentials As SSOCredentials, expiryOffsetInMinutes As Integer) As Boolean
        Return Now > ssoCredentials.ExpiryDateTime.AddMinutes(-expiryOffsetInMinutes)
    End Function


    ''' <summary>
    ''' Formats the time left as hh:mm:ss when at least one whole hour remains, otherwise as mm:ss.
    ''' For example, 1h 5m 9s gives "01:05:09" and 4m 7s gives "04:07". It uses the Hours component
    ''' rather than the total hours, so whole days are not shown.
    ''' </summary>
    Public Function GetSSOTokenRemainingTime(ssoCredentials As SSOCredentials) As String
        Dim remaining As TimeSpan = ssoCredentials.ExpiryDateTime.Subtract(Now)
        If remaining.Hours > 0 Then
            Return $"{remaining.Hours.ToString.PadLeft(2, "0")}:{remaining.Minutes.ToString.PadLeft(2, "0")}:{remaining.Seconds.ToString.PadLeft(2, "0")}"
        Else
            Return $"{remaining.Minutes.ToString.PadLeft(2, "0")}:{remaining.Seconds.ToString.PadLeft(2, "0")}"
        End If
    End Function

    ''' <summary>
    ''' Reports expiry at the exact expiry moment as well as after it, because zero seconds left
    ''' counts as expired.
    ''' </summary>
    Public Function SSTokenHasExpired() As Boolean
        Dim timeLeft As TimeSpan
        With (SSOCredentials.ExpiryDateTime)
            timeLeft = .Subtract(Now.ToLocalTime)
        End With
        Return timeLeft.TotalSeconds <= 0
    End Function

#Region "Graphic Functions"

    ''' <summary>
    ''' Loads an image by file name from the images folder next to the executable into the ByRef
    ''' argument. A missing file sets the argument to Nothing, and a Nothing control leaves the
    ''' argument untouched.
    ''' </summary>
    Public Sub SetupGraphic(ByVal oControl As System.Windows.Forms.Control, ByRef oControlGraphic As System.Drawing.Image, ByVal sImageName As String)

        If oControl Is Nothing = True Then Exit Sub

        ' GetDirectoryName may or may not end with a backslash, so one is appended only when it is
        ' absent before the images subfolder is added.
        Dim path As String = IO.Path.GetDirectoryName(Application.ExecutablePath)
        If path.EndsWith("\") = False Then
            path += "\"
        End If
        path += "images\" + sImageName

        If IO.File.Exists(path) = True Then
            ' A Bitmap built from a path keeps that file open for as long as the image is alive.
            Dim oBitmap As New Bitmap(path)
            oControlGraphic = oBitmap
        Else
            oControlGraphic = Nothing
        End If


    End Sub

    ''' <summary>
    ''' Rebuilds NotificationCollection from the version info returned by the web service, then
    ''' recomputes NotificationResult for this build's version string. Any failure is logged and
    ''' swallowed, so NotificationCollection keeps its previous value, which may be Nothing.
    ''' </summary>
    Public Sub RefreshNotifications()
        Try
            Dim ws As New WebService(ApiMainCache)
            ws.SetupWS()

            ' This reads CurrentPassword, so the call may trigger a login-key download or an SSO
            ' login prompt before the request is sent.
            Dim Results As String = ws.GetPrintDriverVersionInfo(CurrentUsername, CurrentPassword)
            NotificationCollection = New NotificationCollection(Results)
            If NotificationCollection Is Nothing Then NotificationResult = New NotificationResult(NotificationResult.DriverVersionNotificationType.NoNotification, "", "")
            NotificationResult = NotificationCollection.GetNotificationResult(GetVersionString)

        Catch ex As Exception
            LogFile.WriteCsv("", "Globals.RefreshNotifications", String.Format($"Unable to refresh update notification values. Reported error: {ex.Message}"))
        End Try

    End Sub

    ''' <summary>
    ''' Nothing until the first refresh succeeds. GetNotificationResult uses that Nothing to decide
    ''' when to refresh lazily.
    ''' </summary>
    Private NotificationCollection As NotificationCollection = Nothing

    Private Function GetVersionString() As String

        Dim Major As Integer = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major
        Dim Minor As Integer = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor
        Dim Build As Integer = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.Build
        Dim Rev As Integer = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision

        Return $"{Format(Major, "000")}{Format(Minor, "000")}{Format(Build, "000")}{Format(Rev, "000")}"

    End Function

    ''' <summary>
    ''' Refreshes on first use. If the collection is still Nothing after that refresh, it returns a
    ''' NoNotification result instead of failing.
    ''' </summary>
    Public Function GetNotificationResult(version As String) As NotificationResult

        If NotificationCollection Is Nothing Then RefreshNotifications()
        If NotificationCollection Is Nothing Then Return New NotificationResult(NotificationResult.DriverVersionNotificationType.NoNotification, "", "")

        Return NotificationCollection.GetNotificationResult(version)

    End Function

#End Region

#Region "Expiry minutes"
    ''' <summary>
    ''' Lifetime in minutes of the current login key. Zero or less means there is no usable key, and
    ''' UserLoginKeyHasExpired then reports it as expired.
    ''' </summary>
    Private iExpiryMinutes As Integer = 0

    ''' <summary>
    ''' Size in minutes
    ''' </summary>
    ''' <returns></returns>
    Public Property ExpiryMinutes As Integer
        Get
            Return iExpiryMinutes
        End Get
        Set(value As Integer)
            iExpiryMinutes = value
        End Set
    End Property
#End Region

#Region "Credentials"

    ''' <summary>
    ''' Set to UTC whenever a key is downloaded, and compared against UTC in UserLoginKeyHasExpired.
    ''' Its initial local-time value is never used for expiry while iExpiryMinutes is still zero.
    ''' </summary>
    Private dLastUserLoginKeyUpdate As Date = Now

    Public ReadOnly Property LastUserLoginKeyUpdate As Date
        Get
            Return dLastUserLoginKeyUpdate
        End Get
    End Property

    Private sCurrentUsername As String = ""
    Private sCurrentUserLoginKey As String = ""
    Private sCurrentPassword As String = ""

    Public Property CurrentUsername As String
        Get
            Return sCurrentUsername
        End Get
        Set(value As String)
            ' A change of user, ignoring case and surrounding spaces, resets the expiry to 0
            ' because Nothing is 0 for Integer. This forces the next password read to fetch a key
            ' for the new user. A Nothing value throws on Trim.
            If value.Trim.ToLower <> sCurrentUsername.Trim.ToLower Then ExpiryMinutes = Nothing
            sCurrentUsername = value
        End Set
    End Property

    ReadOnly Property CurrentUserLoginKey As String
        Get
            Return sCurrentUserLoginKey
        End Get
    End Property

    ''' <summary>
    ''' The getter does not simply return the stored value. It returns an SSO token or a login key,
    ''' and may prompt or call the web service to get one. The setter stores only the plain
    ''' password, which the key download and the fallbacks use.
    ''' </summary>
    Public Property CurrentPassword As String
        Get
            If (DefaultLoginMethod = LoginMethod.SSO) Then
                Return GetSSOToken(Nothing)
            Else
                Return GetDocmailPasswordOrToken()
            End If
        End Get
        Set(value As String)
            sCurrentPassword = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the cached token while it is valid. Once it has expired, it shows the login dialog
    ''' and returns the refreshed token only when the dialog reports Okay.
    ''' </summary>
    Private Function GetSSOToken(owner As IWin32Window) As String
        If SSTokenHasExpired() Then
            Dim LogonOrSignOn As New LoginOrSignOn
            Dim response = LogonOrSignOn.Logon(True, String.Empty, "Your login has expired. Please log in again.", owner)

            Select Case response
                Case LogOnRequestResponse.Okay
                    Return SSOCredentials.Token
            End Select
            ' Any response other than Okay throws here, so callers reading CurrentPassword get an
            ' exception rather than the expired token.
            Throw New Exception
        End If
        Return SSOCredentials.Token
    End Function

    ''' <summary>
    ''' When key exchange is off, the plain password is returned. When it is on, a cached key is
    ''' returned until it expires and then a new one is downloaded. Any failure along the way falls
    ''' back to the plain password.
    ''' </summary>
    Private Function GetDocmailPasswordOrToken() As String
        If My.Settings.ApplyKeyExchange Then
            Try
                ' The lock is held across both the expiry check and the download, so a second
                ' thread waits and then finds the fresh key instead of requesting another. Finally
                ' releases the lock on every return path.
                LockKeyExchange()
                If UserLoginKeyHasExpired() Then
                    If Not DownloadUserLoginKey() Then
                        ' The download failed or returned a zero lifetime, so the plain password
                        ' is used for this call. The expiry stays at zero or below, which makes
                        ' the next call try again.
                        Return sCurrentPassword
                    End If
                    Return sCurrentUserLoginKey
                End If
                Return CurrentUserLoginKey
            Catch ex As Exception
                Return sCurrentPassword
            Finally
                UnlockKeyExchange()
            End Try
        End If
        Return sCurrentPassword
    End Function

    ''' <summary>
    ''' Requests a new login key with the stored username and plain password. It stores the key, its
    ''' lifetime and the UTC fetch time. It returns True only when the service reports no error and
    ''' the lifetime is positive.
    ''' </summary>
    Private Function DownloadUserLoginKey() As Boolean

        Dim ws As New WebService(ApiMainCache)

        ws.SetupWS()

        Try
            Dim ReturnedFormat As WebService.ReturnFormat = Nothing

            LogFile.WriteCsv("", "Globals.DownloadUserLoginKey", String.Format($"Requesting new Userlogin key "))

            ' This uses sCurrentPassword directly rather than CurrentPassword, so the request does
            ' not re-enter the key-exchange path it is serving.
            ReturnedFormat = ws.GetUserLoginKey(sCurrentUsername, sCurrentPassword)

            If ReturnedFormat.HasError = True Then

                LogFile.WriteCsv("", "Globals.DownloadUserLoginKey", String.Format("Error: Userlogin key request failed with returns error: {0}", ReturnedFormat.ErrorMessage))
                iExpiryMinutes = Nothing
                Return False

            End If

            sCurrentUserLoginKey = ReturnedFormat.GetHashValue("Pass key")
            ' The hash value is converted implicitly to Integer. A value that does not convert
            ' throws, which the Catch below turns into a zero lifetime and False.
            iExpiryMinutes = ReturnedFormat.GetHashValue("Expiry minutes")

            If iExpiryMinutes > 0 Then LogFile.WriteCsv("", "Globals.DownloadUserLoginKey", String.Format("New Userlogin key assigned with {0} minute timeout.", iExpiryMinutes))

            dLastUserLoginKeyUpdate = Now.ToUniversalTime

            ' The key is kept even when the lifetime is zero. Returning False still makes the
            ' caller fall back to the password, and the zero lifetime keeps UserLoginKeyHasExpired
            ' true so the next read requests again.
            If iExpiryMinutes <= 0 Then
                LogFile.WriteCsv("", "Globals.DownloadUserLoginKey", String.Format($"Userlogin key request successful but timeout of set to 0, so will be disabled until next call."))
                Return False
            End If

        Catch ex As Exception
            LogFile.WriteCsv("", "Globals.DownloadUserLoginKey", String.Format("Error: Userlogin key request failed with exception error: {0}", ex.Message))
            iExpiryMinutes = 0
            Return False
        End Try

        Return True

    End Function
#End Region

#Region "Registry"

    Private DefaultActmaskSearchKey As String = "OutputFolder"
    Public Enum ActmaskRegistrySection
        LocalMachine
        CurrentUser
    End Enum

    ''' <summary>
    ''' Picks the hive whose company key has a non-blank OutputFolder value, checking LocalMachine
    ''' first. When neither hive has one, it defaults to LocalMachine, so callers always get a hive
    ''' to write to.
    ''' </summary>
    Public Function GetActmaskRegistrySection() As ActmaskRegistrySection
        Dim result As New PDGlobal.RegistryManager.Result
        Dim defaultRegSection As ActmaskRegistrySection = ActmaskRegistrySection.LocalMachine
        Dim resultValue As String = ""

        ' The same Result object is passed to both GetValue calls, so the CurrentUser check reads
        ' whatever state GetValue leaves in it.
        Dim rm As New PDGlobal.RegistryManager(Microsoft.Win32.RegistryHive.LocalMachine, $"SOFTWARE\{RegistryKeyCompanyName}\")
        resultValue = rm.GetValue(DefaultActmaskSearchKey, result)

        If (Not result.HasError) AndAlso Not resultValue.Trim = "" Then
            Return ActmaskRegistrySection.LocalMachine
        End If

        rm = New PDGlobal.RegistryManager(Microsoft.Win32.RegistryHive.CurrentUser, $"SOFTWARE\{RegistryKeyCompanyName}\")
        resultValue = rm.GetValue(DefaultActmaskSearchKey, result)
        If (Not result.HasError) AndAlso Not resultValue.Trim = "" Then
            Return ActmaskRegistrySection.CurrentUser
        End If
        Return defaultRegSection
    End Function

    ''' <summary>
    ''' Reads a string value from the company key in the chosen hive. A registry error gives an
    ''' empty string, so a missing value and an empty value look the same to callers.
    ''' </summary>
    Public Function GetActmaskRegistryKeyValue(registrySection As ActmaskRegistrySection, key As String) As String
        Dim result As New PDGlobal.RegistryManager.Result
        Dim resultValue As String = ""

        Dim rm As PDGlobal.RegistryManager
        If registrySection = ActmaskRegistrySection.LocalMachine Then
            rm = New PDGlobal.RegistryManager(Microsoft.Win32.RegistryHive.LocalMachine, $"SOFTWARE\{RegistryKeyCompanyName}\")

            resultValue = rm.GetValue(key, result)
            If (Not result.HasError) Then
                Return resultValue
            Else
                Return ""
            End If

        Else
            rm = New PDGlobal.RegistryManager(Microsoft.Win32.RegistryHive.CurrentUser, $"SOFTWARE\{RegistryKeyCompanyName}\")
            resultValue = rm.GetValue(key, result)
            If (Not result.HasError) Then
                Return resultValue
            Else
                Return ""
            End If

        End If
    End Function

    ''' <summary>
    ''' Writes a string value to the company key in the chosen hive and returns whether the registry
    ''' manager reported success.
    ''' </summary>
    Public Function SetActmaskRegistryKeyValue(registrySection As ActmaskRegistrySection, key As String, value As String) As Boolean
        Dim result As New PDGlobal.RegistryManager.Result
        Dim resultValue As String = ""

        Dim rm As PDGlobal.RegistryManager
        If registrySection = ActmaskRegistrySection.LocalMachine Then
            rm = New PDGlobal.RegistryManager(Microsoft.Win32.RegistryHive.LocalMachine, $"SOFTWARE\{RegistryKeyCompanyName}\")

            rm.SetValue(key, value, Microsoft.Win32.RegistryValueKind.String, result)
            Return (Not result.HasError)
        Else
            rm = New PDGlobal.RegistryManager(Microsoft.Win32.RegistryHive.CurrentUser, $"SOFTWARE\{RegistryKeyCompanyName}\")
            rm.SetValue(key, value, Microsoft.Win32.RegistryValueKind.String, result)
            Return (Not result.HasError)
        End If
    End Function

#End Region

#Region "Init()"

    ''' <summary>
    ''' ApiMainCache must exist before the list objects, because each of them is constructed with
    ''' it. Calling Init again replaces the cache and every list with fresh instances.
    ''' </summary>
    Public Sub Init()

        ApiMainCache = New WebserviceCache()

        oBackgrounds = New Backgrounds(ApiMainCache)
        oInserts = New Inserts(ApiMainCache)
        oReplyEnvelopes = New ReplyEnvelopes(ApiMainCache)
        oDocuments = New Documents(ApiMainCache)
        oSyratoCampaigns = New SyratoCampaigns(ApiMainCache)
        ClosedFaceEnvelopes = New ClosedFaceEnvelopes(ApiMainCache)
        MailingFilters = New MailingFilters(ApiMainCache)
        ' User settings are loaded last. They do not depend on the cache, only on the settings
        ' directory.
        InitializeUserSettings()

    End Sub


    ''' <summary>
    ''' On first run there is no config file, so the defaults are saved to create one. Later runs
    ''' load the saved values instead.
    ''' </summary>
    Private Sub InitializeUserSettings()
        GlobalUserSettings = New UserSettings(DrariRia.Support.UserSettingsDirectory)
        If IO.File.Exists(GlobalUserSettings.UserConfigFile) = False Then
            GlobalUserSettings.Save()
        Else

            GlobalUserSettings.Load()

        End If

    End Sub

#End Region

#Region "Load Despatch dates"
    ''' <summary>
    ''' Replaces the whole list with the range returned by the web service. GetMinDespatchDate and
    ''' GetMaxDespatchDate read it afterwards.
    ''' </summary>
    Public Sub LoadDespatchDateList()
        Dim ws As New WebService(ApiMainCache)
        DespatchDateList = ws.GetDespatchDateRange
    End Sub
    ''' <summary>
    ''' Produces text made of the weekday name, the day with its ordinal suffix, the full month name
    ''' and the year. The weekday comes from the DayOfWeek enum name, while the month name follows
    ''' the current culture's MMMM format.
    ''' </summary>
    Public Function GetFormattedDespatchDate(despatchDateTime As String) As String
        Dim sDateSuffix As String = "th"

        Dim dateValue As DateTime = GetDateTimeFromUkFormattedString(despatchDateTime)

        sDateSuffix = GetDateSuffix(dateValue.Day)
        Return $"{dateValue.DayOfWeek} {dateValue.Day}{sDateSuffix} {Format(dateValue, "MMMM")} {dateValue.Year}"
    End Function

    Public Function GetMinDespatchDate() As String
        ' Indexes directly into the list, so an empty list, such as one that was never loaded,
        ' throws ArgumentOutOfRangeException. The same applies to GetMaxDespatchDate.
        Return DespatchDateList(0)
    End Function

    ''' <summary>
    ''' A blank input or one shorter than ten characters is replaced with today's date in dd/MM/yyyy
    ''' form, so the parse below always receives at least ten characters. A Nothing input throws on
    ''' Trim.
    ''' </summary>
    Public Function GetDateTimeFromUkFormattedString(ukDate As String) As DateTime

        If ukDate.Trim = "" OrElse ukDate.Length < 10 Then
            ukDate = Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        End If

        Return GetDateBasedOnUkFormattedString(ukDate)
    End Function

    Private Function GetDateBasedOnUkFormattedString(ukDate As String) As DateTime
        ' Only the first ten characters are parsed, so any trailing time part is ignored. Anything
        ' that does not match dd/MM/yyyy exactly throws FormatException.
        ukDate = ukDate.Substring(0, 10)
        Return Date.ParseExact(ukDate, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Function GetMaxDespatchDate() As String
        Return DespatchDateList(DespatchDateList.Count - 1)
    End Function

    ''' <summary>
    ''' Days 11, 12 and 13 are not listed, so they fall through to "th" along with every other day.
    ''' For example, 12 gives "12th" while 22 gives "22nd".
    ''' </summary>
    Private Function GetDateSuffix(day As Integer) As String
        'Handle the date suffix 

        Select Case day
            Case 1, 21, 31
                Return "st"
            Case 2, 22
                Return "nd"
            Case 3, 23
                Return "rd"
            Case Else
                Return "th"
        End Select
    End Function
#End Region

#Region "Delays"

    ''' <summary>
    ''' Get the timeout to wait before trying again. Each call adds 1 second to the counter which acts as a secondary timeout counter.
    ''' </summary>
    ''' <param name="counter"></param>
    ''' <returns></returns>
    Public Function GetDelayMS(ByRef counter As Integer, maxCounter As Integer, increaseBy As Integer) As Integer

        ' Grows the counter by increaseBy, caps it at maxCounter and converts it to milliseconds.
        ' For example, with the counter at 0, increaseBy 2 and maxCounter 5, successive calls
        ' return 2000, 4000, 5000 and then 5000. The counter is ByRef, so the caller's value
        ' carries the progress between calls.
        counter += increaseBy
        If counter > maxCounter Then counter = maxCounter
        Return counter * 1000

    End Function
#End Region

#Region "Private Functions"

    ''' <summary>
    ''' Treats the key as stale after a set percentage of its lifetime rather than at its real end,
    ''' so a new key is fetched before the server rejects the old one. No lifetime, or any error
    ''' while checking, counts as expired.
    ''' </summary>
    Private Function UserLoginKeyHasExpired() As Boolean

        If iExpiryMinutes <= 0 Then
            Return True
        End If

        Try
            Dim ExpiryMinutesPercent As Integer = My.Settings.ExpiryMinutesPercent

            ' The percentage from settings is clamped to the range 25 to 90, so a bad setting
            ' cannot make keys refresh almost constantly or run to their very end.
            If ExpiryMinutesPercent > 90 Then
                ExpiryMinutesPercent = 90
            End If
            If ExpiryMinutesPercent < 25 Then ExpiryMinutesPercent = 25

            ' The division gives a Double, and the product is rounded into an Integer. For
            ' example, a 20-minute key at 75 percent gives 1200 × 0.75 = 900 seconds, so the key
            ' is renewed 15 minutes after it was fetched.
            Dim iExpirySeconds As Integer = (iExpiryMinutes * 60) * (ExpiryMinutesPercent / 100)
            Return dLastUserLoginKeyUpdate.AddSeconds(iExpirySeconds) < Now.ToUniversalTime

        Catch ex As Exception

            Return True
        End Try

    End Function

#End Region

#Region "public functions"

    ''' <summary>
    ''' Only the Print &amp; Post name qualifies here. IsSelveTor also accepts the Hybrid Mail name.
    ''' </summary>
    Public Function ApplySignedForLogic() As Boolean
        'If the current shell is SelveTor then will allow user to change value for signed for
        Return My.Settings.CompanyName.Trim.ToUpper = SelveTorPrintAndPostIdentifier.Trim.ToUpper
    End Function

    Public Function IsSelveTor() As Boolean
        Return CompanyType = eCompanyType.SelveTor

    End Function

    Public Function IsCanonHybridMail() As Boolean
        Return CompanyType = eCompanyType.CanonHybridMail

    End Function

    Public Function IsHybridMail() As Boolean
        Return CompanyType = eCompanyType.HybridMail

    End Function

    Public Function IsBrineTro() As Boolean
        Return CompanyType = eCompanyType.BrineTro

    End Function

    Public Function IsCompleteMail() As Boolean
        Return CompanyType = eCompanyType.CompleteMail
    End Function

    Public Function IsLorvaTor() As Boolean
        Return CompanyType = eCompanyType.LorvaTor

    End Function

    Public Function IsDocmail() As Boolean
        Return CompanyType = eCompanyType.Docmail

    End Function

    Public Function IsWhiteLabel() As Boolean
        Return CompanyType = eCompanyType.DefaultWhiteLabel
    End Function

    ''' <summary>
    ''' The SelveTor shells post through Royal Mail (they alone offer its signed-for option).
    ''' </summary>
    Public Function IsRoyalMail() As Boolean
        Return IsSelveTor()
    End Function

#End Region

#Region "Account Balances"

    Public Property AccountBalance As Double

    Public ReadOnly Property SelveTorZeroBalance As Boolean
        Get
            ' A zero or negative balance counts, but only for the SelveTor shell.
            Return (IsSelveTor() AndAlso AccountBalance <= 0.0R)
        End Get
    End Property
#End Region

#Region "Env Windows"

    ''' <summary>
    ''' Window envelopes are switched off for the SelveTor shell and on for every other shell.
    ''' </summary>
    Public ReadOnly Property EnableWindowEnvelope As Boolean
        Get
            Return Not IsSelveTor()
        End Get
    End Property

#End Region

#Region "Fonts"
    ''' <summary>
    ''' Loads a TrueType file from the application folder into the private font collection. A blank
    ''' name, a missing file or a load error sets the collection to Nothing, which makes ApplyFont
    ''' do nothing.
    ''' </summary>
    Public Sub LoadFont(sFontOverrideFont As String)
        If sFontOverrideFont.Trim = "" Then
            oFontCollection = Nothing
            Exit Sub
        End If

        ' The extension check ignores case, so a name already ending in .TTF or .ttf is left as it
        ' is. Any other name gets .ttf appended.
        If sFontOverrideFont.ToUpper.EndsWith(".TTF") = False Then sFontOverrideFont += ".ttf"

        Dim sFontFile As String = ""

        sFontFile = System.IO.Path.Combine(Application.StartupPath, sFontOverrideFont).Trim
        If System.IO.File.Exists(sFontFile) = False Then
            oFontCollection = Nothing
            Exit Sub
        End If

        Try
            ' A successful load adds to any collection already built rather than replacing it.
            If oFontCollection Is Nothing = True Then
                oFontCollection = New Drawing.Text.PrivateFontCollection
            End If
            oFontCollection.AddFontFile(sFontFile)
        Catch ex As Exception
            oFontCollection = Nothing
        End Try
    End Sub

    Dim oFontCollection As System.Drawing.Text.PrivateFontCollection = Nothing

    ''' <summary>
    ''' Builds a font from the first private family, sized as the original plus the adjustment and
    ''' in the original style. Any failure, including a Nothing collection or a size that is not
    ''' positive, falls back to the original font itself.
    ''' </summary>
    Public Function GetFont(oOrignalFont As System.Drawing.Font, FontSizeAdjustment As Integer) As Drawing.Font
        If oOrignalFont Is Nothing = True Then Return Nothing

        Dim olittleFont As Drawing.Font

        Try
            olittleFont = New Drawing.Font(oFontCollection.Families(0), oOrignalFont.Size + FontSizeAdjustment, oOrignalFont.Style)
        Catch
            olittleFont = oOrignalFont
        End Try

        Return olittleFont

    End Function

    ''' <summary>
    ''' Unlike the overload above, this one has no original font to fall back on, so it returns
    ''' Nothing when no private family is loaded or the font cannot be built.
    ''' </summary>
    Public Function GetFont(FontSize As Integer, Style As Drawing.FontStyle, GraphicsUnit As Drawing.GraphicsUnit) As Drawing.Font

        Dim olittleFont As Drawing.Font

        Try
            olittleFont = New Drawing.Font(oFontCollection.Families(0), FontSize, Style, GraphicsUnit)
        Catch
            Return Nothing
        End Try

        Return olittleFont

    End Function

    ''' <summary>
    ''' Returns an empty string when no private font is loaded, so callers can test the result
    ''' instead of the collection.
    ''' </summary>
    Public Function GetFontName() As String

        If oFontCollection Is Nothing = True Then Return ""
        If oFontCollection.Families.Count <= 0 Then Return ""

        Return oFontCollection.Families(0).Name

    End Function

    ''' <summary>
    ''' Applies the private font to the control, and to all of its descendants when bRecursive is
    ''' set. It returns early unless a font is loaded and the shell is one of those
    ''' RequiresFontReplacement lists.
    ''' </summary>
    Public Sub ApplyFont(ByVal oControl As System.Windows.Forms.Control, FontSizeAdjustment As Integer, bRecursive As Boolean)
        If oFontCollection Is Nothing = True OrElse oFontCollection.Families.Count <= 0 Then Exit Sub

        If RequiresFontReplacement() = False Then Exit Sub

        Dim oNewFont As Drawing.Font = GetFont(oControl.Font, FontSizeAdjustment)
        If oNewFont Is Nothing = False Then
            ' The font is assigned only when the family name differs. This avoids resetting a
            ' control that already uses the private font, and stops a positive FontSizeAdjustment
            ' from growing the size again on repeat calls.
            If oControl.Font.Name <> oNewFont.Name Then
                oControl.Font = oNewFont
            End If
        End If

        If bRecursive = True Then
            For Each ctl In oControl.Controls
                ApplyFont(ctl, FontSizeAdjustment, True)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Resizes the control's current font by the adjustment. The Font constructor throws if the new
    ''' size is zero or negative.
    ''' </summary>
    Public Sub ChangeFontSize(oControl As Control, FontSizeAdjustment As Integer)
        Dim oNewFont As New System.Drawing.Font(oControl.Font.FontFamily, oControl.Font.Size + FontSizeAdjustment, oControl.Font.Style)
        If oNewFont Is Nothing = False Then
            oControl.Font = oNewFont
        End If
    End Sub

    ''' <summary>
    ''' Compares the lower-cased CompanyName with no trimming, unlike CompanyType, so a name with
    ''' surrounding spaces does not match here.
    ''' </summary>
    Public Function RequiresFontReplacement() As Boolean
        Dim sCompanyCheck = My.MySettings.Default.CompanyName.ToLower

        If sCompanyCheck = "selvetor hybrid mail" OrElse
           sCompanyCheck = "selvetor print & post" OrElse
           sCompanyCheck = "canon hybrid mail" Then
            'need to check this behaviour has not changed or alter code
            'need to change the system font to be an accepted but a global font was found needing to be loaded
            FontAdjustment = 0
            Return True
        End If

        Return False
    End Function
    Dim FontAdjustment As Integer = 0

    ''' <summary>
    ''' Puts the Syrato switches back to their initial defaults.
    ''' </summary>
    Public Sub ResetSyratoSettings()
        SyratoEnabled = False
        SyratoCanAddCampaigns = False
        SyratoDefaultCampaignName = ""
        SyratoDefaultCampaignGUID = ""
        NeedsToViewProofs = True
    End Sub

#End Region

#Region "Lock/Unlock"

    ''' <summary>
    ''' Each Lock call must be matched by its Unlock on the same thread, because Monitor.Exit throws
    ''' when the calling thread does not hold the lock. Monitor is re-entrant, so a thread already
    ''' holding a lock may take it again, provided it exits the same number of times.
    ''' </summary>
    Public Sub LockBackgrounds(ByVal sSub As String)
        Monitor.Enter(oBackgroundsLock)
    End Sub

    Public Sub UnlockBackgrounds(ByVal sSub As String)
        Monitor.Exit(oBackgroundsLock)
    End Sub

    Public Sub LockSyratoCampaigns(ByVal sSub As String)
        Monitor.Enter(oSyratoCampaignsLock)
    End Sub

    Public Sub UnlockSyratoCampaigns(ByVal sSub As String)
        Monitor.Exit(oSyratoCampaignsLock)
    End Sub

    Public Sub LockInserts(ByVal sSub As String)
        Monitor.Enter(oInsertsLock)
    End Sub

    Public Sub UnlockInserts(ByVal sSub As String)
        Monitor.Exit(oInsertsLock)
    End Sub

    Public Sub LockReplyEnvelopes(ByVal sSub As String)
        Monitor.Enter(oReplyEnvelopesLock)
    End Sub

    Public Sub UnlockReplyEnvelopes(ByVal sSub As String)
        Monitor.Exit(oReplyEnvelopesLock)
    End Sub

    Public Sub LockDocuments(ByVal sSub As String)
        Monitor.Enter(oDocumentsLock)
    End Sub

    Public Sub UnlockDocuments(ByVal sSub As String)
        Monitor.Exit(oDocumentsLock)
    End Sub

    Public Sub LockLogFile(ByVal sSub As String)
        Monitor.Enter(oLogFileLock)
    End Sub

    Public Sub UnlockLogFile(ByVal sSub As String)
        Monitor.Exit(oLogFileLock)
    End Sub

    ''' <summary>
    ''' Used by GetDocmailPasswordOrToken around the login-key check and download. Callers elsewhere
    ''' that take it must release it in a Finally block.
    ''' </summary>
    Public Sub LockKeyExchange()
        Monitor.Enter(oKeyExchangeLock)
    End Sub

    Public Sub UnlockKeyExchange()
        Monitor.Exit(oKeyExchangeLock)
    End Sub

#End Region

#Region "Split"

    ''' <summary>
    ''' Splits on the given delimiters, keeping empty entries. When exactly one delimiter is given
    ''' and the value starts with it, that leading delimiter is removed first. For example, ",a,b"
    ''' split on "," gives "a" and "b" rather than an empty first element.
    ''' </summary>
    Public Function Split(ByVal Value As String, ByVal ParamArray Delimiter() As String) As String()

        If Value Is Nothing Then Return Nothing

        If Delimiter.Length = 1 AndAlso Value.StartsWith(Delimiter(0)) Then
            Value = Mid(Value, Delimiter(0).Length + 1)
        End If

        Return Value.Split(Delimiter, StringSplitOptions.None)

    End Function

#End Region

#Region "DEBUG"

    ''' <summary>
    ''' Writes the whole jobs data file, between marker lines, to the log for diagnosis. Any read
    ''' error is swallowed.
    ''' </summary>
    Public Sub OutputDataFile()
        Try
            Dim oTemp As New DataFile

            Dim sDataFile As String = ""

            sDataFile += $"{"*** DATA FILE ***"}{vbCrLf}"
            sDataFile += $"{IO.File.ReadAllText(oTemp.Filename)}"
            sDataFile += $"{"*** DATA FILE ENDS ***"}{vbCrLf}"

            LogFile.WriteCsv("", "Globals.OutputDataFile", sDataFile)
        Catch
        End Try
    End Sub

    Public Sub OutputConfigFile()
        Try
            Dim sConfigFile As String = ""

            sConfigFile += $"{"*** CONFIG FILE ***"}{vbCrLf}"
            ' The config file name is fixed and looked for next to the executable. If it is
            ' missing, the read throws and nothing is logged.
            sConfigFile += $"{IO.File.ReadAllText(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\PrintDesktop.exe.config")}"
            sConfigFile += $"{"*** CONFIG FILE ENDS ***"}{vbCrLf}"

            LogFile.WriteCsv("", "Globals.OutputConfigFile", sConfigFile)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Logs the current user's proxy settings from the Windows Internet Settings registry keys.
    ''' Each value is read in its own Try block, so a failure on one still lets the others and the
    ''' final log line go out.
    ''' </summary>
    Public Sub OutputProxyDetails()
        Try
            Dim result As New PDGlobal.RegistryManager.Result
            Dim resultValue As String = ""
            Dim sProxies As New Text.StringBuilder
            sProxies.AppendLine($"******** PROXY DETAILS ********")

            Dim rm As PDGlobal.RegistryManager

            Try
                rm = New PDGlobal.RegistryManager(Microsoft.Win32.RegistryHive.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Internet Settings")
                resultValue = rm.GetValue("ProxyOverride", result)
                If (Not result.HasError) Then
                    sProxies.AppendFormat($"Proxy override: {resultValue}{vbCrLf}")
                Else
                    sProxies.AppendFormat($"Proxy override: ERROR->{result.ErrorString}{vbCrLf}")
                End If
            Catch ex As Exception

            End Try

            Try
                rm = New PDGlobal.RegistryManager(Microsoft.Win32.RegistryHive.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Internet Settings")
                resultValue = rm.GetValue("ProxyServer", result)
                If (Not result.HasError) Then
                    sProxies.AppendFormat($"Proxy server: {resultValue}{vbCrLf}")
                Else
                    sProxies.AppendFormat($"Proxy server: ERROR->{result.ErrorString}{vbCrLf}")
                End If
            Catch ex As Exception

            End Try

            Try
                rm = New PDGlobal.RegistryManager(Microsoft.Win32.RegistryHive.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Internet Settings")
                resultValue = rm.GetValue("ProxyEnable", result)
                If (Not result.HasError) Then
                    sProxies.AppendFormat($"Proxy enable: {resultValue}{vbCrLf}")
                Else
                    sProxies.AppendFormat($"Proxy enable: ERROR->{result.ErrorString}{vbCrLf}")
                End If
            Catch ex As Exception

            End Try

            Try
                rm = New PDGlobal.RegistryManager(Microsoft.Win32.RegistryHive.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Internet Settings\Connections")
                resultValue = rm.GetValue("DefaultConnectionSettings", result)
                If (Not result.HasError) Then
                    sProxies.AppendFormat($"Connection settings: {resultValue}{vbCrLf}")
                Else
                    sProxies.AppendFormat($"Connection settings: ERROR->{result.ErrorString}{vbCrLf}")
                End If
            Catch ex As Exception

            End Try

            sProxies.AppendLine($"******** PROXY DETAILS END ********")

            LogFile.WriteCsv("", "Globals.OutputProxyDetails", sProxies.ToString)

        Catch
        End Try
    End Sub

    Public Sub OutputCultureSettings()
        Try
            Dim sCulture As New Text.StringBuilder
            sCulture.AppendLine($"******** CURRENT CULTURE ********")
            sCulture.AppendLine("Current culture: " & System.Threading.Thread.CurrentThread.CurrentCulture.Name)
            sCulture.AppendLine($"******** CURRENT CULTURE END ********")

            LogFile.WriteCsv("", "Globals.OutputCultureSettings", sCulture.ToString)

        Catch
        End Try
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' These properties lock only while the reference is read or replaced. Callers that need a list
    ''' to stay consistent while they use it must hold the matching Lock and Unlock pair themselves.
    ''' </summary>
    Public Property Backgrounds As Backgrounds
        Get
            Monitor.Enter(oBackgroundsLock)

            Try
                Return oBackgrounds
            Finally
                Monitor.Exit(oBackgroundsLock)
            End Try
        End Get
        Set(value As Backgrounds)
            Monitor.Enter(oBackgroundsLock)

            Try
                oBackgrounds = value
            Finally
                Monitor.Exit(oBackgroundsLock)
            End Try
        End Set
    End Property

    Public Property SyratoCampaigns As SyratoCampaigns
        Get
            Monitor.Enter(oSyratoCampaignsLock)

            Try
                Return oSyratoCampaigns
            Finally
                Monitor.Exit(oSyratoCampaignsLock)
            End Try
        End Get
        Set(value As SyratoCampaigns)
            Monitor.Enter(oSyratoCampaignsLock)

            Try
                oSyratoCampaigns = value
            Finally
                Monitor.Exit(oSyratoCampaignsLock)
            End Try
        End Set
    End Property

    Public Property Inserts As Inserts
        Get
            Monitor.Enter(oInsertsLock)

            Try

                Return oInserts
            Finally
                Monitor.Exit(oInsertsLock)
            End Try
        End Get
        Set(value As Inserts)
            Monitor.Enter(oInsertsLock)

            Try
                oInserts = value
            Finally
                Monitor.Exit(oInsertsLock)
            End Try
        End Set
    End Property

    Public Property ReplyEnvelopes As ReplyEnvelopes
        Get
            Monitor.Enter(oReplyEnvelopesLock)

            Try
                Return oReplyEnvelopes
            Finally
                Monitor.Exit(oReplyEnvelopesLock)
            End Try
        End Get
        Set(value As ReplyEnvelopes)
            Monitor.Enter(oReplyEnvelopesLock)

            Try
                oReplyEnvelopes = value
            Finally
                Monitor.Exit(oReplyEnvelopesLock)
            End Try
        End Set
    End Property

    Public Property Documents As Documents
        Get
            Monitor.Enter(oDocumentsLock)

            Try
                Return oDocuments
            Finally
                Monitor.Exit(oDocumentsLock)
            End Try
        End Get
        Set(value As Documents)
            Monitor.Enter(oDocumentsLock)

            Try
                oDocuments = value
            Finally
                Monitor.Exit(oDocumentsLock)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' SyncLock takes the same oLogFileLock object as LockLogFile and UnlockLogFile, so the getter
    ''' waits while another thread holds it through those calls.
    ''' </summary>
    Public Property LogFile As LogFile
        Get
            SyncLock (oLogFileLock)
                Return oLogFile
            End SyncLock
        End Get
        Set(value As LogFile)
            SyncLock (oLogFileLock)
                oLogFile = value
            End SyncLock
        End Set
    End Property

    Public Property JobsDataFile As DataFile
        Get
            SyncLock (oDataFileLock)
                Return oDataFile
            End SyncLock
        End Get
        Set(value As DataFile)
            SyncLock (oDataFileLock)
                oDataFile = value
            End SyncLock
        End Set
    End Property

    Public Property DirWatcher As DirWatcher
        Get
            SyncLock (oDirWatcherLock)
                Return oDirWatcher
            End SyncLock
        End Get
        Set(value As DirWatcher)
            SyncLock (oDirWatcherLock)
                oDirWatcher = value
            End SyncLock
        End Set
    End Property

    ''' <summary>
    ''' Read-only. The instance is created when the module is first used and cannot be replaced
    ''' afterwards.
    ''' </summary>
    Public ReadOnly Property Profiles As Profiles
        Get
            Return oProfiles
        End Get
    End Property
#End Region

#Region "Prompts"
    ''' <summary>
    ''' Shows a modal message box and returns the button chosen. Finally disposes the form even if
    ''' ShowDialog throws. The other prompt helpers below follow the same pattern with different
    ''' forms.
    ''' </summary>
    Public Function ShowPrompt(ByVal sOKButtonText As String, ByVal sCancelButtonText As String, ByVal sLabelText As String, ByVal sCaptionText As String, ByVal eIconType As IconType, Optional ByVal bAutoClose As Boolean = False) As DialogResult
        Dim dlgAlert As New frmMessageBox
        Try
            dlgAlert.Focus()
            dlgAlert.BringToFront()
            Return dlgAlert.ShowDialog(sOKButtonText, sCancelButtonText, sLabelText, sCaptionText, eIconType, bAutoClose)
        Finally
            dlgAlert.Dispose()
            dlgAlert = Nothing
        End Try
    End Function
    Public Function ShowDefaultPrompt(sOKButtonText As String, sCancelButtonText As String, sLabelText As String, sCaptionText As String, eIconType As IconType) As DialogResult
        Dim dlgAlert As New frmDefaultMessageBox
        Try
            dlgAlert.Focus()
            dlgAlert.BringToFront()
            Return dlgAlert.ShowDialog(sOKButtonText, sCancelButtonText, sLabelText, sCaptionText, eIconType)
        Finally
            dlgAlert.Dispose()
            dlgAlert = Nothing
        End Try
    End Function

    Public Function ShowConfirmation(ByVal sOKButtonText As String, ByVal sCancelButtonText As String, oProfile As clsProfile, oPageIDExtObject As ExtractionItem, bEnableTick As Boolean) As DialogResult
        Dim dlgAlert As New frmMessageBoxConfirm
        Try
            dlgAlert.Focus()
            dlgAlert.BringToFront()
            Return dlgAlert.ShowDialog(sOKButtonText, sCancelButtonText, oProfile, oPageIDExtObject, bEnableTick)
        Finally
            dlgAlert.Dispose()
            dlgAlert = Nothing
        End Try
    End Function
    Public Function ShowYesNoCancelPrompt(ByVal sLabelText As String, ByVal sCaptionText As String) As DialogResult
        Dim dlgAlert As New frmMessageboxYesNoCancel
        Try
            dlgAlert.Focus()
            dlgAlert.BringToFront()
            Return dlgAlert.ShowDialog(sLabelText, sCaptionText)
        Finally
            dlgAlert.Dispose()
            dlgAlert = Nothing
        End Try
    End Function
#End Region

#Region "System Info"

    ''' <summary>
    ''' Refreshes the values on the system info form before showing it modally over the calling
    ''' form. Afterwards it disposes the form and brings the caller back to the front.
    ''' </summary>
    Public Function ShowSystemInfo(ByRef CallingForm As Form, Title As String, ShowUserDetails As Boolean) As DialogResult
        Dim frmSystemInfo As New frmSystemInfo
        Try
            frmSystemInfo.Focus()
            frmSystemInfo.BringToFront()
            frmSystemInfo.RefreshValues(Title, ShowUserDetails)
            Return frmSystemInfo.ShowDialog(CallingForm)
        Finally
            frmSystemInfo.Dispose()
            frmSystemInfo = Nothing
            CallingForm.BringToFront()
        End Try
    End Function

#End Region

#Region "CSV & XML"

    ''' <summary>
    ''' &amp;amp; is replaced last, so an escaped entity such as "&amp;amp;lt;" becomes "&amp;lt;"
    ''' rather than being decoded twice into "&lt;".
    ''' </summary>
    Public Function UnescapeText(ByVal sEscapedText As String) As String
        Dim sText As String = Regex.Replace(sEscapedText, "&lt;", "<")
        sText = Regex.Replace(sText, "&gt;", ">")
        sText = Regex.Replace(sText, "&quot;", """")
        sText = Regex.Replace(sText, "&apos;", "'")
        Return Regex.Replace(sText, "&amp;", "&")
    End Function

    ''' <summary>
    ''' &amp; is replaced first, so the ampersands added by the later entity replacements are not
    ''' escaped again. For example, "&lt;" becomes "&amp;lt;" and not "&amp;amp;lt;".
    ''' </summary>
    Public Function EscapeText(ByVal sText As String) As String
        Dim sEscapedText As String = Regex.Replace(sText, "&", "&amp;")
        sEscapedText = Regex.Replace(sEscapedText, "<", "&lt;")
        sEscapedText = Regex.Replace(sEscapedText, ">", "&gt;")
        sEscapedText = Regex.Replace(sEscapedText, """", "&quot;")
        Return Regex.Replace(sEscapedText, "'", "&apos;")
    End Function

    ''' <summary>
    ''' Joins the trimmed, non-blank entries into one CSV string, skipping blank ones, and
    ''' optionally XML-escapes the result.
    ''' </summary>
    Public Function ListToCSV(ByVal SourceList As List(Of String), ByVal Escape As Boolean) As String

        Dim i As Integer = 0
        Dim sCSV As String = ""

        For Each sText As String In SourceList
            If sText.Trim <> "" Then
                Dim sTemp = sText.Trim
                DP.AddFld.CSV(sCSV, sTemp, i)
            End If
        Next

        If Escape = True Then
            Return EscapeText(sCSV)
        Else
            Return sCSV
        End If
    End Function

    ''' <summary>
    ''' Unescapes first when asked, then keeps reading fields until the remaining source is blank,
    ''' dropping any field that is blank after trimming.
    ''' </summary>
    Public Function CSVToList(ByVal SourceString As String, ByVal UnEscape As Boolean) As List(Of String)
        Dim ReturnValue As New List(Of String)
        Dim sTemp As String = ""

        If UnEscape = True Then SourceString = UnescapeText(SourceString)

        ' The loop ends only when SourceString itself becomes blank, so each parse call must
        ' shorten it or the loop never ends.
        Do Until SourceString.Trim = ""
            sTemp = DP.ParseFld.CSV(SourceString).Trim()
            If sTemp.Trim <> "" Then
                ReturnValue.Add(sTemp)
            End If
        Loop

        Return ReturnValue
    End Function

#End Region

End Module
