Imports Microsoft.Win32

Namespace Global.PDGlobal

    ''' <summary>
    ''' Reads and writes one registry key, given as a hive and a sub key path. Failures are reported
    ''' through the Result passed in, which each call clears first, so it always tells of the last call.
    ''' </summary>
    Public Class RegistryManager

        Public Class Result
            Public Property HasError As Boolean = False
            Public Property ErrorString As String = ""

            Public Sub Clear()
                HasError = False
                ErrorString = ""
            End Sub

            Public Sub AddError(sMessage As String)
                HasError = True
                ErrorString = If(ErrorString = "", sMessage, ErrorString & vbCrLf & sMessage)
            End Sub
        End Class

        Private eHive As RegistryHive
        Private sSubKey As String

        Public Sub New(hive As RegistryHive, subKey As String)
            eHive = hive
            sSubKey = subKey.Trim("\"c)
        End Sub

        Private Function BaseKey() As RegistryKey
            Select Case eHive
                Case RegistryHive.LocalMachine : Return Registry.LocalMachine
                Case RegistryHive.CurrentUser : Return Registry.CurrentUser
                Case RegistryHive.ClassesRoot : Return Registry.ClassesRoot
                Case RegistryHive.Users : Return Registry.Users
                Case RegistryHive.CurrentConfig : Return Registry.CurrentConfig
                Case Else : Return RegistryKey.OpenBaseKey(eHive, RegistryView.Default)
            End Select
        End Function

        ''' <summary>
        ''' A missing key or value is an error and gives Nothing.
        ''' </summary>
        Public Function GetValue(sName As String, ByRef oResult As Result) As Object
            oResult.Clear()
            Try
                Using oKey As RegistryKey = BaseKey().OpenSubKey(sSubKey, False)
                    If oKey Is Nothing Then
                        oResult.AddError($"Registry key '{sSubKey}' not found")
                        Return Nothing
                    End If
                    Dim oValue As Object = oKey.GetValue(sName)
                    If oValue Is Nothing Then oResult.AddError($"Registry value '{sName}' not found in '{sSubKey}'")
                    Return oValue
                End Using
            Catch ex As Exception
                oResult.AddError(ex.Message)
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Creates the key when it is missing.
        ''' </summary>
        Public Sub SetValue(sName As String, oValue As Object, eKind As RegistryValueKind, ByRef oResult As Result)
            oResult.Clear()
            Try
                Using oKey As RegistryKey = BaseKey().CreateSubKey(sSubKey)
                    oKey.SetValue(sName, oValue, eKind)
                End Using
            Catch ex As Exception
                oResult.AddError(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Deletes this manager's key and everything under it. A key that is already gone is no error.
        ''' </summary>
        Public Sub DeleteSubKeyTree(ByRef oResult As Result)
            oResult.Clear()
            Try
                BaseKey().DeleteSubKeyTree(sSubKey, False)
            Catch ex As Exception
                oResult.AddError(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' sPath is taken from the hive root, not from this manager's key, and is created when missing;
        ''' the value is written as a string.
        ''' </summary>
        Public Sub CreateSubKey(sPath As String, sValueName As String, oValue As Object, ByRef oResult As Result)
            oResult.Clear()
            Try
                Using oKey As RegistryKey = BaseKey().CreateSubKey(sPath.Trim("\"c))
                    oKey.SetValue(sValueName, oValue)
                End Using
            Catch ex As Exception
                oResult.AddError(ex.Message)
            End Try
        End Sub

    End Class

    Public Class FileSystem

        ''' <summary>
        ''' A path under the Windows folder, e.g. "Docmail\unins000.exe".
        ''' </summary>
        Public Shared Function GetWindowsFile(sRelativePath As String) As String
            Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Windows), sRelativePath)
        End Function

        Public Shared Function GetSystem32File(sFilename As String) As String
            Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.System), sFilename)
        End Function

    End Class

    Public Class Support

        ''' <summary>
        ''' "(previous mailing)" gives "previous mailing".
        ''' </summary>
        Public Shared Function RemoveBracketsFromProfileName(sProfileName As String) As String
            Return sProfileName.Replace("(", "").Replace(")", "")
        End Function

    End Class

    ''' <summary>
    ''' Names of the data sub folders under the root folder. WatchDirectoryName matches PDPost's setting
    ''' of that name, so PrintDesktop watches the folder PDPost writes to.
    ''' </summary>
    Public Class Constants
        Public Const WatchDirectoryName As String = "Watch"
        Public Const MergedWatchDirectoryName As String = "MergedWatch"
        Public Const MergedTempDirectoryName As String = "MergedTemp"
        Public Const CancelledDirectoryName As String = "Cancelled"
        Public Const SentDirectoryName As String = "Sent"
        Public Const ProfilesDirectoryName As String = "Profiles"
        Public Const UserSettingsDirectoryName As String = "Settings"
        Public Const LogDirectoryName As String = "Logs"
    End Class

End Namespace
