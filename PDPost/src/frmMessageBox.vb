Public Class frmMessageBox

    ''' <summary>
    ''' Shows the prompt with the given button texts. OK (the first button) means the user agreed;
    ''' the second button and closing the window give Cancel.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal sOKButtonText As String, ByVal sCancelButtonText As String, ByVal sLabelText As String, ByVal sCaptionText As String) As DialogResult

        btnOK.Text = sOKButtonText
        btnCancel.Text = sCancelButtonText
        lblMessage.Text = sLabelText
        Me.Text = sCaptionText

        Return MyBase.ShowDialog()

    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
