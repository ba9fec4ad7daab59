Imports System.IO

''' <summary>
''' The program's log: one CSV file a day in Support.LogDirectory, one line per WriteCsv call holding the
''' time, the key (usually a mailing GUID), the source and the message. WriteCsv is Shared, so it works
''' through Globals.LogFile and on the type alike; it takes its own lock rather than Globals' so it can
''' be called while Globals is still being built. Logging never throws.
''' </summary>
Public Class LogFile

    Private Shared ReadOnly oWriteLock As New Object

    Public Shared ReadOnly Property Filename As String
        Get
            Return Path.Combine(Support.LogDirectory, $"{My.Settings.ApplicationName.Replace(" ", "")}_{Format(Now, "yyyyMMdd")}.csv")
        End Get
    End Property

    Public Shared Sub WriteCsv(ByVal sKey As String, ByVal sSource As String, ByVal sMessage As String)
        Try
            Dim sLine As String = ""
            Dim i As Integer = 0
            Dim sTime As String = Format(Now, "yyyy-MM-dd HH:mm:ss.fff")
            DP.AddFld.CSV(sLine, sTime, i)
            DP.AddFld.CSV(sLine, sKey, i)
            DP.AddFld.CSV(sLine, sSource, i)
            DP.AddFld.CSV(sLine, sMessage, i)
            SyncLock oWriteLock
                File.AppendAllText(Filename, sLine & vbCrLf)
            End SyncLock
        Catch
        End Try
    End Sub

End Class
