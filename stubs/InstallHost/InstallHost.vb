' Stands in for InstallUtil.exe (.NET Framework), which is not on this machine: Mono's installutil cannot
' pass parameters to an installer. Like InstallUtil it loads the RunInstaller(True) Installer classes of an
' assembly (PDSetupSupport.dll next to this program, or assemblypath=<dll>), gives them an InstallContext
' holding the key=value arguments (written without InstallUtil's leading "/"), and runs Install then
' Commit (Rollback when Install fails; a Commit error is only reported), or Uninstall, or Rollback,
' keeping the saved state in <target dir>/PDSetupSupport.InstallState as InstallUtil keeps its
' .InstallState file.
' DP_TargetDir defaults to <target dir>/ and AllUsers to 1, the values the setup passes.
'
' Usage: mono InstallHost.exe install|uninstall|rollback <target dir> [key=value ...]
Imports System.Collections
Imports System.Configuration.Install
Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary

Module InstallHost

    Function Main(ByVal args() As String) As Integer

        If args.Length < 2 OrElse Not {"install", "uninstall", "rollback"}.Contains(args(0).ToLower()) Then
            Console.WriteLine("Usage: InstallHost.exe install|uninstall|rollback <target dir> [key=value ...]")
            Return 1
        End If

        Dim sAction As String = args(0).ToLower()
        Dim sTargetDir As String = Path.GetFullPath(args(1))
        Dim oParams As New List(Of String)(args.Skip(2))
        Dim sAssembly As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PDSetupSupport.dll")

        For Each sParam As String In oParams
            If sParam.ToLower().StartsWith("assemblypath=") Then sAssembly = Path.GetFullPath(sParam.Substring(13))
        Next
        If Not oParams.Any(Function(s) s.ToLower().StartsWith("dp_targetdir=")) Then oParams.Add("DP_TargetDir=" & sTargetDir.TrimEnd("/"c) & "/")
        If Not oParams.Any(Function(s) s.ToLower().StartsWith("allusers=")) Then oParams.Add("AllUsers=1")

        Dim sStateFile As String = Path.Combine(sTargetDir, Path.GetFileNameWithoutExtension(sAssembly) & ".InstallState")
        ' Mono's InstallContext(logFile, commandLine) lower-cases the values too, so the parameters are
        ' filled in directly: keys match case-insensitively, values keep their case.
        Dim oContext As New InstallContext()
        For Each sParam As String In oParams
            Dim iPos As Integer = sParam.IndexOf("="c)
            If iPos > 0 Then oContext.Parameters(sParam.Substring(0, iPos)) = sParam.Substring(iPos + 1)
        Next
        oContext.Parameters("assemblypath") = sAssembly
        Dim oInstallers As New List(Of Installer)

        For Each t As Type In Assembly.LoadFrom(sAssembly).GetTypes()
            Dim oRun As ComponentModel.RunInstallerAttribute = CType(Attribute.GetCustomAttribute(t, GetType(ComponentModel.RunInstallerAttribute)), ComponentModel.RunInstallerAttribute)
            If GetType(Installer).IsAssignableFrom(t) AndAlso Not t.IsAbstract AndAlso oRun IsNot Nothing AndAlso oRun.RunInstaller Then
                Dim oInstaller As Installer = CType(Activator.CreateInstance(t), Installer)
                oInstaller.Context = oContext
                oInstallers.Add(oInstaller)
            End If
        Next
        If oInstallers.Count = 0 Then
            Console.WriteLine("No RunInstaller(True) installer found in " & sAssembly)
            Return 1
        End If

        ' One state per installer, as InstallUtil's AssemblyInstaller keeps them.
        Dim oStates() As Hashtable = LoadState(sStateFile, oInstallers.Count)

        Try
            Select Case sAction
                Case "install"
                    Try
                        For i As Integer = 0 To oInstallers.Count - 1
                            oInstallers(i).Install(oStates(i))
                        Next
                        SaveState(sStateFile, oStates)
                    Catch ex As Exception
                        Console.WriteLine("Install failed, rolling back: " & ex.ToString())
                        For i As Integer = 0 To oInstallers.Count - 1
                            oInstallers(i).Rollback(oStates(i))
                        Next
                        File.Delete(sStateFile)
                        Return 1
                    End Try
                    ' As InstallUtil: an exception in Commit is reported and the installation stands.
                    Try
                        For i As Integer = 0 To oInstallers.Count - 1
                            oInstallers(i).Commit(oStates(i))
                        Next
                    Catch ex As Exception
                        Console.WriteLine("An exception occurred during the Commit phase; it is ignored and the installation stands: " & ex.ToString())
                    End Try
                    SaveState(sStateFile, oStates)
                Case "uninstall"
                    For i As Integer = 0 To oInstallers.Count - 1
                        oInstallers(i).Uninstall(oStates(i))
                    Next
                    File.Delete(sStateFile)
                Case "rollback"
                    For i As Integer = 0 To oInstallers.Count - 1
                        oInstallers(i).Rollback(oStates(i))
                    Next
                    File.Delete(sStateFile)
            End Select
        Catch ex As Exception
            Console.WriteLine(sAction & " failed: " & ex.ToString())
            Return 1
        End Try

        Console.WriteLine(sAction & " completed.")
        Return 0

    End Function

    Private Function LoadState(ByVal sStateFile As String, ByVal iCount As Integer) As Hashtable()
        If File.Exists(sStateFile) Then
            Using oStream As FileStream = File.OpenRead(sStateFile)
                Dim oStates() As Hashtable = CType(New BinaryFormatter().Deserialize(oStream), Hashtable())
                If oStates.Length = iCount Then Return oStates
            End Using
        End If
        Return Enumerable.Range(0, iCount).Select(Function(i) New Hashtable()).ToArray()
    End Function

    Private Sub SaveState(ByVal sStateFile As String, ByVal oStates() As Hashtable)
        Using oStream As FileStream = File.Create(sStateFile)
            Dim oFormatter As New BinaryFormatter()
            oFormatter.Serialize(oStream, oStates)
        End Using
    End Sub

End Module
