Imports System.ComponentModel
Imports System.IO
Imports DrariRia

''' <summary>
''' The merge tool of merge mode. While merge mode is on the watcher looks at the merged watch
''' folder, so the prints PDPost drops into the watch folder wait here instead of opening the
''' wizard. The user ticks, orders and removes them; Merge joins the ticked ones, in the listed
''' order, into one PDF named through frmEnterMergeName, which goes into the merged watch folder
''' where the watcher opens the wizard on it.
''' </summary>
Public Class frmSimpleMerge

    Private ReadOnly oFiles As New BindingList(Of clsFileInfo)

#Region "Files"

    ''' <summary>
    ''' The prints waiting in the watch folder, oldest first.
    ''' </summary>
    Public Shared Function GetWaitingPrints() As List(Of String)
        Return New DirectoryInfo(Support.WatchDirectory).GetFiles("*.pdf").OrderBy(Function(f) f.CreationTimeUtc).ThenBy(Function(f) f.Name).Select(Function(f) f.FullName).ToList()
    End Function

    ''' <summary>
    ''' The full names of the listed prints, in the listed order.
    ''' </summary>
    Public ReadOnly Property ListedFiles As List(Of String)
        Get
            Return oFiles.Select(Function(f) f.FullName).ToList()
        End Get
    End Property

    ''' <summary>
    ''' Adds the prints that have arrived since, ticked, after the listed ones, and drops the ones
    ''' that are gone. The order the user set is kept.
    ''' </summary>
    Public Sub RefreshFileList()
        Dim sWaiting As List(Of String) = GetWaitingPrints()
        For Each oGone As clsFileInfo In oFiles.Where(Function(f) Not sWaiting.Contains(f.FullName)).ToList()
            oFiles.Remove(oGone)
        Next
        For Each sFile As String In sWaiting.Except(ListedFiles)
            Try
                oFiles.Add(New clsFileInfo(sFile) With {.Selected = True})
            Catch ex As Exception
                ' A print still being written, or no PDF: the next refresh tries again.
                Globals.LogFile.WriteCsv(String.Empty, "frmSimpleMerge.RefreshFileList", $"Unable to read '{sFile}': {ex.Message}")
            End Try
        Next
    End Sub

#End Region

#Region "Form"

    Private Sub frmSimpleMerge_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With Globals.GlobalUserSettings
            Me.Bounds = .EnsureVisible(New Rectangle(.MergeWindowLocation, .MergeWindowSize))
        End With
        Config.ApplyStyle(Me, True)
        Globals.ApplyFont(Me, 0, True)
        dgFiles.DataSource = oFiles
        RefreshFileList()
    End Sub

    Private Sub frmSimpleMerge_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Me.WindowState <> FormWindowState.Normal Then Exit Sub
        With Globals.GlobalUserSettings
            .MergeWindowSize = Me.Size
            .MergeWindowLocation = Me.Location
            .Save()
        End With
    End Sub

    ''' <summary>
    ''' clsFileInfo keeps the dates in UTC; the list shows local time.
    ''' </summary>
    Private Sub dgFiles_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgFiles.CellFormatting
        If e.ColumnIndex = colPrinted.Index AndAlso TypeOf e.Value Is Date Then
            e.Value = CDate(e.Value).ToLocalTime.ToString("dd/MM/yyyy HH:mm")
            e.FormattingApplied = True
        End If
    End Sub

    ''' <summary>
    ''' A tick counts at once, not only when the cell is left.
    ''' </summary>
    Private Sub dgFiles_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgFiles.CurrentCellDirtyStateChanged
        If dgFiles.IsCurrentCellDirty Then dgFiles.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#Region "Order and remove"

    Private Sub btnMoveUp_Click(sender As Object, e As EventArgs) Handles btnMoveUp.Click
        MoveCurrent(-1)
    End Sub

    Private Sub btnMoveDown_Click(sender As Object, e As EventArgs) Handles btnMoveDown.Click
        MoveCurrent(1)
    End Sub

    Private Sub MoveCurrent(iStep As Integer)
        If dgFiles.CurrentRow Is Nothing Then Exit Sub
        Dim iFrom As Integer = dgFiles.CurrentRow.Index
        Dim iTo As Integer = iFrom + iStep
        If iTo < 0 OrElse iTo >= oFiles.Count Then Exit Sub
        Dim oItem As clsFileInfo = oFiles(iFrom)
        oFiles.RemoveAt(iFrom)
        oFiles.Insert(iTo, oItem)
        dgFiles.CurrentCell = dgFiles.Rows(iTo).Cells(colDocument.Index)
    End Sub

    ''' <summary>
    ''' Deletes the print of the current row, after asking.
    ''' </summary>
    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        If dgFiles.CurrentRow Is Nothing Then Exit Sub
        Dim oItem As clsFileInfo = oFiles(dgFiles.CurrentRow.Index)
        If Globals.ShowPrompt("OK", "Cancel", $"Remove the printed document '{oItem.ShortName}'? It will be deleted.", "Remove document", IconType.itQuestion) <> DialogResult.OK Then Exit Sub
        DrariRia.FileIO.DeleteFileWithoutException(oItem.FullName)
        oFiles.Remove(oItem)
    End Sub

#End Region

#Region "Merge"

    Private Sub btnMerge_Click(sender As Object, e As EventArgs) Handles btnMerge.Click
        Dim oSelected As List(Of clsFileInfo) = oFiles.Where(Function(f) f.Selected).ToList()
        If oSelected.Count = 0 Then
            Globals.ShowPrompt("OK", "", "Tick the documents to merge.", "Merge documents", IconType.Warning)
            Exit Sub
        End If

        Dim sMergedName As String
        Using oNameForm As New frmEnterMergeName
            If oNameForm.ShowDialog("", oSelected(0).ShortName) <> DialogResult.OK Then Exit Sub
            sMergedName = oNameForm.Filename & ".pdf"
        End Using

        Try
            MergeFiles(oSelected, sMergedName, Globals.GlobalUserSettings.MergeFileDoNotPrintOnBackOfPreviousDocument)
            ' Written in the temp folder first, so the watcher never sees half a file.
            DrariRia.FileIO.MoveFile(sMergedName, Path.Combine(Support.MergedWatchDirectory, Path.GetFileName(sMergedName)), 5, 1000)
        Catch ex As Exception
            Globals.LogFile.WriteCsv(String.Empty, "frmSimpleMerge.btnMerge_Click", ex.ToString)
            Globals.ShowPrompt("OK", "", "The documents could not be merged: " & ex.Message, "Merge documents", IconType.IconTypeError)
            Exit Sub
        End Try

        For Each oItem As clsFileInfo In oSelected
            DrariRia.FileIO.DeleteFileWithoutException(oItem.FullName)
            oFiles.Remove(oItem)
        Next
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Joins the files, in their order, into sTarget. With bDoNotPrintOnBack a document that ends
    ''' on the front of a sheet gets a blank page after it, so that the next one starts on a new
    ''' sheet when printed on both sides.
    ''' </summary>
    Private Shared Sub MergeFiles(oSelected As List(Of clsFileInfo), sTarget As String, bDoNotPrintOnBack As Boolean)
        Using oMerged As New WebSupergoo.ABCpdf12.Doc
            For Each oItem As clsFileInfo In oSelected
                If bDoNotPrintOnBack AndAlso oMerged.PageCount Mod 2 = 1 Then oMerged.AddPage()
                Using oDoc As New WebSupergoo.ABCpdf12.Doc
                    oDoc.Read(oItem.FullName)
                    oMerged.Append(oDoc)
                End Using
            Next
            oMerged.Save(sTarget)
        End Using
    End Sub

#End Region

End Class
