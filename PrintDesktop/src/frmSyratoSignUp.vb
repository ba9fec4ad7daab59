' A dialog that always shows a close button and, when Globals.IsDocmail returns true, a sign-up
' panel whose button opens SyratoSignUpUrl with Process.Start. The ShowDialog(Title) overload is
' its entry point: it sizes the form, sets the title, applies styles and focuses the close button
' before showing it modally.
Imports DrariRia

Public Class frmSyratoSignUp

  Private SyratoSignUpUrl As String = "http://www.printservice.example/Syrato.html"

#Region "Designer Setup"
  Public Sub New()
    InitializeComponent()
  End Sub

  ''' <summary>
  ''' The 320-pixel height leaves room for pnlSignUp, while the 210-pixel form hides it; both cases
  ''' keep a width of 562.
  ''' </summary>
  Public Overloads Function ShowDialog(ByVal Title As String) As System.Windows.Forms.DialogResult
    If Globals.IsDocmail() Then
      Me.Size = New Size(562, 320)
      Me.pnlSignUp.Visible = True
    Else
      Me.Size = New Size(562, 210)
      Me.pnlSignUp.Visible = False
    End If
    Me.Text = Title
    ApplyStyles()
    Me.btnClose.Focus()
    Return MyBase.ShowDialog
  End Function

  Private Sub ApplyStyles()
    Config.ApplyStyle(Me, True)
    Globals.ApplyFont(Me, 0, True)
  End Sub

  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub

  Private Sub btnSignUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSignUp.Click
    LoadSyratoSignUp()
  End Sub

  Private Sub btnClose_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnClose.KeyDown
    If (e.KeyCode = Keys.Enter) Then
      Me.Close()
    End If
  End Sub

  Private Sub btnSignUp_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnSignUp.KeyDown
    If (e.KeyCode = Keys.Enter) Then
      LoadSyratoSignUp()
    End If
  End Sub

  ''' <summary>
  ''' Both the click and the Enter-key handlers of btnSignUp call this, and any exception from
  ''' starting the process is shown as an informational prompt rather than propagating.
  ''' </summary>
  Private Sub LoadSyratoSignUp()
    Try
      Dim Info As New System.Diagnostics.ProcessStartInfo(Me.SyratoSignUpUrl)
      System.Diagnostics.Process.Start(Info)
    Catch ex As Exception
      Globals.ShowPrompt("OK", "", _
                                    String.Format("Unable to open link '{0}'", Me.SyratoSignUpUrl), _
                                    "Invalid Link", _
                                    IconType.IC_INFO, _
                                    False)
      Exit Sub
    End Try
  End Sub
#End Region

End Class
