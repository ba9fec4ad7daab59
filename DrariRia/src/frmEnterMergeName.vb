' A modal dialog asks for a document name, strips invalid characters as the user types, and on
' confirmation turns the name into a full path inside the merged temp directory. Callers use the
' shadowed ShowDialog, which styles the buttons, sizes the form by the accumulated scale and seeds
' the text box before showing it. Filename follows the trimmed text while editing and becomes the
' full path only when ValidateFilename succeeds.
Imports DalbeRex
Imports DalbeRex.Globals

Public Class frmEnterMergeName

    Dim bFormSetup As Boolean = False
    Public Property Filename As String = ""

    ''' <summary>
    ''' Re-entrancy guard: if RemoveInvalidChars rewrites the text, TextChanged fires again, and the
    ''' nested call skips the cleanup.
    ''' </summary>
    Dim UpdatingTextField As Boolean = False

    ''' <summary>
    ''' The factor by which the form's font scaling has enlarged its contents. ShowDialog's fixed
    ''' sizes are design pixels and are scaled by it.
    ''' </summary>
    Dim oScale As New SizeF(1, 1)

    Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
        ' Factors multiply across calls, so 1.25 then 1.2 gives 1.5, and ShowDialog's 141 becomes
        ' CInt(211.5) = 212.
        oScale = New SizeF(oScale.Width * factor.Width, oScale.Height * factor.Height)
        MyBase.ScaleControl(factor, specified)
    End Sub

    Public Shadows Function ShowDialog(ByVal InfoText As String, ByVal DefaultFilename As String) As Windows.Forms.DialogResult
        Try


            bFormSetup = True
            btnOK.BackColor = My.Settings.LoginButtonColour
            btnOK.BorderColor = My.Settings.LoginButtonColour
            btnOK.ForeColor = My.Settings.LoginButtonForeColour
            btnOK.HighlightBackcolor = My.Settings.LoginButtonHoverColour
            btnOK.HighlightBorderColor = My.Settings.LoginButtonHoverColour
            btnOK.HighlightForeColor = My.Settings.LoginButtonForeColour

            btnCancel.BackColor = My.Settings.LoginButtonColour
            btnCancel.BorderColor = My.Settings.LoginButtonColour
            btnCancel.ForeColor = My.Settings.LoginButtonForeColour
            btnCancel.HighlightBackcolor = My.Settings.LoginButtonHoverColour
            btnCancel.HighlightBorderColor = My.Settings.LoginButtonHoverColour
            btnCancel.HighlightForeColor = My.Settings.LoginButtonForeColour

            ApplyFont(Me, 0, True)

            ' When IsSelveTor() is true, the form is 20 design pixels taller.
            If IsSelveTor() Then
                Me.Size = New Size(CInt(470 * oScale.Width), CInt(161 * oScale.Height))
            Else
                Me.Size = New Size(CInt(470 * oScale.Width), CInt(141 * oScale.Height))
            End If

            ' A blank or whitespace InfoText keeps the label's existing text.
            If InfoText.Trim <> "" Then
                lblText.Text = InfoText
            End If

            txtFilename.Text = DefaultFilename
            btnOK.Enabled = txtFilename.Text.Trim <> ""

            ' Setting the text already raised TextChanged, which stored the trimmed value, so this
            ' restores the untrimmed default.
            Me.Filename = DefaultFilename

            ApplyFont(Me, 0, True)

        Finally
            bFormSetup = False
        End Try

        ' The Finally block clears the flag before the modal loop starts; a setup exception
        ' propagates and the form is never shown.
        Return MyBase.ShowDialog()
    End Function

    Private Sub frmEnterMergeName_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtFilename.SelectAll()
        btnOK.Focus()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ValidateFilename()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Setting DialogResult closes the modal form and leaves Filename as the last trimmed text,
        ' not a full path.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_KeyDown(sender As Object, e As KeyEventArgs) Handles btnOK.KeyDown
        If e.KeyCode = Keys.Enter Then
            ValidateFilename()
        End If
    End Sub

    Private Sub btnCancel_KeyDown(sender As Object, e As KeyEventArgs) Handles btnCancel.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub ValidateFilename()
        ' The cleaned name is joined to the temp directory, so a typed "Letter" yields a path
        ' under MergedTempDirectory.
        Dim Mergedname As String = Utils.GetValidMailingName(txtFilename.Text.Trim)
        Dim FullFilename As String = IO.Path.Combine(Support.MergedTempDirectory, Mergedname)

        If Utils.FilenameIsOK(FullFilename) Then
            Me.Filename = FullFilename
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            ' On failure the dialog stays open and the text is reselected for retyping.
            ShowPrompt("OK", "", "Invalid document name. Please select a select a name using standard", "Document name validation", IconType.IconTypeError, False)
            txtFilename.SelectAll()
            txtFilename.Focus()
        End If
    End Sub


    Private Sub txtFilename_TextChanged(sender As Object, e As EventArgs) Handles txtFilename.TextChanged
        If Not UpdatingTextField Then
            UpdatingTextField = True
            Utils.RemoveInvalidChars(txtFilename)
            UpdatingTextField = False
        End If

        Me.Filename = txtFilename.Text.Trim
        btnOK.Enabled = txtFilename.Text.Trim <> ""
    End Sub
End Class
