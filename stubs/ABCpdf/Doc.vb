' Stands in for WebSupergoo ABCpdf 12 (namespace WebSupergoo.ABCpdf12: Doc, XRect, XRendering), which no
' package registry serves. Only the members PrintDesktop and DrariRia call are here. Page count, page
' boxes and merging (Append, AddPage, Save) come from the PdfPig package; page rendering runs Debian's
' pdftoppm (poppler-utils).
Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.Globalization
Imports System.IO
Imports UglyToad.PdfPig
Imports UglyToad.PdfPig.Core
Imports UglyToad.PdfPig.Writer

Namespace WebSupergoo.ABCpdf12

    ''' <summary>
    ''' A PDF read from a file. Rect and MediaBox are in points; with TopDown set, Top and Bottom are
    ''' measured down from the top of the page instead of up from its bottom.
    ''' </summary>
    Public Class Doc
        Implements IDisposable

        Private sPath As String
        Private sPassword As String
        Private oMediaBoxes As New List(Of PdfRectangle)
        ' Where each page comes from, for Save: a file's bytes, its password and the page number
        ' there; Nothing for a blank page AddPage made.
        Private oPageSources As New List(Of Tuple(Of Byte(), String, Integer))
        Private iPageNumber As Integer

        Public Property TopDown As Boolean
        Public ReadOnly Property Rect As New XRect
        Public ReadOnly Property Rendering As XRendering

        Public Sub New()
            _Rendering = New XRendering(Me)
        End Sub

        Public Sub Read(path As String)
            Read(path, "")
        End Sub

        ''' <summary>Throws when the file is missing, is no PDF or the password does not open it.</summary>
        Public Sub Read(path As String, password As String)
            Clear()
            Dim oOptions As New ParsingOptions
            If password <> "" Then oOptions.Password = password
            Dim oBytes As Byte() = File.ReadAllBytes(path)
            Using oPdf As PdfDocument = PdfDocument.Open(oBytes, oOptions)
                For i As Integer = 1 To oPdf.NumberOfPages
                    oMediaBoxes.Add(oPdf.GetPage(i).MediaBox.Bounds)
                    oPageSources.Add(Tuple.Create(oBytes, password, i))
                Next
            End Using
            sPath = System.IO.Path.GetFullPath(path)
            sPassword = password
            iPageNumber = 1
            Rect.String = MediaBox.String
        End Sub

        Public ReadOnly Property PageCount As Integer
            Get
                Return oMediaBoxes.Count
            End Get
        End Property

        Public Property PageNumber As Integer
            Get
                Return iPageNumber
            End Get
            Set(value As Integer)
                If value < 1 OrElse value > oMediaBoxes.Count Then
                    Throw New ArgumentOutOfRangeException("PageNumber", value, "No such page in the document.")
                End If
                iPageNumber = value
            End Set
        End Property

        ''' <summary>The current page's media box, in the coordinates TopDown sets now.</summary>
        Public ReadOnly Property MediaBox As XRect
            Get
                Dim oBox As PdfRectangle = CurrentBox()
                Dim oResult As New XRect
                oResult.Left = oBox.Left
                oResult.Right = oBox.Right
                oResult.Top = ToDocY(oBox.Top)
                oResult.Bottom = ToDocY(oBox.Bottom)
                Return oResult
            End Get
        End Property

        ''' <summary>Adds the pages of another document after the last page.</summary>
        Public Sub Append(doc As Doc)
            oMediaBoxes.AddRange(doc.oMediaBoxes)
            oPageSources.AddRange(doc.oPageSources)
            If iPageNumber = 0 AndAlso oMediaBoxes.Count > 0 Then iPageNumber = 1
        End Sub

        ''' <summary>
        ''' Adds a blank page, the size of the last page, after the last page and returns its number.
        ''' The current page stays as it is.
        ''' </summary>
        Public Function AddPage() As Integer
            If oMediaBoxes.Count = 0 Then Throw New InvalidOperationException("No page to take the size from.")
            oMediaBoxes.Add(oMediaBoxes(oMediaBoxes.Count - 1))
            oPageSources.Add(Nothing)
            Return oMediaBoxes.Count
        End Function

        ''' <summary>Writes the pages, in their order, to a new PDF file.</summary>
        Public Sub Save(path As String)
            Dim oOpened As New Dictionary(Of Byte(), PdfDocument)
            Try
                Using oBuilder As New PdfDocumentBuilder
                    For i As Integer = 0 To oMediaBoxes.Count - 1
                        Dim oSource = oPageSources(i)
                        If oSource Is Nothing Then
                            oBuilder.AddPage(oMediaBoxes(i).Width, oMediaBoxes(i).Height)
                            Continue For
                        End If
                        If Not oOpened.ContainsKey(oSource.Item1) Then
                            Dim oOptions As New ParsingOptions
                            If oSource.Item2 <> "" Then oOptions.Password = oSource.Item2
                            oOpened(oSource.Item1) = PdfDocument.Open(oSource.Item1, oOptions)
                        End If
                        oBuilder.AddPage(oOpened(oSource.Item1), oSource.Item3)
                    Next
                    File.WriteAllBytes(path, oBuilder.Build())
                End Using
            Finally
                For Each oPdf As PdfDocument In oOpened.Values
                    oPdf.Dispose()
                Next
            End Try
        End Sub

        Public Sub Clear()
            oMediaBoxes.Clear()
            oPageSources.Clear()
            sPath = Nothing
            sPassword = Nothing
            iPageNumber = 0
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Clear()
        End Sub

        Private Function CurrentBox() As PdfRectangle
            If iPageNumber < 1 Then Throw New InvalidOperationException("No document has been read.")
            Return oMediaBoxes(iPageNumber - 1)
        End Function

        ' Page (bottom-up) y to this document's y, and back: the same mapping both ways.
        Private Function ToDocY(y As Double) As Double
            If TopDown Then Return CurrentBox.Top - y Else Return y
        End Function

        ''' <summary>Renders Rect of the current page at the given dpi through pdftoppm.</summary>
        Friend Function RenderRect(dpi As Double) As Bitmap
            Dim oBox As PdfRectangle = CurrentBox()
            Dim dScale As Double = dpi / 72
            Dim dLeft As Double = Math.Min(Rect.Left, Rect.Right)
            Dim dRight As Double = Math.Max(Rect.Left, Rect.Right)
            ' Distances from the top of the media box, as pdftoppm crops from the top-left corner.
            Dim dTop As Double = oBox.Top - Math.Max(ToDocY(Rect.Top), ToDocY(Rect.Bottom))
            Dim dBottom As Double = oBox.Top - Math.Min(ToDocY(Rect.Top), ToDocY(Rect.Bottom))
            Dim sArgs As String = String.Format(CultureInfo.InvariantCulture, "-png -singlefile -r {0} -f {1} -l {1}", dpi, iPageNumber)
            ' A Rect within a hundredth of a point of the whole page renders the whole page.
            If dLeft > oBox.Left + 0.01 OrElse dRight < oBox.Right - 0.01 OrElse dTop > 0.01 OrElse dBottom < oBox.Height - 0.01 Then
                sArgs &= String.Format(CultureInfo.InvariantCulture, " -x {0} -y {1} -W {2} -H {3}",
                    CInt((dLeft - oBox.Left) * dScale), CInt(dTop * dScale), CInt((dRight - dLeft) * dScale), CInt((dBottom - dTop) * dScale))
            End If
            If sPassword <> "" Then sArgs &= " -upw " & Quote(sPassword)
            Dim sRoot As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "abcpdf-" & Guid.NewGuid.ToString("N"))
            sArgs &= " " & Quote(sPath) & " " & Quote(sRoot)

            Dim oStart As New ProcessStartInfo("pdftoppm", sArgs)
            oStart.UseShellExecute = False
            oStart.RedirectStandardError = True
            oStart.CreateNoWindow = True
            Dim sError As String
            Using oProcess As Process = Process.Start(oStart)
                sError = oProcess.StandardError.ReadToEnd()
                oProcess.WaitForExit()
                If oProcess.ExitCode <> 0 Then Throw New IOException("pdftoppm failed: " & sError.Trim)
            End Using

            ' Copied into a new Bitmap so that nothing keeps the file open.
            Dim sPng As String = sRoot & ".png"
            Try
                Using oStream As New MemoryStream(File.ReadAllBytes(sPng)), oImage As Image = Image.FromStream(oStream)
                    Return New Bitmap(oImage)
                End Using
            Finally
                File.Delete(sPng)
            End Try
        End Function

        Private Shared Function Quote(s As String) As String
            Return """" & s.Replace("""", "\""") & """"
        End Function
    End Class

    ''' <summary>A rectangle in points: String is "Left Bottom Right Top".</summary>
    Public Class XRect
        Public Property Left As Double
        Public Property Top As Double
        Public Property Right As Double
        Public Property Bottom As Double

        Public Property [String] As String
            Get
                Return String.Format(CultureInfo.InvariantCulture, "{0} {1} {2} {3}", Left, Bottom, Right, Top)
            End Get
            Set(value As String)
                Dim sParts As String() = value.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                Left = Double.Parse(sParts(0), CultureInfo.InvariantCulture)
                Bottom = Double.Parse(sParts(1), CultureInfo.InvariantCulture)
                Right = Double.Parse(sParts(2), CultureInfo.InvariantCulture)
                Top = Double.Parse(sParts(3), CultureInfo.InvariantCulture)
            End Set
        End Property
    End Class

    Public Class XRendering
        Private oDoc As Doc

        Public Property DotsPerInch As Double = 72

        Friend Sub New(doc As Doc)
            oDoc = doc
        End Sub

        ''' <summary>The document's Rect on its current page, at DotsPerInch.</summary>
        Public Function GetBitmap() As Bitmap
            Return oDoc.RenderRect(DotsPerInch)
        End Function
    End Class

End Namespace
