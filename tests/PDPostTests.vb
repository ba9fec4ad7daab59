' Tests PDPost, the program the printer driver runs for each print job. One test copies the built
' executable into a temp folder and runs it under mono as a separate process. It then checks that
' the PDF leaves the spool folder for the watch folder under a generated name, and that
' PrintDesktop.exe is started from PDPost's folder. The other tests create a frmMain and call its
' private helpers by reflection, covering the name read from the job's INI, the file ID, the
' length cap and the PDF warning prompt. Each test that writes files uses a fresh GUID-named temp
' folder and deletes it in Finally.
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions

Public Class PDPostTests

    ' frmMain's helpers are Private, so the rule tests reach them by reflection.
    Private Shared Function CallPrivate(ByVal oForm As PDPost.frmMain, ByVal sName As String, ByVal oArgs() As Object) As Object
        ' Invoke wraps any exception thrown inside the helper in a TargetInvocationException.
        Return GetType(PDPost.frmMain).GetMethod(sName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(oForm, oArgs)
    End Function

    Private Shared Function NewTempDir() As String
        ' The GUID in "N" form is 32 hex digits with no hyphens, so concurrent runs never share a
        ' folder.
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "pdpost_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        Return sDir
    End Function

    Private Shared Function OriginalName(ByVal oForm As PDPost.frmMain, ByVal sDir As String, ByVal sIniText As String) As String
        ' Every call rewrites the same INI; the PDF path matters only as the fallback name.
        Dim sIni As String = Path.Combine(sDir, "Job-0042.ini")
        File.WriteAllText(sIni, sIniText)
        ' The final False keeps the INI, so the next call can overwrite it.
        Return CStr(CallPrivate(oForm, "GetOriginalFilename", New Object() {sIni, Path.Combine(sDir, "Job-0042.pdf"), False}))
    End Function

    ''' <summary>
    ''' As the printer driver runs it: PDPost.exe with the print file, with XDG_DATA_HOME
    ''' (LocalApplicationData) pointing into a temp folder. Beside it, the prninst stand-in plays
    ''' PrintDesktop.exe: its log shows that PDPost started it from PDPost's own folder.
    ''' </summary>
    <Fact>
    Public Sub PrintedFileIsHandedToWatchFolder()
        Dim sDir As String = NewTempDir()
        Try
            Dim sApp As String = Path.Combine(sDir, "app")
            Dim sSpool As String = Path.Combine(sDir, "spool")
            Dim sData As String = Path.Combine(sDir, "data")
            Directory.CreateDirectory(sApp)
            Directory.CreateDirectory(sSpool)
            Dim sExe As String = GetType(PDPost.frmMain).Assembly.Location
            File.Copy(sExe, Path.Combine(sApp, "PDPost.exe"))
            ' The config is copied only if the build produced one, so the copied exe sees the same
            ' settings.
            If File.Exists(sExe & ".config") Then File.Copy(sExe & ".config", Path.Combine(sApp, "PDPost.exe.config"))
            ' CodeBase is a file URI; converting it gives the test output folder holding
            ' prninst.exe, copied under the name PDPost launches.
            File.Copy(Path.Combine(Path.GetDirectoryName(New Uri(GetType(PDPostTests).Assembly.CodeBase).LocalPath), "prninst.exe"), Path.Combine(sApp, "PrintDesktop.exe"))
            File.WriteAllText(Path.Combine(sSpool, "Report-0042.pdf"), "%PDF-1.4 test")
            ' The INI shares the PDF's base name, and its DocumentName supplies the watch-folder
            ' name.
            File.WriteAllText(Path.Combine(sSpool, "Report-0042.ini"), "[Document]" & vbCrLf & "DocumentName=Microsoft Word - Report.docx" & vbCrLf)

            Dim oInfo As New ProcessStartInfo("mono", """" & Path.Combine(sApp, "PDPost.exe") & """ """ & Path.Combine(sSpool, "Report-0042.pdf") & """")
            ' Environment variables can be set only when the shell is not used to start the
            ' process.
            oInfo.UseShellExecute = False
            ' Makes Mono resolve Windows-style backslashes and case differences in paths.
            oInfo.EnvironmentVariables("MONO_IOMAP") = "all"
            ' Under Mono, LocalApplicationData resolves under XDG_DATA_HOME, so the watch folder
            ' ends up inside sData.
            oInfo.EnvironmentVariables("XDG_DATA_HOME") = sData
            Using oProc As Process = Process.Start(oInfo)
                ' A hung run is killed after 60 seconds and reported as a failure rather than
                ' blocking the test run.
                If Not oProc.WaitForExit(60000) Then
                    oProc.Kill()
                    Assert.True(False, "PDPost did not finish")
                End If
            End Using

            Dim sWatch As String = Path.Combine(sData, "PrintDesktop", "watch")
            Dim sFiles() As String = Directory.GetFiles(sWatch)
            Assert.Single(sFiles)
            ' The stem "Report" comes from the INI, and the job number 0042 appears as 42 in the
            ' ID.
            Assert.Matches("^Report\.-mr-\.42\.\d{7}\.pdf$", Path.GetFileName(sFiles(0)))
            Assert.Equal("%PDF-1.4 test", File.ReadAllText(sFiles(0)))
            ' Both the PDF and its INI must leave the spool folder.
            Assert.Empty(Directory.GetFiles(sSpool))
            ' PrintDesktop is started without waiting; its log appears once it has run.
            Dim oWatch As Stopwatch = Stopwatch.StartNew()
            ' Polls every 200 ms for up to 30 seconds.
            Do Until File.Exists(Path.Combine(sApp, "prninst.log")) OrElse oWatch.ElapsedMilliseconds > 30000
                Threading.Thread.Sleep(200)
            Loop
            Assert.True(File.Exists(Path.Combine(sApp, "prninst.log")), "PrintDesktop.exe was not started from PDPost's folder")
        Finally
            Directory.Delete(sDir, True)
        End Try
    End Sub

    <Fact>
    Public Sub NameComesFromIniAfterFirstDashOrFallsBack()
        Dim sDir As String = NewTempDir()
        Using oForm As New PDPost.frmMain()
            Try
                ' Everything up to the first " - " is dropped, leaving "Report.docx".
                Assert.Equal("Report.docx", OriginalName(oForm, sDir, "DocumentName=Microsoft Word - Report.docx"))
                ' The key matches in any case, only the first dash splits, and the trailing space
                ' is trimmed.
                Assert.Equal("Q1-draft.docx", OriginalName(oForm, sDir, "documentname=Word - Q1-draft.docx "))
                ' With no dash the whole value is the name.
                Assert.Equal("Plain.txt", OriginalName(oForm, sDir, "DocumentName=Plain.txt"))
                ' Only the first documentname line counts; a line with two "=" is no entry.
                Assert.Equal("First.txt", OriginalName(oForm, sDir, "DocumentName=a=b" & vbCrLf & "DocumentName=First.txt" & vbCrLf & "DocumentName=Second.txt"))
                ' Blank or invalid names fall back to the print file's own name.
                Assert.Equal("Job-0042.pdf", OriginalName(oForm, sDir, "DocumentName=Microsoft Word - "))
                ' A NUL character makes the name unusable, so the PDF's own name is used.
                Assert.Equal("Job-0042.pdf", OriginalName(oForm, sDir, "DocumentName=Bad" & ChrW(0) & "Name.docx"))
                ' Without a DocumentName line the fallback name applies.
                Assert.Equal("Job-0042.pdf", OriginalName(oForm, sDir, "Title=Nothing here"))
                ' No INI at all gives "", which ends the run.
                Assert.Equal("", CStr(CallPrivate(oForm, "GetOriginalFilename", New Object() {Path.Combine(sDir, "None-0001.ini"), Path.Combine(sDir, "None-0001.pdf"), False})))
                ' DeleteFile removes the INI whichever name is returned.
                Dim sIni As String = Path.Combine(sDir, "Job-0042.ini")
                ' True deletes the INI once the name is read.
                CallPrivate(oForm, "GetOriginalFilename", New Object() {sIni, Path.Combine(sDir, "Job-0042.pdf"), True})
                Assert.False(File.Exists(sIni))
            Finally
                Directory.Delete(sDir, True)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FileIdAndLengthCap()
        Using oForm As New PDPost.frmMain()
            ' The last dash-separated part loses its leading zeros, "0042" giving 42, and seven
            ' digits follow.
            Assert.Matches("^\.-mr-\.42\.\d{7}$", CStr(CallPrivate(oForm, "ExtractFileID", New Object() {"/tmp/spool/Report-0042.ini"})))
            ' Only the part after the last dash counts, and only leading zeros go: "0100" gives
            ' 100.
            Assert.Matches("^\.-mr-\.100\.\d{7}$", CStr(CallPrivate(oForm, "ExtractFileID", New Object() {"/tmp/spool/a-b-0100.ini"})))
            ' Without a dash the whole stem stands in the ID.
            Assert.Matches("^\.-mr-\.nodash\.\d{7}$", CStr(CallPrivate(oForm, "ExtractFileID", New Object() {"/tmp/spool/nodash.ini"})))

            Dim sPath As String = "/home/user/.local/share\PrintDesktop\watch\"
            Dim sID As String = ".-mr-.42.0507123.pdf"
            ' A short name under the 200-character limit is joined to folder and ID unchanged.
            Assert.Equal(sPath & "Report" & sID, CStr(CallPrivate(oForm, "FixFileLength", New Object() {sPath, "Report", sID, 200})))

            ' Over 30 characters: cut to 30, marker switched.
            Dim oArgs() As Object = {sPath, New String("x"c, 40), sID, 200}
            Assert.Equal(sPath & New String("x"c, 30) & ".-ms-.42.0507123.pdf", CStr(CallPrivate(oForm, "FixFileLength", oArgs)))
            ' The name argument is passed by reference, and reflection copies the trimmed value
            ' back into oArgs.
            Assert.Equal(30, CStr(oArgs(1)).Length)

            ' A deep folder: the name is trimmed until the whole path is 200 characters.
            Dim sDeep As String = "/" & New String("d"c, 176) & "/"
            Dim sResult As String = CStr(CallPrivate(oForm, "FixFileLength", New Object() {sDeep, "Report", sID, 200}))
            ' Folder 178 plus "Report" 6 plus ID 20 makes 204, so the name is cut to 2 characters:
            ' 178 + 2 + 20 = 200, with the marker switched as well.
            Assert.Equal(200, sResult.Length)
            Assert.EndsWith("Re.-ms-.42.0507123.pdf", sResult)
        End Using
    End Sub

    ''' <summary>
    ''' A PDF document name brings up frmMessageBox; the user answers by clicking a button.
    ''' </summary>
    <Fact>
    Public Sub PdfWarningPromptAsksUser()
        Dim sDir As String = NewTempDir()
        Dim sIni As String = Path.Combine(sDir, "Scan-0007.ini")
        Dim sCaption As String = ""
        Dim sLabel As String = ""
        Dim bYes As Boolean
        Dim iPrompts As Integer = 0
        ' A Forms timer ticks on the UI thread, including while the modal prompt runs its message
        ' loop, so it can answer the prompt.
        Using oForm As New PDPost.frmMain(), oTimer As New Timer()
            oTimer.Interval = 200
            AddHandler oTimer.Tick, Sub()
                                        For Each f As Form In Application.OpenForms
                                            Dim w As PDPost.frmMessageBox = TryCast(f, PDPost.frmMessageBox)
                                            ' Only a visible box is answered, so a hidden instance
                                            ' is skipped.
                                            If w IsNot Nothing AndAlso w.Visible Then
                                                iPrompts += 1
                                                sCaption = w.Text
                                                sLabel = w.lblMessage.Text
                                                ' bYes is read when the prompt appears, so the test
                                                ' chooses the answer before each call.
                                                If bYes Then w.btnOK.PerformClick() Else w.btnCancel.PerformClick()
                                                Exit For
                                            End If
                                        Next
                                    End Sub
            oTimer.Start()
            Try
                File.WriteAllText(sIni, "DocumentName=Adobe Acrobat - Scan.PDF")
                bYes = True
                ' OK lets printing go on (True); Cancel returns False.
                Assert.True(CBool(CallPrivate(oForm, "CheckPDFWarning", New Object() {sIni})))
                Assert.Equal(1, iPrompts)
                Assert.Equal(PDPost.My.Settings.PDFWarningCaption, sCaption)
                Assert.Equal(PDPost.My.Settings.PDFWarningText, sLabel)
                bYes = False
                Assert.False(CBool(CallPrivate(oForm, "CheckPDFWarning", New Object() {sIni})))
                Assert.Equal(2, iPrompts)
                ' Not a PDF, or no INI: no prompt, printing goes on.
                File.WriteAllText(sIni, "DocumentName=Microsoft Word - Report.docx")
                Assert.True(CBool(CallPrivate(oForm, "CheckPDFWarning", New Object() {sIni})))
                ' A missing INI also means no prompt and True.
                Assert.True(CBool(CallPrivate(oForm, "CheckPDFWarning", New Object() {Path.Combine(sDir, "None.ini")})))
                Assert.Equal(2, iPrompts)
            Finally
                ' The timer stops before the folder goes, so no tick runs during cleanup.
                oTimer.Stop()
                Directory.Delete(sDir, True)
            End Try
        End Using
    End Sub

End Class
