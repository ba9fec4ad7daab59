Imports System.Collections.Generic
Imports System.IO
Imports UglyToad.PdfPig
Imports UglyToad.PdfPig.Core
Imports UglyToad.PdfPig.Content

''' <summary>
''' Reads the text inside a box on a PDF page (PdfPig), for address and page-ID extraction. The box is a
''' TextExtractionRect: inches from the top-left corner of the page, as SetRect makes it from the preview.
''' The "svg" of the interface is the words read from each page, kept until cleared or reloaded.
''' </summary>
Public Class TextExtraction
    Implements ITextExtraction

    Private Class PageText
        Public Box As PdfRectangle
        Public Words As List(Of Word)
    End Class

    Private pdfDoc As PdfDocument
    Private oPages As New Dictionary(Of Integer, PageText)
    Private sPagesFile As String = ""

    Public Property Filename As String = "" Implements ITextExtraction.Filename
    Public Property Password As String = "" Implements ITextExtraction.Password

    Public ReadOnly Property PdfLoaded As Boolean Implements ITextExtraction.PdfLoaded
        Get
            Return pdfDoc IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property PageCount As Integer Implements ITextExtraction.PageCount
        Get
            If pdfDoc Is Nothing Then Return 0
            Return pdfDoc.NumberOfPages
        End Get
    End Property

    ''' <summary>Throws when the file is missing, is no PDF or the password does not open it.</summary>
    Public Sub LoadPdfFile(filename As String, password As String, reloadSvg As Boolean) Implements ITextExtraction.LoadPdfFile
        ClearAllObjects(reloadSvg OrElse filename <> sPagesFile)
        Me.Filename = filename
        Me.Password = password
        Dim oOptions As New ParsingOptions
        If password <> "" Then oOptions.Password = password
        pdfDoc = PdfDocument.Open(File.ReadAllBytes(filename), oOptions)
        sPagesFile = filename
    End Sub

    ''' <summary>
    ''' The lines of the words whose middle lies in the box, top to bottom, each line's words left to
    ''' right. Unless removeBlankLines, each empty line's worth of space between two lines gives a "".
    ''' </summary>
    Public Function ExtractData(extractionRect As TextExtractionRect, pageNumber As Integer, removeBlankLines As Boolean) As ArrayList Implements ITextExtraction.ExtractData
        Const POINTS_PER_INCH As Double = 72
        Dim oPage As PageText = GetPageText(pageNumber)

        ' the box in page points, measured up from the bottom
        Dim dLeft As Double = oPage.Box.Left + extractionRect.X * POINTS_PER_INCH
        Dim dRight As Double = dLeft + extractionRect.Width * POINTS_PER_INCH
        Dim dTop As Double = oPage.Box.Top - extractionRect.Y * POINTS_PER_INCH
        Dim dBottom As Double = dTop - extractionRect.Height * POINTS_PER_INCH

        Dim oWords As New List(Of Word)
        For Each oWord As Word In oPage.Words
            Dim oMiddle As PdfPoint = oWord.BoundingBox.Centroid
            If oMiddle.X >= dLeft AndAlso oMiddle.X <= dRight AndAlso oMiddle.Y >= dBottom AndAlso oMiddle.Y <= dTop Then oWords.Add(oWord)
        Next
        oWords.Sort(Function(a, b) b.BoundingBox.Top.CompareTo(a.BoundingBox.Top))

        ' a word joins the line whose first word it is level with
        Dim oLines As New List(Of List(Of Word))
        For Each oWord As Word In oWords
            Dim dMiddle As Double = oWord.BoundingBox.Centroid.Y
            If oLines.Count > 0 AndAlso dMiddle >= oLines(oLines.Count - 1)(0).BoundingBox.Bottom AndAlso dMiddle <= oLines(oLines.Count - 1)(0).BoundingBox.Top Then
                oLines(oLines.Count - 1).Add(oWord)
            Else
                oLines.Add(New List(Of Word) From {oWord})
            End If
        Next

        Dim oResult As New ArrayList
        Dim oLast As Word = Nothing
        For Each oLine As List(Of Word) In oLines
            oLine.Sort(Function(a, b) a.BoundingBox.Left.CompareTo(b.BoundingBox.Left))
            If oLast IsNot Nothing AndAlso Not removeBlankLines Then
                ' line pitch taken as 1.2 times the font size of the line above
                Dim dPitch As Double = 1.2 * oLast.Letters(0).PointSize
                Dim iBlanks As Integer = CInt(Math.Round((oLast.Letters(0).StartBaseLine.Y - oLine(0).Letters(0).StartBaseLine.Y) / dPitch)) - 1
                For i As Integer = 1 To iBlanks
                    oResult.Add("")
                Next
            End If
            oResult.Add(String.Join(" ", oLine.ConvertAll(Function(w) w.Text)))
            oLast = oLine(0)
        Next
        Return oResult
    End Function

    Private Function GetPageText(pageNumber As Integer) As PageText
        If Not oPages.ContainsKey(pageNumber) Then
            Dim oPage As Page = pdfDoc.GetPage(pageNumber)
            oPages(pageNumber) = New PageText With {.Box = oPage.MediaBox.Bounds, .Words = New List(Of Word)(oPage.GetWords())}
        End If
        Return oPages(pageNumber)
    End Function

    Public Sub ClearAllObjects(clearSvg As Boolean) Implements ITextExtraction.ClearAllObjects
        If pdfDoc IsNot Nothing Then
            pdfDoc.Dispose()
            pdfDoc = Nothing
        End If
        Me.Filename = ""
        Me.Password = ""
        If clearSvg Then
            oPages.Clear()
            sPagesFile = ""
        End If
    End Sub

    Public Sub Dispose() Implements ITextExtraction.Dispose
        ClearAllObjects(True)
    End Sub
End Class
