' Drives PDSetupSupport.Installer as InstallUtil would, passing parameters through an
' InstallContext and carrying a Hashtable state from Install to Uninstall. WithTarget swaps three
' Globals for test values, builds a temp target folder with both config files, and in Finally
' deletes every registry key a test may have created before restoring the globals. The tests then
' read the registry and the rewritten config files to check the hive chosen by AllUsers, the
' values written and the folder-name choice. Some tests call AddRegKeys, RemoveRegKeys and
' GetPrinterList directly with a hand-made state. A forms timer answers the installer's dialog
' when one is expected.
Imports System.Collections
Imports System.Configuration.Install
Imports System.IO
Imports System.Reflection
Imports System.Xml
Imports Microsoft.Win32

''' <summary>
''' Runs PDSetupSupport's Installer as InstallUtil would, against Mono's registry (HKLM needs root). The
''' company key, the callback identifier and the temp folder come from Globals, so the tests point them at
''' names of their own; the printer-list and SDK keys are fixed in the code.
''' </summary>
Public Class PDSetupSupportTests

    ''' <summary>
    ''' Used as the company key name, so the tests never touch a real installation's key.
    ''' </summary>
    Private Const sCompany As String = "PDSetupSupportTest"
    Private Const sSso As String = "com.example.pdsetupsupporttest"
    ''' <summary>
    ''' The printer-list and SDK keys cannot be renamed, so cleanup deletes them outright.
    ''' </summary>
    Private Const sListKey As String = "SOFTWARE\PrintDesktop"
    Private Const sSdkKey As String = "SOFTWARE\Actmask Virtual Printer SDK"

    ''' <summary>
    ''' Returns Nothing when the key is missing as well as when the value is.
    ''' </summary>
    Private Shared Function ValueOf(ByVal oBase As RegistryKey, ByVal sKey As String, ByVal sName As String) As Object
        Using oKey As RegistryKey = oBase.OpenSubKey(sKey)
            If oKey Is Nothing Then Return Nothing
            Return oKey.GetValue(sName)
        End Using
    End Function

    Private Shared Function KeyExists(ByVal oBase As RegistryKey, ByVal sKey As String) As Boolean
        Using oKey As RegistryKey = oBase.OpenSubKey(sKey)
            Return oKey IsNot Nothing
        End Using
    End Function

    Private Shared Function SpecialFolderName(ByVal sConfig As String) As String
        Dim oDoc As New XmlDocument()
        oDoc.Load(sConfig)
        ' Reads the first SpecialFolderName setting in the file, wherever it sits.
        Return oDoc.SelectSingleNode("//setting[@name='SpecialFolderName']/value").InnerText
    End Function

    ''' <summary>
    ''' Runs the test body with the test key names and a target folder holding both config files,
    ''' shipped with the given SpecialFolderName; then removes every key and folder it may have made.
    ''' </summary>
    Private Shared Sub WithTarget(ByVal sShipped As String, ByVal oBody As Action(Of String))
        ' The three globals are saved here and restored in Finally.
        Dim oSaved() As Object = {DrariRia.Globals.RegistryKeyCompanyName, DrariRia.Globals.SsoCallbackRegistryIdentifier, DrariRia.Globals.ActmaskTempFolder}
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "pdsetup_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        Try
            DrariRia.Globals.RegistryKeyCompanyName = sCompany
            DrariRia.Globals.SsoCallbackRegistryIdentifier = sSso
            ' Ends with a separator; the installer writes this value as OutputFolder and creates
            ' the folder.
            DrariRia.Globals.ActmaskTempFolder = Path.Combine(sDir, "spool") & "/"
            Dim sPDPost As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(PDPost.frmMain).Assembly.Location), "PDPost.exe.config"))
            ' Copies the built PDPost config, replacing its shipped LocalApplicationData value
            ' with the case under test.
            File.WriteAllText(Path.Combine(sDir, "PDPost.exe.config"), sPDPost.Replace("<value>LocalApplicationData</value>", "<value>" & sShipped & "</value>"))
            ' PrintDesktop's config is written from scratch with only the two settings these tests
            ' need.
            File.WriteAllText(Path.Combine(sDir, "PrintDesktop.exe.config"), "<configuration><applicationSettings><DrariRia.My.MySettings>" &
                              "<setting name=""SpecialFolderName"" serializeAs=""String""><value>" & sShipped & "</value></setting>" &
                              "<setting name=""RootFolderName"" serializeAs=""String""><value>PrintDesktop</value></setting>" &
                              "</DrariRia.My.MySettings></applicationSettings></configuration>")
            ' The target ends with a separator, so tests append file names directly, as in
            ' "PDPost.exe %1".
            oBody(sDir & "/")
        Finally
            ' With False, DeleteSubKeyTree ignores a missing key, so cleanup works whichever hive
            ' a test used.
            Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\" & sCompany, False)
            Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\" & sCompany, False)
            Registry.ClassesRoot.DeleteSubKeyTree(sSso, False)
            Registry.LocalMachine.DeleteSubKeyTree(sListKey, False)
            Registry.LocalMachine.DeleteSubKeyTree(sSdkKey, False)
            DrariRia.Globals.RegistryKeyCompanyName = CStr(oSaved(0))
            DrariRia.Globals.SsoCallbackRegistryIdentifier = oSaved(1)
            DrariRia.Globals.ActmaskTempFolder = CStr(oSaved(2))
            Directory.Delete(sDir, True)
        End Try
    End Sub

    Private Shared Function NewInstaller(ByVal ParamArray sParams() As String) As PDSetupSupport.Installer
        Dim oInstaller As New PDSetupSupport.Installer()
        oInstaller.Context = New InstallContext()
        For Each sParam As String In sParams
            ' The key is the text before the first "=", and the value is everything after it, so
            ' values may contain "=" themselves.
            oInstaller.Context.Parameters(sParam.Split("="c)(0)) = sParam.Substring(sParam.IndexOf("="c) + 1)
        Next
        Return oInstaller
    End Function

    <Fact>
    Public Sub InstallAllUsersThenUninstall()
        WithTarget("ApplicationData",
            Sub(sTarget)
                Dim oInstaller As PDSetupSupport.Installer = NewInstaller("DP_TargetDir=" & sTarget, "AllUsers=1", "INSTALLPATH=LocalApplicationData")
                Dim oState As New Hashtable()
                ' Install records TargetDir and AllUsers in oState, which Uninstall later reads.
                oInstaller.Install(oState)

                Assert.Equal(sTarget, oState("TargetDir"))
                Assert.Equal("1", oState("AllUsers"))
                Dim sKey As String = "SOFTWARE\" & sCompany
                Assert.Equal(sTarget & "PDPost.exe %1", ValueOf(Registry.LocalMachine, sKey, "DispRunTask"))
                ' Numeric values are stored as DWORDs, while PDFEmbedFont is stored as the string
                ' "1".
                Assert.Equal(5, ValueOf(Registry.LocalMachine, sKey, "DispRunTaskMode"))
                Using oKey As RegistryKey = Registry.LocalMachine.OpenSubKey(sKey)
                    Assert.Equal(RegistryValueKind.DWord, oKey.GetValueKind("DispRunTaskMode"))
                    Assert.Equal(RegistryValueKind.String, oKey.GetValueKind("PDFEmbedFont"))
                End Using
                Assert.Equal(DrariRia.Globals.ActmaskTempFolder, ValueOf(Registry.LocalMachine, sKey, "OutputFolder"))
                Assert.Equal(0, ValueOf(Registry.LocalMachine, sKey, "OutputFolderDefault"))
                Assert.Equal(3, ValueOf(Registry.LocalMachine, sKey, "PDFCompression"))
                Assert.Equal("1", ValueOf(Registry.LocalMachine, sKey, "PDFEmbedFont"))
                Assert.Equal(100, ValueOf(Registry.LocalMachine, sKey, "PDFJPGQuality"))
                Assert.Equal(1, ValueOf(Registry.LocalMachine, sKey, "DisPersonalSettings"))
                Assert.Equal("0", ValueOf(Registry.LocalMachine, sKey, "PlaySound"))
                ' With AllUsers=1 the company key goes under HKLM only.
                Assert.False(KeyExists(Registry.CurrentUser, sKey))
                Assert.Equal("", ValueOf(Registry.ClassesRoot, sSso, "URL Protocol"))
                Assert.Equal("URL:Alert Protocol", ValueOf(Registry.ClassesRoot, sSso, ""))
                Assert.Equal("PrintDesktop.exe,1", ValueOf(Registry.ClassesRoot, sSso & "\DefaultIcon", ""))
                ' The command line quotes the executable path and passes the callback URL as %1.
                Assert.Equal("""" & sTarget & "\PrintDesktop.exe"" %1", ValueOf(Registry.ClassesRoot, sSso & "\Shell\Open\Command", ""))
                Assert.Equal(DrariRia.Globals.PrinterName, ValueOf(Registry.LocalMachine, sListKey, "InstalledPrinters"))
                Assert.Equal(DrariRia.Globals.PrinterName, ValueOf(Registry.LocalMachine, sSdkKey, "InstallPrinters"))
                ' Install creates the spool folder.
                Assert.True(Directory.Exists(DrariRia.Globals.ActmaskTempFolder))
                ' A valid INSTALLPATH wins over the shipped value, in both config files.
                Assert.Equal("LocalApplicationData", SpecialFolderName(Path.Combine(sTarget, "PrintDesktop.exe.config")))
                Assert.Equal("LocalApplicationData", SpecialFolderName(Path.Combine(sTarget, "PDPost.exe.config")))

                ' Uninstall works from the state Install filled in.
                oInstaller.Uninstall(oState)
                Assert.False(KeyExists(Registry.LocalMachine, sKey))
                Assert.False(KeyExists(Registry.ClassesRoot, sSso))
                Assert.False(KeyExists(Registry.LocalMachine, sSdkKey))
                ' The list still names a printer, so its key stays.
                Assert.Equal(DrariRia.Globals.PrinterName, ValueOf(Registry.LocalMachine, sListKey, "InstalledPrinters"))
            End Sub)
    End Sub

    ''' <summary>
    ''' AllUsers 0 writes the company key under HKCU. Without INSTALLPATH and with LocalApplicationData
    ''' shipped, the installer asks; the user clicks "Roaming".
    ''' </summary>
    <Fact>
    Public Sub InstallCurrentUserAsksLocalOrRoaming()
        WithTarget("LocalApplicationData",
            Sub(sTarget)
                ' Without INSTALLPATH, and with LocalApplicationData shipped, Install shows its
                ' dialog.
                Dim oInstaller As PDSetupSupport.Installer = NewInstaller("DP_TargetDir=" & sTarget, "AllUsers=0")
                Dim oState As New Hashtable()
                Dim sCaption As String = ""
                Using oTimer As New Timer()
                    oTimer.Interval = 200
                    ' Control.OnClick is protected, so reflection raises the button's Click as a
                    ' user's click would.
                    AddHandler oTimer.Tick, Sub()
                                                For Each f As Form In Application.OpenForms
                                                    If TypeOf f Is DrariRia.frmDefaultMessageBox AndAlso f.Visible Then
                                                        sCaption = f.Text
                                                        Dim oButton As Control = f.Controls.Find("btnHoverOK", True)(0)
                                                        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(oButton, New Object() {EventArgs.Empty})
                                                        Exit For
                                                    End If
                                                Next
                                            End Sub
                    oTimer.Start()
                    oInstaller.Install(oState)
                End Using

                Assert.Equal("Local or Roaming driver selection", sCaption)
                ' Answering "Roaming" rewrites both configs to ApplicationData.
                Assert.Equal("ApplicationData", SpecialFolderName(Path.Combine(sTarget, "PrintDesktop.exe.config")))
                Assert.Equal("ApplicationData", SpecialFolderName(Path.Combine(sTarget, "PDPost.exe.config")))
                Dim sKey As String = "SOFTWARE\" & sCompany
                Assert.Equal(sTarget & "PDPost.exe %1", ValueOf(Registry.CurrentUser, sKey, "DispRunTask"))
                ' AllUsers=0 leaves HKLM without the company key.
                Assert.False(KeyExists(Registry.LocalMachine, sKey))

                oInstaller.Uninstall(oState)
                Assert.False(KeyExists(Registry.CurrentUser, sKey))
                Assert.False(KeyExists(Registry.ClassesRoot, sSso))
                Assert.False(KeyExists(Registry.LocalMachine, sSdkKey))
                Assert.Equal(DrariRia.Globals.PrinterName, ValueOf(Registry.LocalMachine, sListKey, "InstalledPrinters"))
            End Sub)
    End Sub

    <Fact>
    Public Sub RegKeysAndPrinterList()
        WithTarget("ApplicationData",
            Sub(sTarget)
                Dim oInstaller As PDSetupSupport.Installer = NewInstaller("DP_TargetDir=" & sTarget)
                ' Hand-made state without Install; AllUsers "0" sends the company key to HKCU.
                Dim oState As New Hashtable From {{"AllUsers", "0"}}
                Dim sPrinters As String = ""
                Dim sName As String = DrariRia.Globals.PrinterName

                ' No list yet: reading it is an error.
                Assert.True(oInstaller.GetPrinterList(RegistryHive.LocalMachine, sPrinters, DrariRia.Globals.PrinterListRegKey, DrariRia.Globals.PrinterListRegValue).HasError)

                ' The printer is appended to a stored list once; a name already inside (any case) is kept.
                Registry.LocalMachine.CreateSubKey(sListKey).SetValue("InstalledPrinters", "A;B")
                ' The first call appends the printer to "A;B", and the second finds it already
                ' present and adds nothing.
                Assert.False(oInstaller.AddRegKeys(True, True, oState).HasError)
                Assert.False(oInstaller.AddRegKeys(True, True, oState).HasError)
                Assert.False(oInstaller.GetPrinterList(RegistryHive.LocalMachine, sPrinters, DrariRia.Globals.PrinterListRegKey, DrariRia.Globals.PrinterListRegValue).HasError)
                Assert.Equal("A;B;" & sName, sPrinters)
                ' The same list is copied into the SDK key.
                Assert.Equal("A;B;" & sName, ValueOf(Registry.LocalMachine, sSdkKey, "InstallPrinters"))
                Registry.LocalMachine.CreateSubKey(sListKey).SetValue("InstalledPrinters", "X;" & sName.ToUpper() & " Pro")
                oInstaller.AddRegKeys(True, True, oState)
                ' "X;NAME Pro" already contains the name in another case, so nothing is appended
                ' even though no entry equals it.
                Assert.Equal("X;" & sName.ToUpper() & " Pro", ValueOf(Registry.LocalMachine, sListKey, "InstalledPrinters"))
                ' With AllUsers "0" in the state, AddRegKeys writes the company key under HKCU.
                Assert.True(KeyExists(Registry.CurrentUser, "SOFTWARE\" & sCompany))

                ' RemoveRegKeys takes the hive from AllUsers and removes the list key only when the list is blank.
                Registry.LocalMachine.CreateSubKey(sListKey).SetValue("InstalledPrinters", " ")
                ' A list holding only a space counts as blank, so its key is removed too.
                Assert.False(oInstaller.RemoveRegKeys(oState, sCompany, sSso, "InstalledPrinters").HasError)
                Assert.False(KeyExists(Registry.CurrentUser, "SOFTWARE\" & sCompany))
                Assert.False(KeyExists(Registry.ClassesRoot, sSso))
                Assert.False(KeyExists(Registry.LocalMachine, sSdkKey))
                Assert.False(KeyExists(Registry.LocalMachine, sListKey))

                ' Without the company part only the callback keys are written.
                oInstaller.AddRegKeys(False, False, oState)
                ' With both flags False the callback keys are still written.
                Assert.True(KeyExists(Registry.ClassesRoot, sSso & "\Shell\Open\Command"))
                Assert.False(KeyExists(Registry.CurrentUser, "SOFTWARE\" & sCompany))
            End Sub)
    End Sub

    <Fact>
    Public Sub ValidPathFormat()
        ' Installer is disposable, so Using releases it.
        Using oInstaller As New PDSetupSupport.Installer()
            ' Drive-relative, relative, share-only and Unix paths are all rejected.
            Assert.False(oInstaller.IsValidPathFormat("C:data"))
            Assert.False(oInstaller.IsValidPathFormat("data\pd"))
            Assert.False(oInstaller.IsValidPathFormat("\\srv"))
            Assert.False(oInstaller.IsValidPathFormat("/home/user/pd"))
            ' The pattern accepts a drive root or a share; the path must also be rooted for the platform
            ' (under Mono "d:\pd" is not, and "\\srv\share\pd" only with MONO_IOMAP).
            For Each sPath As String In {"d:\pd", "\\srv\share\pd"}
                ' Comparing with IsPathRooted lets the same assertion hold on Windows and under
                ' Mono.
                Assert.Equal(Path.IsPathRooted(sPath), oInstaller.IsValidPathFormat(sPath))
            Next
        End Using
    End Sub

End Class
