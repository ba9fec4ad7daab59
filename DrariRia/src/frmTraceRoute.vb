' Runs a trace-route window in which the user enters a host in txtURL and starts or stops a trace
' with btnGo or the Enter key. One Tracert instance lives as long as the form and receives the URL
' and txtRoute in StartTraceRoute. btnGo's caption doubles as the run state. StartTrace sets it to
' Stop, while StopTrace and the ProcessCompleted event set it back to Start, and Go reads it to
' decide which way to toggle. Load fills the URL from DefaultURL before Shown applies the layout,
' colours and fonts.
Imports System.ComponentModel

Public Class frmTraceRoute

    Public Property DefaultURL As String = ""
    ''' <summary>
    ''' WithEvents is what lets traceRoute_ProcessCompleted bind to this instance.
    ''' </summary>
    Private WithEvents TraceRoute As New Tracert()

#Region " Form events "

    Private Sub frmTraceRoute_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.txtURL.Text = DefaultURL
        Me.txtRoute.Text = ""
        Me.Text = String.Format("{0} - Trace route", My.MySettings.Default.CompanyName)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub btnOK_KeyDown(sender As Object, e As KeyEventArgs) Handles btnOK.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closing the form stops the trace, so it does not keep running after the window is gone.
    ''' </summary>
    Private Sub frmTraceRoute_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        StopTrace()
    End Sub

    Private Sub txtURL_KeyDown(sender As Object, e As KeyEventArgs) Handles txtURL.KeyDown
        ' Enter always starts a fresh trace, even while one is running, because StartTrace stops
        ' the old one first.
        If e.KeyCode = Keys.Enter AndAlso Me.txtURL.Text.Trim <> "" Then
            StartTrace()
        End If
    End Sub

    Private Sub btnGo_Click(sender As Object, e As EventArgs) Handles btnGo.Click
        Go()
    End Sub

    Private Sub btnGo_KeyDown(sender As Object, e As KeyEventArgs) Handles btnGo.KeyDown
        If e.KeyCode = Keys.Enter Then
            Go()
        End If
    End Sub

#End Region

#Region " Functions "

    Private Sub Go()
        ' ToLower makes the comparison ignore case, so "Stop" and "stop" both count as not-start.
        If btnGo.Text.ToLower = "start" Then
            StartTrace()
        Else
            StopTrace()
        End If
    End Sub

    Private Sub StartTrace()
        If TraceRoute IsNot Nothing Then
            ' The running trace is stopped before txtRoute is cleared, so only the new trace
            ' writes to it.
            TraceRoute.StopTraceRoute()
            Me.txtRoute.Text = ""
            Me.btnGo.Text = "Stop"
            Me.TraceRoute.StartTraceRoute(Me.txtURL.Text, Me.txtRoute)
        End If
    End Sub

    Private Sub StopTrace()
        If TraceRoute IsNot Nothing Then
            TraceRoute.StopTraceRoute()
            Me.btnGo.Text = "Start"
            ' The message is appended on every call, including when no trace was running.
            DisplayCancelledMessage("... stopped by user.")
        End If
    End Sub

    Private Sub DisplayCancelledMessage(ByVal message As String)
        Me.txtRoute.Text += Environment.NewLine
        Me.txtRoute.Text += message + Environment.NewLine
        ' Moving the caret to the end and then scrolling keeps the newest lines visible.
        Me.txtRoute.SelectionStart = Me.txtRoute.Text.Length
        Me.txtRoute.ScrollToCaret()
    End Sub

#End Region

    Private Sub frmTraceRoute_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' Recomputed here because Load has already put DefaultURL into txtURL.
        Me.btnGo.Enabled = (Me.txtURL.Text.Trim <> "")
        Me.Size = New Size(562, 398)

        Me.txtRoute.Location = New Point(15, 70)
        Me.txtRoute.Size = New Size(492, 223)
        Me.lblUrl.Location = New Point(12, 46)
        Me.txtURL.Location = New Point(46, 43)
        Me.btnGo.Location = New Point(462, 42)

        ' Set the default panel header color.
        Me.pnlTraceRoute.HeaderColor = My.Settings.DefaultPanelHeaderColour

        ' Set the ok button colours.
        Me.btnOK.BackColor = My.Settings.LoginButtonColour
        Me.btnOK.BorderColor = My.Settings.LoginButtonColour
        Me.btnOK.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        Me.btnOK.HighlightBorderColor = My.Settings.LoginButtonHoverColour
        Me.btnOK.ForeColor = My.Settings.LoginButtonForeColour

        Me.btnOK.BackColor = My.Settings.LoginButtonColour
        Me.btnOK.BorderColor = My.Settings.LoginButtonColour
        Me.btnOK.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        Me.btnOK.HighlightBorderColor = My.Settings.LoginButtonHoverColour
        Me.btnOK.ForeColor = My.Settings.LoginButtonForeColour

        btnGo.BackColor = My.Settings.LoginButtonColour
        btnGo.BorderColor = My.Settings.LoginButtonColour
        btnGo.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        btnGo.HighlightBorderColor = My.Settings.LoginButtonHoverColour
        btnGo.ForeColor = My.Settings.LoginButtonForeColour

        btnGo.Text = "Start"
        Globals.ApplyFont(Me, 0, True)

        ' Focusing OK lets a plain Enter close the form through btnOK_KeyDown.
        Me.btnOK.Focus()

    End Sub

    Private Sub txtURL_TextChanged(sender As Object, e As EventArgs) Handles txtURL.TextChanged
        Me.btnGo.Enabled = (Me.txtURL.Text.Trim <> "")
    End Sub

    Private Sub traceRoute_ProcessCompleted(exitCode As Integer) Handles TraceRoute.ProcessCompleted
        ' The exit code is not used.
        Me.btnGo.Text = "Start"
    End Sub

End Class
