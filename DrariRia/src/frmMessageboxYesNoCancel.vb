' A modal Yes/No/Cancel prompt that shows a multi-line message and returns the user's choice.
' ShowDialog fills in the message and caption, sizes the window to the widest message line,
' colours the three buttons from application settings, and then shows the form modally. A click on
' a button, or Enter pressed on one, sets DialogResult, which closes the form and becomes
' ShowDialog's return value. The text box handlers hide the caret and clear any selection, so the
' message behaves like static text.
Option Strict Off 
Option Explicit On

Public Class frmMessageboxYesNoCancel
    Inherits System.Windows.Forms.Form

    Declare Function HideCaret Lib "user32" (ByVal hwnd As Int32) As Int32

    ''' <summary>
    ''' The message text must be set before SetWindowSize, because that method measures
    ''' txtMessage.Text to pick the width.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal sLabelText As String, ByVal sCaptionText As String) As DialogResult


        txtMessage.Text = sLabelText
        Me.Text = sCaptionText

        ' Don't want user tabbed-in to the edit box
        txtMessage.TabStop = False

        ' 300 is the minimum text box width in pixels, used when every message line is narrower.
        SetWindowSize(300)

        btnHoverNo.BackColor = My.Settings.LoginButtonColour
        btnHoverNo.BorderColor = My.Settings.LoginButtonColour
        btnHoverNo.ForeColor = My.Settings.LoginButtonForeColour
        btnHoverNo.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        btnHoverNo.HighlightBorderColor = My.Settings.LoginButtonHoverColour
        btnHoverNo.HighlightForeColor = My.Settings.LoginButtonForeColour

        btnHoverYes.BackColor = My.Settings.LoginButtonColour
        btnHoverYes.BorderColor = My.Settings.LoginButtonColour
        btnHoverYes.ForeColor = My.Settings.LoginButtonForeColour
        btnHoverYes.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        btnHoverYes.HighlightBorderColor = My.Settings.LoginButtonHoverColour
        btnHoverYes.HighlightForeColor = My.Settings.LoginButtonForeColour

        btnHoverCancel.BackColor = My.Settings.LoginButtonColour
        btnHoverCancel.BorderColor = My.Settings.LoginButtonColour
        btnHoverCancel.ForeColor = My.Settings.LoginButtonForeColour
        btnHoverCancel.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        btnHoverCancel.HighlightBorderColor = My.Settings.LoginButtonHoverColour
        btnHoverCancel.HighlightForeColor = My.Settings.LoginButtonForeColour

        ApplyFont(Me, 0, True)

        ' No starts as the active control, so pressing Enter straight away answers No through its
        ' KeyDown handler.
        Me.ActiveControl = btnHoverNo

        ' This blocks until a handler below sets DialogResult, then returns that value.
        Return MyBase.ShowDialog()

    End Function

    ''' <summary>
    ''' Measures each CRLF-separated line in pixels and widens the text box to the widest line,
    ''' never below iMinWidth. MeasureString wraps at the box's current width, so a measured line is
    ''' no wider than that width. For example, lines measuring 180 and 420 give 420, so the form
    ''' becomes 520. If both lines are under 300, the box is 300 and the form is 400.
    ''' </summary>
    Private Sub SetWindowSize(ByVal iMinWidth As Integer)
        Dim asLines() As String
        Dim gfxCalc As Graphics
        Dim sfText As SizeF
        Dim iWidest As Integer
        Dim sTextLine As String
        Dim iWindowWidthGap As Integer

        ' Only CRLF pairs split lines, so a bare LF stays inside one measured line.
        asLines = Split(txtMessage.Text, vbCrLf)
        gfxCalc = txtMessage.CreateGraphics()
        gfxCalc.PageUnit = GraphicsUnit.Pixel ' Return width in pixels, not in char units

        iWidest = 0
        For Each sTextLine In asLines
            sfText = gfxCalc.MeasureString(sTextLine, txtMessage.Font, txtMessage.Width)
            If sfText.Width > iWidest Then
                ' CInt rounds the fractional pixel width to the nearest integer.
                iWidest = CInt(sfText.Width)
            End If
        Next
        gfxCalc.Dispose()

        If iWidest < iMinWidth Then
            iWidest = iMinWidth
        End If

        txtMessage.Width = iWidest

        iWindowWidthGap = 100 ' Margin on right and left of textbox

        ' Equal minimum and maximum widths fix the form's width, and the maximum height reuses the
        ' minimum height.
        Me.MinimumSize = New Size(txtMessage.Width + iWindowWidthGap, Me.MinimumSize.Height)
        Me.MaximumSize = New Size(txtMessage.Width + iWindowWidthGap, Me.MinimumSize.Height)
        Me.Size = New Size(txtMessage.Width + iWindowWidthGap, Me.Height)

        ' The buttons are placed after the resize, 70 pixels above the form's bottom edge.
        btnHoverCancel.Top = Me.Height - 70
        btnHoverNo.Top = Me.Height - 70
        btnHoverYes.Top = Me.Height - 70

        btnHoverNo.Focus()

    End Sub

#Region "Deal with multiline text box"

    Private Sub txtMessage_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMessage.GotFocus
        ' Turn the cursor off while focused
        txtMessage.Cursor = Cursors.Arrow
        ' HideCaret is called on every focus gain, since focus brings the caret back.
        HideCaret(txtMessage.Handle.ToInt32())
    End Sub

    Private Sub txtMessage_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtMessage.Click

        RemoveTextSelection(CType(sender, TextBox))
    End Sub
    Private Sub txtMessage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtMessage.MouseDown
        RemoveTextSelection(CType(sender, TextBox))
    End Sub
    Private Sub txtMessage_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtMessage.MouseMove
        RemoveTextSelection(CType(sender, TextBox))
    End Sub
    Private Sub txtMessage_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtMessage.MouseUp
        RemoveTextSelection(CType(sender, TextBox))
    End Sub

    ''' <summary>
    ''' Clears the selection on the passed box and also on txtMessage directly. It is called from
    ''' click and every mouse event, so dragging cannot leave text highlighted.
    ''' </summary>
    Private Sub RemoveTextSelection(ByRef oTextBox As TextBox)
        oTextBox.SelectionStart = 0
        oTextBox.SelectionLength = 0

        txtMessage.Select(0, 0)

    End Sub

#End Region

#Region "Button event handlers"

    ''' <summary>
    ''' Setting DialogResult on a modal form closes it, and ShowDialog returns this value.
    ''' </summary>
    Private Sub btnHoverNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHoverNo.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnHoverYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHoverYes.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub btnHoverCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHoverCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#End Region


    ''' <summary>
    ''' Enter on a focused button gives the same result as clicking that button.
    ''' </summary>
    Private Sub btnHoverNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnHoverNo.KeyDown
        If e.KeyCode = Keys.Enter Then Me.DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnHoverYes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnHoverYes.KeyDown
        If e.KeyCode = Keys.Enter Then Me.DialogResult = System.Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub btnHoverCancel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnHoverCancel.KeyDown
        If e.KeyCode = Keys.Enter Then Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
