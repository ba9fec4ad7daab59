' Exercises DrariRia's lower layers: CSV field and list encoding, the document names PDPost
' writes, support folders and file moves, the registry wrapper, saved user settings, the
' webservice cache and proof-list parsing. Each test makes its own scratch state, either a
' GUID-named temp folder or registry key, and removes it in a Finally block. The folder test
' points XDG_DATA_HOME at a temp folder and puts the old value back afterwards. Two tests reach
' PDPost's private members by reflection, so renaming those members breaks these tests at run
' time, not at compile time.
Imports System.IO
Imports DrariRia

Public Class DrariRiaFoundationTests

    ''' <summary>
    ''' The "N" format gives 32 hex digits with no hyphens, so each call makes a new folder; the
    ''' caller must delete it.
    ''' </summary>
    Private Shared Function NewTempDir() As String
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "drariria_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        Return sDir
    End Function

    <Fact>
    Public Sub CsvFieldsAndListsRoundTrip()
        ' Field by field: commas, quotes, line breaks and blanks come back as they went in.
        Dim sValues() As String = {"plain", "a,b", "say ""hi""", "", "x" & vbLf & "y", "last"}
        ' AddFld.CSV appends each value to sLine and advances i, as the count check after the loop
        ' shows.
        Dim sLine As String = ""
        Dim i As Integer = 0
        For Each sValue As String In sValues
            Dim s As String = sValue
            DP.AddFld.CSV(sLine, s, i)
        Next
        Assert.Equal(sValues.Length, i)
        ' ParseFld.CSV takes fields off the front of sLine, so reading in the same order returns
        ' the values in turn and leaves the line empty.
        For Each sValue As String In sValues
            Assert.Equal(sValue, DP.ParseFld.CSV(sLine))
        Next
        Assert.Equal("", sLine)

        ' Lists: blanks dropped, items trimmed, and escaping survives the trip.
        Dim sCsv As String = Globals.ListToCSV(New List(Of String) From {" A ", "", "B,C", "<D&E>"}, True)
        ' The True flag escapes markup, so the '<' in "<D&E>" must not appear raw in the joined
        ' text.
        Assert.DoesNotContain("<", sCsv)
        Assert.Equal(New List(Of String) From {"A", "B,C", "<D&E>"}, Globals.CSVToList(sCsv, True))
    End Sub

    ''' <summary>
    ''' PDPost's own (private) naming: the file id from the spool name, then the length cap.
    ''' </summary>
    Private Shared Function PDPostName(ByVal oPost As PDPost.frmMain, ByVal sDocument As String) As String
        ' Both lookups take only non-public instance methods; if one is missing, GetMethod returns
        ' Nothing and Invoke throws.
        Dim tPost As Type = GetType(PDPost.frmMain)
        Dim sId As String = CStr(tPost.GetMethod("ExtractFileID", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oPost, New Object() {"/spool/Job-0042.pdf"}))
        ' The file id comes from the fixed spool path "/spool/Job-0042.pdf", and 200 is passed as
        ' FixFileLength's last argument; only the file name without ".pdf" is compared.
        Dim sPath As String = CStr(tPost.GetMethod("FixFileLength", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oPost, New Object() {"/watch/", sDocument, sId & ".pdf", 200}))
        Return Path.GetFileNameWithoutExtension(sPath)
    End Function

    <Fact>
    Public Sub SplitMailingNameRecoversPDPostDocumentName()
        Using oPost As New PDPost.frmMain
            Assert.Equal("Report", Utils.SplitMailingName(PDPostName(oPost, "Report"), False))
            Assert.Equal("v1.2 notes", Utils.SplitMailingName(PDPostName(oPost, "v1.2 notes"), False))
            ' PDPost cuts a long name to 30 characters and marks it with ".-ms-.".
            Dim sLong As String = PDPostName(oPost, "A very long document name that goes on")
            Assert.Contains(".-ms-.", sLong)
            ' The 38-character name is cut to its first 30 characters, ending at "that"; passing
            ' True adds "..." after the cut.
            Assert.Equal("A very long document name that", Utils.SplitMailingName(sLong, False))
            Assert.Equal("A very long document name that...", Utils.SplitMailingName(sLong, True))
        End Using
        ' A name without PDPost's pattern comes back unchanged.
        Assert.Equal("dropped", Utils.SplitMailingName("dropped", False))
    End Sub

    <Fact>
    Public Sub SupportFoldersAndFileAdminMoves()
        ' Support builds its folders under XDG_DATA_HOME, so the old value is kept for the Finally
        ' block to restore.
        Dim sOldData As String = Environment.GetEnvironmentVariable("XDG_DATA_HOME")
        Dim sDir As String = NewTempDir()
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", sDir)
        Try
            ' The watch folder is the one PDPost writes to (PDPost builds it with backslashes).
            Dim sWatch As String = Support.WatchDirectory
            Assert.Equal(Path.Combine(sDir, "PrintDesktop", "watch") & "/", sWatch)
            Using oPost As New PDPost.frmMain
                ' GetFilePath joins with backslashes, so they are turned to slashes before
                ' comparing with WatchDirectory.
                Assert.Equal(sWatch, oPost.GetFilePath("Watch", "").Replace("\", "/"))
            End Using
            ' Only sDir itself was created, so these folders must have been made by Support.
            Assert.True(Directory.Exists(Support.ProfilesDirectory))
            Assert.True(Directory.Exists(Support.UserSettingsDirectory))

            ' A move replaces the destination; a missing source or an empty name does nothing.
            Dim sSource As String = Path.Combine(sWatch, "job.pdf")
            ' CombinePath takes the file name first and the folder second.
            Dim sDest As String = Support.FileAdmin.CombinePath("job.pdf", Support.CancelledDirectory)
            File.WriteAllText(sSource, "new")
            File.WriteAllText(sDest, "old")
            Support.FileAdmin.MoveFileNoError(sSource, sDest)
            Assert.False(File.Exists(sSource))
            Assert.Equal("new", File.ReadAllText(sDest))
            ' The source is already gone and the next name is empty; the destination still holds
            ' "new".
            Support.FileAdmin.MoveFileNoError(sSource, sDest)
            Support.FileAdmin.MoveFileNoError("", sDest)
            Assert.Equal("new", File.ReadAllText(sDest))
            ' WriteAllText writes "new" as three UTF-8 bytes with no BOM, hence a length of 3.
            Assert.Equal(3L, Support.FileAdmin.GetFileLength(sDest))

            ' A file another handle still holds can't be written; FileIO.MoveFile gives up after its retries.
            Using oHeld As New FileStream(sDest, FileMode.Open, FileAccess.ReadWrite, FileShare.Read)
                ' FileShare.Read lets other handles read but not write, so the write check fails
                ' while oHeld is open and passes once it is disposed.
                Assert.False(Support.FileAdmin.CanWriteToFile(sDest))
            End Using
            Assert.True(Support.FileAdmin.CanWriteToFile(sDest))
            ' sSource was moved away earlier, so this move cannot succeed and must throw rather
            ' than return.
            Assert.ThrowsAny(Of Exception)(Sub() FileIO.MoveFile(sSource, sDest, 2, 10))
            FileIO.ClearDirectory(sWatch)
            Assert.Empty(Directory.GetFileSystemEntries(sWatch))
        Finally
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", sOldData)
            Directory.Delete(sDir, True)
        End Try
    End Sub

    <Fact>
    Public Sub RegistryManagerSetGetDeleteUnderCurrentUser()
        ' A GUID suffix keeps repeated or parallel runs from sharing a key.
        Dim sKey As String = "SOFTWARE\DrariRiaTest" & Guid.NewGuid().ToString("N")
        Dim oResult As New PDGlobal.RegistryManager.Result
        Dim oReg As New PDGlobal.RegistryManager(Microsoft.Win32.RegistryHive.CurrentUser, sKey & "\")

        ' oResult is shared by every call and reflects only the most recent one, so each check
        ' reads it right after the call it tests.
        oReg.SetValue("OutputFolder", "/tmp/pd", Microsoft.Win32.RegistryValueKind.String, oResult)
        Assert.False(oResult.HasError, oResult.ErrorString)
        oReg.SetValue("DispRunTaskMode", 5, Microsoft.Win32.RegistryValueKind.DWord, oResult)
        Assert.Equal("/tmp/pd", oReg.GetValue("OutputFolder", oResult))
        ' A DWord value reads back as an Integer, so it compares equal to 5.
        Assert.Equal(5, oReg.GetValue("DispRunTaskMode", oResult))
        Assert.False(oResult.HasError)
        oReg.GetValue("Missing", oResult)
        Assert.True(oResult.HasError)

        ' CreateSubKey takes its path from the hive root, as the installer passes it.
        oReg.CreateSubKey(sKey & "\Shell\Open\Command", String.Empty, "app %1", oResult)
        Assert.False(oResult.HasError, oResult.ErrorString)
        Assert.Equal("app %1", New PDGlobal.RegistryManager(Microsoft.Win32.RegistryHive.CurrentUser, sKey & "\Shell\Open\Command").GetValue("", oResult))

        oReg.DeleteSubKeyTree(oResult)
        Assert.False(oResult.HasError, oResult.ErrorString)
        ' After the tree is deleted, the read returns Nothing and flags an error.
        Assert.Null(oReg.GetValue("OutputFolder", oResult))
        Assert.True(oResult.HasError)
        ' A key that is already gone deletes without error (uninstall goes on to the next key).
        oReg.DeleteSubKeyTree(oResult)
        Assert.False(oResult.HasError)
    End Sub

    <Fact>
    Public Sub UserSettingsSaveAndLoad()
        Dim sDir As String = NewTempDir()
        Try
            Dim oSaved As New UserSettings(sDir) With {.MailingFilter = "Live", .PreviewScale = 55, .UseInternalViewer = False,
                .DashboardSize = New Size(900, 600), .DashboardLocation = New Point(12, 34), .DefaultProfile = "Invoices"}
            ' Save writes UserConfigFile inside sDir, and a fresh instance on the same folder
            ' loads it back.
            oSaved.Save()
            Assert.True(File.Exists(oSaved.UserConfigFile))

            Dim oLoaded As New UserSettings(sDir)
            oLoaded.Load()
            Assert.Equal("Live", oLoaded.MailingFilter)
            Assert.Equal(55, oLoaded.PreviewScale)
            Assert.False(oLoaded.UseInternalViewer)
            Assert.Equal(New Size(900, 600), oLoaded.DashboardSize)
            Assert.Equal(New Point(12, 34), oLoaded.DashboardLocation)
            Assert.Equal("Invoices", oLoaded.DefaultProfile)
            ' AddressPopupTimesToShow was never set, so 5 is the value a load leaves when nothing
            ' was saved for it.
            Assert.Equal(5, oLoaded.AddressPopupTimesToShow)
        Finally
            Directory.Delete(sDir, True)
        End Try
    End Sub

    <Fact>
    Public Sub WebserviceCacheDropsExpiredItems()
        Dim oCache As New WebserviceCache
        oCache.AddCacheItem(New CacheItem("old", "1"))
        oCache.AddCacheItem(New CacheItem("fresh", "2"))
        oCache.UpdateCacheItemDateTime("old", Now.AddSeconds(-90))
        ' Clear takes a maximum age in milliseconds: "old" is 90 s old, above the 60 s limit, and
        ' goes; "fresh" was just added and stays.
        oCache.Clear(60000)
        Assert.False(oCache.CacheItemExists("old"))
        Assert.Equal("2", oCache.GetCacheItem("fresh").Data)
        ' Updating an item renews its age.
        oCache.UpdateCacheItemDateTime("fresh", Now.AddSeconds(-90))
        ' UpdateCacheItem resets the timestamp that was backdated by 90 s, so "fresh" survives the
        ' next Clear with the new data.
        oCache.UpdateCacheItem("fresh", "3")
        oCache.Clear(60000)
        Assert.Equal("3", oCache.GetCacheItem("fresh").Data)
        ' A zero limit removes the remaining item.
        oCache.Clear(0)
        Assert.Equal(0, oCache.ItemCount)
    End Sub

    <Fact>
    Public Sub ConvertProofListItemsReadsPacks()
        ' The first line is a title. Each row holds an index, a page count, a class, a pack or
        ' campaign and address lines. Row 1's quoted field keeps its comma, and the trailing ""
        ' ends the text with a line feed.
        Dim sList As String = String.Join(vbLf, {
            "ListTitle=Proofs",
            "1,2,First Class,Pack one,Mr A Smith,""1 High St, Flat 2"",Leeds",
            "2,1,Syrato,Campaign X,Ms B Jones",
            "3,1,Second Class,UNKNOWN,Nobody",
            "4,3,Standard Class,Pack four,Dr C Brown",
            ""})
        Dim oProofs As New ProofItems
        oProofs.ConvertProofListItems("mailing-guid", sList)

        ' The UNKNOWN pack is dropped but still uses up printed ID 2.
        Assert.Equal(3, oProofs.Count)
        ' Row 1 has page count 2 and "First Class"; its quoted field becomes AddressLine2 and
        ' "Leeds" becomes AddressLine3.
        Dim oFirst As ProofItem = oProofs.GetProofItem(ProofItems.PreviewID.Printed1)
        Assert.Equal(2, oFirst.PageCount)
        Assert.Equal(ProofItem.eIndiciaType.eFirst, oFirst.DespatchType)
        Assert.Equal("1 High St, Flat 2", oFirst.AddressLine2)
        Assert.Equal("Leeds", oFirst.AddressLine3)
        Assert.Equal("Campaign X", oProofs.GetProofItem(ProofItems.PreviewID.Syrato1).SyratoTitle)
        ' Row 3's UNKNOWN pack takes Printed2 but is not kept, so Printed2 is Nothing and row 4
        ' becomes Printed3.
        Assert.Null(oProofs.GetProofItem(ProofItems.PreviewID.Printed2))
        ' Standard class under the Docmail brand shows the Docmail logo.
        Assert.Equal(ProofItem.eIndiciaType.eDocmail, oProofs.GetProofItem(ProofItems.PreviewID.Printed3).DespatchType)
    End Sub

End Class
