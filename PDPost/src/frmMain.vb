' Runs as a short-lived helper that takes one spooled print file from the command line and moves
' it into a watch folder under a name built from its companion INI file. The load handler does all
' the work and then ends the process. It reads the INI's documentname entry, which can trigger a
' warning before printing PDFs and supplies the original document name. It builds a target name
' from that name, a numeric ID taken from the INI file name and a time stamp, then shortens it to
' fit a length limit. Folder paths come from the settings, resolved through the special-folder
' helpers, and a per-user named mutex brackets the launch of a companion application and the file
' move.
Imports System.IO
Imports System.Text
Imports System.Threading

Public Class frmMain

    ''' <summary>
    ''' Named per-user mutex opened in the load handler and owned only around launching the
    ''' companion app and moving the file.
    ''' </summary>
    Dim oMutex As Mutex
    ''' <summary>
    ''' Marker placed between the original document name and the file ID in the target name;
    ''' FixFileLength swaps it for the marker below whenever it shortens the name, so a shortened
    ''' name can be told apart.
    ''' </summary>
    Private sFileSplitID As String = ".-mr-."
    Private sFileSplitIDShortened As String = ".-ms-."

    Public Class SpecialFolderNameConv

        ''' <summary>
        ''' Matching is case-insensitive through UCase, and both spellings of favorites are
        ''' accepted; any other name falls through to LocalApplicationData. Example: "mymusic" gives
        ''' MyMusic, "Temp" gives LocalApplicationData.
        ''' </summary>
        Public Shared Function FromString(ByVal sSpecialFolderName As String) As Environment.SpecialFolder

            Select Case UCase(sSpecialFolderName)
                Case "DESKTOP"
                    Return Environment.SpecialFolder.Desktop
                Case "PROGRAMS"
                    Return Environment.SpecialFolder.Programs
                Case "PERSONAL"
                    Return Environment.SpecialFolder.Personal
                Case "FAVORITES", "FAVOURITES"
                    Return Environment.SpecialFolder.Favorites
                Case "RECENT"
                    Return Environment.SpecialFolder.Recent
                Case "SENDTO"
                    Return Environment.SpecialFolder.SendTo
                Case "STARTMENU"
                    Return Environment.SpecialFolder.StartMenu
                Case "MYMUSIC"
                    Return Environment.SpecialFolder.MyMusic
                Case "DESKTOPDIRECTORY"
                    Return Environment.SpecialFolder.DesktopDirectory
                Case "MYCOMPUTER"
                    Return Environment.SpecialFolder.MyComputer
                Case "APPLICATIONDATA"
                    Return Environment.SpecialFolder.ApplicationData
                Case "LOCALAPPLICATIONDATA"
                    Return Environment.SpecialFolder.LocalApplicationData
                Case "COMMONAPPLICATIONDATA"
                    Return Environment.SpecialFolder.CommonApplicationData
                Case "PROGRAMFILES"
                    Return Environment.SpecialFolder.ProgramFiles
                Case "COMMONPROGRAMFILES"
                    Return Environment.SpecialFolder.CommonProgramFiles

                Case Else

            End Select

            ' If we get this far, return the default value!
            Return Environment.SpecialFolder.LocalApplicationData

        End Function

    End Class

    ''' <summary>
    ''' Every path through this handler ends with End or Environment.Exit. The expected command line
    ''' is the program path plus one argument: the full path of the spooled print file, with an INI
    ''' file of the same base name beside it.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Dim sCmdLineParams() As String = Environment.GetCommandLineArgs

        ' Setting TopMost to True and straight back to False brings the window in front of others
        ' without leaving it always on top, so later prompts are visible.
        Me.WindowState = FormWindowState.Normal
        Me.Focus()
        Me.BringToFront()
        Me.TopMost = True
        Me.TopMost = False

        ' Diagnostic setting that shows every received argument, one per line, before processing
        ' continues.
        If My.Settings.TestProcessSpawn Then

            Dim sTmp As String = ""
            If Not sCmdLineParams Is Nothing AndAlso sCmdLineParams.Length > 0 Then

                For Each s As String In sCmdLineParams
                    sTmp += s + vbNewLine
                Next
                MsgBox(sTmp)

            Else

                MsgBox("No args passed")

            End If

        End If

        ' Element 0 is the program path, so exactly two elements means exactly one file argument;
        ' anything else ends the process with no message.
        If sCmdLineParams.Length <> 2 Then

            End

        End If

        Dim sPostFileName As String = sCmdLineParams(1)

        If sPostFileName = "" Then

            End

        End If

        ' Only when both the folder and the file are missing: the folder is created so a later job
        ' can be written there, but this job is lost and must be resent.
        If Not Directory.Exists(Path.GetDirectoryName(sPostFileName)) AndAlso Not File.Exists(sPostFileName) Then

            Directory.CreateDirectory(Path.GetDirectoryName(sPostFileName))

            MsgBox("The print driver was unable to copy the print file to the pre-defined temporary folder. The folder has now been created, but you will need to re-submit the print file.")

            End

        End If

        Dim sIniFilename As String = GetIniFilename(sPostFileName)

        If sIniFilename <> "" Then
            If My.Settings.ShowPDFWarning Then

                ' False only when the INI names a .pdf document and the user does not accept the
                ' prompt.
                Dim bCanPrint As Boolean = CheckPDFWarning(sIniFilename)

                If Not bCanPrint Then

                    ' User has declined, need to delete any existing files and exit

                    If sPostFileName <> "" Then
                        ' Deletion errors are ignored so that the exit below is always reached.
                        Try
                            File.Delete(sPostFileName)
                        Catch ex As Exception
                        End Try
                    End If
                    If sIniFilename <> "" Then
                        Try
                            File.Delete(sIniFilename)
                        Catch ex As Exception
                        End Try
                    End If

                    End

                End If
            End If
        End If

        Dim sNewFilename As String = ""
        ' DeleteFile is False, so the INI stays in place until after the move. GetOriginalFilename
        ' returns "" when the INI is missing or empty, which leads to the message below; otherwise
        ' its fallback is the print file's own name.
        Dim sOriginalFilename As String = Path.GetFileNameWithoutExtension(GetOriginalFilename(sIniFilename, sPostFileName, False))

        If sOriginalFilename <> "" Then

            ' Example: an INI named job-0042.ini at 30 min 15.123 s past the hour gives
            ' ".-mr-.42.3015123.pdf".
            Dim sTmpFileID As String = ExtractFileID(sIniFilename) + ".pdf"
            ' An empty file name makes GetFilePath return just the watch folder, ending in a
            ' backslash and created if missing.
            Dim sPath As String = GetFilePath(My.Settings.WatchDirectoryName, "")
            ' Caps the whole path at 200 characters and the document name at 30.
            sNewFilename = FixFileLength(sPath, sOriginalFilename, sTmpFileID, 200)

        Else
            MsgBox("PDPost - Unable to identify name of file to be printed")
            End

        End If

        ' Derived from the final target name so both share a base name; GetFilePath lower-cases
        ' the file name part, so this INI name is lower case even when the target name is not.
        Dim sNewIniFilename As String = GetFilePath(My.Settings.WatchDirectoryName, Path.GetFileName(GetIniFilename(sNewFilename)))

        Dim bMutexWait As Boolean = False
        Dim WaitOK As Boolean = False
        ' The Local\ prefix scopes the name to the current session and the user name separates
        ' users; any process opening the same name shares the lock.
        Dim sMutex As String = "Local\" & Environment.UserName & ".PrintDesktopMutex"

        ' Created without initial ownership; ownership is taken only by WaitOne below.
        oMutex = New Mutex(False, sMutex)

        ' Runs once normally. A second pass happens only when WaitOne throws
        ' AbandonedMutexException before bMutexWait is set, so after the release in Finally the
        ' wait is repeated.
        Do While Not bMutexWait

            Try
                ' if we use -1, it doesn't release the form for ages if it starts at the same time as PrintDesktop
                WaitOK = oMutex.WaitOne(2000)
                bMutexWait = True ' whether the wait succeeds or times out, we're done

                ' The companion app is started only when the wait succeeds. The file is still
                ' moved after a timeout, and also when AppToRun cannot be started (Shell throws
                ' FileNotFoundException when it is not beside PDPost.exe).
                Try
                    ' The path is quoted so folders with spaces survive Shell, which returns
                    ' without waiting for the app to exit.
                    If WaitOK Then Shell("""" & Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), My.Settings.AppToRun) & """")
                Catch ex As FileNotFoundException
                End Try

                ' Ensure target folder exists, and if not, create it
                If Not Directory.Exists(Path.GetDirectoryName(sNewFilename)) Then
                    Directory.CreateDirectory(Path.GetDirectoryName(sNewFilename))
                End If

                ' File.Move fails when the destination exists, so any leftover target and an INI
                ' of the same name are removed first; errors here are ignored and would surface as
                ' the move message below.
                If File.Exists(sNewFilename) Then
                    Try
                        File.Delete(sNewFilename)
                    Catch ex As Exception
                    End Try
                End If

                If File.Exists(sNewIniFilename) Then
                    Try
                        File.Delete(sNewIniFilename)
                    Catch ex As Exception
                    End Try
                End If

                Try
                    ' A failed move shows a message but processing continues, so the source INI is
                    ' still deleted.
                    File.Move(sPostFileName, sNewFilename)
                Catch ex As Exception
                    MsgBox(String.Format("PDPost was unable to move file {0} to {1}.", sPostFileName, sNewFilename))
                End Try

                If File.Exists(sIniFilename) Then
                    Try
                        File.Delete(sIniFilename)
                    Catch ex As Exception
                    End Try
                End If

            Catch ex As AbandonedMutexException

                ' This exception means the thread now owns the mutex, so it is marked as acquired
                ' for the release in Finally.
                WaitOK = True

            Finally

                ' Release only when owned; ReleaseMutex after a timed-out wait would throw.
                If WaitOK Then oMutex.ReleaseMutex()

            End Try

        Loop

        ' Ends the process straight from Load, so the form is never left on screen.
        Environment.Exit(0)

    End Sub

    ''' <summary>
    ''' Builds sPath + sFilename + sFileID. The name is first cut to 30 characters, then one
    ''' trailing character at a time is dropped until the whole string fits iMaxLength. sFilename is
    ''' ByRef, so the caller's variable receives the shortened name. Example: a 45-character name is
    ''' cut to 30; with a 150-character path and a 20-character ID the total is 200, which fits, so
    ''' no further trimming happens.
    ''' </summary>
    Private Function FixFileLength(ByVal sPath As String, ByRef sFilename As String, ByVal sFileID As String, ByVal iMaxLength As Integer) As String

        Dim bFilenameAdjusted As Boolean = False
        Dim sTmpPath As String
        Dim LenOK As Boolean

        If sFilename.Length > 30 Then
            sFilename = sFilename.Substring(0, 30)
            bFilenameAdjusted = True
        End If

        sTmpPath = sPath + sFilename + sFileID

        LenOK = (sTmpPath.Length <= iMaxLength)

        Do While Not LenOK

            bFilenameAdjusted = True
            sFilename = sFilename.Substring(0, sFilename.Length - 1)
            sTmpPath = sPath + sFilename + sFileID
            LenOK = (sTmpPath.Length <= iMaxLength)

        Loop

        ' Any shortening, even just the 30-character cut, swaps the marker, and Replace acts on
        ' the whole path string.
        If bFilenameAdjusted Then
            sTmpPath = sTmpPath.Replace(sFileSplitID, sFileSplitIDShortened)
        End If

        Return sTmpPath

    End Function

    ''' <summary>
    ''' Collects the characters after the last hyphen of the INI base name, walking back from the
    ''' end. Example: "job-0042" yields "0042", which CInt turns into "42". A non-numeric tail such
    ''' as "abc" is kept as is, and a name without a hyphen yields the whole base name.
    ''' </summary>
    Private Function ExtractFileID(ByVal sFilename As String) As String

        Dim sTmp As String = ""
        Dim sTmpFilename As String = Path.GetFileNameWithoutExtension(sFilename)

        Do While sTmpFilename.Length > 0 AndAlso Not sTmpFilename.EndsWith("-")
            sTmp = sTmpFilename.Substring(sTmpFilename.Length - 1, 1) + sTmp
            sTmpFilename = sTmpFilename.Substring(0, sTmpFilename.Length - 1)
        Loop

        If sTmp.Trim() <> "" Then
            Try
                sTmp = CInt(sTmp).ToString()
            Catch
            End Try
        End If

        ' Adds minutes, seconds and milliseconds of the current time; the hour and date are not
        ' part of the stamp, so its values repeat every hour.
        sTmp = sFileSplitID + sTmp + "." + Format(Now(), "mmssfff")

        Return sTmp

    End Function

    ''' <summary>
    ''' True only when neither the file name part nor the folder part contains characters the
    ''' platform rejects; any exception from the Path calls counts as not OK.
    ''' </summary>
    Private Function FilenameIsOK(ByVal fileName As String) As Boolean
        Try
            Dim sFilename As String = Path.GetFileName(fileName)
            Dim sPath As String = Path.GetDirectoryName(fileName)

            Return Not sFilename.Intersect(Path.GetInvalidFileNameChars).Any AndAlso Not sPath.Intersect(Path.GetInvalidPathChars).Any()
        Catch
            Return False ' unsafe chars
        End Try
    End Function

    ''' <summary>
    ''' True only if the file can be opened for reading and then opened exclusively for read and
    ''' write; any failure, such as a lock held by another process or a missing file, gives False.
    ''' With no declared return type, the result is an Object.
    ''' </summary>
    Private Function HasAccess(ByVal ltFullPath As String)

        Try

            Using streamReader = New StreamReader(ltFullPath)
                streamReader.Close()
            End Using
            Using fileStream = File.Open(ltFullPath, FileMode.Open, FileAccess.ReadWrite, FileShare.[None])
                fileStream.Close()
                Return True
            End Using

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Keeps the folder and base name and swaps the extension for .ini, e.g. C:\spool\job-0042.ps
    ''' becomes C:\spool\job-0042.ini.
    ''' </summary>
    Private Function GetIniFilename(ByVal sFilename As String) As String

        Return Path.GetDirectoryName(sFilename) & "\" & Path.GetFileNameWithoutExtension(sFilename) & ".ini"

    End Function

    ''' <summary>
    ''' Returns True, allowing printing, unless the INI names a .pdf document and the prompt result
    ''' is not OK.
    ''' </summary>
    Private Function CheckPDFWarning(ByVal sIniFilename As String) As Boolean

        Dim sTmp() As String
        Dim sTmpParams() As String
        Dim sThisParam As String
        Dim iAttempts As Integer = 0

        If Not File.Exists(sIniFilename) Then Return True

        sTmp = Nothing
        ' Now attempt to read contents - if we get an exception, try again
        Do While iAttempts < My.Settings.FileWaitMaxCount
            Try
                sTmp = File.ReadAllLines(sIniFilename)
            Catch ex As Exception
                GoTo RetryReadFile
            End Try
            ' Reached only after a successful read; a failed read jumps past it to the retry step.
            Exit Do
RetryReadFile:
            iAttempts = iAttempts + 1
            System.Threading.Thread.Sleep(My.Settings.FileWaitMSSleep)

        Loop

        If sTmp Is Nothing OrElse sTmp.Length = 0 Then
            Return True
        End If

        For Each sLine In sTmp
            If Trim(sLine) <> "" Then
                ' Only lines with exactly one '=' are considered, so a value that itself contains
                ' '=' is skipped; key and value compare case-insensitively.
                sTmpParams = sLine.Split(New Char() {"="c})
                If sTmpParams.Length = 2 Then
                    sThisParam = sTmpParams(0)
                    If LCase(sThisParam) = "documentname" Then
                        sThisParam = LCase(sTmpParams(1))
                        ' The first documentname ending in .pdf decides the result; documentname
                        ' lines with other extensions are passed over and scanning continues.
                        If sThisParam.EndsWith(".pdf") Then ' need to prompt user
                            Dim DialogResult As DialogResult = ShowPrompt("Yes", "No", My.Settings.PDFWarningText, My.Settings.PDFWarningCaption)
                            If DialogResult = Windows.Forms.DialogResult.OK Then
                                Return True
                            Else
                                Return False ' This doesn't cause the "Post to PDF" process to proceed
                            End If
                        End If
                    End If
                End If
            End If
        Next sLine

        Return True

    End Function

    ''' <summary>
    ''' Takes the first documentname entry and returns the text after its first hyphen, e.g.
    ''' "12-Quarterly report.docx" gives "Quarterly report.docx"; a value without a hyphen is used
    ''' whole. Returns "" when the INI is missing, unreadable or empty, and the file name of
    ''' DefaultFilename when the value is blank, holds invalid characters or an error occurs.
    ''' </summary>
    Private Function GetOriginalFilename(ByVal IniFilename As String, ByVal DefaultFilename As String, ByVal DeleteFile As Boolean) As String

        Dim sTmp() As String
        Dim sTmpParams() As String
        Dim sThisParam As String
        Dim iAttempts As Integer = 0
        Dim bFilenameFound As Boolean = False
        Dim sFilename As String = ""

        If Not File.Exists(IniFilename) Then Return ""

        Try

            sTmp = Nothing
            ' Now attempt to get the contents - if we get an exception, try again
            Do While iAttempts < My.Settings.FileWaitMaxCount
                Try
                    sTmp = File.ReadAllLines(IniFilename)
                    Exit Do
                Catch ex As Exception
                End Try
                iAttempts = iAttempts + 1
                System.Threading.Thread.Sleep(My.Settings.FileWaitMSSleep)
            Loop

            If sTmp Is Nothing OrElse sTmp.Length = 0 Then
                Return ""
            End If

            For Each sLine In sTmp
                ' bFilenameFound stops later documentname lines from overriding the first one,
                ' even when the first has no usable name.
                If Trim(sLine) <> "" AndAlso Not bFilenameFound Then
                    sTmpParams = sLine.Split(New Char() {"="c})
                    If sTmpParams.Length = 2 Then
                        sThisParam = sTmpParams(0)
                        If LCase(sThisParam) = "documentname" Then
                            bFilenameFound = True
                            sThisParam = sTmpParams(1)
                            If sThisParam.Contains("-") Then
                                sFilename = sThisParam
                                ' Cannot run forever because the Contains check guarantees a
                                ' hyphen; it stops at the first one, which the next line strips.
                                Do While Not sFilename.StartsWith("-")
                                    sFilename = sFilename.Substring(1, sFilename.Length - 1)
                                Loop
                                If sFilename.StartsWith("-") Then sFilename = sFilename.Substring(1, sFilename.Length - 1)
                            Else
                                sFilename = sThisParam
                            End If
                        End If
                    End If
                End If
            Next sLine

            If sFilename.Trim() <> "" AndAlso FilenameIsOK(sFilename) Then
                Return sFilename.Trim()
            Else
                Return Path.GetFileName(DefaultFilename)
            End If

        Catch ex As Exception

            Return Path.GetFileName(DefaultFilename)

        Finally

            ' Runs on every return inside the Try, including the empty-content return, but not on
            ' the missing-file return above it.
            If DeleteFile Then
                ' We should now be safe to go ahead and delete the INI file
                Try
                    File.Delete(IniFilename)
                Catch ex As Exception
                End Try
            End If

        End Try

    End Function

    ''' <summary>
    ''' Windows API that reads a key from an INI section, copying at most nSize characters into the
    ''' buffer.
    ''' </summary>
    Private Declare Auto Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileString" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Reads Keyname from section Appname into a 300-character buffer, so longer values come back
    ''' cut short. The count returned by the API is not used, and an exception from the call returns
    ''' DefaultValue.
    ''' </summary>
    Private Function GetIniValue(ByVal Appname As String, ByVal Keyname As String, ByVal DefaultValue As String, ByVal IniFilename As String) As String
        Dim RetVal As Integer
        Try

            Dim objResult As New StringBuilder(300)
            RetVal = GetPrivateProfileString(Appname, Keyname, DefaultValue, objResult, objResult.Capacity, IniFilename)
            Return objResult.ToString()

        Catch ex As Exception
            Return DefaultValue
        End Try
    End Function

    ''' <summary>
    ''' Returns a folder built from SpecialFolderName, RootFolderName and subDir, separated by
    ''' single backslashes and created if missing, with the lower-cased file name appended.
    ''' %username% in either argument is matched in any case, because the text is lower-cased first,
    ''' and becomes the current user name.
    ''' </summary>
    Public Function GetFilePath(ByVal subDir As String, ByVal filename As String) As String

        Dim bUseCustomDirName As Boolean = True
        Dim sPath As String = ""

        subDir = subDir.Trim().ToLower().Replace("%username%", Environment.UserName)
        filename = filename.Trim().ToLower().Replace("%username%", Environment.UserName)

        If subDir.Contains("%") Then

            Dim iPos1 As Integer = subDir.IndexOf("%", 0)

            If iPos1 > -1 Then

                Dim iPos2 As Integer = subDir.IndexOf("%", iPos1 + 1)

                If iPos2 > -1 Then

                    Dim sSpecialFolderName As String = subDir.Substring(iPos1 + 1, iPos2 - iPos1 - 1)
                    sPath = GetSpecialFolderAsString(sSpecialFolderName)
                    Dim sTmp As String = subDir.Replace(sSpecialFolderName, "").Replace("%", "")

                    If Not sPath.EndsWith("\") AndAlso Not sTmp.StartsWith("\") Then sPath = sPath + "\"
                    sPath = sPath + sTmp

                End If

            End If

        End If

        If bUseCustomDirName Then

            ' Example: SpecialFolderName "Personal", RootFolderName "Print" and subDir "Out" give
            ' the Personal folder path followed by \Print\out\.
            sPath = GetSpecialFolderAsString(My.Settings.SpecialFolderName) + "\" & My.Settings.RootFolderName
            If Not sPath.EndsWith("\") Then sPath = sPath + "\"
            If subDir <> "" Then
                sPath = sPath & subDir
                If Not sPath.EndsWith("\") Then sPath = sPath + "\"
            End If

        End If

        ' CreateDirectory creates every missing level of the path.
        If Not Directory.Exists(sPath) Then Directory.CreateDirectory(sPath)

        sPath = sPath + filename

        Return sPath

    End Function

    ''' <summary>
    ''' Values containing a colon are taken as literal paths: trailing backslashes are removed, then
    ''' the text is lower-cased and %username% replaced. Other values go through
    ''' SpecialFolderNameConv.
    ''' </summary>
    Private Function GetSpecialFolderAsString(ByVal folder As String) As String

        Dim sefResult As Environment.SpecialFolder

        If folder.Contains(":") Then

            folder = folder.Trim()

            Do While folder.EndsWith("\")
                folder = folder.Substring(0, folder.Length - 1)
            Loop

            Return folder.Trim().ToLower().Replace("%username%", Environment.UserName)

        Else

            ' An empty name skips the lookup and leaves sefResult at its default of zero, which is
            ' Desktop, while an unknown name resolves to LocalApplicationData.
            If folder <> "" Then sefResult = SpecialFolderNameConv.FromString(folder)
            Return Environment.GetFolderPath(sefResult)

        End If

    End Function

    ''' <summary>
    ''' Shows the modal prompt with the given button, message and caption texts and returns its
    ''' result; the form is disposed in Finally whether the dialog returns or throws.
    ''' </summary>
    Function ShowPrompt(ByVal sOKButtonText As String, ByVal sCancelButtonText As String, ByVal sLabelText As String, ByVal sCaptionText As String) As DialogResult

        Dim w As frmMessageBox = New frmMessageBox()
        Try
            ' Ensures that the labels will be drawn.
            w.Focus()
            w.BringToFront()
            ' Displays the MessageBox.
            Return w.ShowDialog(sOKButtonText, sCancelButtonText, sLabelText, sCaptionText)
        Finally
            w.Dispose()
            w = Nothing
        End Try

    End Function

End Class
