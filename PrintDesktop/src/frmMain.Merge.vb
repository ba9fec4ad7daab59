Imports DrariRia

''' <summary>
''' Merge mode: while it is on, the watcher looks at the merged watch folder and the prints wait in
''' the watch folder, where MergeTimer finds them and opens the merge tool (frmSimpleMerge).
''' </summary>
Partial Public Class FrmMain

    ''' <summary>
    ''' The prints listed when the user last closed the merge tool without merging: it opens again
    ''' by itself only when another print arrives.
    ''' </summary>
    Private MergeFilesDismissed As New List(Of String)

    ''' <summary>
    ''' Runs as the window loads, after the watcher has started: merge mode as the settings keep it.
    ''' </summary>
    Private Sub InitMergeMode()
        ' Every few seconds the watch folder is looked at for prints waiting to be merged.
        MergeTimer = New Timers.Timer(5000) With {.AutoReset = True}
        UpdatingMergeMode = True
        chkEnableMergeMode.Checked = DrariRia.Globals.GlobalUserSettings.EnableMergeMode
        UpdatingMergeMode = False
        ApplyMergeMode()
    End Sub

    Private Sub FrmMain_DisposedMergeMode(sender As Object, e As EventArgs) Handles MyBase.Disposed
        MergeTimer?.Dispose()
    End Sub

    Private Sub chkEnableMergeMode_Click(sender As Object, e As EventArgs) Handles chkEnableMergeMode.Click
        If UpdatingMergeMode Then Exit Sub
        UpdatingMergeMode = True
        Try
            chkEnableMergeMode.Checked = Not chkEnableMergeMode.Checked
            With DrariRia.Globals.GlobalUserSettings
                .EnableMergeMode = chkEnableMergeMode.Checked
                .Save()
            End With
            ApplyMergeMode()
        Finally
            UpdatingMergeMode = False
        End Try
    End Sub

    ''' <summary>
    ''' Points the watcher at the folder of the mode, shows the merge option with it, and starts or
    ''' stops MergeTimer. Leaving merge mode closes the merge tool: the watcher takes the prints.
    ''' </summary>
    Private Sub ApplyMergeMode()
        Dim bEnabled As Boolean = DrariRia.Globals.GlobalUserSettings.EnableMergeMode
        Watcher.SetWatcherFolder(bEnabled)
        chkMergeFileDoNotPrintOnBackOfPreviousDocument.Visible = bEnabled
        MergeSeparatorLine.Visible = bEnabled
        MergeFilesDismissed.Clear()
        If bEnabled Then
            MergeTimer.Start()
        Else
            MergeTimer.Stop()
            If UsingMergeTool Then SimpleMergeForm.Close()
        End If
    End Sub

    Private Sub MergeTimer_Elapsed(sender As Object, e As Timers.ElapsedEventArgs) Handles MergeTimer.Elapsed
        ' Elapsed runs on a pool thread; the merge tool is opened on the UI thread.
        If Me.IsHandleCreated Then Me.BeginInvoke(New MethodInvoker(AddressOf CheckMergeFolder))
    End Sub

    ''' <summary>
    ''' Opens the merge tool when prints wait (and the wizard is not open), or brings new prints
    ''' into the open one.
    ''' </summary>
    Friend Sub CheckMergeFolder()
        If Not DrariRia.Globals.GlobalUserSettings.EnableMergeMode OrElse UsingProfiler Then Exit Sub
        If UsingMergeTool Then
            SimpleMergeForm.RefreshFileList()
            Exit Sub
        End If
        Dim sWaiting As List(Of String) = frmSimpleMerge.GetWaitingPrints()
        If sWaiting.All(Function(s) MergeFilesDismissed.Contains(s)) Then Exit Sub

        UsingMergeTool = True
        SimpleMergeForm = New frmSimpleMerge
        AddHandler SimpleMergeForm.FormClosed, AddressOf SimpleMergeForm_FormClosed
        SimpleMergeForm.Show()
    End Sub

    Private Sub SimpleMergeForm_FormClosed(sender As Object, e As FormClosedEventArgs)
        If SimpleMergeForm.DialogResult <> DialogResult.OK Then MergeFilesDismissed = SimpleMergeForm.ListedFiles
        SimpleMergeForm = Nothing
        UsingMergeTool = False
    End Sub

End Class
