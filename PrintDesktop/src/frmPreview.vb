' Shows a PDF proof in a modal window, one rendered bitmap at a time. ShowDialog sets the toolbar
' and the view-all rule. Load reads MergedFile into an ABCpdf Doc and shows page 1. Every
' navigation, key or zoom request ends in ShowPage, the one place that renders the page, records
' it in oPagesViewed and refreshes the labels and button states. FormClosing writes the window
' state back to the user settings.
Imports System.IO
Imports DrariRia
Imports WebSupergoo.ABCpdf12

''' <summary>
''' The internal PDF viewer of the proofs: renders MergedFile a page at a time through ABCpdf, pages
''' through it and zooms. AllPagesViewed turns True once every page has been shown. The window keeps
''' its size and place in UserSettings (PreviewWindow*).
''' </summary>
Public Class frmPreview

    Public Enum ButtonOptions
        ViewAndSave
    End Enum

    ''' <summary>
    ''' Nothing until Load has read the file, and set back to Nothing if reading fails; ShowPage and
    ''' AllPagesViewed both test for it.
    ''' </summary>
    Private oDoc As Doc
    Private iCurrentPage As Integer = 1
    ''' <summary>
    ''' Percent of the page's size at UserSettings.Display_DPI.
    ''' </summary>
    Private iZoom As Integer = 100
    ''' <summary>
    ''' A set, so going back to a page does not count it twice: in a 3-page proof, viewing pages 1,
    ''' 2, 1 leaves a count of 2, short of 3.
    ''' </summary>
    Private ReadOnly oPagesViewed As New HashSet(Of Integer)
    Private bMustViewAllPages As Boolean

    ''' <summary>
    ''' The PDF to show.
    ''' </summary>
    Public Property MergedFile As String = ""

    Public ReadOnly Property AllPagesViewed As Boolean
        Get
            ' False while no document is loaded, so a proof that failed to open never counts as
            ' viewed.
            Return oDoc IsNot Nothing AndAlso oPagesViewed.Count >= oDoc.PageCount
        End Get
    End Property

    ''' <summary>
    ''' Shows the viewer. With bMustViewAllPages, Close is offered only once every page has been
    ''' shown; Close returns OK, the window's own close button Cancel.
    ''' </summary>
    Public Overloads Function ShowDialog(Buttons As ButtonOptions, bMustViewAllPages As Boolean, bShowButtons As Boolean) As DialogResult
        ' Set before MyBase.ShowDialog, because Load and the first ShowPage run inside that call
        ' and read it.
        Me.bMustViewAllPages = bMustViewAllPages
        btnSave.Visible = Buttons = ButtonOptions.ViewAndSave
        pnlToolbar.Visible = bShowButtons
        Return MyBase.ShowDialog()
    End Function

#Region "Form"

    Private Sub frmPreview_Load(sender As Object, e As EventArgs) Handles Me.Load
        With Globals.GlobalUserSettings
            Me.Bounds = .EnsureVisible(New Rectangle(.PreviewWindowLocation, .PreviewWindowSize))
            If .PreviewWindowMaximized Then Me.WindowState = FormWindowState.Maximized
        End With
        Config.ApplyStyle(Me, True)
        Globals.ApplyFont(Me, 0, True)

        Me.Text = "Proof preview - " & Path.GetFileName(MergedFile)
        Try
            ' On any read or render error the window stays open with the message, and Close is
            ' enabled so the user can leave even under the view-all rule.
            oDoc = New Doc
            oDoc.Read(MergedFile)
            ShowPage(1)
        Catch ex As Exception
            oDoc = Nothing
            lblInfo.Text = "Unable to display the proof: " & ex.Message
            btnClose.Enabled = True
        End Try
    End Sub

    Private Sub frmPreview_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        With Globals.GlobalUserSettings
            .PreviewWindowMaximized = Me.WindowState = FormWindowState.Maximized
            .PreviewWindowMinimized = Me.WindowState = FormWindowState.Minimized
            ' Size and place are kept only for a normal window, so closing while maximised keeps
            ' the last normal bounds for the next time.
            If Me.WindowState = FormWindowState.Normal Then
                .PreviewWindowSize = Me.Size
                .PreviewWindowLocation = Me.Location
            End If
            .Save()
        End With
    End Sub

    Private Sub frmPreview_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.PageDown : ShowPage(iCurrentPage + 1)
            Case Keys.PageUp : ShowPage(iCurrentPage - 1)
            Case Keys.Home : ShowPage(1)
            Case Keys.End : ShowPage(Integer.MaxValue)
        End Select
    End Sub

#End Region

#Region "Pages"

    ''' <summary>
    ''' Renders page iPage (kept within the document) at the zoom and counts it as viewed.
    ''' </summary>
    Private Sub ShowPage(iPage As Integer)
        If oDoc Is Nothing Then Exit Sub
        ' Clamps the request: PageUp on page 1 asks for 0 and gets 1; End asks for
        ' Integer.MaxValue and gets PageCount.
        iCurrentPage = Math.Max(1, Math.Min(oDoc.PageCount, iPage))
        oDoc.PageNumber = iCurrentPage
        ' The render area is reset to the media box of the current page, so pages of different
        ' sizes render in full.
        oDoc.Rect.String = oDoc.MediaBox.String
        ' At 96 display DPI and 125% zoom this renders at 96 * 125 / 100 = 120 DPI.
        oDoc.Rendering.DotsPerInch = Globals.GlobalUserSettings.Display_DPI * iZoom / 100
        ' The old bitmap is disposed only after the new one is in the picture box, so the box
        ' never holds a disposed image.
        Dim oOld As Image = pbPage.Image
        pbPage.Image = oDoc.Rendering.GetBitmap()
        If oOld IsNot Nothing Then oOld.Dispose()
        oPagesViewed.Add(iCurrentPage)

        lblPage.Text = String.Format("Page {0} of {1}", iCurrentPage, oDoc.PageCount)
        lblZoom.Text = iZoom & "%"
        btnFirst.Enabled = iCurrentPage > 1
        btnPrevious.Enabled = iCurrentPage > 1
        btnNext.Enabled = iCurrentPage < oDoc.PageCount
        btnLast.Enabled = iCurrentPage < oDoc.PageCount
        btnZoomOut.Enabled = iZoom > 25
        btnZoomIn.Enabled = iZoom < 400
        If AllPagesViewed Then
            lblInfo.Text = ""
        Else
            lblInfo.Text = String.Format("View every page to mark this proof as viewed ({0} of {1} pages viewed).", oPagesViewed.Count, oDoc.PageCount)
        End If
        ' Evaluated after the page is added, so showing the last unseen page enables Close at
        ' once.
        btnClose.Enabled = AllPagesViewed OrElse Not bMustViewAllPages
    End Sub

    Private Sub SetZoom(iNewZoom As Integer)
        ' The clamp keeps zoom out from 25 at 25, and zoom in from 400 at 400; ShowPage then
        ' renders the current page at the new size.
        iZoom = Math.Max(25, Math.Min(400, iNewZoom))
        ShowPage(iCurrentPage)
    End Sub

    Private Sub btnFirst_Click(sender As Object, e As EventArgs) Handles btnFirst.Click
        ShowPage(1)
    End Sub

    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        ShowPage(iCurrentPage - 1)
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        ShowPage(iCurrentPage + 1)
    End Sub

    Private Sub btnLast_Click(sender As Object, e As EventArgs) Handles btnLast.Click
        ShowPage(Integer.MaxValue)
    End Sub

    Private Sub btnZoomOut_Click(sender As Object, e As EventArgs) Handles btnZoomOut.Click
        SetZoom(iZoom - 25)
    End Sub

    Private Sub btnZoomIn_Click(sender As Object, e As EventArgs) Handles btnZoomIn.Click
        SetZoom(iZoom + 25)
    End Sub

    ''' <summary>
    ''' Enter on a button does what its click does.
    ''' </summary>
    Private Sub Button_KeyDown(sender As Object, e As KeyEventArgs) Handles btnFirst.KeyDown, btnPrevious.KeyDown, btnNext.KeyDown, btnLast.KeyDown, btnZoomOut.KeyDown, btnZoomIn.KeyDown, btnSave.KeyDown, btnClose.KeyDown
        ' InvokeOnClick raises the button's Click event; the Enabled test keeps Enter from running
        ' a disabled button's action.
        If e.KeyCode = Keys.Enter AndAlso CType(sender, Control).Enabled Then InvokeOnClick(CType(sender, Control), EventArgs.Empty)
    End Sub

#End Region

#Region "Buttons"

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Using oDialog As New SaveFileDialog With {.FileName = Path.GetFileName(MergedFile), .Filter = "PDF files (*.pdf)|*.pdf", .Title = "Save a copy of the proof"}
            If oDialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Try
                ' Replaces an existing file at the chosen path; a failure is reported and the
                ' viewer stays open.
                File.Copy(MergedFile, oDialog.FileName, True)
            Catch ex As Exception
                Globals.ShowPrompt("OK", "", "Unable to save the proof: " & ex.Message, "Save a copy", IconType.Warning)
            End Try
        End Using
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Setting DialogResult closes the modal window and makes ShowDialog return OK.
        Me.DialogResult = DialogResult.OK
    End Sub

#End Region

End Class
