Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The stand-in MailingApi for the test classes, and DrariRia's settings that point at it.
''' </summary>
Friend Module StandIn
    ''' <summary>
    ''' Application-scoped: tests change only the in-memory values, and put them back.
    ''' </summary>
    Friend ReadOnly DrariRiaSettings As System.Configuration.ApplicationSettingsBase = CType(GetType(DrariRia.WebService).Assembly.GetType("DrariRia.My.MySettings").GetProperty("Default").GetValue(Nothing), System.Configuration.ApplicationSettingsBase)

    ''' <summary>
    ''' Starts a server on a free port with a fresh copy of its shipped data (in sDataFolder) and
    ''' returns its site, http://127.0.0.1:port/.
    ''' </summary>
    Friend Function Start(ByRef sDataFolder As String) As String
        Dim sShipped As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(MailingApi.Server).Assembly.CodeBase).LocalPath), "Data")
        sDataFolder = Path.Combine(Path.GetTempPath(), "mailingapi_" & Guid.NewGuid().ToString("N"))
        For Each sFile As String In Directory.GetFiles(sShipped, "*", SearchOption.AllDirectories)
            Dim sTarget As String = Path.Combine(sDataFolder, sFile.Substring(sShipped.Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(sTarget))
            File.Copy(sFile, sTarget)
        Next
        Dim oFree As New TcpListener(IPAddress.Loopback, 0)
        oFree.Start()
        Dim iPort As Integer = CType(oFree.LocalEndpoint, IPEndPoint).Port
        oFree.Stop()
        Call New MailingApi.Server(iPort, sDataFolder).Start()
        Return $"http://127.0.0.1:{iPort}/"
    End Function
End Module
