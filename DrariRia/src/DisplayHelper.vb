Imports System.Drawing
Imports System.Windows.Forms

Public Module DisplayHelper
    Public Sub EnsureAllFormsVisible()
        For Each frm As Form In Application.OpenForms
            EnsureFormIsVisible(frm)
        Next
    End Sub

    ''' <summary>
    ''' This has the EventHandler signature, so it can be attached directly to an event.
    ''' </summary>
    Public Sub EnsureAllFormsVisible(sender As Object, e As EventArgs)
        For Each frm As Form In Application.OpenForms
            EnsureFormIsVisible(frm)
        Next
    End Sub

    Public Sub EnsureFormIsVisible(frm As Form)
        ' Check if the form is within the visible area of the screen
        Dim inVisibleArea As Boolean = False
        For Each scr As Screen In Screen.AllScreens
            ' Any overlap with any screen's working area counts as visible, even a thin strip.
            If (scr.WorkingArea.IntersectsWith(frm.Bounds)) Then
                inVisibleArea = True
                Exit For
            End If
        Next

        ' If the form is not in the visible area, center it on the primary screen
        If (Not inVisibleArea) Then
            Dim workingArea As Rectangle = Screen.PrimaryScreen.WorkingArea
            frm.StartPosition = FormStartPosition.Manual
            ' Integer division centres the form. A form larger than the working area gets a
            ' negative offset, so its edges go off-screen.
            frm.Location = New Point(workingArea.Left + (workingArea.Width - frm.Width) \ 2, workingArea.Top + (workingArea.Height - frm.Height) \ 2)
        End If
    End Sub
End Module
