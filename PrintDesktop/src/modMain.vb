Imports System.IO
Imports System.Threading
Imports DrariRia

Module modMain

    ''' <summary>
    ''' Held for the whole run. PDPost waits on the same name ("Local\user.PrintDesktopMutex") to
    ''' tell whether PrintDesktop is running, and starts it only when the wait succeeds.
    ''' </summary>
    Private oMutex As Mutex

    ''' <summary>
    ''' A second start writes its single sign-on callback URL here and ends; the running instance
    ''' picks it up through oCallbackWatcher.
    ''' </summary>
    Private Const SSOCallbackFileName As String = "SSOCallback.txt"
    Private WithEvents oCallbackWatcher As FileSystemWatcher

    Public Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)

        Dim sCallbackUrl As String = GetCallbackUrl(Environment.GetCommandLineArgs())

        ' PDPost holds the mutex only while it hands a printed file over, so wait a little for it.
        oMutex = New Mutex(False, "Local\" & Environment.UserName & ".PrintDesktopMutex")
        Dim bOwned As Boolean
        Try
            bOwned = oMutex.WaitOne(5000)
        Catch ex As AbandonedMutexException
            bOwned = True
        End Try
        If Not bOwned Then
            If sCallbackUrl <> "" Then File.WriteAllText(Path.Combine(Support.UserSettingsDirectory, SSOCallbackFileName), sCallbackUrl)
            Exit Sub
        End If

        Try
            Globals.Init()
            Globals.LoadFont(My.MySettings.Default.FontOverrideFont)
            If sCallbackUrl <> "" Then Globals.SetSSOTokenInfo(sCallbackUrl)
            WatchForCallbacks()

            Dim oLogin As New LoginOrSignOn
            If oLogin.Logon(False, "", "", Nothing) <> LogOnRequestResponse.Okay Then Exit Sub

            Application.Run(New FrmMain With {.LoginOrSignOnRequest = oLogin})
        Finally
            If oCallbackWatcher IsNot Nothing Then oCallbackWatcher.Dispose()
            oMutex.ReleaseMutex()
        End Try
    End Sub

    ''' <summary>
    ''' The single sign-on callback URL among the arguments (scheme Globals.SsoCallbackRegistryIdentifier), or "".
    ''' </summary>
    Friend Function GetCallbackUrl(sArgs() As String) As String
        For Each sArg As String In sArgs.Skip(1)
            If sArg.StartsWith(CStr(Globals.SsoCallbackRegistryIdentifier) & ":", StringComparison.OrdinalIgnoreCase) Then Return sArg
        Next
        Return ""
    End Function

    Private Sub WatchForCallbacks()
        oCallbackWatcher = New FileSystemWatcher(Support.UserSettingsDirectory, SSOCallbackFileName)
        oCallbackWatcher.EnableRaisingEvents = True
    End Sub

    Private Sub oCallbackWatcher_Changed(sender As Object, e As FileSystemEventArgs) Handles oCallbackWatcher.Changed, oCallbackWatcher.Created
        Try
            Dim sUrl As String = File.ReadAllText(e.FullPath).Trim()
            File.Delete(e.FullPath)
            If sUrl <> "" Then Globals.SetSSOTokenInfo(sUrl)
        Catch ex As IOException
            ' Still being written; the next change event reads it.
        End Try
    End Sub

End Module
