Imports System.Net
Imports Microsoft.Win32

''' <summary>
''' The checks frmSystemInfo shows: web access, operating system, proxy, registry section, folders
''' and printer. Every check is made for real when called and answers False instead of throwing.
''' </summary>
Public Module SysInfo

    ''' <summary>
    ''' frmSystemInfo counts a label reading "No" as a failed check.
    ''' </summary>
    Public Function DisplayNice(ByVal bValue As Boolean) As String
        If bValue Then
            Return "Yes"
        Else
            Return "No"
        End If
    End Function

#Region "Web"

    Public Function IsAPIAvailable() As Boolean
        Return IsWebPageAvailable(My.Settings.ApiURL)
    End Function

    ''' <summary>
    ''' The service describes itself at its address with ?WSDL.
    ''' </summary>
    Public Function IsSchemaAvailable() As Boolean
        Return IsWebPageAvailable(My.Settings.ApiURL & "?WSDL")
    End Function

    Public Function IsGoogleAvailable() As Boolean
        Return IsWebPageAvailable("http://www.google.com")
    End Function

    ''' <summary>
    ''' True when a GET on the address gets a successful answer within ten seconds.
    ''' </summary>
    Public Function IsWebPageAvailable(ByVal sURL As String) As Boolean
        Try
            Dim oRequest As HttpWebRequest = CType(WebRequest.Create(sURL), HttpWebRequest)
            oRequest.Method = "GET"
            oRequest.Timeout = 10000
            Using oResponse As HttpWebResponse = CType(oRequest.GetResponse(), HttpWebResponse)
                Return CInt(oResponse.StatusCode) < 400
            End Using
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Host of the proxy the system would use for the internet check's address. With no proxy that
    ''' is the address's own host, which frmSystemInfo reports as unidentified.
    ''' </summary>
    Public Function DefaultProxy() As String
        Try
            Return WebRequest.GetSystemWebProxy.GetProxy(New Uri("http://www.google.com")).Host
        Catch
            Return ""
        End Try
    End Function

    Public Function DefaultProxyPort() As String
        Try
            Return WebRequest.GetSystemWebProxy.GetProxy(New Uri("http://www.google.com")).Port.ToString
        Catch
            Return ""
        End Try
    End Function

#End Region

#Region "Operating system"

    Public Function UserIsAdmin() As Boolean
        Try
            Dim oPrincipal As New System.Security.Principal.WindowsPrincipal(System.Security.Principal.WindowsIdentity.GetCurrent())
            Return oPrincipal.IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator)
        Catch
            Return False
        End Try
    End Function

    Public Function OS_Name() As String
        Return My.Computer.Info.OSFullName
    End Function

    Public Function OS_Platform() As String
        Return System.Environment.OSVersion.Platform.ToString
    End Function

    Public Function OS_Version() As String
        Return System.Environment.OSVersion.Version.ToString
    End Function

    ''' <summary>
    ''' Raises the form above other windows once, then lets it behave normally again.
    ''' </summary>
    Public Sub BringWindowToFront(ByVal oForm As Form)
        oForm.TopMost = True
        oForm.BringToFront()
        oForm.Activate()
        oForm.TopMost = False
    End Sub

#End Region

#Region "Registry"

    ''' <summary>
    ''' The company section, SOFTWARE\&lt;RegistryKeyCompanyName&gt;, in the hive that holds the
    ''' printer's settings (see GetActmaskRegistrySection). Nothing when it does not exist.
    ''' </summary>
    Private Function OpenCompanyKey(ByVal bWritable As Boolean) As RegistryKey
        Dim eHive As RegistryHive = RegistryHive.LocalMachine
        If GetActmaskRegistrySection() = ActmaskRegistrySection.CurrentUser Then eHive = RegistryHive.CurrentUser
        Return RegistryKey.OpenBaseKey(eHive, RegistryView.Default).OpenSubKey($"SOFTWARE\{RegistryKeyCompanyName}", bWritable)
    End Function

    Public Function Registry_WhiteLabelFolderExists() As Boolean
        Try
            Using oKey As RegistryKey = OpenCompanyKey(False)
                Return oKey IsNot Nothing
            End Using
        Catch
            Return False
        End Try
    End Function

    Public Function Registry_HasReadAccess() As Boolean
        Try
            Using oKey As RegistryKey = OpenCompanyKey(False)
                If oKey Is Nothing Then Return False
                For Each sName As String In oKey.GetValueNames
                    oKey.GetValue(sName)
                Next
                Return True
            End Using
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes a test value into the section and deletes it again.
    ''' </summary>
    Public Function Registry_HasWriteAccess() As Boolean
        Try
            Using oKey As RegistryKey = OpenCompanyKey(True)
                If oKey Is Nothing Then Return False
                oKey.SetValue("WriteAccessTest", "1", RegistryValueKind.String)
                oKey.DeleteValue("WriteAccessTest")
                Return True
            End Using
        Catch
            Return False
        End Try
    End Function

#End Region

#Region "Folders and files"

    ''' <summary>
    ''' Writes, reads back and deletes a test file in the printer's temp folder.
    ''' </summary>
    Public Function TempFolderHasReadWriteAccess() As Boolean
        Dim sFile As String = IO.Path.Combine(ActmaskTempFolder, "AccessTest.tmp")
        Try
            IO.File.WriteAllText(sFile, "AccessTest")
            Return IO.File.ReadAllText(sFile) = "AccessTest"
        Catch
            Return False
        Finally
            FileIO.DeleteFileWithoutException(sFile)
        End Try
    End Function

    ''' <summary>
    ''' Moves a test file from the printer's temp folder into the watch folder, as a printed
    ''' document travels. The .tmp name keeps the watcher from taking it up.
    ''' </summary>
    Public Function CanMoveFileFromTempToWatch() As Boolean
        Dim sSource As String = IO.Path.Combine(ActmaskTempFolder, "MoveTest.tmp")
        Dim sDest As String = IO.Path.Combine(Globals.DirWatcher.WatchFolder, "MoveTest.tmp")
        Try
            IO.File.WriteAllText(sSource, "MoveTest")
            FileIO.DeleteFileWithoutException(sDest)
            IO.File.Move(sSource, sDest)
            Return IO.File.Exists(sDest)
        Catch
            Return False
        Finally
            FileIO.DeleteFileWithoutException(sSource)
            FileIO.DeleteFileWithoutException(sDest)
        End Try
    End Function

    Public Function CanWriteToWatchFolder() As Boolean
        Dim sFile As String = IO.Path.Combine(Globals.DirWatcher.WatchFolder, "AccessTest.tmp")
        Try
            IO.File.WriteAllText(sFile, "AccessTest")
            Return True
        Catch
            Return False
        Finally
            FileIO.DeleteFileWithoutException(sFile)
        End Try
    End Function

    ''' <summary>
    ''' The user's settings file, written on first start (Globals.Init).
    ''' </summary>
    Public Function UserAppFileExists() As Boolean
        If GlobalUserSettings Is Nothing Then Return False
        Return IO.File.Exists(GlobalUserSettings.UserConfigFile)
    End Function

    ''' <summary>
    ''' Text listing every folder and registry section the print driver needs, and the access it
    ''' needs to each.
    ''' </summary>
    Public Function GetRequiredFolderList() As String
        Dim lText As New Text.StringBuilder

        lText.AppendLine("Print Driver - Access requirements")
        lText.AppendLine("----------------------------------------------------------------------------------------")
        lText.AppendLine()
        lText.AppendLine($"Print Driver API URL: {My.Settings.ApiURL}")
        lText.AppendLine()
        lText.AppendLine("Folders (read, write, create and delete files):")
        lText.AppendLine($"   Data folder: {Support.GetSpecialFolderAsString(My.Settings.SpecialFolderName)}\{My.Settings.RootFolderName}\")
        lText.AppendLine($"   Temp folder: {ActmaskTempFolder}")
        lText.AppendLine($"   Watch folder: {Support.WatchDirectory}")
        lText.AppendLine($"   Merged watch folder: {Support.MergedWatchDirectory}")
        lText.AppendLine($"   Merged temp folder: {Support.MergedTempDirectory}")
        lText.AppendLine($"   Cancelled folder: {Support.CancelledDirectory}")
        lText.AppendLine($"   Profiles folder: {Support.ProfilesDirectory}")
        lText.AppendLine($"   User settings folder: {Support.UserSettingsDirectory}")
        lText.AppendLine()
        lText.AppendLine("Registry (read and write):")
        lText.AppendLine($"   HKEY_LOCAL_MACHINE\SOFTWARE\{RegistryKeyCompanyName}\")
        lText.AppendLine($"   HKEY_CURRENT_USER\SOFTWARE\{RegistryKeyCompanyName}\")
        lText.AppendLine()
        lText.AppendLine($"Printer: {RegistryKeyCompanyName}")

        Return lText.ToString
    End Function

#End Region

#Region "Printer"

    Public Function PrinterExists(ByVal sPrinterName As String) As Boolean
        Try
            For Each sPrinter As String In Printing.PrinterSettings.InstalledPrinters
                If String.Compare(sPrinter, sPrinterName, True) = 0 Then Return True
            Next
        Catch
        End Try
        Return False
    End Function

#End Region

End Module
