Imports System.IO
Imports DrariRia

''' <summary>
''' The Addresses step of the wizard: the handler members of the addresses panels, the address box the
''' user drags on the preview (imageBox), and the extraction of the addresses through ITextExtraction.
''' </summary>
Partial Public Class frmNewProfiler

#Region "Address drawing"
    'Is the user allowed to drag the address box on the preview?
    Private bAddressDrawingEnabled As Boolean
    'Where the mouse went down, in preview pixels
    Private oDrawStart As Point
    'The preview's dots per inch, worked out for the image width it was found for
    Private iPreviewDpi As Integer
    Private iPreviewDpiWidth As Integer

    ''' <summary>
    ''' The dots per inch the current page is shown at: the image's width against the page's width in
    ''' points (imageBox shows the image at its own size).
    ''' </summary>
    Private Function PreviewDpi() As Integer
        If imageBox.Image Is Nothing Then Return 72
        If imageBox.Image.Width <> iPreviewDpiWidth Then
            Using oDoc As New WebSupergoo.ABCpdf12.Doc
                oDoc.Read(sCurrentPDFFile)
                oDoc.PageNumber = Math.Max(1, Math.Min(iCurrentPage, oDoc.PageCount))
                iPreviewDpi = CInt(Math.Round(imageBox.Image.Width * 72 / (oDoc.MediaBox.Right - oDoc.MediaBox.Left)))
            End Using
            iPreviewDpiWidth = imageBox.Image.Width
        End If
        Return iPreviewDpi
    End Function

    Private Sub imageBox_MouseDown(sender As Object, e As MouseEventArgs) Handles imageBox.MouseDown
        If Not bAddressDrawingEnabled OrElse e.Button <> MouseButtons.Left Then Exit Sub
        bMouseDown = True
        oDrawStart = e.Location
        oTmpRect = New Rectangle(e.Location, Size.Empty)
    End Sub

    Private Sub imageBox_MouseMove(sender As Object, e As MouseEventArgs) Handles imageBox.MouseMove
        If Not bMouseDown Then Exit Sub
        ' The box may be dragged in any direction, but stays on the page.
        Dim x As Integer = Math.Max(0, Math.Min(e.X, imageBox.Width - 1))
        Dim y As Integer = Math.Max(0, Math.Min(e.Y, imageBox.Height - 1))
        oTmpRect = Rectangle.FromLTRB(Math.Min(oDrawStart.X, x), Math.Min(oDrawStart.Y, y), Math.Max(oDrawStart.X, x), Math.Max(oDrawStart.Y, y))
        imageBox.Invalidate()
    End Sub

    ''' <summary>
    ''' The box let go becomes the profile's address box, and the addresses are read again from it.
    ''' </summary>
    Private Sub imageBox_MouseUp(sender As Object, e As MouseEventArgs) Handles imageBox.MouseUp
        If Not bMouseDown Then Exit Sub
        bMouseDown = False
        ' A click without a drag leaves the box as it was.
        If oTmpRect.Width > 2 AndAlso oTmpRect.Height > 2 Then
            oProfile.AddressExtraction.MainRect.SetRect(oTmpRect, PreviewDpi())
            If oExtractAddresses IsNot Nothing Then oExtractAddresses.BoxDrawn()
        End If
        imageBox.Invalidate()
    End Sub

    ''' <summary>
    ''' Draws the box being dragged, or else the profile's address box, over the page shown (gdi32's
    ''' BitBlt copy is not needed: the page image stays in imageBox and the box is drawn on top).
    ''' </summary>
    Private Sub imageBox_Paint(sender As Object, e As PaintEventArgs) Handles imageBox.Paint
        If Not bAddressDrawingEnabled OrElse oProfile Is Nothing Then Exit Sub
        Dim oRect As Rectangle = oTmpRect
        If Not bMouseDown Then
            If oProfile.AddressExtraction.MainRect.Width <= 0 Then Exit Sub
            oRect = oProfile.AddressExtraction.MainRect.GetRect(PreviewDpi())
        End If
        Dim oColour As Color = If(oProfile.AddressExtraction.PenColour.IsEmpty, Color.Red, oProfile.AddressExtraction.PenColour)
        Using oPen As New Pen(oColour, Math.Max(PenWidth, 2))
            e.Graphics.DrawRectangle(oPen, oRect)
        End Using
    End Sub
#End Region

#Region "Address extraction"
    ''' <summary>
    ''' A recipient's address record from its lines: the name, then up to six address lines.
    ''' </summary>
    Friend Shared Function NewAddress(iIndex As Integer, sLines As IList) As clsProfile.Address
        Dim sItems(18) As String
        sItems(0) = Guid.NewGuid.ToString
        sItems(1) = iIndex.ToString
        sItems(2) = "0" : sItems(3) = "0" : sItems(4) = "0"
        For i As Integer = 5 To 18
            sItems(i) = ""
        Next
        ' line 1 is the name (FullName, item 8); lines 2 to 7 are Address1 to Address6 (items 10 to 15)
        For i As Integer = 0 To Math.Min(sLines.Count, 7) - 1
            sItems(If(i = 0, 8, 9 + i)) = CStr(sLines(i)).Trim
        Next
        Return New clsProfile.Address(iIndex, sItems)
    End Function

    ''' <summary>
    ''' The first page of each recipient's letter, as the page-ID options group the pages.
    ''' </summary>
    Private Function FirstPagesOfRecipients(iPageCount As Integer) As List(Of Integer)
        Dim oPages As New List(Of Integer)
        If oProfile.PageIDExtraction.IdentifierLogic = IdentifierLogic.IdentifierLogicEnum.WholeDocument Then
            oPages.Add(1)
        Else
            Dim iPerRecipient As Integer = Math.Max(1, CInt(Val(oProfile.PageIDExtraction.FixedPageCount)))
            For iPage As Integer = 1 To iPageCount Step iPerRecipient
                oPages.Add(iPage)
            Next
        End If
        Return oPages
    End Function

    ''' <summary>
    ''' Reads the text inside the address box on the first page of every recipient's letter: each page
    ''' with text there gives one address. The address box keeps the lines read on the page shown.
    ''' </summary>
    Private Sub ExtractAddresses()
        Dim oBox As ExtractionItem = oProfile.AddressExtraction
        oProfile.oAddresses.Clear()
        oBox.ClearOutputArray()
        If oBox.MainRect.Width <= 0 OrElse oBox.MainRect.Height <= 0 Then Exit Sub

        Dim oExtraction As ITextExtraction = New TextExtraction
        Try
            oExtraction.LoadPdfFile(sCurrentPDFFile, "", True)
            oProfile.PDFPageCount = oExtraction.PageCount
            For Each iPage As Integer In FirstPagesOfRecipients(oExtraction.PageCount)
                Dim oLines As ArrayList = oExtraction.ExtractData(oBox.MainRect, iPage, oBox.IgnoreBlankLines)
                ' the box shows what it read for the recipient of the page shown
                If iPage <= Math.Max(1, iCurrentPage) Then oBox.OutputArray = New ArrayList(oLines)
                If oLines.Count > 0 Then oProfile.oAddresses.Add(NewAddress(oProfile.oAddresses.Count + 1, oLines))
            Next
        Finally
            oExtraction.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The preview moved to another page while the box can be drawn: the box shows the lines read for
    ''' the recipient of the page shown, and the addresses stay as they are.
    ''' </summary>
    Private Sub ShowAddressLinesOfPageShown()
        Dim oBox As ExtractionItem = oProfile.AddressExtraction
        If oBox.MainRect.Width <= 0 OrElse oBox.MainRect.Height <= 0 Then Exit Sub
        Dim oExtraction As ITextExtraction = New TextExtraction
        Try
            oExtraction.LoadPdfFile(sCurrentPDFFile, "", True)
            oBox.OutputArray = oExtraction.ExtractData(oBox.MainRect, FirstPagesOfRecipients(oExtraction.PageCount).Last(Function(p) p <= iCurrentPage), oBox.IgnoreBlankLines)
        Finally
            oExtraction.Dispose()
        End Try
        oBox.OutputArrayToTextBox(oExtractAddresses.txtExtractedAddress, True)
    End Sub

    ''' <summary>
    ''' Writes the mailing's addresses to its address file (CreatedCSVFilename, named after the
    ''' data-file item and kept beside the data file, so the watch folder never sees it).
    ''' </summary>
    Private Sub WriteAddressFile()
        Dim oItem As DataFile.Item = DataFileItem
        If oItem Is Nothing Then Exit Sub
        If oItem.CreatedCSVFilename = "" Then
            oItem.CreatedCSVFilename = Path.Combine(Path.GetDirectoryName(Globals.JobsDataFile.Filename), oItem.Key & ".csv")
            Globals.JobsDataFile.Write()
        End If
        oProfile.oAddresses.WriteFile(oItem.CreatedCSVFilename, True, False)
    End Sub

    ''' <summary>
    ''' The addresses have changed: any output made from the old ones is out of date, and the address
    ''' file is written again.
    ''' </summary>
    Private Sub ResetPDFOutput()
        bHasGeneratedOutput = False
        bRequiresAddressOutput = True
        WriteAddressFile()
    End Sub

    ''' <summary>
    ''' The Addresses group of the mailing bar follows the profile's address count.
    ''' </summary>
    Private Sub UpdateAddressCount()
        UpdateMainButtonStatusAndImages(eButtonGroup.Addresses, oProfile)
    End Sub
#End Region

#Region "IAddressesView Implementation"
    Private Function IAddressesHandler_Load() As ifAddresses Implements IAddressesHandler(Of ifAddresses).Load
        Return New ifAddresses With {.Profile = oProfile}
    End Function

    Private Sub IAddressesHandler_PreviousPanel(item As ifAddresses) Implements IAddressesHandler(Of ifAddresses).PreviousPanel
        LoadPanel(ePanelType.Documents)
    End Sub

    ''' <summary>
    ''' Takes the panel's profile; with UpdateArrays the addresses are read again from the address box.
    ''' </summary>
    Private Function IAddressesHandler_ReloadChanges(item As ifAddresses, UpdateArrays As Boolean) As ifAddresses Implements IAddressesHandler(Of ifAddresses).ReloadChanges
        oProfile = item.Profile
        If UpdateArrays Then
            ExtractAddresses()
            ResetPDFOutput()
            UpdateAddressCount()
        End If
        Return New ifAddresses With {.Profile = oProfile}
    End Function

    ''' <summary>
    ''' Marks the Addresses group of the mailing bar as the step shown (alert while there is no address).
    ''' </summary>
    Private Sub IAddressesHandler_SetSelected(Selected As Boolean) Implements IAddressesHandler(Of ifAddresses).SetSelected
        SetmainButtonGroupState(eButtonGroup.Addresses, True, oProfile.oAddresses.Count = 0, Selected)
    End Sub
#End Region

#Region "IExtractAddressesView Implementation"
    Private Sub IExtractAddressesHandler_Save(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).Save
        oProfile = item.Profile
    End Sub

    Private Function IExtractAddressesHandler_Load() As ifExtractAddresses Implements IExtractAddressesHandler(Of ifExtractAddresses).Load
        Return New ifExtractAddresses With {.Profile = oProfile}
    End Function

    Private Sub IExtractAddressesHandler_PreviousPanel(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).PreviousPanel
        LoadPanel(ePanelType.Addresses)
    End Sub

    Private Sub IExtractAddressesHandler_NextPanel(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).NextPanel
        LoadPanel(ePanelType.PageIDOptions)
    End Sub

    Private Function IExtractAddressesHandler_ReloadChanges(item As ifExtractAddresses) As ifExtractAddresses Implements IExtractAddressesHandler(Of ifExtractAddresses).ReloadChanges
        oProfile = item.Profile
        Return New ifExtractAddresses With {.Profile = oProfile}
    End Function

    ''' <summary>
    ''' Redraws the preview, and with it the address box on whatever page is shown.
    ''' </summary>
    Private Sub IExtractAddressesHandler_RefreshPreviewImage(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).RefreshPreviewImage
        oProfile = item.Profile
        imageBox.Invalidate()
    End Sub

    ''' <summary>
    ''' While enabled, a drag on the preview draws the address box; the address pop-up shows as often
    ''' as the user settings say.
    ''' </summary>
    Private Sub IExtractAddressesHandler_EnableAddressDrawing(Enable As Boolean) Implements IExtractAddressesHandler(Of ifExtractAddresses).EnableAddressDrawing
        bAddressDrawingEnabled = Enable
        bMouseDown = False
        imageBox.Cursor = If(Enable, Cursors.Cross, Cursors.Default)
        If Enable Then
            ShowPopup(pnlAddressPopup)
        Else
            pnlAddressPopup.Visible = False
            bShowAddressPopup = False
        End If
        imageBox.Invalidate()
    End Sub

    ''' <summary>
    ''' Reads the addresses again from the address box, and writes them to the address file.
    ''' </summary>
    Private Sub IExtractAddressesHandler_RefreshArrayFile(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).RefreshArrayFile
        oProfile = item.Profile
        ExtractAddresses()
        ResetPDFOutput()
    End Sub

    Private Sub IExtractAddressesHandler_UpdateAddressCount(item As ifExtractAddresses) Implements IExtractAddressesHandler(Of ifExtractAddresses).UpdateAddressCount
        oProfile = item.Profile
        UpdateAddressCount()
    End Sub
#End Region

#Region "IPageIDOptionsView Implementation"
    ''' <summary>
    ''' A new grouping of the pages gives a new set of addresses from the same box.
    ''' </summary>
    Private Sub IPageIDOptionsHandler_Save(item As ifPageIDOptions) Implements IPageIDOptionsHandler(Of ifPageIDOptions).Save
        oProfile = item.Profile
        ExtractAddresses()
        ResetPDFOutput()
        UpdateAddressCount()
    End Sub

    Private Function IPageIDOptionsHandler_Load() As ifPageIDOptions Implements IPageIDOptionsHandler(Of ifPageIDOptions).Load
        Return New ifPageIDOptions With {.Profile = oProfile}
    End Function

    Private Sub IPageIDOptionsHandler_PreviousPanel(item As ifPageIDOptions) Implements IPageIDOptionsHandler(Of ifPageIDOptions).PreviousPanel
        LoadPanel(ePanelType.ExtractAddresses)
    End Sub

    Private Sub IPageIDOptionsHandler_NextPanel(item As ifPageIDOptions) Implements IPageIDOptionsHandler(Of ifPageIDOptions).NextPanel
        LoadPanel(ePanelType.EditAddresses)
    End Sub

    ''' <summary>
    ''' Counts the printed pages, and shows the page-ID pop-up as often as the user settings say.
    ''' </summary>
    Private Sub IPageIDOptionsHandler_UpdatePageCount(item As ifPageIDOptions) Implements IPageIDOptionsHandler(Of ifPageIDOptions).UpdatePageCount
        oProfile = item.Profile
        oProfile.PDFPageCount = New clsFileInfo(sCurrentPDFFile).Pages
        ShowPopup(pnlPageIDPopup)
    End Sub
#End Region

#Region "IEditAddressesView Implementation"
    Private Sub IEditAddressesHandler_Save(item As ifEditAddresses) Implements IEditAddressesHandler(Of ifEditAddresses).Save
        oProfile = item.Profile
        ResetPDFOutput()
        UpdateAddressCount()
    End Sub

    Private Function IEditAddressesHandler_Load() As ifEditAddresses Implements IEditAddressesHandler(Of ifEditAddresses).Load
        Return New ifEditAddresses With {.Profile = oProfile}
    End Function

    Private Sub IEditAddressesHandler_PreviousPanel(item As ifEditAddresses) Implements IEditAddressesHandler(Of ifEditAddresses).PreviousPanel
        LoadPanel(ePanelType.Addresses)
    End Sub

    Private Sub IEditAddressesHandler_NextPanel(item As ifEditAddresses) Implements IEditAddressesHandler(Of ifEditAddresses).NextPanel
        LoadPanel(ePanelType.PrintAndPost)
    End Sub

    Private Function IEditAddressesHandler_ValidateChange(item As ifEditAddresses) As ifEditAddresses Implements IEditAddressesHandler(Of ifEditAddresses).ValidateChange
        ' Each record's own Validate is checked by the panel; the change itself is accepted as given.
        Return item
    End Function
#End Region

End Class
