' Renders PDF pages, or rectangular regions of a page, to bitmaps with ABCpdf, and builds a sorted
' index of profile files found in a folder. Imaging keeps one Doc, and LoadPdfFile must run before
' ConvertPageSectionToBitmap because that method reads the document the load opened. Both render
' methods return a 1x1 bitmap instead of throwing when rendering fails. Profiles maps each profile
' name to its file path, keeping only readable XML files whose dataset name matches the configured
' one.
Imports ZipLib = ICSharpCode.SharpZipLib.Zip
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports WebSupergoo.ABCpdf12
Imports System.Collections.Generic

Imports PDGlobal
Imports PDGlobal.Constants
Imports PDGlobal.Support

Public Class Imaging
    Implements IDisposable

    Private filename As String
    Private password As String
    Private pdfDoc As Doc = New Doc


    ''' <summary>
    ''' ClearObjects empties the stored name and password, so the new values must be assigned after
    ''' it and before InitializeDoc reads them.
    ''' </summary>
    Public Sub LoadPdfFile(filename As String, password As String)
        Me.ClearObjects()
        Me.filename = filename
        Me.password = password
        InitializeDoc()
    End Sub
    ''' <summary>
    ''' Works on the Doc passed in, not the loaded one, and draws the whole page because Rect is set
    ''' to the MediaBox.
    ''' </summary>
    Public Function ConvertPageToBitmap(doc As Doc, pageNumber As Integer, dpi As Integer) As Bitmap
        Dim result As Bitmap = Nothing
        Try
            doc.PageNumber = pageNumber
            doc.Rect.String = doc.MediaBox.String
            doc.Rendering.DotsPerInch = dpi
            result = doc.Rendering.GetBitmap()
            result.SetResolution(dpi, dpi)
        Catch ex As Exception
            result = New Bitmap(1, 1)
        Finally
            ' Assigning in Finally returns either the rendered bitmap or the 1x1 placeholder.
            ConvertPageToBitmap = result
        End Try
    End Function

    Public Function ConvertPageSectionToBitmap(pageNumber As Integer, boxLeft As Double, boxTop As Double, boxWidth As Double, boxHeight As Double, dpi As Integer) As Bitmap
        Dim resultBitmap As Bitmap = Nothing
        Const POINTS_PER_INCH As Double = 72

        Try
            With pdfDoc
                .PageNumber = pageNumber
                .TopDown = True

                'convert to points
                ' vertical axis is measured from the top of page rather than the bottom
                .Rect.Left = boxLeft * POINTS_PER_INCH
                ' For a box at left 1, top 2, width 3 and height 0.5 inches, the rect is Left 72,
                ' Top 144, Right 288 and Bottom 180 points, with Top counted down from the page
                ' top.
                .Rect.Top = boxTop * POINTS_PER_INCH
                .Rect.Right = (boxLeft * POINTS_PER_INCH) + (boxWidth * POINTS_PER_INCH)
                .Rect.Bottom = (boxTop * POINTS_PER_INCH) + (boxHeight * POINTS_PER_INCH)

                'set the dots per inch resolution and get the bitmap
                .Rendering.DotsPerInch = dpi
                resultBitmap = .Rendering.GetBitmap()
                ' Stamps the bitmap with the requested dpi so its physical size matches the box,
                ' for example 3 inches at 150 dpi.
                resultBitmap.SetResolution(dpi, dpi)
            End With
        Catch ex As Exception
            resultBitmap = New Bitmap(1, 1)
        Finally
            ConvertPageSectionToBitmap = resultBitmap
        End Try
    End Function

    ''' <summary>
    ''' Disposes any earlier Doc before replacing it, and uses the password overload of Read only
    ''' when a password was given.
    ''' </summary>
    Private Sub InitializeDoc()
        If pdfDoc IsNot Nothing Then
            pdfDoc.Dispose()
            pdfDoc = Nothing
        End If
        pdfDoc = New Doc
        If Me.password <> String.Empty Then
            pdfDoc.Read(filename, password)
        Else
            pdfDoc.Read(filename)
        End If
    End Sub
    Public Sub ClearAllObjects()
        ClearObjects()
    End Sub
    ''' <summary>
    ''' Clear drops the document's content but keeps the Doc object itself, so a later load can
    ''' reuse the field.
    ''' </summary>
    Private Sub ClearObjects()
        Me.filename = String.Empty
        Me.password = String.Empty

        'release reference to pdf document
        pdfDoc.Clear()
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        If pdfDoc IsNot Nothing Then
            pdfDoc.Clear()
            pdfDoc.Dispose()
            ' Setting the field to Nothing makes a second Dispose call do nothing.
            pdfDoc = Nothing
        End If
    End Sub
End Class

Public Class Profiles : Inherits SortedList
    Public ReadOnly Property DirectoryName As String = String.Empty
    Public Sub New(sDirectoryName As String)
        _DirectoryName = sDirectoryName
        ReadDirectory()
    End Sub
    Public Sub ReadDirectory()
        Dim sProfileName As String = ""
        Dim di As DirectoryInfo
        Dim fiList As FileInfo()
        Dim fi As FileInfo
        Dim dsProfile As DataSet
        Dim sProfileType As String

        ' Empties the list first so that repeated scans reflect only the folder's current files.
        Me.Clear()
        di = New DirectoryInfo(DirectoryName)
        ' A missing folder (one that could not be created) just gives no profiles.
        If Not di.Exists Then Exit Sub
        fiList = di.GetFiles("*.profile")
        sProfileName = ""
        For Each fi In fiList
            ' Zero-length files are skipped before any parse is tried, and any read error is
            ' caught and the file is ignored.
            If fi.Length > 0 Then
                Try
                    dsProfile = New DataSet
                    dsProfile.ReadXml(fi.FullName)

                    sProfileType = dsProfile.DataSetName

                    If sProfileType = My.MySettings.Default.ProfileDataSetName Then
                        sProfileName = Path.GetFileNameWithoutExtension(fi.FullName)
                        ' The ContainsKey guard keeps Add from throwing on an existing key, and
                        ' the previous mailing profile is excluded by a case-insensitive match
                        ' after its brackets are removed.
                        If Not Me.ContainsKey(sProfileName) Then
                            'added check here: quick and dirty altho probably 
                            'should not get this far - don't add Previous Mailing Profile since 
                            'it is added by OpenMailings in a way that does not vet an invalid or deselected profile
                            If Globals.DefaultPreviousMailingProfilename Is Nothing OrElse UCase(sProfileName) <> UCase(RemoveBracketsFromProfileName(Globals.DefaultPreviousMailingProfilename)) Then
                                Me.Add(sProfileName, fi.FullName)
                            End If
                        End If
                        Dim dr As DataRow = dsProfile.Tables("Profile").Rows(0)
                    End If
                Catch
                End Try
            End If
        Next

    End Sub

End Class
