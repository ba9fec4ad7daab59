Imports System.ComponentModel
Imports System.IO
Imports DrariRia

''' <summary>
''' Printed files coming in: the watch folder that PDPost fills, and PDF files dropped on the
''' window. Each one opens the new-mailing wizard (frmNewProfiler) on its data-file item.
''' </summary>
Partial Public Class FrmMain

    'The data-file item the wizard is open on
    Private sProfilerDataFileItemKey As String

    ''' <summary>
    ''' Creates the watcher on the watch folder and starts it; it is the one Globals.DirWatcher
    ''' switches between the watch folders.
    ''' </summary>
    Private Sub StartWatcher()
        Me.AllowDrop = True
        Watcher = New DirWatcher(Support.WatchDirectory)
        DrariRia.Globals.DirWatcher = Watcher
        Watcher.StartWatch()
        Watcher.Enabled = True
    End Sub

    ''' <summary>
    ''' Raised on the watcher's thread, which holds its lock and leaves watching off until the
    ''' wizard is done: the wizard is opened on the UI thread.
    ''' </summary>
    Private Sub Watcher_ProcessFile(sDataFileItemKey As String, sFilename As String, bNew As Boolean) Handles Watcher.ProcessFile
        If Me.IsDisposed OrElse Not Me.IsHandleCreated Then Exit Sub
        Me.BeginInvoke(New Action(Of String, String)(AddressOf OpenProfiler), sDataFileItemKey, sFilename)
    End Sub

    Private Sub OpenProfiler(sDataFileItemKey As String, sFilename As String)
        If Me.IsDisposed Then Exit Sub
        UsingProfiler = True
        sProfilerDataFileItemKey = sDataFileItemKey
        ProfilerForm = New frmNewProfiler(sDataFileItemKey, sFilename, apiCache)
        AddHandler ProfilerForm.Finished, AddressOf ProfilerForm_Finished
        AddHandler ProfilerForm.Cancel, AddressOf ProfilerForm_Cancel
        ProfilerForm.Show()
        ProfilerForm.Activate()
    End Sub

    Private Sub ProfilerForm_Finished(sender As Object, e As EventArgs)
        EndProfiler()
    End Sub

    ''' <summary>
    ''' A wizard closed without finishing gives the mailing up: its files go to the cancelled folder,
    ''' so that the watcher does not take them again.
    ''' </summary>
    Private Sub ProfilerForm_Cancel(sender As Object, e As CancelEventArgs)
        Dim oItem As DataFile.Item = DrariRia.Globals.JobsDataFile.FindItemByKey(sProfilerDataFileItemKey)
        If oItem IsNot Nothing Then
            DirWatcher.CancelFiles(oItem, True)
            oItem.Status = DataFile.Item.StatusEnum.Cancelled
            DrariRia.Globals.JobsDataFile.Write()
        End If
        EndProfiler()
    End Sub

    ''' <summary>
    ''' Watching goes on, and the list shows what the wizard did.
    ''' </summary>
    Private Sub EndProfiler()
        RemoveHandler ProfilerForm.Finished, AddressOf ProfilerForm_Finished
        RemoveHandler ProfilerForm.Cancel, AddressOf ProfilerForm_Cancel
        ProfilerForm = Nothing
        UsingProfiler = False
        sProfilerDataFileItemKey = Nothing
        If Me.IsDisposed Then Exit Sub
        Watcher.Enabled = True
        RefreshMailingList()
    End Sub

    Private Sub FrmMain_DragEnter(sender As Object, e As DragEventArgs) Handles MyBase.DragEnter
        e.Effect = If(e.Data.GetDataPresent(DataFormats.FileDrop), DragDropEffects.Copy, DragDropEffects.None)
    End Sub

    ''' <summary>
    ''' Dropped PDF files are copied into the watch folder, where the watcher takes them as it takes
    ''' printed ones; the files that cannot be taken are listed with the reason.
    ''' </summary>
    Private Sub FrmMain_DragDrop(sender As Object, e As DragEventArgs) Handles MyBase.DragDrop
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Then Exit Sub
        Dim oFailures As New List(Of KeyValuePair(Of String, String))
        For Each sFile As String In CType(e.Data.GetData(DataFormats.FileDrop), String())
            Dim sTarget As String = Path.Combine(Watcher.WatchFolder, Path.GetFileName(sFile))
            If Not String.Equals(Path.GetExtension(sFile), ".pdf", StringComparison.OrdinalIgnoreCase) Then
                oFailures.Add(New KeyValuePair(Of String, String)(sFile, "Only PDF files can be made into a mailing."))
            ElseIf File.Exists(sTarget) Then
                oFailures.Add(New KeyValuePair(Of String, String)(sFile, "A file of this name is already waiting to be made into a mailing."))
            Else
                Try
                    File.Copy(sFile, sTarget)
                Catch ex As Exception
                    oFailures.Add(New KeyValuePair(Of String, String)(sFile, ex.Message))
                End Try
            End If
        Next
        If oFailures.Count = 0 Then Exit Sub
        Using oFailureForm As New frmDragDropFailure
            oFailureForm.ShowDialog(oFailures)
        End Using
    End Sub

End Class
