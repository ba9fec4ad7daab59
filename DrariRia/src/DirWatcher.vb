' Polls a folder for document files and hands the oldest ready one to the application as a job. A
' FileSystemWatcher Changed event or a Threading.Timer tick calls CheckFile under a shared lock.
' CheckFile turns watching off and pairs each document with its address file through FileNameSet.
' It then finds or creates the matching item in Globals.JobsDataFile and raises ProcessFile for
' the first eligible one. After ProcessFile, watching stays off until a handler sets Enabled back
' to True; in every other case CheckFile turns it back on itself. StartWatch must run before
' Enabled is assigned, and shared helpers move an item's files onward, into the cancelled folder,
' or between two directories.
Option Explicit On
Imports System.IO
Imports System.Threading

Public Class DirWatcher

  ''' <summary>
  ''' Created only by StartWatch, so it is Nothing until then. WithEvents routes its Changed and
  ''' Created events to the Handles methods below, and those run on thread-pool threads.
  ''' </summary>
  Private WithEvents oFSW As FileSystemWatcher
  Private oTimer As TimerCallback
  ''' <summary>
  ''' Fires DWTimer first one second after StartWatch and then once every WatchFilesSeconds. The
  ''' Enabled setter pauses it with Change(-1, -1) and restarts it.
  ''' </summary>
  Private stateTimer As Threading.Timer
  Private sWatchFolder As String
  ''' <summary>
  ''' Mirrors the state assigned through Enabled. StartWatch turns the watcher on without setting
  ''' this flag, so it reads False until Enabled is first assigned.
  ''' </summary>
  Private bEnabled As Boolean = False
  ''' <summary>
  ''' Raised with EventType.Changed or EventType.Created and the full path. Raising it never starts
  ''' a scan by itself.
  ''' </summary>
  Public Event FileActivity(ByVal eEventType As EventType, ByVal sFilename As String)
  Public Event FileTimer()
  Public Event UpdateStatus(ByVal sStatusText As String)
  ''' <summary>
  ''' Raised at most once per scan, for the first eligible document, with the key of its jobs data
  ''' file item and whether that item was just created. Watching is left disabled when it fires.
  ''' </summary>
  Public Event ProcessFile(ByVal sDataFileItemKey As String, ByVal sFilename As String, ByVal bNew As Boolean)
  Public Event UpdateNotificationPanel()
  ''' <summary>
  ''' Serializes timer ticks and Changed events, which both arrive on thread-pool threads, so only
  ''' one scan runs at a time. CheckFile takes it again on the same thread, which Monitor allows
  ''' because its locks are reentrant.
  ''' </summary>
  Private CheckFileLock As New Object
  ''' <summary>
  ''' Turns on the lock-tracing log lines; nothing shown here changes it from False.
  ''' </summary>
  Private bExtendedDebug As Boolean = False
  ''' <summary>
  ''' Holds the item CheckFile last found or created. ProcessNew fills it through its ByRef
  ''' parameter, and ProcessFile reads its Key.
  ''' </summary>
  Private oDataFileItem As DataFile.Item = Nothing

  Public Sub New()
    sWatchFolder = Support.WatchDirectory
  End Sub
  Public Sub New(sDirectory As String)
    sWatchFolder = sDirectory
  End Sub
  ''' <summary>
  ''' Creates the watcher on the current WatchFolder and starts the timer. Changing WatchFolder
  ''' afterwards only changes the folder GetFileList scans, because the FileSystemWatcher keeps the
  ''' path it was created with.
  ''' </summary>
  Public Sub StartWatch()
    Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.StartWatch", "About to watch directory " & sWatchFolder)
    oFSW = New FileSystemWatcher(sWatchFolder)
    oFSW.EnableRaisingEvents = True

    ' Create timer
    Dim autoEvent As New AutoResetEvent(False)
    ' Visual Basic's relaxed delegate conversion lets the parameterless DWTimer bind to
    ' TimerCallback, and the state argument is then dropped.
    oTimer = AddressOf DWTimer
    RaiseEvent UpdateStatus("Creating timer")
    ' Due time is 1000 ms and the period is WatchFilesSeconds * 1000 ms. With a setting of 30, the
    ' first scan comes after one second and later ones every 30000 ms.
    stateTimer = New System.Threading.Timer(oTimer, autoEvent, 1000, My.Settings.WatchFilesSeconds * 1000)

  End Sub
  Public Property WatchFolder() As String
    Get
      Return sWatchFolder
    End Get
    Set(value As String)
      sWatchFolder = value
    End Set
  End Property
  Public Property Enabled() As Boolean
    Get
      Return bEnabled
    End Get
    Set(value As Boolean)
      bEnabled = value
      ' Requires StartWatch to have run, since oFSW and stateTimer are used directly. Stopping
      ' both sources here is what keeps new scans from starting while CheckFile has a file in
      ' hand.
      oFSW.EnableRaisingEvents = value
      If Not value Then
        ' -1 is Timeout.Infinite for both due time and period, so the timer stops firing.
        stateTimer.Change(-1, -1)
      Else
        ' On resume the first tick waits a full period, not the one second StartWatch uses.
        stateTimer.Change(My.Settings.WatchFilesSeconds * 1000, My.Settings.WatchFilesSeconds * 1000)
      End If
    End Set
  End Property
  ''' <summary>
  ''' Changes the shared Globals.DirWatcher instance rather than Me, choosing the merged or the
  ''' normal watch directory. The watcher itself is not recreated.
  ''' </summary>
  Public Sub SetWatcherFolder(ByVal MergeEnabled As Boolean)
    If MergeEnabled Then
      Globals.DirWatcher.WatchFolder = Support.MergedWatchDirectory
    Else
      Globals.DirWatcher.WatchFolder = Support.WatchDirectory
    End If
    Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.SetWatcherFolder", "Watch folder has been set to: " & Globals.DirWatcher.WatchFolder)

  End Sub
  Public Sub ClearWatchFolder(reason As String)
    ' Always clears Support.WatchDirectory, even when WatchFolder currently points at the merged
    ' directory.
    FileIO.ClearDirectory(Support.WatchDirectory)
    Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.ClearWtachFolder", String.Format("All files have been deleted from watch folder '{0}'. Reason: {1}.", Support.WatchDirectory, reason))
  End Sub
  ''' <summary>
  ''' Timer callback on a thread-pool thread. It waits for any running scan, reports the tick, and
  ''' scans only while watcher events are on, so a tick already queued when CheckFile disabled
  ''' watching does nothing.
  ''' </summary>
  Private Sub DWTimer()

    If bExtendedDebug Then Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.DWTimer", String.Format("Waiting to go into Monitor.Enter DWTimer, Events on={0}", oFSW.EnableRaisingEvents))
    Monitor.Enter(CheckFileLock)
    If bExtendedDebug Then Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.DWTimer", String.Format("Got into Monitor.Enter DWTimer, Events on={0}", oFSW.EnableRaisingEvents))
    Try
      RaiseEvent FileTimer()
      Console.WriteLine("DWTimer: " & oFSW.EnableRaisingEvents)
      If oFSW.EnableRaisingEvents Then CheckFile()
    Finally
      If bExtendedDebug Then Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.DWTimer", String.Format("Coming out of Monitor.Enter DWTimer, Events on={0}", oFSW.EnableRaisingEvents))
      ' Exit sits in Finally so an exception from a FileTimer handler or from the scan still
      ' releases the lock. Otherwise every later tick and Changed event would block forever.
      Monitor.Exit(CheckFileLock)
      If bExtendedDebug Then Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.DWTimer", String.Format("Come out of Monitor.Enter DWTimer, Events on={0}", oFSW.EnableRaisingEvents))
    End Try

  End Sub
  ''' <summary>
  ''' Same locking pattern as DWTimer, but driven by a change notification. FileSystemWatcher can
  ''' report several Changed events for one write, and each one that finds events still on runs a
  ''' full scan.
  ''' </summary>
  Private Sub oFSW_Changed(sender As Object, e As FileSystemEventArgs) Handles oFSW.Changed

    If bExtendedDebug Then Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.oFSW_Changed", String.Format("Waiting to go into Monitor.Enter oFSW_Changed, Events on={0}", oFSW.EnableRaisingEvents))
    Monitor.Enter(CheckFileLock)
    If bExtendedDebug Then Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.oFSW_Changed", String.Format("Got into Monitor.Enter oFSW_Changed, Events on={0}", oFSW.EnableRaisingEvents))
    Try
      RaiseEvent FileActivity(EventType.Changed, e.FullPath)
      Console.WriteLine("oFSW_Changed: " & oFSW.EnableRaisingEvents & "," & e.FullPath)
      If oFSW.EnableRaisingEvents Then CheckFile()
    Finally
      If bExtendedDebug Then Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.oFSW_Changed", String.Format("Coming out of Monitor.Enter oFSW_Changed, Events on={0}", oFSW.EnableRaisingEvents))
      Monitor.Exit(CheckFileLock)
      If bExtendedDebug Then Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.oFSW_Changed", String.Format("Come out of Monitor.Enter oFSW_Changed, Events on={0}", oFSW.EnableRaisingEvents))
    End Try


  End Sub
  ''' <summary>
  ''' Only reports the new file. The scan waits for a Changed event or the next timer tick.
  ''' </summary>
  Private Sub oFSW_Created(sender As Object, e As FileSystemEventArgs) Handles oFSW.Created

    RaiseEvent FileActivity(EventType.Created, e.FullPath)

  End Sub
  Private Sub oFSW_Deleted(sender As Object, e As FileSystemEventArgs) Handles oFSW.Deleted
  End Sub
  Private Sub oFSW_Renamed(sender As Object, e As RenamedEventArgs) Handles oFSW.Renamed
  End Sub
  ''' <summary>
  ''' Scans the watch folder once and hands off at most one document. Watching is switched off for
  ''' the whole scan, and the inner Finally turns it back on unless ProcessFile was raised, in which
  ''' case the handler owns re-enabling it.
  ''' </summary>
  Private Sub CheckFile()

    Dim bResetWatchFolder As Boolean = True

    If bExtendedDebug Then Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.CheckFile", "Waiting to go into CheckFile via Monitor.Enter")
    Monitor.Enter(CheckFileLock)
    If bExtendedDebug Then Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.CheckFile", "Got into CheckFile via Monitor.Enter")
    Try
      ' Setting the property, not the field, stops both the timer and the watcher events.
      Enabled = False
      Dim oFileListIndex As SortedList
      Dim bInterested As Boolean
      Dim bNew As Boolean
      Dim oFileNameSet As FileNameSet

      Try
        oFileListIndex = GetFileList()
        ' GetFileList returns Nothing for a folder with no files, and an empty list when none are
        ' supported document types. Both cases exit here, and the Finally below re-enables
        ' watching.
        If oFileListIndex Is Nothing OrElse oFileListIndex.Count = 0 Then Exit Sub

        ' Notifications are refreshed only when there is work, so an idle folder never triggers
        ' this refresh.
        Globals.RefreshNotifications()
        RaiseEvent UpdateNotificationPanel()
        ' On a driver-stop notification, every queued document and its .ini file is deleted. The
        ' notification dialog is then shown modally while the lock is still held, and the scan
        ' ends with watching re-enabled.
        If Globals.NotificationResult.NotificationType = NotificationResult.DriverVersionNotificationType.DriverStopNotification Then
          Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.CheckFile", "This version of the print driver has been disabled by the vendor. All outstanding mailings to be processed will be deleted.")
          For Each oFileinfo As FileInfo In oFileListIndex.Values
            FileIO.DeleteFileWithoutException(oFileinfo.FullName)
            FileIO.DeleteFileWithoutException(Path.ChangeExtension(oFileinfo.FullName, "ini"))
          Next

          Dim oNotificationsFrm As New frmNotifications
          oNotificationsFrm.ShowDialog(Globals.NotificationResult)
          oNotificationsFrm.Dispose()
          oNotificationsFrm = Nothing

          Exit Sub
        End If

        bInterested = False
        bNew = False
        oFileNameSet = Nothing

        ' Files come in SortedList key order, oldest creation time first, so the earliest ready
        ' document wins.
        For Each oFileInfo As FileInfo In oFileListIndex.Values

          oFileNameSet = Nothing
          oFileNameSet = New FileNameSet(oFileInfo)
          Console.WriteLine("CheckFile: Interested:" & bInterested & ",NoCSV:" & oFileNameSet.bNoCsv & ",AllowNoCSV:" & My.Settings.AllowNoCSVFile)
          ' A document with a non-empty, writable address file always qualifies. One with no
          ' address file qualifies only when AllowNoCSVFile is set. A document that is not
          ' writable qualifies under neither rule, because FileNameSet then reports both flags
          ' False.
          If oFileNameSet.bFullSet Then
            bInterested = True
            Support.FileAdmin.SetFileDates(oFileNameSet.sCSVFilename)
            Support.FileAdmin.SetFileDates(oFileNameSet.sTemplateFilename)
          Else
            If oFileNameSet.bNoCsv AndAlso My.Settings.AllowNoCSVFile Then
              bInterested = True
              Support.FileAdmin.SetFileDates(oFileNameSet.sTemplateFilename)
            Else
              bInterested = False
            End If
          End If
          Console.WriteLine("CheckFile2: Interested:" & bInterested & ",NoCSV:" & oFileNameSet.bNoCsv & ",AllowNoCSV:" & My.Settings.AllowNoCSVFile)
          If bInterested Then
            oDataFileItem = Nothing
            ' An existing item means this document was seen before, for example a template still
            ' waiting for its address file. ProcessExisting may clear bInterested so the loop
            ' moves on to the next file.
            oDataFileItem = Globals.JobsDataFile.FindLastItemByFileNameAndDateDesc(oFileInfo)
            If Not oDataFileItem Is Nothing Then
              bNew = False
              ProcessExisting(oDataFileItem, oFileInfo, oFileNameSet, bInterested)
            Else
              bNew = True
              ' oDataFileItem is Nothing here, and it is passed ByRef so ProcessNew replaces the
              ' field with the new item.
              ProcessNew(oDataFileItem, oFileInfo, oFileNameSet)
            End If
          End If
          If bInterested Then
            ' Cleared before raising so the Finally leaves watching off. Exit Sub stops after the
            ' first hand-off, leaving later files for a later scan.
            bResetWatchFolder = False
            RaiseEvent ProcessFile(oDataFileItem.Key, oFileInfo.FullName, bNew)
            Exit Sub
          End If

        Next oFileInfo

      Finally
        ' Reset watch folder.
        If bResetWatchFolder Then Enabled = True
      End Try
    Finally
      If bExtendedDebug Then Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.CheckFile", "Coming out of CheckFile")
      Monitor.Exit(CheckFileLock)
      If bExtendedDebug Then Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.CheckFile", "Come out of CheckFile")
    End Try

  End Sub
  ''' <summary>
  ''' Brings a stored item up to date with what is now in the folder. Blank stored paths are filled
  ''' from the current file set, and non-blank ones are kept. bInterested is ByRef so CheckFile sees
  ''' the result.
  ''' </summary>
  Private Sub ProcessExisting(ByRef oDataFileItem As DataFile.Item, ByVal oFileInfo As FileInfo, ByVal oFileNameSet As FileNameSet, ByRef bInterested As Boolean)

    If bExtendedDebug Then Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.ProcessExisting", "Processing existing data file item.")
    Console.WriteLine("ProcessExisting")

    If oDataFileItem.SourceTemplateFilename = "" Then
      ' coded this way because I may want to actually change the filename programatically
      oDataFileItem.SourceTemplateFilename = oFileInfo.FullName
    End If
    If oDataFileItem.WaitFilename = "" Then oDataFileItem.WaitFilename = oFileNameSet.sWaitFilename
    If oDataFileItem.SourceCsvFilename = "" Then oDataFileItem.SourceCsvFilename = oFileNameSet.sCSVFilename

    ' Worked case: the item is stored with NoCsvFile True and Status Waiting, and the folder still
    ' holds only the template (bNoCsv True). The .wait file is rewritten if it has vanished, and
    ' the document is skipped. If an address file has since appeared, bNoCsv is False, so the Else
    ' runs and NoCsvFile is cleared because bFullSet is True.
    If oDataFileItem.NoCsvFile AndAlso (oDataFileItem.Status = DataFile.Item.StatusEnum.Waiting) AndAlso oFileNameSet.bNoCsv Then
      ' If user has since dragged a CSV file into the watch folder, so this item is not "NoCSVFile" then don't bother.
      ' Otherwise, if the file needs to wait and we've only found the template file again,
      ' then don't bother processing it, and just make sure a .wait file is still there.
      If Not File.Exists(oDataFileItem.WaitFilename) Then DataFile.WriteWaitFile(oDataFileItem)
      bInterested = False
      If bExtendedDebug Then Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.CheckFile", "This file is not yet ready for processing.")
    Else
      ' The CSV file has arrived - de-activate this item so it can be processed.
      If oFileNameSet.bFullSet Then
        oDataFileItem.NoCsvFile = False
      End If
    End If
    ' Stream fields are refreshed on every path, including the skipped one.
    oDataFileItem.StreamFilename = oFileNameSet.sStreamFilename
    oDataFileItem.IsStream = oFileNameSet.bStream


  End Sub
  ''' <summary>
  ''' Builds a new item from the file set with Status Profiler and adds it while holding the jobs
  ''' data file lock. The Unlock in Finally runs even if Add throws.
  ''' </summary>
  Private Sub ProcessNew(ByRef oDataFileItem As DataFile.Item, ByVal oFileInfo As FileInfo, ByVal oFileNameSet As FileNameSet)

    ' Create a default dataitem here - most of the info will come in the OnProcessFile Event / SaveFiles below
    ' Don't set storeOnWrite=false unless you want to add a Unlock("DirWatcher.CheckFile") call below.
    Globals.JobsDataFile.Lock("DirWatcher.ProcessNew")
    Try
      If bExtendedDebug Then Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.ProcessNew", "Processing new data file item.")

      Console.WriteLine("ProcessNew")

      oDataFileItem = New DataFile.Item
      oDataFileItem.SourceTemplateFilename = oFileInfo.FullName
      oDataFileItem.DocumentName = oFileInfo.Name
      oDataFileItem.SourceCsvFilename = oFileNameSet.sCSVFilename
      oDataFileItem.WaitFilename = oFileNameSet.sWaitFilename
      oDataFileItem.NoCsvFile = oFileNameSet.bNoCsv
      oDataFileItem.StreamFilename = oFileNameSet.sStreamFilename
      oDataFileItem.IsStream = oFileNameSet.bStream
      oDataFileItem.Status = DataFile.Item.StatusEnum.Profiler
      Globals.JobsDataFile.Add(oDataFileItem)
      If bExtendedDebug Then Globals.LogFile.WriteCsv(String.Empty, "DirWatcher.CheckFile", "SourceTemplateFilename=" & oDataFileItem.SourceTemplateFilename)

    Finally
      Globals.JobsDataFile.Unlock("DirWatcher.ProcessNew")
    End Try
  End Sub
  ''' <summary>
  ''' Lists the watch folder's document files with keys that make SortedList order them by creation
  ''' time, then by name.
  ''' </summary>
  Private Function GetFileList() As SortedList

    Dim oDI As New DirectoryInfo(sWatchFolder)
    Dim oFIA As FileInfo() = oDI.GetFiles("*.*")
    If oFIA Is Nothing OrElse oFIA.Length = 0 Then Return Nothing

    Dim oFileList As New SortedList()
    Dim sFilename As String = ""
    For Each oFI As FileInfo In oFIA

      ' Check the file type - may want to filter out other file types
      ' Can only filter out CSV here otherwise waiting files don't get processed.
      Select Case LCase(Path.GetExtension(oFI.FullName))
        ' .wait marker files are never queued.
        Case ".wait"
          Continue For
      End Select

      ' Should I filter out hidden and/or temp files?
      If (My.Settings.IgnoreHiddenFiles AndAlso ((oFI.Attributes And FileAttributes.Hidden) <> 0)) Or
         (My.Settings.IgnoreTempFiles AndAlso ((oFI.Attributes And FileAttributes.Temporary) <> 0)) Then
        ' A hidden file is skipped only when IgnoreHiddenFiles is on, and a temporary one only
        ' when IgnoreTempFiles is on.
        Continue For
      End If

      ' Add it to the list / stack
      If LCase(My.Settings.SupportedAddressFileTypes).Contains(LCase(Path.GetExtension(oFI.FullName))) Then
        'Do Nothing
      ElseIf LCase(My.Settings.SupportedDocFileTypes).Contains(LCase(Path.GetExtension(oFI.FullName))) Then
        ' The extension tests are substring searches on the settings text, and address types are
        ' tested first. A file with no extension matches the address list, because every string
        ' contains the empty string, so it is skipped. A ".doc" file would match a document list
        ' that contains ".docx".
        sFilename = String.Format("{0}{1}", oFI.CreationTime.ToString("yyyyMMddHHmmss"), Path.GetFileName(oFI.FullName))
        ' The key is the 14-digit creation stamp followed by the file name, so an older file sorts
        ' first and files created in the same second sort by name. Names are unique in one folder,
        ' so Add never sees a duplicate key.
        oFileList.Add(sFilename, oFI)
      End If

    Next oFI

    ' May be empty, but never Nothing once the folder holds any file.
    Return oFileList

  End Function
  ''' <summary>
  ''' Moves a finished item's files from the watch folder to their destination paths. The .wait file
  ''' is deleted first. A .stream file, if present, then marks the item as a stream in the saved
  ''' jobs data file and is deleted, with any error in that step ignored.
  ''' </summary>
  Public Shared Sub MoveFiles(ByRef oItem As DataFile.Item)

    Support.FileAdmin.DeleteFileNoError(oItem.WaitFilename)

    Try
      If oItem.StreamFilename <> "" Then
        Dim sStreamFilename As String = oItem.StreamFilename
        If File.Exists(sStreamFilename) Then
          Globals.JobsDataFile.Lock("DirWatcher.MoveFiles")
          Try
            oItem.IsStream = True
            Globals.JobsDataFile.Write()
          Finally
            Globals.JobsDataFile.Unlock("DirWatcher.MoveFiles")
          End Try
          If File.Exists(sStreamFilename) Then File.Delete(sStreamFilename)
        End If
      End If
    Catch ex As Exception
    End Try

    ' When a processed copy exists, the names are rotated: the original template moves to its Orig
    ' name and the processed copy takes the template name. The processed version therefore goes to
    ' DestTemplateFilename and the original to DestTemplateFilenameOrig.
    If File.Exists(oItem.SourceTemplateFilenameProc) Then
      FileIO.MoveFile(oItem.SourceTemplateFilename, oItem.SourceTemplateFilenameOrig, 5, 3000)
      FileIO.MoveFile(oItem.SourceTemplateFilenameProc, oItem.SourceTemplateFilename, 5, 3000)
    End If

    FileIO.MoveFile(oItem.SourceTemplateFilename, oItem.DestTemplateFilename, 5, 3000)

    If File.Exists(oItem.SourceTemplateFilenameOrig) Then FileIO.MoveFile(oItem.SourceTemplateFilenameOrig, oItem.DestTemplateFilenameOrig, 5, 3000)

    ' With NoCsvFile set, DestCSVFilename is written from CreatedCSVFilename through Addresses,
    ' and the created file is then deleted. Otherwise the source address file is moved.
    If oItem.NoCsvFile Then
      ' Here, CreatedCSVFilename is only populated the first time a file is merged (because it is then re-read in, then rewritten in the data file)
      ' Therefore the WriteFile (rewrite the file) needs to be done here before moving the files - so it is ready to be moved.
      Dim oAddresses As New Addresses(oItem.CreatedCSVFilename, False, True)
      oAddresses.WriteFile(oItem.DestCSVFilename, True, True)
      Support.FileAdmin.DeleteFileNoError(oItem.CreatedCSVFilename)
    Else
      FileIO.MoveFile(oItem.SourceCsvFilename, oItem.DestCSVFilename, 5, 3000)
    End If

  End Sub
  ''' <summary>
  ''' Moves every file linked to the item into Support.CancelledDirectory under a GUID-suffixed
  ''' name, so two cancelled jobs with the same document name do not collide. It then removes the
  ''' proof output.
  ''' </summary>
  Public Shared Sub CancelFiles(ByRef oItem As DataFile.Item, bUpdateItem As Boolean)

    Dim sDestTemplateFilename As String = GetCancelledFilename(oItem, oItem.SourceTemplateFilename)
    Dim sDestCSVFilename As String = GetCancelledFilename(oItem, oItem.CreatedCSVFilename)
    Dim sDestSourceCSVFilename As String = GetCancelledFilename(oItem, oItem.SourceCsvFilename)
    Dim sDestWaitFilename As String = GetCancelledFilename(oItem, oItem.WaitFilename)
    Dim sDestSettingsFilename As String = GetCancelledFilename(oItem, oItem.SettingsFilename)
    Dim sDestTemplateFilenameProc As String = GetCancelledFilename(oItem, oItem.SourceTemplateFilenameProc)
    Dim sDestTemplateFilenameOrig As String = GetCancelledFilename(oItem, oItem.SourceTemplateFilenameOrig)
    Dim sDestStreamFilename As String = GetCancelledFilename(oItem, oItem.StreamFilename)

    ' Source - dest
    Support.FileAdmin.MoveFileNoError(oItem.SourceTemplateFilename, sDestTemplateFilename)
    Support.FileAdmin.MoveFileNoError(oItem.CreatedCSVFilename, sDestCSVFilename)
    Support.FileAdmin.MoveFileNoError(oItem.SourceCsvFilename, sDestSourceCSVFilename)
    Support.FileAdmin.MoveFileNoError(oItem.WaitFilename, sDestWaitFilename)
    Support.FileAdmin.MoveFileNoError(oItem.SettingsFilename, sDestSettingsFilename)
    Support.FileAdmin.MoveFileNoError(oItem.SourceTemplateFilenameOrig, sDestTemplateFilenameOrig)
    Support.FileAdmin.MoveFileNoError(oItem.SourceTemplateFilenameProc, sDestTemplateFilenameProc)
    Support.FileAdmin.MoveFileNoError(oItem.StreamFilename, sDestStreamFilename)

    ' And delete any proof files
    If oItem.ProofFilename <> "" AndAlso File.Exists(oItem.ProofFilename) Then
      ' A proof path ending in PDF (in any case, after trimming) is deleted as a single file. Any
      ' other proof path is handed to ProofItems, which removes all its data.
      If oItem.ProofFilename.Trim.ToUpper.EndsWith("PDF") Then
        FileIO.DeleteFile(oItem.ProofFilename, 3, 3000)
      Else
        Dim oPD As New ProofItems(oItem.ProofFilename)
        oPD.DeleteAllProofData()
      End If
    End If

    ' Only four fields are rewritten. DestCSVFilename gets the cancelled name of
    ' CreatedCSVFilename, not of SourceCsvFilename.
    If bUpdateItem Then
      oItem.DestTemplateFilename = sDestTemplateFilename
      oItem.DestCSVFilename = sDestCSVFilename
      oItem.WaitFilename = sDestWaitFilename
      oItem.SettingsFilename = sDestSettingsFilename
    End If


  End Sub
  ''' <summary>
  ''' Same proof removal as the end of CancelFiles, without moving any other file.
  ''' </summary>
  Public Shared Sub DeleteProofFiles(ByRef oItem As DataFile.Item)
    ' And delete any proof files
    If oItem.ProofFilename <> "" AndAlso File.Exists(oItem.ProofFilename) Then
      If oItem.ProofFilename.Trim.ToUpper.EndsWith("PDF") Then
        FileIO.DeleteFile(oItem.ProofFilename, 3, 3000)
      Else
        Dim oPD As New ProofItems(oItem.ProofFilename)
        oPD.DeleteAllProofData()
      End If
    End If
  End Sub

  ''' <summary>
  ''' Inserts a hyphen and the GUID before the extension and places the result in the cancelled
  ''' directory. For example, Letter.docx for an item whose ItemGUID prints as G becomes
  ''' Letter-G.docx there.
  ''' </summary>
  Private Shared Function GetCancelledFilename(oItem As DataFile.Item, sFilename As String) As String
    Return Support.FileAdmin.CombinePath(Path.GetFileNameWithoutExtension(sFilename) & "-" & oItem.ItemGUID.ToString & Path.GetExtension(sFilename), Support.CancelledDirectory)
  End Function

  ''' <summary>
  ''' Derives the sibling file names a document depends on and records which of them are usable
  ''' right now. Constructing it checks the disk immediately.
  ''' </summary>
  Public Class FileNameSet
    ' Return the filenames for a specific file

#Region " Class Level Variables "

    Public sCSVFilename As String = ""
    Public sINIFilename As String = ""
    Public sTemplateFilename As String = ""
    Public sWaitFilename As String = ""
    Public sStreamFilename As String = ""
    Public bFullSet As Boolean = False
    Public bNoCsv As Boolean = False
    Public bStream As Boolean = False

#End Region

    Public Sub New(ByVal sFilename As String)
      Dim s As String
      Clear()

      ' For example, folder\Letter.docx gives folder\Letter.csv, .ini, .wait and .stream, with the
      ' template being the document itself.
      s = Path.Combine(Path.GetDirectoryName(sFilename), Path.GetFileNameWithoutExtension(sFilename))
      sCSVFilename = s & ".csv"
      sINIFilename = s & ".ini"
      sTemplateFilename = Path.Combine(Path.GetDirectoryName(sFilename), Path.GetFileName(sFilename))
      sWaitFilename = s & ".wait"
      sStreamFilename = s & ".stream"
      CheckFileStatus()

    End Sub
    Public Sub New(ByVal oFileInfo As FileInfo)
      Me.New(oFileInfo.FullName)
    End Sub

    Public Sub Clear()

      sCSVFilename = ""
      sTemplateFilename = ""
      sWaitFilename = ""
      sStreamFilename = ""
      bFullSet = False
      bNoCsv = False
      bStream = False

    End Sub
    ''' <summary>
    ''' Starts from the current sCSVFilename, which an earlier call may already have replaced with
    ''' another address extension.
    ''' </summary>
    Public Sub CheckFileStatus()

      Dim bTemplateFileExists As Boolean
      Dim bAddressFileExists As Boolean

      ' A template counts only if it exists and CanWriteToFile reports it writable.
      bTemplateFileExists = (File.Exists(sTemplateFilename) AndAlso Support.FileAdmin.CanWriteToFile(sTemplateFilename))
      bStream = File.Exists(sStreamFilename)

      bAddressFileExists = False
      Dim sFile As String = ""
      Dim sExt As String

      ' Extensions from SupportedAddressFileTypes are appended exactly as written, so entries need
      ' their leading dot and no spaces. The first candidate that exists, is non-empty and is
      ' writable wins and replaces sCSVFilename.
      For Each sExt In My.Settings.SupportedAddressFileTypes.Split(","c)
        sFile = Path.Combine(Path.GetDirectoryName(sCSVFilename), Path.GetFileNameWithoutExtension(sCSVFilename)) & sExt
        If File.Exists(sFile) AndAlso Support.FileAdmin.GetFileLength(sFile) > 0 AndAlso Support.FileAdmin.CanWriteToFile(sFile) Then
          bAddressFileExists = True
          sCSVFilename = sFile
          Exit For
        End If
      Next sExt

      ' If both address and template are present, bFullSet is True. If only the template is
      ' present, bNoCsv is True. If the template is missing or unwritable, both stay False
      ' whatever the address file.
      bFullSet = If(Not bAddressFileExists, False, bTemplateFileExists)
      bNoCsv = If(bAddressFileExists, False, bTemplateFileExists)

      Console.WriteLine("CheckFileStatus: bNoCSV:" & bNoCsv & ",AddressExists:" & bAddressFileExists & ",TemplateExists:" & bTemplateFileExists)

    End Sub

  End Class

  ''' <summary>
  ''' Returns the file name of sFilename placed in sDir, or an empty string when either argument is
  ''' empty.
  ''' </summary>
  Private Shared Function GetPath(ByVal sFilename As String, ByVal sDir As String) As String
    If sFilename = "" Then
      Return ""
    ElseIf sDir = "" Then
      Return ""
    Else
      Return Support.FileAdmin.CombinePath(Path.GetFileName(sFilename), sDir)
    End If
  End Function
  ''' <summary>
  ''' Relocates an item's delivered files from sSourceDir to sDestDir. It takes only the file name
  ''' of each stored path, so the stored folder is ignored and the files are expected in sSourceDir.
  ''' </summary>
  Public Shared Sub MoveFiles(ByVal oItem As DataFile.Item, ByVal bUpdateItem As Boolean, ByVal sSourceDir As String, ByVal sDestDir As String)

    Dim sSourceTemplateFilename As String = GetPath(Path.GetFileName(oItem.DestTemplateFilename), sSourceDir)
    Dim sSourceCSVFilename As String = GetPath(Path.GetFileName(oItem.DestCSVFilename), sSourceDir)
    ' The .vsc name is built from DestCSVFilename's base name. That name is never empty, so
    ' GetPath returns a path for it even when the item has no CSV name.
    Dim sSourceVSCFilename As String = GetPath(Path.GetFileNameWithoutExtension(oItem.DestCSVFilename) & ".vsc", sSourceDir)
    Dim sSourceWaitFilename As String = GetPath(Path.GetFileName(oItem.WaitFilename), sSourceDir)
    Dim sSourceSettingsFilename As String = GetPath(Path.GetFileName(oItem.SettingsFilename), sSourceDir)
    Dim sSourceProfileSettingsFilename As String = GetPath(Path.GetFileName(oItem.ProfileSettingsFilename), sSourceDir)
    Dim sSourceTemplateFilenameOrig As String = GetPath(Path.GetFileName(oItem.DestTemplateFilenameOrig), sSourceDir)

    Dim sDestTemplateFilename As String = GetPath(Path.GetFileName(oItem.DestTemplateFilename), sDestDir)
    Dim sDestCSVFilename As String = GetPath(Path.GetFileName(oItem.DestCSVFilename), sDestDir)
    Dim sDestVSCFilename As String = GetPath(Path.GetFileNameWithoutExtension(oItem.DestCSVFilename) & ".vsc", sDestDir)
    Dim sDestWaitFilename As String = GetPath(Path.GetFileName(oItem.WaitFilename), sDestDir)
    Dim sDestSettingsFilename As String = GetPath(Path.GetFileName(oItem.SettingsFilename), sDestDir)
    Dim sDestProfileSettingsFilename As String = GetPath(Path.GetFileName(oItem.ProfileSettingsFilename), sDestDir)
    Dim sDestTemplateFilenameOrig As String = GetPath(Path.GetFileName(oItem.DestTemplateFilenameOrig), sDestDir)

    ' Source - dest
    Support.FileAdmin.MoveFileNoError(sSourceTemplateFilename, sDestTemplateFilename)
    Support.FileAdmin.MoveFileNoError(sSourceCSVFilename, sDestCSVFilename)
    Support.FileAdmin.MoveFileNoError(sSourceVSCFilename, sDestVSCFilename)
    Support.FileAdmin.MoveFileNoError(sSourceWaitFilename, sDestWaitFilename)
    Support.FileAdmin.MoveFileNoError(sSourceSettingsFilename, sDestSettingsFilename)
    Support.FileAdmin.MoveFileNoError(sSourceProfileSettingsFilename, sDestProfileSettingsFilename)
    Support.FileAdmin.MoveFileNoError(sSourceTemplateFilenameOrig, sDestTemplateFilenameOrig)

    ' Five fields are rewritten. DestTemplateFilenameOrig keeps its old path even though that file
    ' was moved.
    If bUpdateItem Then
      oItem.DestTemplateFilename = sDestTemplateFilename
      oItem.DestCSVFilename = sDestCSVFilename
      oItem.WaitFilename = sDestWaitFilename
      oItem.SettingsFilename = sDestSettingsFilename
      oItem.ProfileSettingsFilename = sDestProfileSettingsFilename
    End If

  End Sub

  ''' <summary>
  ''' Values passed with FileActivity. Changed and Created are raised by the matching watcher
  ''' handlers.
  ''' </summary>
  Public Enum EventType As Integer
    Undefined = 0
    Changed = 1
    Created = 2
  End Enum

End Class
