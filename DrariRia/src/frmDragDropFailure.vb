' Shows a modal dialog that lists files which failed to copy, with one row per file giving its
' name and error text. The ShowDialog overload stores the failure pairs, binds them to the grid
' through a new DataTable, colours the OK button from settings and then opens the base dialog.
' Whenever the form or a column is resized, the second grid column is widened to fill the
' remaining space. Either clicking OK or pressing Enter on it closes the dialog with OK.
Imports System.IO

Public Class frmDragDropFailure

    Private fileCopyFailure As List(Of KeyValuePair(Of String, String))

    Private FilenameColumn As String = "Filename"
    Private ErrorDescriptionColumn As String = "ErrorDescription"

    Private table As DataTable

    Private Sub frmDragDropFailure_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        UpdateColumnWidths()
    End Sub

    Private Sub dgFailureList_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgFailureList.ColumnWidthChanged
        UpdateColumnWidths()
    End Sub

    Private Sub UpdateColumnWidths()
        ' The error column takes whatever width column 0 leaves, less 3 pixels. For example, a
        ' client width of 500 and a column 0 width of 150 give 347.
        dgFailureList.Columns(1).Width = (dgFailureList.ClientSize.Width - dgFailureList.Columns(0).Width) - 3
    End Sub

    Public Overloads Function ShowDialog(fileCopyFailure As List(Of KeyValuePair(Of String, String))) As DialogResult

        ' This must be set before LoadDataIntoDataGrid runs, because that method reads it.
        Me.fileCopyFailure = fileCopyFailure

        LoadDataIntoDataGrid()

        btnOK.BackColor = My.Settings.LoginButtonColour
        btnOK.BorderColor = My.Settings.LoginButtonColour
        btnOK.ForeColor = My.Settings.LoginButtonForeColour

        btnOK.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        btnOK.HighlightBorderColor = My.Settings.LoginButtonHoverColour
        btnOK.HighlightForeColor = My.Settings.LoginButtonForeColour

        ApplyFont(Me, 0, True)

        Return MyBase.ShowDialog()

    End Function

    Private Sub LoadDataIntoDataGrid()
        Dim datarow As DataRow

        table = New DataTable
        dgFailureList.EnableHeadersVisualStyles = False
        ' Making the header selection colour the same as the normal header colour means a selected
        ' header shows no highlight.
        dgFailureList.ColumnHeadersDefaultCellStyle.SelectionBackColor = dgFailureList.ColumnHeadersDefaultCellStyle.BackColor
        table.Columns.Add(FilenameColumn)
        table.Columns.Add(ErrorDescriptionColumn)

        For Each kvp In fileCopyFailure
            datarow = table.NewRow
            ' Only the file-name part of the key is shown, so "C:\a\b.txt" appears as "b.txt".
            datarow(FilenameColumn) = Path.GetFileName(kvp.Key)
            datarow(ErrorDescriptionColumn) = kvp.Value
            table.Rows.Add(datarow)
        Next

        ' The grid takes its columns from the table's column order, so Filename is column 0 and
        ' ErrorDescription is column 1, which is what UpdateColumnWidths relies on.
        dgFailureList.DataSource = table

        dgFailureList.PerformLayout()
        dgFailureList.Refresh()

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Setting DialogResult on a modal form closes it and returns this value from ShowDialog.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnOK_KeyDown(sender As Object, e As KeyEventArgs) Handles btnOK.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

End Class
