' Drives the documents step of frmNewProfiler through its panels, raising Click and MouseClick by
' reflection, then checks the profile, the panel captions and the menu bar count. The shared
' constructor starts the local service once for the class. Each test's constructor points ApiURL
' at it, logs in, writes a one-page PDF and opens the wizard on the Documents panel, and Dispose
' undoes all of that. Panel pumps messages and then requires exactly one panel of the asked type
' in pnlOptions, so every lookup also checks which panel is showing.
Imports System.IO
Imports DrariRia
Imports PrintDesktop
Imports UglyToad.PdfPig.Core
Imports UglyToad.PdfPig.Fonts.Standard14Fonts
Imports UglyToad.PdfPig.Writer

''' <summary>
''' The wizard's documents step: frmNewProfiler opened on a printed PDF, its documents panels driven
''' as the user clicks them, against the stand-in MailingApi (library inserts Privacy notice, Return
''' form, Terms and conditions).
''' </summary>
Public Class WizardDocumentsTests
    Implements IDisposable

    ''' <summary>
    ''' Handed to StandIn.Start; Dispose and the maintenance test build the path of the maintenance
    ''' file from it.
    ''' </summary>
    Private Shared sDataFolder As String
    Private Shared ReadOnly sApiUrl As String
    Private ReadOnly sPreviousApiUrl As String
    Private ReadOnly sPdf As String
    Private ReadOnly oWizard As frmNewProfiler

    ''' <summary>
    ''' Runs once for the class, so all tests share one started service and one URL, while xUnit
    ''' builds a new instance, and runs the constructor and Dispose, for each test.
    ''' </summary>
    Shared Sub New()
        sApiUrl = StandIn.Start(sDataFolder) & "Api/DMWS.asmx"
    End Sub

    Public Sub New()
        ' The current setting is saved so Dispose can put it back after the test.
        sPreviousApiUrl = CStr(DrariRiaSettings("ApiURL"))
        DrariRiaSettings("ApiURL") = sApiUrl
        Globals.Init()
        Globals.CurrentUsername = "demo"
        Globals.CurrentPassword = "demo123"
        ' Named as PDPost names a printed file in the watch folder.
        sPdf = MakePdf("Report.-mr-.42.1234567.pdf", 1)
        ' Globals.ApiMainCache is passed in, so the wizard reads through the same cache that the
        ' maintenance test clears.
        oWizard = New frmNewProfiler("", sPdf, Globals.ApiMainCache)
        oWizard.Show()
        ' The library lists are read in the background as the wizard loads; once a list has an
        ' item, the panels' reads of it wait for the end of its refresh.
        Dim dUntil As Date = Now.AddSeconds(20)
        ' Pumps messages until both lists hold an item or 20 seconds pass; on timeout it goes on
        ' without failing, and only the later count assertions show it.
        While (Globals.Inserts.Count = 0 OrElse Globals.Backgrounds.Count = 0) AndAlso Now < dUntil
            Application.DoEvents()
        End While
        ' Each test starts on the Documents panel, which is the frmDocuments that Panel and
        ' Entries look for.
        Click(oWizard.btnMenuBar_DocumentsMain)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not oWizard.IsDisposed Then oWizard.Close()
        oWizard.Dispose()
        ' File.Delete does nothing when the file is absent, so this runs after every test;
        ' together with resetting MaintenanceMode it keeps the maintenance test's state from
        ' reaching later tests.
        File.Delete(Path.Combine(sDataFolder, "maintenance"))
        Globals.MaintenanceMode = False
        DrariRiaSettings("ApiURL") = sPreviousApiUrl
        ' Each PDF sits alone in its own folder, so the whole folder is deleted recursively.
        Directory.Delete(Path.GetDirectoryName(sPdf), True)
    End Sub

    ''' <summary>
    ''' Writes an A4 PDF (595 by 842 points) of iPages pages, each saying its number 72 points in
    ''' from the left near the top, into a new folder named by a GUID in the temp path, so a fixed
    ''' file name never clashes; with iPages 3 the pages read Page 1 to Page 3.
    ''' </summary>
    Private Shared Function MakePdf(sName As String, iPages As Integer) As String
        Dim oBuilder As New PdfDocumentBuilder
        Dim oFont = oBuilder.AddStandard14Font(Standard14Font.Helvetica)
        For i As Integer = 1 To iPages
            oBuilder.AddPage(595, 842).AddText("Page " & i, 12, New PdfPoint(72, 800), oFont)
        Next
        Dim sFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"), sName)
        Directory.CreateDirectory(Path.GetDirectoryName(sFile))
        File.WriteAllBytes(sFile, oBuilder.Build())
        Return sFile
    End Function

    ''' <summary>
    ''' DoEvents lets a pending panel switch finish first; Single throws when there is no panel of
    ''' type T or more than one, which fails the test.
    ''' </summary>
    Private Function Panel(Of T As Form)() As T
        Application.DoEvents()
        Return oWizard.pnlOptions.Controls.OfType(Of T)().Single()
    End Function

    ''' <summary>
    ''' The captions of the Documents panel's entries.
    ''' </summary>
    Private Function Entries() As String()
        ' Each entry must hold exactly one ImageButton, whose Text is the caption; captions come
        ' in the order of fpDocuments' controls.
        Return Panel(Of frmDocuments)().fpDocuments.Controls.Cast(Of Control).Select(Function(c) c.Controls.OfType(Of DalbeRex.ImageButton).Single().Text).ToArray()
    End Function

    Private Shared Sub ClickTile(oPanel As Control, sText As String)
        ' Tiles are found anywhere under oPanel by the name btnImage_ plus sText, so sText is the
        ' tile's name part, not its caption; exactly one must match.
        Dim oTile As DalbeRex.ImageButton = oPanel.Controls.Find("btnImage_" & sText, True).Cast(Of DalbeRex.ImageButton).Single()
        ' OnMouseClick is protected, so it is invoked by reflection on the tile with a left click
        ' at 5,5, running the tile's MouseClick handlers without a real mouse.
        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oTile, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    Private Shared Sub Click(oControl As Control)
        ' Calls the protected OnClick by reflection, so the control's Click handlers run without a
        ' mouse event.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oControl, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Add document, then a tile of the Add document panel.
    ''' </summary>
    Private Sub AddFromMenu(sTile As String)
        Click(Panel(Of frmDocuments)().btnAddDocument)
        ClickTile(Panel(Of frmAddDocument)(), sTile)
    End Sub

    <Fact>
    Public Sub AddingALibraryInsertPutsItInTheProfileAndTheBarCount()
        ' At the start the only entry is the printed file, and the bar uses the singular.
        Assert.Equal({"Report (printed)"}, Entries())
        Assert.Equal("1 DOCUMENT", oWizard.btnMenuBar_DocumentsMain.Text)

        AddFromMenu("Insert")
        ' The library panel lists the service's inserts.
        Dim oInserts As frmAddLibraryInsert = Panel(Of frmAddLibraryInsert)()
        Assert.Equal("Showing 3 inserts", oInserts.pnlLibraryInserts.Text)
        ClickTile(oInserts, "Return form")

        ' Picking the tile puts the insert's name in the profile's insert list as well as adding
        ' an entry, and the bar count goes from 1 to 2.
        Assert.Equal({"Return form"}, oWizard.oProfile.PrintComanyInsertList)
        Assert.Equal({"Report (printed)", "Return form"}, Entries())
        Assert.Equal("2 DOCUMENTS", oWizard.btnMenuBar_DocumentsMain.Text)
    End Sub

    <Fact>
    Public Sub TheLibraryListsTheMailingsProductOnly()
        ' The stand-in's library holds three A4 documents and an A5 leaflet.
        AddFromMenu("LibraryDocument")
        Assert.Equal("Showing 3 A4 documents", Panel(Of frmAddLibraryDocument)().pnlLibraryDocuments.Text)

        ' Posters have none: another product reads the list again.
        Click(oWizard.btnMenuBar_MailingOptionsMain)
        ' The product enum value is used as the combo's index, so the combo's order must follow
        ' eProduct.
        Panel(Of frmMailingOptions)().cmbProduct.SelectedIndex = clsProfile.eProduct.Posters
        Click(oWizard.btnMenuBar_DocumentsMain)
        Dim dUntil As Date = Now.AddSeconds(20)
        ' The list is read again in the background; this waits up to 20 seconds for it to empty,
        ' and the assertion after it catches a timeout.
        While frmAddDocument.DocumentNames().Count > 0 AndAlso Now < dUntil
            Application.DoEvents()
        End While
        Assert.Empty(frmAddDocument.DocumentNames())
        ' With none to show, the panel says so and keeps its Back button.
        AddFromMenu("LibraryDocument")
        Dim oEmpty As frmAddLibraryDocument = Panel(Of frmAddLibraryDocument)()
        Assert.True(oEmpty.AddLibraryDocument_lbl_NoDocuments.Visible AndAlso oEmpty.btnBack.Visible)
    End Sub

    <Fact>
    Public Sub UploadingAPdfAddsItWithItsPages()
        Dim sUpload As String = MakePdf("Price list.pdf", 3)
        AddFromMenu("Upload")
        Dim oUpload As frmUploadDocument = Panel(Of frmUploadDocument)()
        oUpload.SelectFile(sUpload)
        ' The details end with the file name without its extension and the page count: 3 pages for
        ' the three-page PDF.
        Assert.EndsWith("Price list: 3 pages", oUpload.lblFileDetails.Text)
        Click(oUpload.btnNext)

        Dim oDocument As clsProfile.AddedDocument = oWizard.oProfile.AddedDocuments.Single()
        Assert.Equal(sUpload, oDocument.FilePath)
        Assert.True(oDocument.IsUploaded)
        Assert.Equal(clsProfile.eAddedDocumentType.Upload, oDocument.DocumentType)
        Assert.Equal(2, Entries().Length)
        Assert.Equal("2 DOCUMENTS", oWizard.btnMenuBar_DocumentsMain.Text)
        ' This upload has its own folder, which Dispose does not know of, so the test deletes it.
        Directory.Delete(Path.GetDirectoryName(sUpload), True)
    End Sub

    <Fact>
    Public Sub AnInvalidUploadShowsThePanelsError()
        ' A text file given a .pdf extension, so only its content makes it invalid.
        Dim sText As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".pdf")
        File.WriteAllText(sText, "not a PDF")
        AddFromMenu("Upload")
        Dim oUpload As frmUploadDocument = Panel(Of frmUploadDocument)()
        oUpload.SelectFile(sText)
        Assert.Contains("is not a PDF file that can be read", oUpload.lblFileDetails.Text)
        Assert.Contains("is not a PDF file that can be read", oWizard.spErrorPanel.HTMLLabel.Text)

        ' Add does not take it, and Back leaves the documents as they were.
        Click(oUpload.btnNext)
        ' Next with the bad file keeps the very same upload panel instance.
        Assert.Same(oUpload, Panel(Of frmUploadDocument)())
        Click(oUpload.btnBack)
        ' Back from the upload panel lands on frmAddDocument, and Back from there on frmDocuments,
        ' each checked by Panel's Single.
        Click(Panel(Of frmAddDocument)().btnBack)
        Assert.Empty(oWizard.oProfile.AddedDocuments)
        Assert.Equal({"Report (printed)"}, Entries())
        Click(Panel(Of frmDocuments)().btnBack)
        ' Called only for its check: Back from frmDocuments must show frmMailingOptions.
        Panel(Of frmMailingOptions)()
        File.Delete(sText)
    End Sub

    <Fact>
    Public Sub DeletingRemovesIt()
        ' The profile is changed directly, and clicking the bar afterwards rebuilds the panel from
        ' it: printed file, insert and reply envelope make 3.
        oWizard.oProfile.PrintComanyInsertList.Add("Return form")
        oWizard.oProfile.ReplyEnvelope.EnvelopeName = "DL business reply"
        Click(oWizard.btnMenuBar_DocumentsMain)
        Assert.Equal("3 DOCUMENTS", oWizard.btnMenuBar_DocumentsMain.Text)

        ' Controls(1) is the second entry, the insert, since the printed file comes first.
        Dim oRemove As Control = Panel(Of frmDocuments)().fpDocuments.Controls(1).Controls("btnRemove")
        Click(oRemove)
        Dim oDelete As frmDeleteLibraryItem = Panel(Of frmDeleteLibraryItem)()
        Assert.Equal("Remove the insert ""Return form"" from this mailing?", oDelete.lblDeleteItem.Text)
        Click(oDelete.btnNext)

        ' After confirming, the insert leaves the profile while the reply envelope stays.
        Assert.Empty(oWizard.oProfile.PrintComanyInsertList)
        Assert.Equal({"Report (printed)", "DL business reply"}, Entries())
        Assert.Equal("2 DOCUMENTS", oWizard.btnMenuBar_DocumentsMain.Text)
    End Sub

    <Fact>
    Public Sub EditingAnUploadRenamesItAndSetsItsBackground()
        ' An upload made in code on the test's own PDF, named Flyer and marked as uploaded.
        Dim oDocument As New clsProfile.AddedDocument("Flyer", sPdf, Guid.NewGuid, clsProfile.eAddedDocumentType.Upload, True)
        oWizard.oProfile.AddedDocuments.Add(oDocument)
        Click(oWizard.btnMenuBar_DocumentsMain)
        Click(Panel(Of frmDocuments)().fpDocuments.Controls(1).Controls("btnEdit"))

        Dim oEdit As frmEditDocument = Panel(Of frmEditDocument)()
        Assert.Equal("Flyer", oEdit.txtDocumentName.Text)
        Assert.Equal({"(none)", "Company letterhead", "Compliments slip", "Invoice background"}, oEdit.cmbBackground.Items.Cast(Of String))
        ' A blank name is refused.
        oEdit.txtDocumentName.Text = " "
        Click(oEdit.btnNext)
        Assert.Same(oEdit, Panel(Of frmEditDocument)())
        ' Checked on the object itself: a name of only a space leaves the ID as Flyer.
        Assert.Equal("Flyer", oDocument.ID)

        oEdit.txtDocumentName.Text = "Spring flyer"
        oEdit.cmbBackground.SelectedItem = "Company letterhead"
        Click(oEdit.btnNext)
        Assert.Equal("Spring flyer", oDocument.ID)
        Assert.Equal("Company letterhead", oDocument.Background)
        ' Uploaded entries show their name with (uploaded) after it.
        Assert.Equal({"Report (printed)", "Spring flyer (uploaded)"}, Entries())
    End Sub

    <Fact>
    Public Sub AMaintenanceReplyToALibraryListLeavesOnlyTheUploadAndShutsTheWizard()
        ' The maintenance file is written in the folder StandIn.Start was given; Dispose deletes
        ' it again.
        File.WriteAllText(Path.Combine(sDataFolder, "maintenance"), "Back at six.")
        ' The cache is cleared first, so the Refresh that follows reads from the service.
        Globals.ApiMainCache.Clear(0)
        Globals.Inserts.Refresh()
        Dim dUntil As Date = Now.AddSeconds(20)
        ' Waits up to 20 seconds for the reply to switch on MaintenanceMode.
        While Not Globals.MaintenanceMode AndAlso Now < dUntil
            Application.DoEvents()
        End While
        Assert.True(Globals.MaintenanceMode)

        ' The panel offers only the upload; the wizard tells the user once, then closes.
        Dim sTiles As String() = Nothing, sPrompt As String = Nothing
        ' The prompt is modal, so Click below does not return until it closes; the timer's ticks
        ' run inside that modal loop and read the panel while the prompt is still open.
        Dim oTimer As New Timer With {.Interval = 200}
        AddHandler oTimer.Tick, Sub()
                                    Dim oPrompt = Application.OpenForms.OfType(Of frmMessageBox)().FirstOrDefault()
                                    If oPrompt Is Nothing Then Exit Sub
                                    oTimer.Stop()
                                    ' Read here, before OK lets the wizard close.
                                    Dim oAdd As frmAddDocument = oWizard.pnlOptions.Controls.OfType(Of frmAddDocument)().Single()
                                    ' Tile names with the maintenance label's visibility appended
                                    ' as text, so one array holds both.
                                    sTiles = oAdd.fpAddDocument.Controls.Cast(Of Control).Select(Function(c) c.Name).Concat({oAdd.AddDocument_lbl_Maintenance.Visible.ToString}).ToArray()
                                    sPrompt = String.Join(" ", oPrompt.Controls.Cast(Of Control).Select(Function(c) c.Text))
                                    ' Setting DialogResult closes the modal prompt and lets Click
                                    ' return.
                                    oPrompt.DialogResult = DialogResult.OK
                                End Sub
        oTimer.Start()
        Click(Panel(Of frmDocuments)().btnAddDocument)
        Application.DoEvents()
        oTimer.Dispose()

        ' If the prompt never opened, sTiles is still Nothing and this fails.
        Assert.Equal({"btnImage_Upload", "True"}, sTiles)
        Assert.Contains("maintenance", sPrompt)
        Assert.True(oWizard.IsDisposed)
    End Sub

End Class
