''' <summary>
''' Shown once the single sign-on token has expired: Login (DialogResult.OK) to sign in again, or
''' Quit (DialogResult.Abort) to end the program. FrmMain's CredentialsTimer opens it and acts on
''' the answer, as it does for pnlSSOTokenExpiry's buttons before the expiry.
''' </summary>
Public Class frmCredentialsExired

    Private Sub frmCredentialsExired_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Config.ApplyStyle(Me, True)
        DrariRia.Globals.ApplyFont(Me, 0, True)
    End Sub

    Private Sub btnExpiredLogin_Click(sender As Object, e As EventArgs) Handles btnExpiredLogin.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnExpiredLogin_KeyDown(sender As Object, e As KeyEventArgs) Handles btnExpiredLogin.KeyDown
        If e.KeyCode = Keys.Enter Then Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnExpiredQuit_Click(sender As Object, e As EventArgs) Handles btnExpiredQuit.Click
        Me.DialogResult = DialogResult.Abort
    End Sub

    Private Sub btnExpiredQuit_KeyDown(sender As Object, e As KeyEventArgs) Handles btnExpiredQuit.KeyDown
        If e.KeyCode = Keys.Enter Then Me.DialogResult = DialogResult.Abort
    End Sub

End Class
