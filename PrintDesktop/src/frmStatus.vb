' When the form loads, it applies the configured style to the form and then the shared font to its
' main panel.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Public Class frmStatus
    Private Sub frmStatus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Config.ApplyStyle(Me, True)
        DrariRia.Globals.ApplyFont(Me.pnlMain, 0, True)
    End Sub
End Class
