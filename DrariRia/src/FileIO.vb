Imports System.IO
Imports System.Threading

''' <summary>
''' File moves and deletes that try again while another process still holds the file. Inside DrariRia
''' this name hides Microsoft.VisualBasic.FileIO.
''' </summary>
Public Class FileIO

    ''' <summary>
    ''' Tries up to iRetries times, waiting iDelayMS between tries; the last failure is thrown. An existing
    ''' destination is replaced.
    ''' </summary>
    Public Shared Sub MoveFile(ByVal sSource As String, ByVal sDest As String, ByVal iRetries As Integer, ByVal iDelayMS As Integer)
        For i As Integer = 1 To Math.Max(iRetries, 1)
            Try
                If File.Exists(sDest) Then File.Delete(sDest)
                File.Move(sSource, sDest)
                Exit Sub
            Catch ex As Exception
                LogFile.WriteCsv("", "FileIO.MoveFile", $"Attempt {i} to move '{sSource}' to '{sDest}' failed: {ex.Message}")
                If i >= iRetries Then Throw
                Thread.Sleep(iDelayMS)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' A missing file counts as deleted. Tries up to iRetries times, waiting iDelayMS between tries; the
    ''' last failure is thrown.
    ''' </summary>
    Public Shared Sub DeleteFile(ByVal sFilename As String, ByVal iRetries As Integer, ByVal iDelayMS As Integer)
        For i As Integer = 1 To Math.Max(iRetries, 1)
            Try
                If File.Exists(sFilename) Then File.Delete(sFilename)
                Exit Sub
            Catch ex As Exception
                LogFile.WriteCsv("", "FileIO.DeleteFile", $"Attempt {i} to delete '{sFilename}' failed: {ex.Message}")
                If i >= iRetries Then Throw
                Thread.Sleep(iDelayMS)
            End Try
        Next
    End Sub

    Public Shared Sub DeleteFileWithoutException(ByVal sFilename As String)
        Try
            If File.Exists(sFilename) Then File.Delete(sFilename)
        Catch ex As Exception
            LogFile.WriteCsv("", "FileIO.DeleteFileWithoutException", $"Unable to delete '{sFilename}': {ex.Message}")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every file and sub folder in the folder, keeping the folder itself. Items that can't be
    ''' deleted are logged and left.
    ''' </summary>
    Public Shared Sub ClearDirectory(ByVal sDirectory As String)
        If Not Directory.Exists(sDirectory) Then Exit Sub
        For Each sFile As String In Directory.GetFiles(sDirectory)
            DeleteFileWithoutException(sFile)
        Next
        For Each sDir As String In Directory.GetDirectories(sDirectory)
            Try
                Directory.Delete(sDir, True)
            Catch ex As Exception
                LogFile.WriteCsv("", "FileIO.ClearDirectory", $"Unable to delete '{sDir}': {ex.Message}")
            End Try
        Next
    End Sub

End Class
