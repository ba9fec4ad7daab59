' Opens frmNewProfiler directly, or lets FrmMain open it from a PDF in the watch folder or from a
' drop, and checks the first panel, the menu bar text, page navigation and zoom, and the error
' panel. The shared constructor starts the local service once. Each test's constructor points
' ApiURL at it, logs in, sets the preview scale to 40 and writes a three-page PDF with a landscape
' middle page. Dispose disposes every open wizard, deletes the PDF and restores the scale and the
' URL. WaitFor polls for forms that FrmMain opens on its own, and Click and Raise call protected
' On methods by reflection to fire events without input.
Imports System.IO
Imports DrariRia
Imports PrintDesktop
Imports UglyToad.PdfPig.Core
Imports UglyToad.PdfPig.Fonts.Standard14Fonts
Imports UglyToad.PdfPig.Writer

''' <summary>
''' The new-mailing wizard (frmNewProfiler) on a printed three-page PDF, and the main window's
''' intake of printed and dropped files, against the stand-in MailingApi.
''' </summary>
Public Class WizardTests
    Implements IDisposable

    Private Shared sDataFolder As String
    Private Shared ReadOnly sApiUrl As String
    Private ReadOnly sPreviousApiUrl As String
    Private ReadOnly sPdf As String
    ''' <summary>
    ''' Set only by the tests that open it, so Dispose checks for Nothing.
    ''' </summary>
    Private oWizard As frmNewProfiler
    Private oMain As FrmMain

    Shared Sub New()
        sApiUrl = StandIn.Start(sDataFolder) & "Api/DMWS.asmx"
    End Sub

    Public Sub New()
        sPreviousApiUrl = CStr(DrariRiaSettings("ApiURL"))
        DrariRiaSettings("ApiURL") = sApiUrl
        Globals.Init()
        Globals.CurrentUsername = "demo"
        Globals.CurrentPassword = "demo123"
        ' A fixed scale of 40 lets the zoom test expect the width to double at 80; Dispose sets it
        ' back and saves it.
        Globals.GlobalUserSettings.PreviewScale = 40
        ' A new GUID in the name for each test, so no two tests share a file.
        sPdf = MakePdf(Path.Combine(Path.GetTempPath(), "wizardtests-" & Guid.NewGuid.ToString("N") & ".pdf"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Wizards that FrmMain opened are not held in oWizard; ToList copies OpenForms first,
        ' because disposing a form takes it out of that collection.
        For Each oForm As Form In Application.OpenForms.OfType(Of frmNewProfiler).ToList()
            oForm.Dispose()
        Next
        If oWizard IsNot Nothing Then oWizard.Dispose()
        If oMain IsNot Nothing Then oMain.Dispose()
        File.Delete(sPdf)
        Globals.GlobalUserSettings.PreviewScale = 40
        ' Saved because the zoom test's change to 80 reaches the settings.
        Globals.GlobalUserSettings.Save()
        DrariRiaSettings("ApiURL") = sPreviousApiUrl
    End Sub

    ''' <summary>
    ''' Three pages: A4, A4 landscape, A4, each saying its number.
    ''' </summary>
    Private Shared Function MakePdf(sFile As String) As String
        Dim oBuilder As New PdfDocumentBuilder
        Dim oFont = oBuilder.AddStandard14Font(Standard14Font.Helvetica)
        oBuilder.AddPage(595, 842).AddText("Page one", 24, New PdfPoint(72, 700), oFont)
        ' The middle page swaps the A4 sides for landscape, which the preview test needs in order
        ' to see a wider image.
        oBuilder.AddPage(842, 595).AddText("Page two", 24, New PdfPoint(72, 500), oFont)
        oBuilder.AddPage(595, 842).AddText("Page three", 24, New PdfPoint(72, 700), oFont)
        File.WriteAllBytes(sFile, oBuilder.Build())
        Return sFile
    End Function

    Private Sub OpenWizard()
        oWizard = New frmNewProfiler(Guid.NewGuid.ToString, sPdf, Globals.ApiMainCache)
        oWizard.Show()
        ' DoEvents lets the wizard load its first panel before the test reads it.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Polls oFind every 50 ms while pumping messages, for up to 30 seconds, and returns Nothing on
    ''' timeout, so callers assert NotNull; being Friend Shared, other test classes can use it.
    ''' </summary>
    Friend Shared Function WaitFor(Of T)(oFind As Func(Of T)) As T
        Dim oWatch As Stopwatch = Stopwatch.StartNew()
        Dim oFound As T = oFind()
        While oFound Is Nothing AndAlso oWatch.Elapsed.TotalSeconds < 30
            Application.DoEvents()
            Threading.Thread.Sleep(50)
            oFound = oFind()
        End While
        Return oFound
    End Function

    <Fact>
    Public Sub PdfInTheWatchFolderOpensTheWizardOnItsItem()
        oMain = New FrmMain()
        oMain.Show()
        Application.DoEvents()
        ' A new GUID in the name, so each run's file is new to the watch folder and to the jobs
        ' data file.
        Dim sPrinted As String = Path.Combine(Support.WatchDirectory, "Letter.-mr-.42." & Guid.NewGuid.ToString("N") & ".pdf")
        File.Copy(sPdf, sPrinted)

        Dim oOpened As frmNewProfiler = WaitFor(Function() Application.OpenForms.OfType(Of frmNewProfiler)().FirstOrDefault())
        Assert.NotNull(oOpened)
        ' The job is looked up by the printed file; the wizard must show its name in the title,
        ' page 1 of 3 and frmMailingOptions as the first panel.
        Dim oItem As DataFile.Item = Globals.JobsDataFile.FindLastItemByFileNameAndDateDesc(New FileInfo(sPrinted))
        Assert.Equal(DataFile.Item.StatusEnum.Profiler, oItem.Status)
        Assert.EndsWith(oItem.DocumentName, oOpened.Text)
        Assert.Equal("1 of 3", oOpened.txtCurrentPage.Text)
        Assert.IsType(Of frmMailingOptions)(oOpened.pnlOptions.Controls(0))

        ' Closing it cancels the mailing: its file leaves the watch folder.
        oOpened.Close()
        Application.DoEvents()
        Assert.False(File.Exists(sPrinted))
        Assert.Equal(DataFile.Item.StatusEnum.Cancelled, oItem.Status)
    End Sub

    <Fact>
    Public Sub ChoosingAProfileChangesTheMailingBar()
        Dim sProfile As String = Path.Combine(Support.ProfilesDirectory, "Wizard test posters.profile")
        ' Saved as a file in the profiles folder so the wizard lists it by name; besides Posters
        ' and mono printing it carries a library document and an insert.
        Dim oSaved As New clsProfile With {.Product = clsProfile.eProduct.Posters, .PrintCompany_PrintMono = True}
        oSaved.AddedDocuments.Add(New clsProfile.AddedDocument("Welcome letter", "", Guid.NewGuid, clsProfile.eAddedDocumentType.Library, False))
        oSaved.PrintComanyInsertList.Add("Price list 2027")
        oSaved.Save(sProfile)
        Try
            OpenWizard()
            Dim oPanel As frmMailingOptions = CType(oWizard.pnlOptions.Controls(0), frmMailingOptions)
            ' The blank profile is selected at first, so only the printed file counts.
            Assert.Equal(Globals.BlankProfileIdentifier, oPanel.cmbProfile.SelectedItem)
            Assert.Equal("1 DOCUMENT", oWizard.btnMenuBar_DocumentsMain.Text)

            oPanel.cmbProfile.SelectedItem = "Wizard test posters"
            Assert.Equal("POSTERS" & vbCrLf & "MONO, SIMPLEX", oWizard.btnMenuBar_MailingOptionsMain.Text)
            Assert.Equal("Wizard test posters", oWizard.btnMenuBar_MailingOptionsSub.Text)
            ' 3 = printed file + library document + insert from the profile.
            Assert.Equal("3 DOCUMENTS", oWizard.btnMenuBar_DocumentsMain.Text)
            Assert.True(oPanel.chkPrintMono.Checked)

            ' Another product drops the library items.
            oPanel.cmbProduct.SelectedIndex = CInt(clsProfile.eProduct.A4Letter)
            ' A4Letter drops both library items, leaving only the printed file: back to 1.
            Assert.Equal("1 DOCUMENT", oWizard.btnMenuBar_DocumentsMain.Text)

            ' The bar loads the panel again: the one shown closes first, which saves the choices.
            Click(oWizard.btnMenuBar_MailingOptionsMain)
            Dim oReloaded As frmMailingOptions = CType(oWizard.pnlOptions.Controls(0), frmMailingOptions)
            ' The bar built a new panel and disposed the old one.
            Assert.NotSame(oPanel, oReloaded)
            Assert.True(oPanel.IsDisposed)
            Assert.Equal("Wizard test posters", oReloaded.cmbProfile.SelectedItem)
            Assert.Equal(frmNewProfiler.GetProductName(clsProfile.eProduct.A4Letter), oReloaded.cmbProduct.SelectedItem)
        Finally
            ' Deleted in Finally, so a failed assertion does not leave the profile for other
            ' tests.
            File.Delete(sProfile)
        End Try
    End Sub

    <Fact>
    Public Sub NextPreviousAndATypedPageMoveThePreview()
        OpenWizard()
        ' Page 1 is portrait, so its width is the base that the landscape page and the zoom are
        ' measured against.
        Dim iPortraitWidth As Integer = oWizard.imageBox.Image.Width
        Click(oWizard.btnPreviewNext)
        Assert.Equal("2 of 3", oWizard.txtCurrentPage.Text)
        Assert.True(oWizard.imageBox.Image.Width > iPortraitWidth)
        Click(oWizard.btnPreviewPrevious)
        Assert.Equal("1 of 3", oWizard.txtCurrentPage.Text)

        oWizard.txtCurrentPage.Text = "3"
        ' Raise looks up OnKeyDown by its KeyEventArgs parameter; Enter turns the typed 3 into 3
        ' of 3.
        Raise(oWizard.txtCurrentPage, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal("3 of 3", oWizard.txtCurrentPage.Text)
        Click(oWizard.btnPreviewNext)
        ' Next on the last page stays on page 3.
        Assert.Equal("3 of 3", oWizard.txtCurrentPage.Text)

        ' Zooming renders the page larger and is kept in the settings.
        oWizard.tbScale.Value = 80
        ' Scale 40 to 80 should double the width, and page 3 is portrait like page 1, so the width
        ' is expected at twice iPortraitWidth, give or take 20 pixels.
        Assert.InRange(oWizard.imageBox.Image.Width, 2 * iPortraitWidth - 20, 2 * iPortraitWidth + 20)
        Assert.Equal(80, Globals.GlobalUserSettings.PreviewScale)
    End Sub

    <Fact>
    Public Sub DroppedPdfOpensTheWizardAndANonPdfIsListedAsAFailure()
        oMain = New FrmMain()
        oMain.Show()
        Application.DoEvents()
        Dim sText As String = Path.ChangeExtension(sPdf, ".txt")
        File.WriteAllText(sText, "not a PDF")
        Dim oFailures As New List(Of String)
        ' The failure list opens modally inside the drop handler, so this timer reads it during
        ' Raise and closes it with OK; oFailures stays empty if it never opens.
        Dim oTimer As New Timer With {.Interval = 200}
        AddHandler oTimer.Tick, Sub()
                                    Dim oFailureForm = Application.OpenForms.OfType(Of frmDragDropFailure)().FirstOrDefault()
                                    If oFailureForm Is Nothing Then Exit Sub
                                    oTimer.Stop()
                                    ' Column 0 holds the file name and column 1 the reason, joined
                                    ' as name: reason.
                                    For Each oRow As DataGridViewRow In CType(oFailureForm.Controls.Find("dgFailureList", True)(0), DataGridView).Rows
                                        oFailures.Add(CStr(oRow.Cells(0).Value) & ": " & CStr(oRow.Cells(1).Value))
                                    Next
                                    oFailureForm.DialogResult = DialogResult.OK
                                End Sub
        oTimer.Start()
        Try
            ' Both files are dropped at once: the PDF and the text file beside it.
            Raise(oMain, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {sPdf, sText}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Finally
            ' Disposed in Finally, so the timer never outlives the test.
            oTimer.Dispose()
            File.Delete(sText)
        End Try
        Assert.Equal({Path.GetFileName(sText) & ": Only PDF files can be made into a mailing."}, oFailures)

        ' The PDF goes the way of a printed one.
        Dim oOpened As frmNewProfiler = WaitFor(Function() Application.OpenForms.OfType(Of frmNewProfiler)().FirstOrDefault())
        Assert.NotNull(oOpened)
        Assert.EndsWith(Path.GetFileName(sPdf), oOpened.Text)
        oOpened.Close()
        Application.DoEvents()
        ' No file of the PDF's name is left in the watch folder after the wizard closes.
        Assert.False(File.Exists(Path.Combine(Support.WatchDirectory, Path.GetFileName(sPdf))))
    End Sub

    <Fact>
    Public Sub AnErrorShownInThePanelIsClearedByClear()
        OpenWizard()
        Assert.False(oWizard.spErrorPanel.Visible)
        ' ErrorMessage is called through IMailingOptionsHandler(Of ifMailingOptions), which the
        ' wizard implements.
        CType(oWizard, IMailingOptionsHandler(Of ifMailingOptions)).ErrorMessage("Unable to save", "The disk is full.")
        Assert.True(oWizard.spErrorPanel.Visible)
        Assert.True(oWizard.pbErrorNotification.Visible)
        Assert.Contains("The disk is full.", oWizard.spErrorPanel.HTMLLabel.Text)
        ' The Clear button is a child of the error panel, so it is shown and hidden with it.
        Assert.Same(oWizard.spErrorPanel, oWizard.btnClearError.Parent)

        Click(oWizard.btnClearError)
        Assert.False(oWizard.spErrorPanel.Visible)
        Assert.False(oWizard.pbErrorNotification.Visible)
    End Sub

    Private Shared Sub Click(oControl As Control)
        Raise(oControl, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Sub Raise(oControl As Control, sOnEvent As String, e As EventArgs)
        ' The method is looked up on the control's runtime type with e's exact type as its only
        ' parameter, so the overload for that event args type is found, protected ones included;
        ' if none exists GetMethod gives Nothing and Invoke throws.
        oControl.GetType().GetMethod(sOnEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(oControl, {e})
    End Sub

End Class
