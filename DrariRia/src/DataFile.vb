Imports System.IO
Imports System.Threading
Imports System.Xml.Serialization

''' <summary>
''' The mailing jobs: one Item per printed document taken from the watch folder, kept as XML in the data
''' folder (&lt;special folder&gt;\&lt;root folder&gt;\DataFile.xml), so they survive a restart.
''' Globals builds the instance in its type initialiser, so the constructor never throws: a missing or
''' unreadable file gives an empty list (logged).
''' </summary>
Public Class DataFile

    Private Const DataFileName As String = "DataFile.xml"

    Private oItems As New List(Of Item)
    Private sFilename As String = ""

    ''' <summary>
    ''' The main mailing list's filter (UserSettings.MailingFilter holds its name, "All" by default).
    ''' </summary>
    Public Enum FilterOptions
        All
        Outstanding
        AwaitingApproval
        Approved
        Despatched
        Cancelled
    End Enum

    Public Sub New()
        Try
            sFilename = Path.Combine(Support.GetSpecialFolderAsString(My.Settings.SpecialFolderName), My.Settings.RootFolderName, DataFileName)
            If File.Exists(sFilename) AndAlso New FileInfo(sFilename).Length > 0 Then
                Using oReader As New StreamReader(sFilename)
                    oItems = CType(New XmlSerializer(GetType(List(Of Item))).Deserialize(oReader), List(Of Item))
                End Using
            End If
        Catch ex As Exception
            oItems = New List(Of Item)
            LogFile.WriteCsv("", "DataFile.New", $"Unable to read data file '{sFilename}': {ex.Message}")
        End Try
    End Sub

    Public ReadOnly Property Filename As String
        Get
            Return sFilename
        End Get
    End Property

    ''' <summary>
    ''' Re-entrant, per thread: every Lock needs an Unlock on the same thread.
    ''' </summary>
    Public Sub Lock(ByVal sCallingSubroutine As String)
        If My.Settings.LogMonitorCalls Then LogFile.WriteCsv("", "DataFile.Lock", $"About to lock data file from subroutine {sCallingSubroutine} on thread {Thread.CurrentThread.Name}")
        Monitor.Enter(oItems)
    End Sub

    Public Sub Unlock(ByVal sCallingSubroutine As String)
        Monitor.Exit(oItems)
        If My.Settings.LogMonitorCalls Then LogFile.WriteCsv("", "DataFile.Unlock", $"Unlocked data file from subroutine {sCallingSubroutine} on thread {Thread.CurrentThread.Name}")
    End Sub

    ''' <summary>
    ''' Adds the job and, unless bStoreOnWrite is False, writes the data file at once.
    ''' </summary>
    Public Sub Add(ByVal oItem As Item, Optional ByVal bStoreOnWrite As Boolean = True)
        Lock("DataFile.Add")
        Try
            oItems.Add(oItem)
            If bStoreOnWrite Then Write()
        Finally
            Unlock("DataFile.Add")
        End Try
    End Sub

    ''' <summary>
    ''' Nothing when no job has that key.
    ''' </summary>
    Public Function FindItemByKey(ByVal sKey As String) As Item
        Lock("DataFile.FindItemByKey")
        Try
            Return oItems.FirstOrDefault(Function(o) o.Key = sKey)
        Finally
            Unlock("DataFile.FindItemByKey")
        End Try
    End Function

    ''' <summary>
    ''' The job the service's mailing was created from; Nothing when no job has that mailing.
    ''' </summary>
    Public Function FindItemByMailingGuid(ByVal gMailing As Guid) As Item
        Lock("DataFile.FindItemByMailingGuid")
        Try
            Return oItems.FirstOrDefault(Function(o) o.MailingGUID = gMailing AndAlso gMailing <> Guid.Empty)
        Finally
            Unlock("DataFile.FindItemByMailingGuid")
        End Try
    End Function

    ''' <summary>
    ''' The newest job (by DateCreated) whose source document is this file, names compared ignoring case;
    ''' Nothing when there is none.
    ''' </summary>
    Public Function FindLastItemByFileNameAndDateDesc(ByVal oFileInfo As FileInfo) As Item
        Lock("DataFile.FindLastItemByFileNameAndDateDesc")
        Try
            Return oItems.Where(Function(o) String.Equals(o.SourceTemplateFilename, oFileInfo.FullName, StringComparison.OrdinalIgnoreCase)).
                OrderByDescending(Function(o) o.DateCreated).FirstOrDefault()
        Finally
            Unlock("DataFile.FindLastItemByFileNameAndDateDesc")
        End Try
    End Function

    ''' <summary>
    ''' Writes every job to the data file, creating its folder when missing.
    ''' </summary>
    Public Sub Write()
        Lock("DataFile.Write")
        Try
            Directory.CreateDirectory(Path.GetDirectoryName(sFilename))
            Using oWriter As New StreamWriter(sFilename, False)
                Call New XmlSerializer(GetType(List(Of Item))).Serialize(oWriter, oItems)
            End Using
        Finally
            Unlock("DataFile.Write")
        End Try
    End Sub

    ''' <summary>
    ''' Creates the empty .wait marker that tells the job is waiting for its address file.
    ''' </summary>
    Public Shared Sub WriteWaitFile(ByVal oItem As Item)
        File.WriteAllText(oItem.WaitFilename, "")
    End Sub

    ''' <summary>
    ''' One mailing job and the files it tracks. The Orig and Proc names of the source document are
    ''' derived from SourceTemplateFilename ("letter.pdf.orig" keeps the untouched print, "letter.pdf.proc"
    ''' is a processed copy); their extensions keep the watcher from taking them for new documents.
    ''' </summary>
    Public Class Item

        Public Enum StatusEnum
            None
            Undefined
            Waiting
            Cancelled
            CreateMailing
            CreateProof
            Eldatia
            MailingOptions
            Profiler
            Proofed
            PlaceOrder
            Complete
            Deleted
            Approved
            Submitted
            Refresh
            PrintAndPost
            EditAddresses
            EditingInWeb
            DesignDocument
            [Error]
        End Enum

        Public Property ItemGUID As Guid = Guid.NewGuid
        ''' <summary>
        ''' The service's mailing made from this job (Guid.Empty until it is created).
        ''' </summary>
        Public Property MailingGUID As Guid = Guid.Empty
        Public Property DateCreated As Date = Now
        Public Property Status As StatusEnum = StatusEnum.Undefined
        Public Property DocumentName As String = ""
        Public Property SourceTemplateFilename As String = ""
        Public Property SourceCsvFilename As String = ""
        Public Property CreatedCSVFilename As String = ""
        Public Property DestTemplateFilename As String = ""
        Public Property DestTemplateFilenameOrig As String = ""
        Public Property DestCSVFilename As String = ""
        Public Property WaitFilename As String = ""
        Public Property SettingsFilename As String = ""
        Public Property ProfileSettingsFilename As String = ""
        Public Property StreamFilename As String = ""
        Public Property IsStream As Boolean = False
        Public Property NoCsvFile As Boolean = False
        Public Property ProofFilename As String = ""
        Public Property SavedProfileName As String = ""
        Public Property SavedProfileModifiedDateUK As String = ""

        Public ReadOnly Property Key As String
            Get
                Return ItemGUID.ToString
            End Get
        End Property

        Public ReadOnly Property SourceTemplateFilenameOrig As String
            Get
                Return If(SourceTemplateFilename = "", "", SourceTemplateFilename & ".orig")
            End Get
        End Property

        Public ReadOnly Property SourceTemplateFilenameProc As String
            Get
                Return If(SourceTemplateFilename = "", "", SourceTemplateFilename & ".proc")
            End Get
        End Property

    End Class

End Class
