Imports DrariRia

''' <summary>
''' DrariRia's prompts answered as a user would: a timer on the test thread presses the dialog's
''' own buttons while the modal dialog runs.
''' </summary>
Public Class DrariRiaFormsTests

    ''' <summary>
    ''' Once iDelayMs have passed and a form named sFormName is showing, runs oAction on it.
    ''' </summary>
    Private Shared Function AfterDelay(sFormName As String, iDelayMs As Integer, oAction As Action(Of Form)) As Timer
        Dim oTimer As New Timer With {.Interval = iDelayMs}
        AddHandler oTimer.Tick, Sub()
                                    Dim oForm = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = sFormName AndAlso f.Visible)
                                    If oForm Is Nothing Then Exit Sub
                                    oTimer.Stop()
                                    oAction(oForm)
                                End Sub
        oTimer.Start()
        Return oTimer
    End Function

    ''' <summary>
    ''' Raises Click on the named button, as a mouse click on it would; a hidden button is not pressed.
    ''' Nothing may throw here: the handler runs inside the dialog's message loop.
    ''' </summary>
    Private Shared Sub Press(oForm As Form, sButton As String)
        Dim oButton As Control = oForm.Controls.Find(sButton, True)(0)
        If Not oButton.Visible Then Exit Sub
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(oButton, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub PromptsReturnTheButtonPressed()
        AfterDelay("frmMessageBox", 300, Sub(f) Press(f, "btnHoverCancel"))
        Assert.Equal(DialogResult.Cancel, Globals.ShowPrompt("OK", "Cancel", "Delete all mailings?", "Question", IconType.Question, False))

        ' With no Cancel text only OK shows: pressing the hidden Cancel does nothing.
        AfterDelay("frmMessageBox", 300, Sub(f)
                                              Press(f, "btnHoverCancel")
                                              Press(f, "btnHoverOK")
                                          End Sub)
        Assert.Equal(DialogResult.OK, Globals.ShowPrompt("OK", "", "Saved.", "Information", IconType.None, False))

        ' The installer's choice: OK is Roaming, closing the window is Local.
        AfterDelay("frmDefaultMessageBox", 300, Sub(f) Press(f, "btnHoverOK"))
        Assert.Equal(DialogResult.OK, Globals.ShowDefaultPrompt("Roaming", "Local", "Which version?", "Local or Roaming driver selection", IconType.Question))
        AfterDelay("frmDefaultMessageBox", 300, Sub(f) f.Close())
        Assert.Equal(DialogResult.Cancel, Globals.ShowDefaultPrompt("Roaming", "Local", "Which version?", "Local or Roaming driver selection", IconType.Question))
    End Sub

    <Fact>
    Public Sub AutoClosePromptClosesOnlyWhenTheUserAllowsIt()
        Dim oSaved As UserSettings = Globals.GlobalUserSettings
        Try
            Globals.GlobalUserSettings = New UserSettings(IO.Path.GetTempPath()) With {.AutoCloseNotifications = True, .AutoCloseNotificationTime = 1}
            ' Nobody presses a button: the prompt closes itself as OK after a second.
            Dim oWatch = Diagnostics.Stopwatch.StartNew()
            Assert.Equal(DialogResult.OK, Globals.ShowPrompt("OK", "Cancel", "Mailing submitted.", "Submitted", IconType.None, True))
            Assert.InRange(oWatch.ElapsedMilliseconds, 800, 10000)

            ' Turned off, the same prompt waits for the user.
            Globals.GlobalUserSettings.AutoCloseNotifications = False
            AfterDelay("frmMessageBox", 2500, Sub(f) Press(f, "btnHoverCancel"))
            Assert.Equal(DialogResult.Cancel, Globals.ShowPrompt("OK", "Cancel", "Mailing submitted.", "Submitted", IconType.None, True))
        Finally
            Globals.GlobalUserSettings = oSaved
        End Try
    End Sub

    <Fact>
    Public Sub NotificationShowsItsAddressesAsLinks()
        Dim oResult As New NotificationResult(NotificationResult.DriverVersionNotificationType.DriverUpgradeNotification, "001002003004", "Version 1.3 is out." & vbCrLf & "Get it from https://127.0.0.1/download/driver. Thanks.")
        Dim sText As String = Nothing
        Dim sLink As String = Nothing
        AfterDelay("frmNotifications", 300, Sub(f)
                                                 Dim oLabel = CType(f.Controls.Find("lnkMessage", True)(0), LinkLabel)
                                                 sText = oLabel.Text
                                                 sLink = oLabel.Text.Substring(oLabel.Links(0).Start, oLabel.Links(0).Length) & "|" & oLabel.Links(0).LinkData.ToString & "|" & oLabel.Links.Count
                                                 Press(f, "btnHoverOK")
                                             End Sub)
        Using oForm As New frmNotifications
            Assert.Equal(DialogResult.OK, oForm.ShowDialog(oResult))
        End Using
        Assert.Equal("Version 1.3 is out." & vbCrLf & "Get it from https://127.0.0.1/download/driver. Thanks.", sText)
        Assert.Equal("https://127.0.0.1/download/driver|https://127.0.0.1/download/driver|1", sLink)
    End Sub

    ''' <summary>
    ''' System Info is sized by its own scale factor, so its trace-route and OK buttons show; OK
    ''' closes it. The permission prompt RefreshValues may raise first is answered OK. Confirm details
    ''' and the merge name are sized so too: their text and buttons show whole.
    ''' </summary>
    <Fact>
    Public Sub SystemInfoShowsItsButtonsAndOKClosesIt()
        Dim sOutside As String = ""
        ' Notes each named control that the form's client area or its container does not hold whole.
        Dim CheckInside = Sub(f As Form, sControls() As String)
                              For Each sName In sControls
                                  Dim oControl As Control = f.Controls.Find(sName, True)(0)
                                  If Not f.ClientRectangle.Contains(f.RectangleToClient(oControl.RectangleToScreen(oControl.ClientRectangle))) OrElse Not oControl.Parent.ClientRectangle.Contains(oControl.Bounds) Then sOutside &= sName
                              Next
                          End Sub
        AfterDelay("frmSystemInfo", 300, Sub(f)
                                             CheckInside(f, {"btnTraceRoute", "btnOK"})
                                             Press(f, "btnOK")
                                         End Sub)
        Using oPrompt As Timer = AfterDelay("frmMessageBox", 300, Sub(f) Press(f, "btnHoverOK")), oCaller As New Form
            Assert.Equal(DialogResult.OK, Globals.ShowSystemInfo(oCaller, "System Info", False))
        End Using

        AfterDelay("frmMessageBoxConfirm", 300, Sub(f)
                                                    CheckInside(f, {"pnlMain", "Label5", "chkConfirm", "btnHoverOK", "btnHoverCancel"})
                                                    Press(f, "btnHoverCancel")
                                                End Sub)
        Assert.Equal(DialogResult.Cancel, Globals.ShowConfirmation("OK", "Cancel", New clsProfile With {.PDFPageCount = 6}, New ExtractionItem With {.FixedPageCount = "2"}, True))
        AfterDelay("frmEnterMergeName", 300, Sub(f)
                                                 CheckInside(f, {"btnOK", "btnCancel"})
                                                 Press(f, "btnCancel")
                                             End Sub)
        Using oName As New frmEnterMergeName
            Assert.Equal(DialogResult.Cancel, oName.ShowDialog("", "Merged letters"))
        End Using
        Assert.Equal("", sOutside)
    End Sub

End Class
