' Installer actions for a print driver setup, run by the Windows Installer custom-action host
' through the Install, Commit, Rollback and Uninstall overrides. Install saves the target folder
' and the all-users flag into the state dictionary. Commit, Rollback and Uninstall read those two
' keys back from the dictionary. Install also checks folder and registry access, picks the data
' folder (roaming, local or a fixed path) and writes it into two application config files, then
' rebuilds the registry keys. Commit writes the virtual printer SDK's Config.ini and runs the SDK
' installer silently. Uninstall and Rollback remove the registry keys, run the SDK uninstaller and
' delete the driver's printer.
Imports System.Windows.Forms
Imports System.Xml
Imports PDGlobal
Imports File = System.IO.File
Imports Globals = DrariRia.Globals

''' <summary>
''' The framework runs this installer because of the RunInstaller attribute. The only state shared
''' between its overrides is the "TargetDir" and "AllUsers" entries that Install writes to the state
''' dictionary.
''' </summary>
<System.ComponentModel.RunInstaller(True)> Public Class Installer
    Inherits System.Configuration.Install.Installer
    ''' <summary>
    ''' Records which of the two per-user data folders already hold the root folder.
    ''' ApplyInstallPathLogic uses it to choose the prompt text.
    ''' </summary>
    Private Enum InstallLocation
        Local
        Roaming
        Both
        None
    End Enum

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    Public Sub New()
        MyBase.New()

        ' This call is required by the Component Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call
    End Sub
    ''' <summary>
    ''' Reads the saved "AllUsers" flag. A missing key counts as all users, so true is returned. The
    ''' stored text "1" gives true, and any other value such as "0" or "" gives false. The flag
    ''' decides whether company settings go under LocalMachine or CurrentUser.
    ''' </summary>
    Public Default ReadOnly Property AllUsers(ByVal savedState As IDictionary) As Boolean
        Get
            If Not savedState.Contains("AllUsers") Then
                Return True
            Else
                Dim sAllUsers As String = CStr(savedState.Item("AllUsers"))
                If sAllUsers = "1" Then
                    Return True
                Else
                    Return False
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Runs after every Install step has succeeded. The base Commit is called first, and then the
    ''' SDK files are set up from the saved target folder.
    ''' </summary>
    Public Overrides Sub Commit(ByVal savedState As System.Collections.IDictionary)
        MyBase.Commit(savedState)

        ' TargetDir comes from the state that Install saved. A trailing backslash is added because
        ' the installer file name is appended straight onto it below, so "C:\App" becomes
        ' "C:\App\".
        Dim targetDir As String = CStr(savedState.Item("TargetDir"))
        If Not targetDir.EndsWith("\") Then
            targetDir = targetDir + "\"
        End If

        ' Any running PrintDisp process is stopped before the SDK is reinstalled. Errors from this
        ' step are ignored inside KillProcess.
        KillProcess("PrintDisp")
        ' The SDK config file must exist before its installer runs. A false result means an
        ' exception occurred while writing it, and Commit then fails.
        If Not CreateActmaskSystemVersionFile() Then
            Throw New Exception("Unable to determine OS version. Installation could be corrupted!")
        End If

        ' The SDK installer path is quoted so that a target folder with spaces still works. Shell
        ' waits for it with a 600000 ms (ten minute) timeout and a hidden window.
        Dim commandLine As String = String.Format("""{0}{1}"" /VERYSILENT /PASSWORD={2}", targetDir, Globals.ActMaskInstallerApp, Globals.ActMaskPassword)
        Shell(commandLine, AppWinStyle.Hide, True, 600000)

        ' Each installed printer is compared against the known-printer names, skipping the
        ' driver's own printer and any printer already in the registry list. The exception thrown
        ' for a match is caught by the empty handler below, so Commit does not fail on it.
        Try
            Dim printers As String = ""
            Dim result As RegistryManager.Result = GetPrinterList(Microsoft.Win32.RegistryHive.LocalMachine, printers, Globals.PrinterListRegKey, Globals.PrinterListRegValue)
            If Not result.HasError Then
                Dim installedPrinters As String() = printers.Split(";"c)
                For Each instPrinter As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                    For Each printerName As String In Globals.OtherKnownPrinters
                        ' The match is a substring test in one direction only: the installed
                        ' printer's name must appear inside the known name. For example, an
                        ' installed printer "PDF" matches a known entry "PDF Writer", but not the
                        ' reverse.
                        If instPrinter <> Globals.PrinterName AndAlso printerName.Contains(instPrinter) Then
                            If Not installedPrinters.Contains(instPrinter) Then
                                Throw New Exception("Error: Additional known printer found")
                            End If
                        End If
                    Next
                Next
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The two state entries are added before MyBase.Install so the framework stores them for
    ''' Commit, Rollback and Uninstall. After that, the configured folder name and root folder name
    ''' are read from the application config. The steps then run in this order: validation, path
    ''' selection and registry setup. Any exception here makes the framework roll back.
    ''' </summary>
    Public Overrides Sub Install(ByVal stateSaver As System.Collections.IDictionary)

        Dim targetDir As String = Context.Parameters("DP_TargetDir").ToString
        ' stateSaver.Add throws if the key already exists, so each key is added only once per
        ' Install call.
        stateSaver.Add("TargetDir", targetDir)
        stateSaver.Add("AllUsers", Context.Parameters("AllUsers").ToString)
        MyBase.Install(stateSaver)
        ' GetKeyValueFromConfig throws when the setting node or its value is missing or empty. If
        ' the config file itself does not exist, it returns Nothing, which CStr turns into an
        ' empty string.
        Dim installPath As String = CStr(GetKeyValueFromConfig(IO.Path.Combine(targetDir, "PrintDesktop.exe.config"), "SpecialFolderName"))
        Dim rootFolderName As String = CStr(GetKeyValueFromConfig(IO.Path.Combine(targetDir, "PrintDesktop.exe.config"), "RootFolderName"))
        Dim installPathParam As String = Me.Context.Parameters("INSTALLPATH")


        ' Validation runs before any config is changed, so a folder or registry-access failure
        ' aborts the install with the config files untouched.
        ValidateInstallationRequirements(installPath, installPathParam)
        ApplyInstallPathLogic(targetDir, installPath, rootFolderName, installPathParam)
        ' The old registry keys are removed first so that the new keys are written onto a clean
        ' tree.
        ClearAndReApplyRegKeys(stateSaver)
    End Sub


    ''' <summary>
    ''' Sets the data folder that both application configs will use. A valid INSTALLPATH parameter
    ''' wins. Otherwise a roaming or fixed-path value already in the config is kept. Otherwise the
    ''' user is asked to choose between roaming and local. When overriding is disabled in Globals,
    ''' nothing is changed and the config keeps its shipped value.
    ''' </summary>
    Private Sub ApplyInstallPathLogic(targetDir As String, installPath As String, rootFolderName As String, installPathParam As String)
        If Not Globals.AllowUserToOverrideTheInstallationPath Then
            Return
        End If

        Dim pathCanBeRemembered As Boolean = False

        ' The parameter is accepted in three forms: "ApplicationData", "LocalApplicationData" (any
        ' case, trimmed) or a rooted drive or UNC path. Any other non-empty value is ignored and
        ' the logic falls through to the config value.
        If Not String.IsNullOrEmpty(installPathParam) Then
            If ValidateInstallPath(installPathParam) Then
                installPathParam = CollapseBackslashes(installPathParam)
                UpdateConfigurationFiles(targetDir, installPathParam)
                Return
            End If
        End If

        ' A config value of "LocalApplicationData" does not take this branch, so a local default
        ' always leads to the prompt.
        If IsRoaming(installPath) OrElse IsSpecificPath(installPath) Then
            If IsSpecificPath(installPath) Then
                installPath = CollapseBackslashes(installPath)
            End If
            UpdateConfigurationFiles(targetDir, installPath)
        Else

            Dim messageText As String = String.Empty
            ' The prompt text depends on which root folders already exist. For example, if only
            ' the local folder exists, the text warns that choosing roaming hides mailings made
            ' with the local version.
            Select Case GetCurrentInstallPath(rootFolderName)
                Case InstallLocation.Both
                    messageText = "It looks like you've used both the local and roaming versions of the driver before. Please choose which one you'd like to use this time. Keep in mind that only mailings stored in the selected version will be available—switching versions won't show items saved in the other."
                Case InstallLocation.Local
                    messageText = "Please choose which version of the driver you'd like to install. It looks like you've used the local version before, so if you select the roaming version, any mailings created with the local version won’t be visible."
                Case InstallLocation.Roaming
                    messageText = "Please choose which version of the driver you'd like to install. It looks like you've used the roaming version before, so if you select the local version, any mailings created with the roaming version won’t be visible."
                Case Else
                    messageText = "Please choose whether to install the local or roaming version of the driver. Since it looks like the driver wasn't previously installed, we recommend using the roaming version."
            End Select
            ' OK selects the roaming folder name ("ApplicationData"). Any other dialog result,
            ' including a closed dialog, selects "LocalApplicationData".
            Dim dlgResult As DialogResult = Globals.ShowDefaultPrompt("Roaming", "Local", messageText, "Local or Roaming driver selection", DrariRia.IconType.Question)
            If dlgResult = DialogResult.OK Then
                installPath = "ApplicationData"
            Else
                installPath = "LocalApplicationData"
            End If
            installPath = installPath.Replace("\\", "\")

            UpdateConfigurationFiles(targetDir, installPath)
        End If

    End Sub

    ''' <summary>
    ''' Builds the root folder path under the local and roaming application-data folders of the user
    ''' running the installer. The result is Both, Local, Roaming or None, depending on which of the
    ''' two directories exist.
    ''' </summary>
    Private Function GetCurrentInstallPath(rootFolderName As String) As InstallLocation
        Dim localPath As String = IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData), rootFolderName)
        Dim roamingPath As String = IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData), rootFolderName)

        If IO.Directory.Exists(localPath) AndAlso IO.Directory.Exists(roamingPath) Then
            Return InstallLocation.Both
        ElseIf IO.Directory.Exists(localPath) Then
            Return InstallLocation.Local
        ElseIf IO.Directory.Exists(roamingPath) Then
            Return InstallLocation.Roaming
        Else
            Return InstallLocation.None
        End If
    End Function

    ''' <summary>
    ''' The result of RemoveRegKeys is not checked, so a failed removal does not stop the install. A
    ''' failure in AddRegKeys is thrown with its error text, which aborts Install.
    ''' </summary>
    Private Sub ClearAndReApplyRegKeys(stateSaver As IDictionary)
        RemoveRegKeys(stateSaver, Globals.RegistryKeyCompanyName, Globals.SsoCallbackRegistryIdentifier, Globals.PrinterListRegValue)
        Dim result As RegistryManager.Result = AddRegKeys(True, True, stateSaver)
        If result.HasError Then
            Throw New Exception(result.ErrorString)
        End If
    End Sub

    ''' <summary>
    ''' Creates the SDK temp folder, and any fixed install path from the config or the parameter,
    ''' before anything is written. Each failure throws the matching user-facing message. The check
    ''' ends with a registry write test against LocalMachine.
    ''' </summary>
    Private Sub ValidateInstallationRequirements(installPath As String, installPathParam As String)
        TryToCreateFolder(Globals.ActmaskTempFolder, String.Format("Unable to create folder '{0}'. Please  make sure your user has the access rights to create the folder, or create the folder before installing the print driver.", Globals.ActmaskTempFolder))
        If IsSpecificPath(installPath) Then
            TryToCreateFolder(installPath, String.Format("Installation folder '{0}' did not exist and could not be created'. Please  make sure your user has the access rights to create the folder, or create the folder before installing the print driver.", installPath))
        End If
        If Not String.IsNullOrEmpty(installPathParam) AndAlso IsSpecificPath(installPathParam) Then
            TryToCreateFolder(installPathParam, String.Format("Installation folder '{0}', passed via parameter, did not exist and could not be created'. Please  make sure your user has the access rights to create the folder, or create the folder before installing the print driver.", installPathParam))
        End If

        ' CanAccessRegistry returns false both on a reported write error and on any exception.
        If Not CanAccessRegistry() Then
            Throw New Exception("Unable to write to the registry. The print driver needs write access to be able to save driver specific information.")
        End If
    End Sub
    ''' <summary>
    ''' Backslashes are collapsed first, so a doubled path such as "C:\\Data" is checked and created
    ''' as "C:\Data". Any creation exception is replaced by the caller's message, and the original
    ''' error text is dropped.
    ''' </summary>
    Private Sub TryToCreateFolder(folderName As String, errorMessage As String)
        folderName = CollapseBackslashes(folderName)
        If Not IO.Directory.Exists(folderName) Then
            Try
                IO.Directory.CreateDirectory(folderName)
            Catch ex As Exception
                Throw New Exception(errorMessage)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Halves runs of backslashes but keeps a leading UNC prefix. For example, "\\srv\\share"
    ''' becomes "\\srv\share" and "C:\\a\\b" becomes "C:\a\b". The replacement is a single pass, so
    ''' three backslashes become two.
    ''' </summary>
    Private Function CollapseBackslashes(path As String) As String
        If path.StartsWith("\\") Then
            Return "\\" & path.Substring(2).Replace("\\", "\")
        End If
        Return path.Replace("\\", "\")
    End Function

    ''' <summary>
    ''' Returns true for either special-folder keyword or a rooted drive or UNC path. Any other text
    ''' returns false.
    ''' </summary>
    Private Function ValidateInstallPath(installPathParam As String) As Boolean
        If IsRoaming(installPathParam) Then
            Return True
        ElseIf IsLocal(installPathParam) Then
            Return True
        ElseIf IsSpecificPath(installPathParam) Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' The three tests trim and lower-case the input before comparing, so " ApplicationData " also
    ''' counts as roaming. They are called on the config value, and that value must not be Nothing
    ''' here, because Trim is called on it.
    ''' </summary>
    Private Function IsRoaming(installPath As String)
        Return installPath.Trim().ToLower() = "applicationdata"
    End Function
    Private Function IsLocal(installPath As String)
        Return installPath.Trim().ToLower() = "localapplicationdata"
    End Function
    Private Function IsSpecificPath(installPath As String)
        Return IsValidPathFormat(installPath.Trim().ToLower())
    End Function
    ''' <summary>
    ''' The path must start with a drive letter and a backslash, or with "\\server\share", and must
    ''' also be rooted. For example, "d:\mail" and "\\srv\share\x" pass, while "d:mail" and "\\srv"
    ''' fail.
    ''' </summary>
    Public Function IsValidPathFormat(path As String) As Boolean
        Dim pathPattern As String = "^(?:[a-zA-Z]:\\|\\\\[^\\]+\\[^\\]+)"
        Return Text.RegularExpressions.Regex.IsMatch(path, pathPattern) AndAlso System.IO.Path.IsPathRooted(path)
    End Function
    ''' <summary>
    ''' Both config files get the same folder value, so the main application and the post-processing
    ''' executable read from one location.
    ''' </summary>
    Private Sub UpdateConfigurationFiles(targetDir As String, installPath As String)
        UpdateConfig(System.IO.Path.Combine(targetDir, "PrintDesktop.exe.config"), installPath)
        UpdateConfig(System.IO.Path.Combine(targetDir, "PDPost.exe.config"), installPath)
    End Sub

    ''' <summary>
    ''' Overwrites the first &lt;value&gt; child of the SpecialFolderName setting and saves the
    ''' file. A missing file is skipped without error. A file that lacks the setting node throws. A
    ''' node with no &lt;value&gt; child is saved back unchanged.
    ''' </summary>
    Private Sub UpdateConfig(configFilePath As String, installPath As String)

        Dim settingName As String = "SpecialFolderName"


        If IO.File.Exists(configFilePath) Then
            Dim doc As XmlDocument = New XmlDocument()
            doc.Load(configFilePath)


            ' The XPath searches the whole document for a setting element whose name attribute
            ' matches, which is the layout of generated .NET application settings.
            Dim settingNode As XmlNode = doc.SelectSingleNode($"//setting[@name='{settingName}']")


            If settingNode IsNot Nothing Then
                Dim foundValue As Boolean = False
                For Each childNode As XmlNode In settingNode.ChildNodes
                    If childNode.Name = "value" Then
                        childNode.InnerText = installPath
                        foundValue = True
                        Exit For
                    End If
                Next

                doc.Save(configFilePath)
            Else
                Throw New Exception($"Unable to read install path setting '{settingName}' in {configFilePath}. Installation cannot continue. Please contact the software vendor. This installation might be corrupt.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the text of the first &lt;value&gt; child of the named setting. A missing node or an
    ''' empty value throws with a corruption message. A missing file falls out of the function
    ''' without a Return, so the caller gets Nothing.
    ''' </summary>
    Private Function GetKeyValueFromConfig(configFilePath As String, settingName As String)
        Dim value As String = String.Empty
        If IO.File.Exists(configFilePath) Then
            Dim doc As XmlDocument = New XmlDocument()
            doc.Load(configFilePath)


            Dim settingNode As XmlNode = doc.SelectSingleNode($"//setting[@name='{settingName}']")


            If settingNode IsNot Nothing Then
                For Each childNode As XmlNode In settingNode.ChildNodes
                    If childNode.Name = "value" Then
                        value = childNode.InnerText
                        Exit For
                    End If
                Next

                If String.IsNullOrEmpty(value) Then
                    Throw New Exception($"Unable to read default install path value for setting '{settingName}' in {configFilePath}. Installation cannot continue. Please contact the software vendor. This installation might be corrupt.")
                Else
                    Return value
                End If

            Else
                Throw New Exception($"Unable to read default install path node '{settingName}' in {configFilePath}. Installation cannot continue. Please contact the software vendor. This installation might be corrupt.")
            End If
        End If
    End Function
    ''' <summary>
    ''' Tests write access by setting the default value of a scratch key under LocalMachine and then
    ''' deleting the key tree. The result of the delete is not checked, so only the write decides
    ''' the answer.
    ''' </summary>
    Private Function CanAccessRegistry() As Boolean
        Dim regResult As RegistryManager.Result = New RegistryManager.Result
        Try
            Dim reg As RegistryManager = New RegistryManager(Microsoft.Win32.RegistryHive.LocalMachine, "Software\TestKey")
            reg.SetValue(String.Empty, "test value", Microsoft.Win32.RegistryValueKind.String, regResult)
            If regResult.HasError Then
                Return False
            Else
                reg.DeleteSubKeyTree(regResult)
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Checks whether the current Windows identity is in the built-in Administrators role. Any
    ''' failure during the check counts as an administrator.
    ''' </summary>
    Private Function IsAdminUser() As Boolean
        Try
            Dim identity As System.Security.Principal.WindowsIdentity = System.Security.Principal.WindowsIdentity.GetCurrent()
            Dim principal As System.Security.Principal.WindowsPrincipal = New System.Security.Principal.WindowsPrincipal(identity)
            Return principal.IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator)
        Catch ex As Exception
            Return True ' If we can't check for admin rights, just return true.
        End Try
    End Function
    ''' <summary>
    ''' Writes Config.ini for the SDK, holding its section header and the OS bitness. If Ignore.ini
    ''' is already present in the SDK folder, nothing is written and the function reports success.
    ''' Any exception returns false, and Commit treats that as a fatal error.
    ''' </summary>
    Private Function CreateActmaskSystemVersionFile()
        Try
            If System.IO.File.Exists("c:\Actmask\Ignore.ini") Then
                Return True
            End If

            Dim actmaskFolder As String = IO.Path.GetFullPath("c:\Actmask") ' full path: under Mono a relative folder would not match the file path below
            If Not System.IO.Directory.Exists(actmaskFolder) Then
                System.IO.Directory.CreateDirectory(actmaskFolder)
            End If


            ' Passing False to UTF8Encoding means no byte-order mark is written, so the file
            ' starts directly with the "[ActMaskSDK]" header.
            Dim enc = New System.Text.UTF8Encoding(False)
            Using newFile As New System.IO.StreamWriter(String.Format("{0}\Config.ini", actmaskFolder), False, enc)
                newFile.WriteLine("[ActMaskSDK]")
                newFile.WriteLine(String.Format("OSBits={0}", GetOSType()))
                newFile.Close()

            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Reports "64" only when both the x86 Program Files folder and SysWOW64 exist on drive C.
    ''' Anything else, including Windows installed on another drive, gives "32".
    ''' </summary>
    Private Function GetOSType() As String
        If System.IO.Directory.Exists("C:\Program Files (x86)") AndAlso System.IO.Directory.Exists("C:\Windows\SysWOW64") Then
            Return "64"
        Else
            Return "32"
        End If

    End Function
    ''' <summary>
    ''' Kills every process with the given name, where the name is given without ".exe". Any error,
    ''' such as a process that has already exited or access being denied, is swallowed, and the
    ''' remaining processes in the array are skipped.
    ''' </summary>
    Private Sub KillProcess(processName As String)
        Try
            Dim processArr() As Process
            processArr = Process.GetProcessesByName(processName)
            For Each p As Process In processArr
                p.Kill()
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The base Uninstall runs first. Then come registry removal, the SDK uninstaller, deletion of
    ''' the SDK folder and finally removal of the printer. If the SDK uninstaller has already
    ''' removed printdisp.exe, DeletePrinter finds no file and does nothing.
    ''' </summary>
    Public Overrides Sub Uninstall(ByVal savedState As System.Collections.IDictionary)
        MyBase.Uninstall(savedState) 'VERY IMPORTANT

        ' The saved AllUsers flag decides whether the company key is removed from LocalMachine or
        ' from CurrentUser.
        RemoveRegKeys(savedState, Globals.RegistryKeyCompanyName, Globals.SsoCallbackRegistryIdentifier, Globals.PrinterListRegValue)
        UninstallActmask()
        UninstallActmaskFolder()
        DeletePrinter(Globals.PrinterName)
    End Sub
    ''' <summary>
    ''' Deletes the SDK folder recursively, including Config.ini and any Ignore.ini. Deletion
    ''' errors, such as locked files, are ignored.
    ''' </summary>
    Private Sub UninstallActmaskFolder()
        Dim actmaskFolder As String = IO.Path.GetFullPath("c:\Actmask")
        If System.IO.Directory.Exists(actmaskFolder) Then
            Try
                System.IO.Directory.Delete(actmaskFolder, True)
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Runs the SDK's uninstaller silently if it exists at the path that GetWindowsFile resolves.
    ''' PrintDisp is stopped first so a running instance is not left behind. Errors from Shell are
    ''' ignored.
    ''' </summary>
    Private Sub UninstallActmask()
        Dim uninstApp As String = PDGlobal.FileSystem.GetWindowsFile(String.Format("{0}\unins000.exe", Globals.PrinterName))
        KillProcess("PrintDisp")
        If File.Exists(uninstApp) Then
            Try
                Shell(String.Format("{0} /VERYSILENT", uninstApp), AppWinStyle.Hide, True, 600000)
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Calls DeletePrinter for each name in Globals.KnownPrinters, one after another.
    ''' </summary>
    Private Sub DeleteKnownPrinters()
        For Each s As String In Globals.KnownPrinters
            DeletePrinter(s)
        Next
    End Sub
    ''' <summary>
    ''' Removes one printer through printdisp.exe and then takes its name out of the registry
    ''' printer list. If printdisp.exe is missing, neither step runs. The list update result and any
    ''' exception are ignored.
    ''' </summary>
    Private Sub DeletePrinter(ByVal printerName As String)
        Dim printDispApp As String = PDGlobal.FileSystem.GetSystem32File("printdisp.exe")
        If File.Exists(printDispApp) Then
            Try
                ' The printer name is wrapped in double quotes so that names containing spaces
                ' reach printdisp as a single argument.
                Dim commandLine As String = String.Format("{0} /delprinter {1}{2}{3}", printDispApp, """", printerName, """")
                Shell(commandLine, AppWinStyle.Hide, True, 600000)
                RemovePrinterFromList(Microsoft.Win32.RegistryHive.LocalMachine, printerName, Globals.PrinterListRegKey, Globals.PrinterListRegValue)
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Runs when the install fails. It undoes the registry keys, the SDK install and the printer,
    ''' but unlike Uninstall it leaves the SDK folder in place.
    ''' </summary>
    Public Overrides Sub Rollback(ByVal savedState As IDictionary)
        MyBase.Rollback(savedState)

        RemoveRegKeys(savedState, Globals.RegistryKeyCompanyName, Globals.SsoCallbackRegistryIdentifier, Globals.PrinterListRegValue)
        UninstallActmask()
        DeletePrinter(Globals.PrinterName)
    End Sub
    ''' <summary>
    ''' Removes the registry trees in a fixed order: company settings, URL protocol key, SDK key,
    ''' and the printer-list key if its list is empty. All steps share one result object, and the
    ''' function returns at the first step whose result has an error. Exceptions are swallowed per
    ''' step, so a failure in one step does not stop the later steps.
    ''' </summary>
    Public Function RemoveRegKeys(ByVal savedState As IDictionary, ByVal registryKeyCompanyName As String, ByVal ssoCallbackRegistryIdentifier As String, ByVal printerListRegValue As String) As RegistryManager.Result
        Dim result As RegistryManager.Result = New RegistryManager.Result
        Dim reg As RegistryManager

        ' Install stores AllUsers as the text it received, so only "1" selects LocalMachine here.
        ' A missing entry also selects LocalMachine.
        If Me.AllUsers(savedState) Then
            Try
                reg = New RegistryManager(Microsoft.Win32.RegistryHive.LocalMachine, "SOFTWARE\" & registryKeyCompanyName)
                reg.DeleteSubKeyTree(result)
                If result.HasError Then
                    Return result
                End If

            Catch ex As Exception

            End Try
        Else
            Try
                reg = New RegistryManager(Microsoft.Win32.RegistryHive.CurrentUser, "SOFTWARE\" & registryKeyCompanyName)
                reg.DeleteSubKeyTree(result)
                If result.HasError Then
                    Return result
                End If
            Catch ex As Exception

            End Try

        End If

        ' The URL protocol key lives under ClassesRoot no matter what the AllUsers flag says.
        Try
            reg = New RegistryManager(Microsoft.Win32.RegistryHive.ClassesRoot, ssoCallbackRegistryIdentifier)
            reg.DeleteSubKeyTree(result)
            If result.HasError Then
                Return result
            End If
        Catch ex As Exception

        End Try

        ' The SDK key is always removed from LocalMachine, including its InstallPrinters value.
        Try
            reg = New RegistryManager(Microsoft.Win32.RegistryHive.LocalMachine, "SOFTWARE\Actmask Virtual Printer SDK\")
            reg.DeleteSubKeyTree(result)
            If result.HasError Then
                Return result
            End If
        Catch ex As Exception

        End Try

        Try
            reg = New RegistryManager(Microsoft.Win32.RegistryHive.LocalMachine, "SOFTWARE\PrintDesktop\")
            Dim regValue As Object = reg.GetValue(printerListRegValue, result)
            ' The list value is read from the fixed key SOFTWARE\PrintDesktop\, and the whole key
            ' is deleted only when that list is blank.
            If regValue Is Nothing OrElse regValue.trim = String.Empty Then
                reg.DeleteSubKeyTree(result)
            End If
            If result.HasError Then
                Return result
            End If
        Catch ex As Exception

        End Try

        Return result
    End Function

    ''' <summary>
    ''' Deletes the company key under LocalMachine only, whatever the AllUsers flag says. Errors are
    ''' neither reported nor thrown.
    ''' </summary>
    Public Sub ForceRemoveRegKeys()
        Dim result As RegistryManager.Result = New RegistryManager.Result
        Try
            Dim reg As RegistryManager = New RegistryManager(Microsoft.Win32.RegistryHive.LocalMachine, "SOFTWARE\" & Globals.RegistryKeyCompanyName)
            reg.DeleteSubKeyTree(result)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' When bPrintCompany is set, this clears the company key, merges the driver's printer into the
    ''' registry list and copies that list into the SDK's InstallPrinters value. It then writes the
    ''' company settings under the hive chosen by AllUsers. The URL protocol keys are written last
    ''' either way, and their result is not merged into the returned result.
    ''' </summary>
    Public Function AddRegKeys(ByVal bPrintCompany As Boolean, ByVal bActmask As Boolean, ByVal savedState As IDictionary) As RegistryManager.Result
        Dim result As RegistryManager.Result = New RegistryManager.Result
        Dim mergedPrinterList As String = ""
        Dim targetDir As String = Context.Parameters("DP_TargetDir").ToString
        If bPrintCompany Then
            ' The LocalMachine company key is cleared even when AllUsers is false, so settings
            ' left by an earlier all-users install do not remain.
            ForceRemoveRegKeys()
            result = UpdatePrinterList(Microsoft.Win32.RegistryHive.LocalMachine, Globals.PrinterName, mergedPrinterList)
            ' The SDK list is written only when the merge succeeded, and it receives exactly the
            ' merged list. For example, an existing "A" plus the driver printer gives "A;<driver
            ' printer>".
            If Not result.HasError Then result = CreateActmaskPrinterList(Microsoft.Win32.RegistryHive.LocalMachine, "SOFTWARE\Actmask Virtual Printer SDK\", "InstallPrinters", mergedPrinterList)
            If result.HasError Then
                Return result
            Else
                ' The settings go under LocalMachine for all users and under CurrentUser
                ' otherwise. This matches the hive that RemoveRegKeys deletes.
                If Me.AllUsers(savedState) Then
                    result = CreateActmaskPrinterSettings(Microsoft.Win32.RegistryHive.LocalMachine, Globals.RegistryKeyCompanyName, targetDir, Globals.ActmaskTempFolder)
                Else
                    result = CreateActmaskPrinterSettings(Microsoft.Win32.RegistryHive.CurrentUser, Globals.RegistryKeyCompanyName, targetDir, Globals.ActmaskTempFolder)
                End If
                If result.HasError Then
                    Return result
                End If
            End If
        End If
        ' The command uses targetDir as passed in from the Install parameter, without the trailing
        ' backslash that Commit adds.
        CreateSSOSpecificKeys(Microsoft.Win32.RegistryHive.ClassesRoot, Globals.SsoCallbackRegistryIdentifier, targetDir)
        Return result
    End Function
    ''' <summary>
    ''' Registers a URL protocol under the given ClassesRoot key. It writes an empty "URL Protocol"
    ''' value, a description as the default value, a DefaultIcon subkey and an open command. The
    ''' steps stop at the first reported error, and an exception is turned into a single error in
    ''' the result.
    ''' </summary>
    Private Shared Function CreateSSOSpecificKeys(hive As Microsoft.Win32.RegistryHive, ssoCallbackRegistryIdentifier As String, targetDir As String) As RegistryManager.Result
        Dim result As RegistryManager.Result = New RegistryManager.Result
        Try
            Dim reg As RegistryManager = New RegistryManager(hive, ssoCallbackRegistryIdentifier)
            ' An empty "URL Protocol" value is what makes Windows treat the key as a URL scheme
            ' handler.
            reg.SetValue("URL Protocol", String.Empty, Microsoft.Win32.RegistryValueKind.String, result)
            If result.HasError Then
                Return result
            End If

            reg.SetValue(String.Empty, "URL:Alert Protocol", Microsoft.Win32.RegistryValueKind.String, result)
            If result.HasError Then
                Return result
            End If

            reg.CreateSubKey($"{ssoCallbackRegistryIdentifier}\DefaultIcon", String.Empty, "PrintDesktop.exe,1", result)
            If result.HasError Then
                Return result
            End If

            ' "%1" is replaced by the full URL when the scheme is invoked. The executable path is
            ' quoted so that spaces in the target folder still work.
            reg.CreateSubKey($"{ssoCallbackRegistryIdentifier}\Shell\Open\Command", String.Empty, $"""{targetDir}\PrintDesktop.exe"" %1", result)

        Catch ex As Exception
            result.Clear()
            result.AddError(ex.Message)
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Writes the printer list as a single string value under the given SDK key. An exception
    ''' clears the result and leaves only its message.
    ''' </summary>
    Private Function CreateActmaskPrinterList(hive As Microsoft.Win32.RegistryHive, actmaskMainKey As String, actmaskValueName As String, actmaskPrintersToInstall As String) As RegistryManager.Result
        Dim result As RegistryManager.Result = New RegistryManager.Result
        Try
            Dim reg As RegistryManager = New RegistryManager(hive, actmaskMainKey)
            reg.SetValue(actmaskValueName, actmaskPrintersToInstall, Microsoft.Win32.RegistryValueKind.String, result)
            Return result
        Catch ex As Exception
            result.Clear()
            result.AddError(ex.Message)
            Return result
        End Try

    End Function
    ''' <summary>
    ''' Writes the SDK output and PDF settings under SOFTWARE\&lt;company&gt; in the given hive. The
    ''' values are written in sequence, and the function returns as soon as one reports an error, so
    ''' later values are left unwritten.
    ''' </summary>
    Private Function CreateActmaskPrinterSettings(hive As Microsoft.Win32.RegistryHive, registryCompanyName As String, targetDir As String, actmaskTempFolder As String) As RegistryManager.Result
        Dim result As RegistryManager.Result = New RegistryManager.Result
        Dim reg As RegistryManager = New RegistryManager(hive, String.Format("SOFTWARE\{0}\", registryCompanyName))
        ' targetDir is joined to "PDPost.exe" with no separator, so it must already end with a
        ' backslash for the command to point into the target folder.
        reg.SetValue("DispRunTask", targetDir & "PDPost.exe %1", Microsoft.Win32.RegistryValueKind.String, result)
        If result.HasError Then
            Return result
        End If

        reg.SetValue("DispRunTaskMode", 5, Microsoft.Win32.RegistryValueKind.DWord, result)
        If result.HasError Then
            Return result
        End If

        reg.SetValue("OutputFolder", actmaskTempFolder, Microsoft.Win32.RegistryValueKind.String, result)
        If result.HasError Then
            Return result
        End If

        reg.SetValue("OutputFolderDefault", 0, Microsoft.Win32.RegistryValueKind.DWord, result)
        If result.HasError Then
            Return result
        End If

        reg.SetValue("PDFCompression", 3, Microsoft.Win32.RegistryValueKind.DWord, result)
        If result.HasError Then
            Return result
        End If

        reg.SetValue("PDFEmbedFont", "1", Microsoft.Win32.RegistryValueKind.String, result)
        If result.HasError Then
            Return result
        End If

        reg.SetValue("PDFGDIROPMode", 0, Microsoft.Win32.RegistryValueKind.DWord, result)
        If result.HasError Then
            Return result
        End If

        reg.SetValue("PDFImageCompression", 0, Microsoft.Win32.RegistryValueKind.DWord, result)
        If result.HasError Then
            Return result
        End If

        reg.SetValue("PDFJPGQuality", 100, Microsoft.Win32.RegistryValueKind.DWord, result)
        If result.HasError Then
            Return result
        End If

        reg.SetValue("DisPersonalSettings", 1, Microsoft.Win32.RegistryValueKind.DWord, result)
        If result.HasError Then
            Return result
        End If
        reg.SetValue("PlaySound", "0", Microsoft.Win32.RegistryValueKind.String, result)
        Return result
    End Function

    ''' <summary>
    ''' Reads the semicolon-separated printer list, appends the new printer if needed, writes the
    ''' list back and returns it through installedPrinters. For example, "A;B" plus "C" gives
    ''' "A;B;C", and an empty or missing list gives just "C".
    ''' </summary>
    Private Function UpdatePrinterList(ByVal hive As Microsoft.Win32.RegistryHive, ByVal newPrinterToInstall As String, ByRef installedPrinters As String) As RegistryManager.Result
        Dim result As RegistryManager.Result = New RegistryManager.Result
        Dim printerList As String = ""
        Try
            Dim reg As RegistryManager = New RegistryManager(hive, Globals.PrinterListRegKey)
            printerList = reg.GetValue(Globals.PrinterListRegValue, result)
            If printerList IsNot Nothing AndAlso printerList.Trim <> "" Then
                ' The check is a case-insensitive substring test on the whole list. For example,
                ' adding "Print" to "MyPrinter" leaves the list unchanged.
                If Not printerList.ToLower.Contains(newPrinterToInstall.ToLower) Then
                    printerList = printerList & ";" & newPrinterToInstall
                End If
            Else
                printerList = newPrinterToInstall
            End If
            ' The merged list is handed back before the write, so the caller receives it even if
            ' SetValue then reports an error.
            installedPrinters = printerList
            reg.SetValue(Globals.PrinterListRegValue, printerList, Microsoft.Win32.RegistryValueKind.String, result)
            Return result
        Catch ex As Exception
            result.Clear()
            result.AddError(ex.Message)
            Return result

        End Try

    End Function

    ''' <summary>
    ''' Returns the raw list string through printers. If an exception occurs, printers is set to ""
    ''' and a single error is returned. A value that simply does not exist is reported through
    ''' GetValue's own result.
    ''' </summary>
    Public Function GetPrinterList(ByVal hive As Microsoft.Win32.RegistryHive, ByRef printers As String, printerListRegKey As String, printerListRegValue As String) As RegistryManager.Result
        Dim result As RegistryManager.Result = New RegistryManager.Result

        Dim reg As RegistryManager
        Try
            reg = New RegistryManager(hive, printerListRegKey)
            printers = ""
            printers = reg.GetValue(printerListRegValue, result)
            Return result
        Catch ex As Exception
            printers = ""
            result.Clear()
            result.AddError("Unable to find list of printers registry key.")
            Return result
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the semicolon list without the named printer, compared case-insensitively, and
    ''' writes it back. For example, removing "b" from "A;B;C" leaves "A;C". A read error, or a list
    ''' that is empty or only spaces, returns an error without writing anything.
    ''' </summary>
    Private Function RemovePrinterFromList(ByVal hive As Microsoft.Win32.RegistryHive, ByVal printerToRemove As String, printerListRegKey As String, printerListRegValue As String) As RegistryManager.Result
        Dim result As RegistryManager.Result = New RegistryManager.Result

        Dim installedPrinters As String = ""
        Dim reg As RegistryManager
        reg = New RegistryManager(hive, printerListRegKey)
        installedPrinters = reg.GetValue(printerListRegValue, result)
        If Not result.HasError AndAlso installedPrinters.Trim <> "" Then
            Dim printerArray As String() = installedPrinters.Split(";"c)
            installedPrinters = ""
            For Each printer As String In printerArray
                ' Every entry equal to the name is dropped, including duplicates. Entries that are
                ' not removed keep their original order and spelling.
                If printer.ToLower <> printerToRemove.ToLower Then
                    If installedPrinters = "" Then
                        installedPrinters = printer
                    Else
                        installedPrinters = installedPrinters & ";" & printer
                    End If
                End If
            Next
            ' If the removed printer was the only entry, an empty string is written. RemoveRegKeys
            ' then treats that empty list as the signal to delete the printer-list key.
            reg.SetValue(printerListRegValue, installedPrinters, Microsoft.Win32.RegistryValueKind.String, result)
            Return result
        Else
            installedPrinters = ""
            result.Clear()
            result.AddError(String.Format("Unable to remove printer '{0}' from registry printer list.", printerToRemove))
            Return result
        End If

    End Function


End Class
