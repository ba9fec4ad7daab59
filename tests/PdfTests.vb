' Writes a two-page PDF with PdfPig and checks both readers against it. Imaging renders whole
' pages through an ABCpdf Doc, and renders sections once LoadPdfFile has been called.
' TextExtraction returns the lines inside a box given in inches. Each test makes its own temporary
' file and deletes it at the end.
Imports System.IO
Imports DrariRia
Imports UglyToad.PdfPig.Core
Imports UglyToad.PdfPig.Fonts.Standard14Fonts
Imports UglyToad.PdfPig.Writer

Public Class PdfTests

    ' Page 1 A4 with an address 1 inch in and 2 inches down, and text outside it; page 2 US Letter.
    Private Shared Function MakePdf() As String
        Dim oBuilder As New PdfDocumentBuilder
        Dim oFont = oBuilder.AddStandard14Font(Standard14Font.Helvetica)
        Dim oPage = oBuilder.AddPage(595, 842)
        oPage.AddText("Invoice 4711", 12, New PdfPoint(72, 800), oFont)
        ' PdfPig measures up from the bottom in points, so 842 - 160 puts this baseline 160 pt
        ' (2.22 in) below the top. The next lines sit at 2.42 and 2.82 in, all inside a box from 2
        ' to 3 in down. The total at x = 400 pt (5.56 in) falls right of a box ending at 3.9 in.
        oPage.AddText("Mr John Smith", 12, New PdfPoint(72, 842 - 160), oFont)
        oPage.AddText("12 High Street", 12, New PdfPoint(72, 842 - 174.4), oFont)
        ' 28.8 pt is two 14.4 pt line steps, which leaves an empty line between this line and the
        ' one above.
        oPage.AddText("Leeds LS1 4AB", 12, New PdfPoint(72, 842 - 203.2), oFont)
        oPage.AddText("Total 99.50", 12, New PdfPoint(400, 842 - 174.4), oFont)
        oBuilder.AddPage(612, 792).AddText("Page two", 24, New PdfPoint(72, 700), oFont)
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "pdftests-" & Guid.NewGuid.ToString("N") & ".pdf")
        File.WriteAllBytes(sFile, oBuilder.Build())
        Return sFile
    End Function

    <Fact>
    Public Sub Imaging_RendersPagesAndSections()
        Dim sFile As String = MakePdf()
        Assert.Equal(2, New PrintDesktop.clsFileInfo(sFile).Pages)
        Using oImaging As New Imaging, oDoc As New WebSupergoo.ABCpdf12.Doc
            oDoc.Read(sFile)
            ' Letter at 100 dpi: 8.5 x 11 inches
            Dim oPage As Bitmap = oImaging.ConvertPageToBitmap(oDoc, 2, 100)
            Assert.Equal(New Size(850, 1100), oPage.Size)
            ' A page past the end yields a one-pixel-wide bitmap rather than an exception.
            Assert.Equal(1, oImaging.ConvertPageToBitmap(oDoc, 3, 100).Width)

            ' 3 x 1 inch round the address, top-down from the page's top-left, at 50 dpi
            oImaging.LoadPdfFile(sFile, "")
            ' The arguments are page, left, top, width and height in inches, then dpi: 3 x 50 by 1
            ' x 50 gives 150 by 50 pixels.
            Dim oSection As Bitmap = oImaging.ConvertPageSectionToBitmap(1, 0.9, 2, 3, 1, 50)
            Assert.Equal(New Size(150, 50), oSection.Size)
            Assert.True(DarkPixels(oSection) > 20)
            ' the same size of blank page just below it
            Assert.Equal(0, DarkPixels(oImaging.ConvertPageSectionToBitmap(1, 0.9, 4, 3, 1, 50)))
            Assert.ThrowsAny(Of Exception)(Sub() oImaging.LoadPdfFile(Path.Combine(Path.GetTempPath(), "none.pdf"), ""))
        End Using
        File.Delete(sFile)
    End Sub

    <Fact>
    Public Sub TextExtraction_ReadsTheLinesInTheBox()
        Dim sFile As String = MakePdf()
        Dim oExtraction As ITextExtraction = New TextExtraction
        oExtraction.LoadPdfFile(sFile, "", True)
        Assert.Equal(2, oExtraction.PageCount)
        Dim oBox As New TextExtractionRect(0.9, 2, 3, 1)
        ' True drops the empty line; False keeps it as an empty string in its place.
        Assert.Equal(New String() {"Mr John Smith", "12 High Street", "Leeds LS1 4AB"}, oExtraction.ExtractData(oBox, 1, True).ToArray())
        Assert.Equal(New String() {"Mr John Smith", "12 High Street", "", "Leeds LS1 4AB"}, oExtraction.ExtractData(oBox, 1, False).ToArray())
        oExtraction.Dispose()
        Assert.False(oExtraction.PdfLoaded)
        File.Delete(sFile)
    End Sub

    Private Shared Function DarkPixels(oBitmap As Bitmap) As Integer
        Dim iCount As Integer = 0
        For x As Integer = 0 To oBitmap.Width - 1
            For y As Integer = 0 To oBitmap.Height - 1
                ' GetBrightness runs from 0 to 1, so anything below 0.5 counts as dark text
                ' against the white page.
                If oBitmap.GetPixel(x, y).GetBrightness() < 0.5 Then iCount += 1
            Next
        Next
        Return iCount
    End Function

End Class
