Imports System.Diagnostics
Imports System.Windows.Forms
Imports System.Threading

''' <summary>
''' Wraps the windows tracert.exe funtionality into a class for use within vb.net applications
''' </summary>
Public Class Tracert

    ''Delegate to safely update a TextBox on another thread
    Public Delegate Sub UpdateTextBoxDelg(ByVal text As String)
    ''Delegate to notofy the callers of ProcessCompleted
    Public Delegate Sub ProcessCompletedEventHandler(ByVal exitCode As Integer)

    ''Notifies the owner of the class when the trace route operation is completed
    Public Event ProcessCompleted As ProcessCompletedEventHandler

    ''textbox control to receive the tracert ouput
    Private outputControl As TextBox
    ''Used to execute tracert.exe
    Private tracert As Process

    ''Safely updates a TextBox on another thread
    Public myDelegate As New UpdateTextBoxDelg(AddressOf UpdateTextBox)

    ''' <summary>
    ''' Starts a tracert process
    ''' </summary>
    ''' <param name="URL">URL to inspect e.g. "www.apple.com"</param>
    ''' <param name="textboxControl">textbox control used to get the ouput (re-entrant)</param>
    Public Sub StartTraceRoute(ByVal URL As String, ByRef textboxControl As TextBox)

        ' The output handlers read this field for every line, so it is set before the process
        ' starts.
        outputControl = textboxControl

        Try

            'Set up a new process to execute tracert.exe
            If tracert IsNot Nothing Then StopTraceRoute()
            tracert = New Process()
            Dim StartInfo As New ProcessStartInfo

            '...use the windows build in.
            tracert.StartInfo.FileName = "tracert"
            tracert.StartInfo.Arguments = URL
            ' Output events only fire with redirection on, and redirection requires
            ' UseShellExecute to be False.
            tracert.StartInfo.RedirectStandardOutput = True
            tracert.StartInfo.RedirectStandardError = True
            tracert.StartInfo.UseShellExecute = False 'start the process directly from our program
            tracert.StartInfo.CreateNoWindow = True 'don't display a window
            ' Without this the Exited event never fires and ProcessCompleted is never raised.
            tracert.EnableRaisingEvents = True 'let us display the ProcessCompleted event

            'do any pending ui updates
            Application.DoEvents()

            'assign the event handlers
            AddHandler tracert.ErrorDataReceived, AddressOf proc_OutputDataReceived
            ' Handlers are attached before Start and BeginOutputReadLine so no early line is
            ' missed.
            AddHandler tracert.OutputDataReceived, AddressOf proc_OutputDataReceived
            AddHandler tracert.Exited, AddressOf proc_ProcessCompleted

            'and away we go...
            tracert.Start()

            ' Must follow Start; from here lines arrive on a background thread, which is why the
            ' handler may need Invoke.
            tracert.BeginOutputReadLine()
            tracert.BeginErrorReadLine()

        Catch ex As Exception
            ' A failed start, such as tracert not being found, is shown to the user instead of
            ' thrown, and ProcessCompleted is not raised.
            Globals.ShowPrompt("OK", "", ex.Message, "Trace route error", IconType.Warning, False)
        End Try

    End Sub

    ''' <summary>
    ''' Stops the tracert.exe process
    ''' </summary>
    Public Sub StopTraceRoute()
        ' Errors are swallowed, including when no trace was ever started and tracert is Nothing.
        Try
            ''release the event handlers
            RemoveHandler tracert.ErrorDataReceived, AddressOf proc_OutputDataReceived
            RemoveHandler tracert.OutputDataReceived, AddressOf proc_OutputDataReceived
            RemoveHandler tracert.Exited, AddressOf proc_ProcessCompleted
            Try
                If Not tracert.HasExited Then tracert.Kill()
            Catch
                'ignore errors
            End Try
            ''close the process
            tracert.Close()
        Catch
            'ignore errors
        End Try
    End Sub

    ''' <summary>
    ''' Safely update our controls text entry  from another thread
    ''' </summary>
    ''' <param name="text">text to appended</param>
    Private Sub UpdateTextBox(ByVal text As String)
        If Not outputControl Is Nothing Then
            ''append the text
            outputControl.Text += text & Environment.NewLine
            ''set the focus to the end to keep the display current
            outputControl.SelectionStart = outputControl.Text.Length
            ' Moving the caret to the end and scrolling keeps the latest hop visible.
            outputControl.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' triggered each time the tracert.exe process sends a line
    ''' </summary>
    Private Sub proc_OutputDataReceived(ByVal sender As Object, ByVal e As DataReceivedEventArgs)
        ''We can't directly communicate with our gui thread so we'll
        ''need to use a delegate in case we're on another.
        If outputControl.InvokeRequired Then
            ' Invoke blocks the reading thread until the UI thread has appended the line, so lines
            ' stay in order. At end of stream e.Data is Nothing and shows as an empty line.
            outputControl.Invoke(myDelegate, New Object() {e.Data})
        Else
            ''same thread, so we can call it directly
            UpdateTextBox(e.Data)
        End If
    End Sub

    ''' <summary>
    ''' Traceroute has ended
    ''' </summary>
    Private Sub proc_ProcessCompleted()
        ' Exited runs off the UI thread, so ProcessCompleted handlers do too. Reading ExitCode
        ' after Close fails, and no event is raised then.
        Try
            'notify my owner..
            RaiseEvent ProcessCompleted(tracert.ExitCode)
        Catch
            'ignore errors
        End Try
    End Sub

End Class
