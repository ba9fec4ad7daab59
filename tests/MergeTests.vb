' Tests merge mode from start to finish. Prints are built as PDFs with PdfPig and written to the
' watch folder, FrmMain.CheckMergeFolder is called directly to open frmSimpleMerge on them, and
' the merged output is read back page by page. Each test must start with ShowMain, which sets the
' API address, initialises Globals and creates the oMain that Dispose relies on. Dispose closes
' the merge and wizard forms, deletes the waiting prints and the merged file, resets the merge
' settings and puts the watcher back on its normal folder. The name dialog opened by btnMerge is
' answered from a timer.
Imports System.IO
Imports DrariRia
Imports PrintDesktop
Imports UglyToad.PdfPig
Imports UglyToad.PdfPig.Fonts.Standard14Fonts
Imports UglyToad.PdfPig.Writer

''' <summary>
''' Merge mode through FrmMain (chkEnableMergeMode, the merge-folder check MergeTimer runs), the
''' merge tool frmSimpleMerge and frmEnterMergeName, against the stand-in MailingApi. Prints are
''' PdfPig-built PDFs whose pages read "&lt;label&gt;&lt;page&gt;", put where PDPost puts them.
''' </summary>
Public Class MergeTests
    Implements IDisposable

    ''' <summary>
    ''' Shared, so StandIn.Start runs once for all tests in this class.
    ''' </summary>
    Private Shared ReadOnly sApiUrl As String = StandIn.Start(Nothing) & "Api/DMWS.asmx"
    ''' <summary>
    ''' An instance field, read when each test's instance is created and before ShowMain changes the
    ''' setting.
    ''' </summary>
    Private ReadOnly sPreviousApiUrl As String = CStr(StandIn.DrariRiaSettings("ApiURL"))
    Private ReadOnly sMergedFile As String = Path.Combine(Support.MergedWatchDirectory, "Together.pdf")
    Private oMain As FrmMain

    Private Sub ShowMain(bMergeMode As Boolean)
        StandIn.DrariRiaSettings("ApiURL") = sApiUrl
        Globals.Init()
        Globals.CurrentUsername = "demo"
        Globals.CurrentPassword = "demo123"
        Globals.GlobalUserSettings.EnableMergeMode = bMergeMode
        oMain = New FrmMain()
        oMain.Show()
        ' Opens the options, so the merge-mode check box and the controls that depend on it can be
        ' clicked and checked.
        PrintDesktopTests.Click(oMain.btnOptions)
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList comes first because closing a form removes it from Application.OpenForms.
        For Each oForm As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) TypeOf f Is frmSimpleMerge OrElse TypeOf f Is frmNewProfiler).ToList()
            oForm.Close()
        Next
        oMain.Dispose()
        ' The merged file is added to the prints GetWaitingPrints still reports, so it is deleted
        ' too.
        For Each sFile As String In frmSimpleMerge.GetWaitingPrints().Append(sMergedFile)
            File.Delete(sFile)
        Next
        With Globals.GlobalUserSettings
            .EnableMergeMode = False
            .MergeFileDoNotPrintOnBackOfPreviousDocument = False
            .Save()
        End With
        ' Puts the watcher back on the normal watch folder, which is where merge mode being off
        ' leaves it.
        Globals.DirWatcher.SetWatcherFolder(False)
        StandIn.DrariRiaSettings("ApiURL") = sPreviousApiUrl
    End Sub

    Private Shared Sub Print(sName As String, sLabel As String, iPages As Integer)
        Dim oBuilder As New PdfDocumentBuilder
        Dim oFont = oBuilder.AddStandard14Font(Standard14Font.Helvetica)
        For i As Integer = 1 To iPages
            ' Pages are 595 by 842 points. Each page carries only the label and its number, so the
            ' two pages of label "A" read A1 and A2.
            oBuilder.AddPage(595, 842).AddText(sLabel & i, 24, New UglyToad.PdfPig.Core.PdfPoint(72, 700), oFont)
        Next
        ' The suffix after the name is what Utils.SplitMailingName strips off, as the
        ' waiting-print check in the first test relies on.
        File.WriteAllBytes(Path.Combine(Support.WatchDirectory, sName & ".-mr-.42.0507123.pdf"), oBuilder.Build())
    End Sub

    Private Shared Function PageTexts(sFile As String) As String()
        Using oPdf As PdfDocument = PdfDocument.Open(sFile)
            ' Page.Text joins a page's letters, so a blank page gives an empty string.
            Return oPdf.GetPages().Select(Function(p) p.Text).ToArray()
        End Using
    End Function

    Private Shared Function MergeTool() As frmSimpleMerge
        ' SingleOrDefault returns Nothing when the tool is closed and throws if two are open, so a
        ' duplicate tool also fails the test.
        Return Application.OpenForms.OfType(Of frmSimpleMerge)().SingleOrDefault()
    End Function

    ''' <summary>
    ''' The wizard the watcher opens, closed once checked (which cancels its mailing).
    ''' </summary>
    Private Shared Sub CheckWizard(sDocument As String, sPage As String)
        Dim oWizard As frmNewProfiler = WizardTests.WaitFor(Function() Application.OpenForms.OfType(Of frmNewProfiler)().FirstOrDefault())
        Assert.EndsWith(sDocument, oWizard.Text)
        ' txtCurrentPage reads "page of total", so "1 of 6" means the merged print reached the
        ' wizard with all six pages.
        Assert.Equal(sPage, oWizard.txtCurrentPage.Text)
        oWizard.Close()
        Application.DoEvents()
    End Sub

    Private Shared Function Listed(oTool As frmSimpleMerge) As String()
        Return oTool.dgFiles.Rows.Cast(Of DataGridViewRow).Select(Function(r) CType(r.DataBoundItem, clsFileInfo).ShortName).ToArray()
    End Function

    ''' <summary>
    ''' Clicks btnMerge; the name dialog it opens is answered by oAnswer, from a timer.
    ''' </summary>
    Private Shared Sub Merge(oTool As frmSimpleMerge, oAnswer As Action(Of frmEnterMergeName))
        Using oTimer As New Timer With {.Interval = 200}
            AddHandler oTimer.Tick, Sub()
                                        Dim oName = Application.OpenForms.OfType(Of frmEnterMergeName)().FirstOrDefault()
                                        ' Ticks are skipped until the dialog is shown; Stop then
                                        ' keeps oAnswer from running twice.
                                        If oName Is Nothing OrElse Not oName.Visible Then Exit Sub
                                        oTimer.Stop()
                                        oAnswer(oName)
                                    End Sub
            oTimer.Start()
            ' The click blocks in the dialog's modal loop, where the timer's ticks still run.
            PrintDesktopTests.Click(oTool.btnMerge)
        End Using
    End Sub

    Private Shared Function Find(oForm As Form, sName As String) As Control
        ' Searches child controls at every depth and takes the first match, so the dialog's fields
        ' can be reached by name.
        Return oForm.Controls.Find(sName, True)(0)
    End Function

    <Fact>
    Public Sub MergeModeMergesTheTickedPrintsInTheirOrderIntoOneNewPrint()
        ShowMain(False)
        PrintDesktopTests.Click(oMain.chkEnableMergeMode)
        Assert.True(Globals.GlobalUserSettings.EnableMergeMode)
        Assert.True(oMain.chkMergeFileDoNotPrintOnBackOfPreviousDocument.Visible)
        Assert.Equal(Support.MergedWatchDirectory, Globals.DirWatcher.WatchFolder)
        Globals.GlobalUserSettings.MergeFileDoNotPrintOnBackOfPreviousDocument = True

        Print("Letter", "A", 2)
        Print("Leaflet", "B", 3)
        Print("Other", "C", 1)
        oMain.CheckMergeFolder()
        Dim oTool As frmSimpleMerge = MergeTool()
        ' The listing order is not checked here, so the names are sorted before comparing.
        Assert.Equal({"Leaflet", "Letter", "Other"}, Listed(oTool).OrderBy(Function(s) s))
        ' The third column holds each print's page count: Leaflet 3, Letter 2, Other 1.
        Assert.Equal({3, 2, 1}, {"Leaflet", "Letter", "Other"}.Select(Function(s) oTool.dgFiles.Rows(Array.IndexOf(Listed(oTool), s)).Cells(2).Value).Cast(Of Integer))

        ' Leaflet first, then Letter; Other not ticked.
        For Each sName As String In {"Letter", "Leaflet"}
            ' Move Up is clicked until the name reaches the first row. Letter is moved first and
            ' Leaflet then goes above it, which leaves Leaflet, Letter, Other.
            Do While Array.IndexOf(Listed(oTool), sName) > 0
                oTool.dgFiles.CurrentCell = oTool.dgFiles.Rows(Array.IndexOf(Listed(oTool), sName)).Cells(1)
                PrintDesktopTests.Click(oTool.btnMoveUp)
            Loop
        Next
        ' Unticks the third row, Other, so only the first two are merged.
        CType(oTool.dgFiles.Rows(2).DataBoundItem, clsFileInfo).Selected = False
        Merge(oTool, Sub(oName)
                         ' The dialog proposes the name of the first ticked print.
                         Assert.Equal("Leaflet", Find(oName, "txtFilename").Text)
                         Find(oName, "txtFilename").Text = "Together"
                         PrintDesktopTests.Click(Find(oName, "btnOK"))
                     End Sub)

        ' Leaflet ends on the front of a sheet: a blank page keeps Letter off its back.
        Assert.Equal({"B1", "B2", "B3", "", "A1", "A2"}, PageTexts(sMergedFile))
        Assert.Null(MergeTool())
        ' Other is still waiting, and SplitMailingName recovers its plain name.
        Assert.Equal({"Other"}, frmSimpleMerge.GetWaitingPrints().Select(Function(s) Utils.SplitMailingName(Path.GetFileNameWithoutExtension(s), False)))
        ' The watcher of merge mode opens the wizard on it, with all its pages.
        CheckWizard("Together.pdf", "1 of 6")

        ' The print left over opens the tool again; once closed, only a new print does.
        oMain.CheckMergeFolder()
        MergeTool().Close()
        oMain.CheckMergeFolder()
        Assert.Null(MergeTool())
        Print("Late", "D", 1)
        oMain.CheckMergeFolder()
        ' Sorted descending only so the comparison does not depend on listing order.
        Assert.Equal({"Other", "Late"}, Listed(MergeTool()).OrderByDescending(Function(s) s))
    End Sub

    <Fact>
    Public Sub TurningMergeModeOffHandsPrintsToTheWatcherAgain()
        ShowMain(True)
        Assert.True(oMain.chkEnableMergeMode.Checked)
        Print("Letter", "A", 2)
        oMain.CheckMergeFolder()
        Assert.NotNull(MergeTool())

        PrintDesktopTests.Click(oMain.chkEnableMergeMode)
        ' Processes pending messages before the state is checked.
        Application.DoEvents()
        Assert.False(Globals.GlobalUserSettings.EnableMergeMode)
        Assert.False(oMain.chkMergeFileDoNotPrintOnBackOfPreviousDocument.Visible)
        Assert.False(oMain.MergeSeparatorLine.Visible)
        Assert.Equal(Support.WatchDirectory, Globals.DirWatcher.WatchFolder)
        Assert.Null(MergeTool())
        ' The waiting print reaches the wizard under its own file name, with its two pages.
        CheckWizard("Letter.-mr-.42.0507123.pdf", "1 of 2")
    End Sub

    <Fact>
    Public Sub AnEmptyMergeNameIsRefused()
        ShowMain(True)
        Print("Letter", "A", 2)
        oMain.CheckMergeFolder()
        Dim bRefused As Boolean
        Merge(MergeTool(), Sub(oName)
                               ' A name of spaces only counts as empty.
                               Find(oName, "txtFilename").Text = "  "
                               ' Read inside the tick while the dialog is still open, before
                               ' Cancel closes it.
                               bRefused = Not Find(oName, "btnOK").Enabled AndAlso oName.Visible
                               PrintDesktopTests.Click(Find(oName, "btnCancel"))
                           End Sub)
        Assert.True(bRefused)
        Assert.False(File.Exists(sMergedFile))
        ' The refused merge leaves the print listed.
        Assert.Equal({"Letter"}, Listed(MergeTool()))
    End Sub

End Class
