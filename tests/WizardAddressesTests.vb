' Each test writes a PDF of printed letters and opens frmNewProfiler on it, for a job registered
' in Globals.JobsDataFile. It then clicks through to one Addresses panel and checks the profile's
' addresses, the panel labels and the mailing's CSV file. Panels are private wizard fields read by
' reflection. Input goes through the controls' protected On methods, each followed by a message
' pump. Dispose undoes the constructor's changes and deletes the files produced.
Imports System.IO
Imports System.Reflection
Imports DrariRia
Imports PrintDesktop
Imports UglyToad.PdfPig.Core
Imports UglyToad.PdfPig.Fonts.Standard14Fonts
Imports UglyToad.PdfPig.Writer

''' <summary>
''' The Addresses step of the new-mailing wizard, through frmNewProfiler against the stand-in
''' MailingApi, opened on printed letters of one page per recipient, each with its address 1 inch in
''' and 2 inches down (A4).
''' </summary>
Public Class WizardAddressesTests
    Implements IDisposable

    Private Shared sDataFolder As String
    Private Shared ReadOnly sApiUrl As String
    Private ReadOnly sPreviousApiUrl As String
    Private ReadOnly sPdf As String
    Private ReadOnly oItem As DataFile.Item
    Private oWizard As frmNewProfiler
    ''' <summary>
    ''' The address and page-ID popup counters as they stood before the test; Dispose puts them back
    ''' and saves them.
    ''' </summary>
    Private ReadOnly iPopupsShown As Integer()

    Shared Sub New()
        sApiUrl = StandIn.Start(sDataFolder) & "Api/DMWS.asmx"
    End Sub

    Public Sub New()
        sPreviousApiUrl = CStr(DrariRiaSettings("ApiURL"))
        DrariRiaSettings("ApiURL") = sApiUrl
        Globals.Init()
        Globals.CurrentUsername = "demo"
        Globals.CurrentPassword = "demo123"
        iPopupsShown = {Globals.GlobalUserSettings.AddressPopupTimesShown, Globals.GlobalUserSettings.PageIDPopupTimesShown}
        ' Only the path is fixed here. OpenWizard writes the file, because the page count differs
        ' from test to test.
        sPdf = Path.Combine(Path.GetTempPath(), "letters-" & Guid.NewGuid.ToString("N") & ".pdf")
        oItem = New DataFile.Item With {.SourceTemplateFilename = sPdf, .DocumentName = "letters.pdf", .Status = DataFile.Item.StatusEnum.Profiler}
        Globals.JobsDataFile.Add(oItem)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If oWizard IsNot Nothing Then oWizard.Dispose()
        Globals.GlobalUserSettings.AddressPopupTimesShown = iPopupsShown(0)
        Globals.GlobalUserSettings.PageIDPopupTimesShown = iPopupsShown(1)
        Globals.GlobalUserSettings.Save()
        ' The job stays in the jobs file but is marked Cancelled, and Write persists that.
        oItem.Status = DataFile.Item.StatusEnum.Cancelled
        Globals.JobsDataFile.Write()
        File.Delete(sPdf)
        If oItem.CreatedCSVFilename <> "" Then File.Delete(oItem.CreatedCSVFilename)
        DrariRiaSettings("ApiURL") = sPreviousApiUrl
    End Sub

    ''' <summary>
    ''' Prints iPages letters, opens the wizard on them, goes through the mailing bar's Addresses button
    ''' to the hub, and from there through the hub's button that oButton picks.
    ''' </summary>
    Private Sub OpenWizard(iPages As Integer, oButton As Func(Of frmAddresses, Control))
        Dim oBuilder As New PdfDocumentBuilder
        Dim oFont = oBuilder.AddStandard14Font(Standard14Font.Helvetica)
        For i As Integer = 1 To iPages
            Dim oPage = oBuilder.AddPage(595, 842)
            For iLine As Integer = 0 To 2
                ' Baselines fall at 160, 174.4 and 188.8 pt below the top, that is 2.22, 2.42 and
                ' 2.62 in, all inside a box from 2 to 3 in down. The closing sentence at y = 500
                ' lies 342 pt (4.75 in) down, outside that box.
                oPage.AddText(Letter(i)(iLine), 12, New PdfPoint(72, 842 - 160 - 14.4 * iLine), oFont)
            Next
            oPage.AddText("Dear customer, thank you for your order.", 12, New PdfPoint(72, 500), oFont)
        Next
        File.WriteAllBytes(sPdf, oBuilder.Build())
        ' The job's Key ties the wizard to oItem, whose CreatedCSVFilename the tests then read.
        oWizard = New frmNewProfiler(oItem.Key, sPdf, Globals.ApiMainCache)
        oWizard.Show()
        Application.DoEvents()
        Click(oWizard.btnMenuBar_AddressesMain)
        ' The hub is the panel kept in oAddresses; oButton chooses which of its buttons to press.
        Click(oButton(Panel(Of frmAddresses)("oAddresses")))
    End Sub

    Private Shared Function Letter(i As Integer) As String()
        Return {$"Mr John Smith {i}", $"{i} High Street", "Leeds LS1 4AB"}
    End Function

    Private Function Profile() As clsProfile
        Return oWizard.oProfile
    End Function

    ''' <summary>
    ''' The panel the wizard shows, kept in its field sField.
    ''' </summary>
    Private Function Panel(Of T)(sField As String) As T
        ' CType turns an unset field into Nothing. A wrong field name makes GetField return
        ' Nothing, and the call then fails.
        Return CType(GetType(frmNewProfiler).GetField(sField, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(oWizard), T)
    End Function

    ''' <summary>
    ''' Raises a control's event as Windows would (OnMouseDown, OnClick, ...).
    ''' </summary>
    Private Shared Sub Raise(oControl As Control, sOn As String, e As EventArgs)
        GetType(Control).GetMethod(sOn, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(oControl, {e})
    End Sub

    Private Shared Sub Click(oControl As Control)
        Raise(oControl, "OnClick", EventArgs.Empty)
        ' Pumps messages after each click so that the panel it opens is ready before the next
        ' step.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Drags a box on the preview, from and to the points given in inches from the page's top-left.
    ''' </summary>
    Private Sub DrawBox(dLeft As Double, dTop As Double, dRight As Double, dBottom As Double)
        ' This is pixels per inch of the preview image: its width divided by the page width of
        ' 595/72 = 8.26 in. For example, an image 827 px wide gives about 100, and a left edge of
        ' 0.9 in lands at x 90.
        Dim dDpi As Double = oWizard.imageBox.Image.Width / (595 / 72)
        ' The events go down, then move with the button held, then up, in the order a real drag
        ' produces them.
        Raise(oWizard.imageBox, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, CInt(dLeft * dDpi), CInt(dTop * dDpi), 0))
        Raise(oWizard.imageBox, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, CInt(dRight * dDpi), CInt(dBottom * dDpi), 0))
        Raise(oWizard.imageBox, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, CInt(dRight * dDpi), CInt(dBottom * dDpi), 0))
        Application.DoEvents()
    End Sub

    Private Shared Function Lines(oAddress As Address) As String()
        Return {oAddress.FullName, oAddress.Address1, oAddress.Address2}
    End Function

    <Fact>
    Public Sub ABoxAroundTheAddressGivesOneAddressPerPage()
        OpenWizard(3, Function(h) h.btnExtractAddresses)
        ' A box from 0.9 to 3.9 in across and 2 to 3 in down covers all three address lines on
        ' every page and none of the letter text.
        DrawBox(0.9, 2, 3.9, 3)
        Assert.Equal(3, Profile().oAddresses.Count)
        For i As Integer = 1 To 3
            Assert.Equal(Letter(i), Lines(Profile().oAddresses(i - 1)))
        Next
        Dim oPanel As frmExtractAddresses = Panel(Of frmExtractAddresses)("oExtractAddresses")
        Assert.Equal(Letter(1), oPanel.txtExtractedAddress.Lines)
        ' paging shows each page's address
        Click(oWizard.btnPreviewNext)
        Assert.Equal(Letter(2), oPanel.txtExtractedAddress.Lines)
        Assert.Equal("3 addresses", oPanel.lblAddressCount.Text)
        Assert.Equal("3 ADDRESSES", oWizard.btnMenuBar_AddressesMain.Text)
        ' the mailing's address file holds them
        Assert.Equal(3, New Addresses(oItem.CreatedCSVFilename, True, True).Count)
    End Sub

    <Fact>
    Public Sub ABoxWhereThereIsNoTextGivesThePanelsError()
        OpenWizard(1, Function(h) h.btnExtractAddresses)
        ' A box from 4 to 7 in across and 8 to 9 in down lies below all the text, which ends at
        ' 4.75 in.
        DrawBox(4, 8, 7, 9)
        Assert.Empty(Profile().oAddresses)
        Assert.Contains("No text was found inside the box", oWizard.spErrorPanel.HTMLLabel.Text)
    End Sub

    <Fact>
    Public Sub GroupingThePagesByTwoHalvesTheCount()
        OpenWizard(4, Function(h) h.btnExtractAddresses)
        DrawBox(0.9, 2, 3.9, 3)
        Click(Panel(Of frmExtractAddresses)("oExtractAddresses").btnNext)
        Dim oPanel As frmPageIDOptions = Panel(Of frmPageIDOptions)("oPageIDOptions")
        ' With two pages per recipient, the four pages give addresses from the first page of each
        ' pair, pages 1 and 3.
        oPanel.nudFixedPageCount.Value = 2
        Assert.Equal(New String()() {Letter(1), Letter(3)}, Profile().oAddresses.Select(AddressOf Lines))
        Assert.Equal("The document has 4 pages, which gives 2 addresses.", oPanel.lblPageCount.Text)
    End Sub

    <Fact>
    Public Sub AnAddedAddressCounts()
        OpenWizard(1, Function(h) h.btnAddAddresses)
        Dim oPanel As frmAddAddresses = Panel(Of frmAddAddresses)("oAddAddresses")
        oPanel.txtName.Text = "Ms Jane Doe"
        oPanel.txtAddress1.Text = "5 Low Road"
        Click(oPanel.btnAdd)
        Assert.Equal({"Ms Jane Doe", "5 Low Road", ""}, Lines(Profile().oAddresses.Single))
        Assert.Equal("1 address", oPanel.lblAddressCount.Text)
        Assert.Equal("1 ADDRESS", oWizard.btnMenuBar_AddressesMain.Text)
        Assert.Equal("", oPanel.txtName.Text)
        ' one without an address line is refused, with the reason
        oPanel.txtName.Text = "Mr No Address"
        Click(oPanel.btnAdd)
        Assert.Single(Profile().oAddresses)
        Assert.Contains("address1", oWizard.spErrorPanel.HTMLLabel.Text)
    End Sub

    <Fact>
    Public Sub AnEditedAddressIsSaved()
        OpenWizard(1, Function(h) h.btnAddAddresses)
        Dim sCsv As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".csv")
        ' The second line quotes a field that holds a comma. With the header row ticked below, two
        ' addresses are expected.
        File.WriteAllLines(sCsv, {"Name,Line1,Line2", "Ann Lee,""1, The Close"",York", "Bob Ray,2 Mill Lane,Hull"})
        Panel(Of frmAddAddresses)("oAddAddresses").chkHasHeader.Checked = True
        Assert.Equal(2, Panel(Of frmAddAddresses)("oAddAddresses").ImportFile(sCsv))
        File.Delete(sCsv)

        Click(oWizard.btnMenuBar_AddressesMain)
        Click(Panel(Of frmAddresses)("oAddresses").btnEditAddresses)
        Dim oGrid As DataGridView = Panel(Of frmEditAddresses)("oEditAddresses").dgvAddresses
        Assert.Equal("1, The Close", oGrid.Rows(0).Cells(1).Value)
        oGrid.Rows(1).Cells(2).Value = "Hull HU1 1AA"
        ' Editing a grid cell updates the profile straight away and rewrites the mailing's CSV,
        ' with no separate save step.
        Assert.Equal("Hull HU1 1AA", Profile().oAddresses(1).Address2)
        Assert.Equal("Hull HU1 1AA", (New Addresses(oItem.CreatedCSVFilename, True, True))(1).Address2)
    End Sub

End Class
