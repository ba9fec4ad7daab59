' Checks how print jobs, saved profiles, address CSV files and help text are stored and read back,
' using xUnit facts that work on real files. Job tests run inside KeepingDataFile. It copies the
' shared jobs data file before the test body and restores or deletes it afterwards. The other
' tests either use a fresh temporary folder from NewTempDir or delete the one file they wrote in a
' Finally block. A newly constructed DataFile must find what Globals.JobsDataFile.Add stored,
' which shows that Add writes to disk and the constructor reads it back.
Imports System.IO
Imports DrariRia

Public Class MailingDataTests

    ''' <summary>
    ''' Makes a uniquely named folder under the system temp path. The GUID in "N" format keeps
    ''' repeated or parallel runs apart, and every caller deletes the folder recursively in its
    ''' Finally block.
    ''' </summary>
    Private Shared Function NewTempDir() As String
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "mailingdata_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        Return sDir
    End Function

    ''' <summary>
    ''' Runs the test and puts the user's data file back as it was.
    ''' </summary>
    Private Shared Sub KeepingDataFile(ByVal oTest As Action)
        Dim sFile As String = Globals.JobsDataFile.Filename
        Dim bExisted As Boolean = File.Exists(sFile)
        ' The whole file is copied as bytes. When it did not exist, oSaved stays Nothing and the
        ' Finally branch deletes whatever the test created.
        Dim oSaved() As Byte = If(bExisted, File.ReadAllBytes(sFile), Nothing)
        Try
            oTest()
        Finally
            ' This runs even when an assertion throws, so a failed test does not leave its jobs in
            ' the data file.
            If bExisted Then File.WriteAllBytes(sFile, oSaved) Else File.Delete(sFile)
        End Try
    End Sub

    <Fact>
    Public Sub DataFileJobsSurviveReloadAndNewestJobOfAFileIsFound()
        KeepingDataFile(
            Sub()
                ' A random path that need not exist; only its text is used as the job's source
                ' name.
                Dim sDoc As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".pdf")
                ' oOld is dated five minutes back, and oNew keeps the default DateCreated. oNew is
                ' expected to be found, so that default must be later. The quoted comma in
                ' DocumentName checks that the stored format escapes separators and quotes.
                Dim oOld As New DataFile.Item With {.SourceTemplateFilename = sDoc, .DateCreated = Now.AddMinutes(-5), .Status = DataFile.Item.StatusEnum.Cancelled}
                Dim oNew As New DataFile.Item With {.SourceTemplateFilename = sDoc, .Status = DataFile.Item.StatusEnum.Waiting, .NoCsvFile = True, .DocumentName = "Report, ""final"""}
                ' The newer job is added first, so finding it shows that the search orders by date
                ' and not by insertion.
                Globals.JobsDataFile.Add(oNew)
                Globals.JobsDataFile.Add(oOld)

                Dim oReloaded As New DataFile
                ' The path is upper-cased to check that the file name comparison ignores case.
                Dim oFound As DataFile.Item = oReloaded.FindLastItemByFileNameAndDateDesc(New FileInfo(sDoc.ToUpper))
                Assert.Equal(oNew.Key, oFound.Key)
                Assert.Equal(DataFile.Item.StatusEnum.Waiting, oFound.Status)
                Assert.True(oFound.NoCsvFile)
                Assert.Equal("Report, ""final""", oFound.DocumentName)
                ' SourceTemplateFilenameOrig is never set here; it is expected to be the source
                ' name with ".orig" appended.
                Assert.Equal(sDoc & ".orig", oFound.SourceTemplateFilenameOrig)
                ' The older, cancelled job is still stored after reloading and can be fetched by
                ' its Key.
                Assert.Equal(oOld.Key, oReloaded.FindItemByKey(oOld.Key).Key)
                ' This name only starts with the job's path, so it must not match; the search
                ' returns Nothing when no job matches.
                Assert.Null(oReloaded.FindLastItemByFileNameAndDateDesc(New FileInfo(sDoc & ".other.pdf")))
            End Sub)
    End Sub

    <Fact>
    Public Sub SavedProfileIsListedAndLoadsBackEqual()
        ' The GUID suffix keeps the name apart from any profile already in the user's folder.
        Dim sName As String = "Test profile " & Guid.NewGuid().ToString("N")
        Dim sFile As String = Path.Combine(Support.ProfilesDirectory, sName & ".profile")
        Dim oProfile As New clsProfile With {.Product = clsProfile.eProduct.Posters, .PrintCompany_PrintMono = True, .AutoSubmit = True,
            .OuterEnvelope = clsProfile.eOuterEnvelopes.ClosedFaceEnvelope,
            .CFE = New clsProfile.OuterEnvelopeSettings With {.EnvelopeName = "Brown C5", .EnvelopeGUID = Guid.NewGuid}}
        ' ReplyEnvelope is used without being assigned, so a new clsProfile is expected to create
        ' one.
        oProfile.ReplyEnvelope.EnvelopeName = "Freepost"
        oProfile.ReplyEnvelope.IsLibraryItem = True
        ' The two added documents differ in every field, and one has an empty FilePath, so the
        ' round trip covers empty strings and both document types.
        oProfile.AddedDocuments.Add(New clsProfile.AddedDocument("Terms & conditions", "", Guid.NewGuid, clsProfile.eAddedDocumentType.Library, False))
        oProfile.AddedDocuments.Add(New clsProfile.AddedDocument("Flyer.pdf", "/tmp/Flyer.pdf", Guid.NewGuid, clsProfile.eAddedDocumentType.Upload, True))
        oProfile.PrintComanyInsertList.Add("Leaflet <A5>")
        Try
            oProfile.Save(sFile)
            Dim oProfiles As New Profiles(Support.ProfilesDirectory)
            ' Profiles scans the folder and is expected to key each file by its name without
            ' ".profile", returning the full path.
            Assert.Equal(sFile, oProfiles(sName))

            Dim oLoaded As New clsProfile
            oLoaded.Load(sFile)
            Assert.Equal(clsProfile.eProduct.Posters, oLoaded.Product)
            ' PrintDuplex is never set on the saved profile, so it must load back as False.
            Assert.Equal({True, False, True}, {oLoaded.PrintCompany_PrintMono, oLoaded.PrintCompany_PrintDuplex, oLoaded.AutoSubmit})
            Assert.Equal(clsProfile.eOuterEnvelopes.ClosedFaceEnvelope, oLoaded.OuterEnvelope)
            Assert.Equal(oProfile.CFE.EnvelopeGUID, oLoaded.CFE.EnvelopeGUID)
            Assert.Equal("Brown C5", oLoaded.CFE.EnvelopeName)
            Assert.Equal("Freepost", oLoaded.ReplyEnvelope.EnvelopeName)
            Assert.True(oLoaded.ReplyEnvelope.IsLibraryItem)
            ' Each added document is flattened to one pipe-joined string, so the two sequences are
            ' compared field by field and in order.
            Assert.Equal(oProfile.AddedDocuments.Select(Function(d) $"{d.ID}|{d.FilePath}|{d.DocumentGUID}|{d.DocumentType}|{d.IsUploaded}"),
                         oLoaded.AddedDocuments.Select(Function(d) $"{d.ID}|{d.FilePath}|{d.DocumentGUID}|{d.DocumentType}|{d.IsUploaded}"))
            Assert.Equal({"Leaflet <A5>"}, oLoaded.PrintComanyInsertList)

            ' No closed-face envelope and no lists load back as such.
            Call New clsProfile().Save(sFile)
            ' Loading into the same oLoaded instance checks that Load replaces the earlier CFE and
            ' lists instead of keeping them.
            oLoaded.Load(sFile)
            Assert.Null(oLoaded.CFE)
            Assert.Empty(oLoaded.AddedDocuments)
            Assert.Empty(oLoaded.PrintComanyInsertList)
        Finally
            File.Delete(sFile)
        End Try
    End Sub

    <Fact>
    Public Sub AddressesReadAndWriteQuotedFieldsUnchanged()
        Dim sDir As String = NewTempDir()
        Try
            ' This Address is built only to call GetCSVHeader; its values are not written to the
            ' file.
            Dim oAddress As New Address(0, {Guid.Empty.ToString, "0", "0", "0", "0", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
            ' The first record covers CSV quoting: a comma inside quotes, doubled quotes, and a
            ' line break inside a quoted field. The second record leaves most fields empty. Every
            ' line ends with CRLF, so the written file can be compared as text.
            Dim sText As String = oAddress.GetCSVHeader & vbCrLf &
                "6f9619ff-8b86-d011-b42d-00c04fc964ff,1,Mr,John,Smith,,""Smith, Jones & Co"",""1 """"High"""" St"",Flat 2,,,,,""Line one" & vbCrLf & "line two"",,,1,0,0" & vbCrLf &
                "7f9619ff-8b86-d011-b42d-00c04fc964ff,2,,,,The Occupier,,,Town,,,,,,,,2,0,0" & vbCrLf
            File.WriteAllText(Path.Combine(sDir, "in.csv"), sText)

            ' The first Boolean decides validation: with False every record is kept, and with
            ' True, further down, records failing Address.Validate are dropped.
            Dim oAddresses As New Addresses(Path.Combine(sDir, "in.csv"), False, True)
            Assert.Equal(2, oAddresses.Count)
            ' Doubled quotes inside a quoted field are unescaped on reading.
            Assert.Equal("1 ""High"" St", oAddresses(0).Address1)
            Assert.Equal("Smith", oAddresses(0).Surname)
            ' The output must equal the input exactly, header included. So fields are quoted again
            ' only where they hold commas, quotes or line breaks, as "The Occupier" and "Flat 2"
            ' stay unquoted.
            oAddresses.WriteFile(Path.Combine(sDir, "out.csv"), True, False)
            Assert.Equal(sText, File.ReadAllText(Path.Combine(sDir, "out.csv")))

            ' The second record has no Address1, so it fails Address.Validate.
            Assert.Single(New Addresses(Path.Combine(sDir, "in.csv"), True, True))
            ' A missing input file gives an empty collection, not an exception.
            Assert.Empty(New Addresses(Path.Combine(sDir, "none.csv"), False, True))
        Finally
            Directory.Delete(sDir, True)
        End Try
    End Sub

    <Fact>
    Public Sub HelpTextComesFromThePageOrFallsBack()
        Dim oHelp As New HelpText
        Dim sPage As String = HelpText.PageContent_PrintDriver
        Assert.StartsWith("<h2>Your mailing</h2>", oHelp.GetHelpText(sPage, "MailingBar", "Docs", "Help"))
        Assert.Contains("Docs prints and posts", oHelp.GetHelpText(sPage, "MailingOptionsProduct", "Docs", "Help"))
        ' "Mailing" is only the start of an entry's name; the other two have none in the page.
        Assert.Equal(HelpText.DefaultHelpText, oHelp.GetHelpText(sPage, "Mailing", "Docs", "Help"))
        Assert.StartsWith("<h2>Extract addresses</h2>", oHelp.GetHelpText(sPage, "ExtractAddressesOcrImageDpi", "Docs", "Help"))
        ' A Nothing page gives the default text instead of throwing.
        Assert.Equal(HelpText.DefaultHelpText, oHelp.GetHelpText(Nothing, "MailingBar", "Docs", "Help"))

        Using oBox As New DalbeRex.TextBox, oPanel As New DalbeRex.SlidePanel
            ' SetControlHelp is expected to put the entry's HTML into the box's HelpText and link
            ' the box to the panel that shows it; Using disposes both controls.
            oHelp.SetControlHelp(oBox, oPanel, sPage, "Help", "PreviewScaling")
            Assert.Equal("<h2>Zoom</h2><p>Drag the slider to make the preview larger or smaller.</p>", oBox.HelpText)
            Assert.Same(oPanel, oBox.SlidePanel)
        End Using
    End Sub

    ''' <summary>
    ''' A job with no address file of its own: MoveFiles drops the .wait marker, moves the document and
    ''' rewrites the addresses the wizard made (packed, with a header) to the destination.
    ''' </summary>
    <Fact>
    Public Sub MoveFilesRewritesCreatedAddressesForJobWithoutCsv()
        Dim sDir As String = NewTempDir()
        Try
            ' NoCsvFile marks a job whose addresses come from CreatedCSVFilename. Every path is
            ' inside the temp folder, so the Finally block removes them all.
            Dim oItem As New DataFile.Item With {.SourceTemplateFilename = Path.Combine(sDir, "Job.pdf"), .WaitFilename = Path.Combine(sDir, "Job.wait"), .NoCsvFile = True,
                .CreatedCSVFilename = Path.Combine(sDir, "Job.created.csv"), .DestTemplateFilename = Path.Combine(sDir, "out.pdf"), .DestCSVFilename = Path.Combine(sDir, "out.csv")}
            File.WriteAllText(oItem.SourceTemplateFilename, "%PDF-1.4 test")
            ' This creates the marker at WaitFilename that MoveFiles is expected to remove.
            DataFile.WriteWaitFile(oItem)
            File.WriteAllText(oItem.CreatedCSVFilename, "header" & vbCrLf & "6f9619ff-8b86-d011-b42d-00c04fc964ff,1,,,,The Occupier,,,1 High St,,Town,,,,,,1,0,0" & vbCrLf)

            ' MoveFiles is shared and takes every path from the item.
            DirWatcher.MoveFiles(oItem)
            Assert.False(File.Exists(oItem.WaitFilename))
            Assert.False(File.Exists(oItem.CreatedCSVFilename))
            Assert.Equal("%PDF-1.4 test", File.ReadAllText(oItem.DestTemplateFilename))
            ' Only the record line is checked. Counting from zero, fields 7 to 10 read empty, "1
            ' High St", empty, "Town" in the input and "1 High St", "Town", empty, empty in the
            ' output. So packing drops empty address lines and shifts the rest up, while fields 0
            ' to 6 and the last three stay where they were.
            Assert.Equal("6f9619ff-8b86-d011-b42d-00c04fc964ff,1,,,,The Occupier,,1 High St,Town,,,,,,,,1,0,0", File.ReadAllLines(oItem.DestCSVFilename)(1))
        Finally
            Directory.Delete(sDir, True)
        End Try
    End Sub

    ''' <summary>
    ''' The file PDPost leaves in the watch folder becomes one job in Profiler status and one
    ''' ProcessFile with its key; cancelling moves the document to the cancelled folder.
    ''' </summary>
    <Fact>
    Public Sub WatchedPrintFileBecomesProfilerJobAndCanBeCancelled()
        KeepingDataFile(
            Sub()
                Dim sDir As String = NewTempDir()
                ' The watcher is pointed at a private temp folder, so no other watched folder is
                ' touched.
                Dim oWatcher As New DirWatcher(sDir)
                ' A concurrent queue lets the handler enqueue from whatever thread raises
                ' ProcessFile while the test thread polls it.
                Dim oCalls As New Concurrent.ConcurrentQueue(Of String())
                AddHandler oWatcher.ProcessFile, Sub(sKey, sFilename, bNew) oCalls.Enqueue({sKey, sFilename, bNew.ToString})
                Try
                    oWatcher.StartWatch()
                    Dim sPdf As String = Path.Combine(sDir, "Report.-mr-.42.0507123.pdf")
                    File.WriteAllText(sPdf, "%PDF-1.4 test")
                    ' Polls for up to 20 seconds for the first call. It then waits a further 1.5
                    ' seconds so that a second event for the same file would have time to arrive
                    ' before Assert.Single checks there was only one.
                    Dim dEnd As Date = Now.AddSeconds(20)
                    Do While oCalls.IsEmpty AndAlso Now < dEnd
                        Threading.Thread.Sleep(200)
                    Loop
                    Threading.Thread.Sleep(1500)
                    ' Disabling the watcher stops further events before the assertions and cleanup
                    ' run.
                    oWatcher.Enabled = False

                    Assert.Single(oCalls)
                    Dim sCall() As String = oCalls.First
                    ' The third value is bNew as text, so the file is expected to be reported as
                    ' new.
                    Assert.Equal({sPdf, "True"}, sCall.Skip(1))
                    Dim oItem As DataFile.Item = Globals.JobsDataFile.FindItemByKey(sCall(0))
                    Assert.Equal(DataFile.Item.StatusEnum.Profiler, oItem.Status)
                    Assert.Equal(sPdf, oItem.SourceTemplateFilename)
                    Assert.True(oItem.NoCsvFile)
                    ' A freshly loaded DataFile finds the same job by file name, so the watcher
                    ' wrote the job to the data file, not only to memory.
                    Assert.Equal(oItem.Key, New DataFile().FindLastItemByFileNameAndDateDesc(New FileInfo(sPdf)).Key)

                    ' CancelFiles is expected to move the source into Support.CancelledDirectory
                    ' and record the new path in DestTemplateFilename.
                    DirWatcher.CancelFiles(oItem, True)
                    Assert.False(File.Exists(sPdf))
                    Assert.True(File.Exists(oItem.DestTemplateFilename))
                    ' The item's GUID is added after the base name, before the extension, so
                    ' Report.-mr-.42.0507123.pdf becomes Report.-mr-.42.0507123-<ItemGUID>.pdf and
                    ' cancelled jobs with the same document name do not share a file.
                    Assert.Equal(Path.Combine(Support.CancelledDirectory, $"Report.-mr-.42.0507123-{oItem.ItemGUID}.pdf"), oItem.DestTemplateFilename)
                    ' This file is outside the temp folder, so it is deleted separately.
                    File.Delete(oItem.DestTemplateFilename)
                Finally
                    Directory.Delete(sDir, True)
                End Try
            End Sub)
    End Sub

End Class
