' Asks for a name to save a profile under in a given directory, checks it, and reports the outcome
' through the OK or Cancel events rather than a return value. Init must run before the form is
' shown: it stores the directory and, given an item with a saved profile name and date, shows them
' and makes the form taller. The OK button and the Enter key both go through SaveProfile, which
' checks the name's characters, asks before overwriting an existing .profile file, then raises OK
' and closes. ScaleControl records the font scaling so that the sizes SetVisibility sets follow
' it.
Imports System.IO
Imports DalbeRex
Imports DalbeRex.Globals
Public Class frmProfileName

    Public Event OK(sProfileName As String)
    Public Event Cancel()
    Private sProfileDirectory As String = ""
    ''' <summary>
    ''' The factor by which the form's font scaling has enlarged its contents. SetVisibility's sizes
    ''' are design pixels and are scaled by it.
    ''' </summary>
    Private oScale As New SizeF(1, 1)

    ''' <summary>
    ''' This can run more than once, so the factors multiply: 1.25 followed by 1.2 gives 1.5.
    ''' </summary>
    Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
        oScale = New SizeF(oScale.Width * factor.Width, oScale.Height * factor.Height)
        MyBase.ScaleControl(factor, specified)
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub Init(sProfileDirectory As String)
        ' Without an item, the previous-profile labels stay hidden and the form takes its short
        ' height.
        Init(sProfileDirectory, Nothing)
    End Sub
    Public Sub Init(sProfileDirectory As String, oItem As DrariRia.DataFile.Item)
        Me.sProfileDirectory = sProfileDirectory
        If sProfileDirectory.EndsWith("\") = False Then
            sProfileDirectory = sProfileDirectory & "\"
        End If

        Me.Text = "Save profile"
        SetVisibility(oItem)
        Config.ApplyStyle(Me, True)

        DrariRia.Globals.ApplyFont(Me, 0, True)
    End Sub
    Private Sub SetVisibility(oitem As DrariRia.DataFile.Item)

        ' Both the name and the date must be non-empty, or the short layout is used.
        If oitem Is Nothing = False AndAlso oitem.SavedProfileName <> "" AndAlso oitem.SavedProfileModifiedDateUK <> "" Then
            lblProfileName.Visible = True
            lblProfileDate.Visible = True
            lblProfileNameLabel.Visible = True
            lblProfileDateLabel.Visible = True
            lblProfileName.Text = Path.GetFileNameWithoutExtension(oitem.SavedProfileName)
            lblProfileDate.Text = oitem.SavedProfileModifiedDateUK
            ' At a scale of 1.25 this gives 386 by 301, since CInt rounds 386.25 and 301.25.
            Size = New System.Drawing.Size(CInt(309 * oScale.Width), CInt(241 * oScale.Height))
        Else
            lblProfileName.Text = ""
            lblProfileDate.Text = ""
            lblProfileName.Visible = False
            lblProfileDate.Visible = False
            lblProfileNameLabel.Visible = False
            lblProfileDateLabel.Visible = False
            Size = New System.Drawing.Size(CInt(309 * oScale.Width), CInt(145 * oScale.Height))
        End If
    End Sub
    ''' <summary>
    ''' The name is upper-cased first, so lower-case letters also pass. An empty name has no
    ''' characters to reject and returns True, which is why SaveProfile tests for "" before calling
    ''' this.
    ''' </summary>
    Private Function IsValidName(sProfileName As String) As Boolean

        Dim sValidChars As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ1234567890-_() "
        Dim sName As String = UCase(sProfileName)

        For Each c As Char In sName

            If sValidChars.Contains(c) = False Then
                Return False
            End If

        Next

        Return True

    End Function

    Private Function CheckAlreadyExists(sProfileName As String) As Boolean

        Dim dir As New System.IO.DirectoryInfo(sProfileDirectory)
        Dim files() As FileInfo = dir.GetFiles("*.profile")

        For Each f As FileInfo In files

            ' Both paths are lower-cased, so typing "Draft" matches an existing draft.profile.
            If LCase(f.FullName) = LCase(Path.Combine(sProfileDirectory, sProfileName & ".profile")) Then
                Return True
            End If

        Next

        Return False

    End Function

    Private Sub btnProfileNameCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnProfileNameCancel.Click

        If sProfileDirectory = "" Then
            MyBase.Close()
        End If

        RaiseEvent Cancel()
        MyBase.Close()
    End Sub

    Private Sub btnProfileNameOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnProfileNameOK.Click
        SaveProfile()
    End Sub
    Private Sub SaveProfile()

        ' With no directory there is nothing to check against, so the form closes without raising
        ' either event.
        If sProfileDirectory = "" Then
            MyBase.Close()
            Exit Sub
        End If

        If txtProfileName.Text = "" Then
            Exit Sub
        End If

        If IsValidName(txtProfileName.Text) = False Then
            DrariRia.Globals.ShowPrompt("OK", "", "Invalid profile name. Only A to Z, 0 to 9,space or ( ) - _ are allowed!", "Profile name validation", DrariRia.IconType.itErrorStop, False)
            Exit Sub
        End If

        If CheckAlreadyExists(txtProfileName.Text) = True Then
            Dim result As DialogResult = DrariRia.Globals.ShowPrompt("OK", "Cancel", "Profile " & txtProfileName.Text & " already exists." & vbCrLf & vbCrLf & "Do you wish to overwrite existing profile?", "Question", DrariRia.IconType.itQuestion, False)

            ' Declining the overwrite leaves the form open so another name can be typed.
            If result <> DialogResult.OK Then
                Exit Sub
            End If
        End If

        ' The name goes out without the .profile extension, and the handler does the saving.
        RaiseEvent OK(txtProfileName.Text)
        MyBase.Close()

    End Sub

    Private Sub txtProfileName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProfileName.KeyDown

        ' The name is trimmed here, so pressing Enter on a name of only spaces does nothing.
        If e.KeyCode = Keys.Enter AndAlso txtProfileName.Text.Trim <> "" Then
            SaveProfile()
        End If

    End Sub

End Class
