Imports System.IO
Imports PDGlobal.Constants

''' <summary>
''' The data folders, all under &lt;special folder&gt;\&lt;root folder&gt;\ as PDPost builds them: the special folder
''' and root folder come from the settings, and the sub folder names are lower-cased as PDPost does. Each
''' folder is created when first asked for and is returned with a trailing separator.
''' </summary>
Public Class Support

    Public Shared ReadOnly Property WatchDirectory As String
        Get
            Return GetDataDirectory(WatchDirectoryName)
        End Get
    End Property

    Public Shared ReadOnly Property MergedWatchDirectory As String
        Get
            Return GetDataDirectory(MergedWatchDirectoryName)
        End Get
    End Property

    Public Shared ReadOnly Property MergedTempDirectory As String
        Get
            Return GetDataDirectory(MergedTempDirectoryName)
        End Get
    End Property

    Public Shared ReadOnly Property CancelledDirectory As String
        Get
            Return GetDataDirectory(CancelledDirectoryName)
        End Get
    End Property

    ''' <summary>
    ''' Printed files whose mailing has gone to the service.
    ''' </summary>
    Public Shared ReadOnly Property SentDirectory As String
        Get
            Return GetDataDirectory(SentDirectoryName)
        End Get
    End Property

    Public Shared ReadOnly Property ProfilesDirectory As String
        Get
            Return GetDataDirectory(ProfilesDirectoryName)
        End Get
    End Property

    Public Shared ReadOnly Property UserSettingsDirectory As String
        Get
            Return GetDataDirectory(UserSettingsDirectoryName)
        End Get
    End Property

    Public Shared ReadOnly Property LogDirectory As String
        Get
            Return GetDataDirectory(LogDirectoryName)
        End Get
    End Property

    ''' <summary>
    ''' &lt;special folder&gt;\&lt;root folder&gt;\&lt;sub folder in lower case&gt;\, created if missing. A folder that
    ''' can't be created is still returned, so callers fail where they use it.
    ''' </summary>
    Private Shared Function GetDataDirectory(sSubDirectory As String) As String
        Dim sPath As String = Path.Combine(GetSpecialFolderAsString(My.Settings.SpecialFolderName), My.Settings.RootFolderName, sSubDirectory.ToLower)
        Try
            If Not Directory.Exists(sPath) Then Directory.CreateDirectory(sPath)
        Catch
        End Try
        Return sPath & Path.DirectorySeparatorChar
    End Function

    ''' <summary>
    ''' A value holding ":" is a literal path (trailing "\" removed, lower-cased, %username% replaced);
    ''' anything else names an Environment.SpecialFolder, LocalApplicationData when unknown.
    ''' </summary>
    Public Shared Function GetSpecialFolderAsString(ByVal sFolder As String) As String
        If sFolder.Contains(":") Then
            Return sFolder.Trim.TrimEnd("\"c).Trim.ToLower.Replace("%username%", Environment.UserName)
        End If

        Dim eFolder As Environment.SpecialFolder
        If Not [Enum].TryParse(sFolder.Trim, True, eFolder) Then eFolder = Environment.SpecialFolder.LocalApplicationData
        Return Environment.GetFolderPath(eFolder)
    End Function

    ''' <summary>
    ''' File helpers that ignore errors: the callers go on whatever happens to one file.
    ''' </summary>
    Public Class FileAdmin

        ''' <summary>
        ''' Stamps the file's creation and write times with now, so a file that is looked at again goes
        ''' behind newer ones in the watch folder's oldest-first order.
        ''' </summary>
        Public Shared Sub SetFileDates(ByVal sFilename As String)
            Try
                If sFilename = "" OrElse Not File.Exists(sFilename) Then Exit Sub
                Dim dNow As Date = Now
                File.SetCreationTime(sFilename, dNow)
                File.SetLastWriteTime(sFilename, dNow)
            Catch
            End Try
        End Sub

        Public Shared Sub DeleteFileNoError(ByVal sFilename As String)
            Try
                If sFilename <> "" AndAlso File.Exists(sFilename) Then File.Delete(sFilename)
            Catch
            End Try
        End Sub

        ''' <summary>
        ''' Does nothing when either name is empty or the source is missing; an existing destination is
        ''' replaced.
        ''' </summary>
        Public Shared Sub MoveFileNoError(ByVal sSource As String, ByVal sDest As String)
            Try
                If sSource = "" OrElse sDest = "" OrElse Not File.Exists(sSource) Then Exit Sub
                If File.Exists(sDest) Then File.Delete(sDest)
                File.Move(sSource, sDest)
            Catch
            End Try
        End Sub

        ''' <summary>
        ''' Note the order: the file name first, then the folder.
        ''' </summary>
        Public Shared Function CombinePath(ByVal sFilename As String, ByVal sDirectory As String) As String
            Return Path.Combine(sDirectory, sFilename)
        End Function

        ''' <summary>
        ''' False while another process still holds the file (e.g. the printer is writing it).
        ''' </summary>
        Public Shared Function CanWriteToFile(ByVal sFilename As String) As Boolean
            Try
                Using oStream As New FileStream(sFilename, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                End Using
                Return True
            Catch
                Return False
            End Try
        End Function

        Public Shared Function GetFileLength(ByVal sFilename As String) As Long
            Try
                Return New FileInfo(sFilename).Length
            Catch
                Return 0
            End Try
        End Function

    End Class

End Class
