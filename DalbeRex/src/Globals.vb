''' <summary>
''' Shared settings of the DalbeRex controls: the style names the designers choose from, the
''' default colour and padding, and the cutting of one tile out of an image strip.
''' </summary>
Public Module Globals

    ''' <summary>
    ''' Style presets chosen in the designers. The controls keep the value; the colours and sizes
    ''' themselves are set through each control's own properties.
    ''' </summary>
    Public Enum eStyleType
        [Default] = 0
        MailingListImageButtons
        Style01
        Style06
        Style07
        Style08
        Style11
        Style12
        Style1
        Style2
        StyleBlack
        StyleBlue
        StyleRose
        Normal
        Popup
        ThemeButton
        Fixed
        Link
        Button
        BUTTON_LARGE
        stOK
        TextOnly
        Page
        Standard
        Vertical
        Horizontal
        GridHeader
        HoverButton_Default
        HoverButton_Link
        HoverButton_Small
        ImageButton_Black
        BorderCollapsed_Small
    End Enum

    ''' <summary>
    ''' How the tiles lie in a strip. Both count the tiles from the left edge, one row high.
    ''' </summary>
    Public Enum eImageAlign
        Horizontal
        Left
    End Enum

    Public ReadOnly DefaultColor As Color = Color.FromArgb(115, 189, 221)
    Public Const DefaultTextPadding As Integer = 5

    ''' <summary>
    ''' Cuts tile number Offset (counted from 0) of size Size out of a one-row strip and returns it
    ''' as a new bitmap the caller owns. Returns Nothing when the tile lies outside the strip.
    ''' </summary>
    Public Function GetOffsetImage(ByVal Image As Bitmap, ByVal Size As Size, ByVal Offset As Integer, ByVal Align As eImageAlign) As Bitmap
        If Image Is Nothing OrElse Size.Width <= 0 OrElse Size.Height <= 0 OrElse Offset < 0 Then Return Nothing
        Return CutTile(Image, New Rectangle(Offset * Size.Width, 0, Size.Width, Size.Height))
    End Function

    ''' <summary>
    ''' As GetOffsetImage, but a strip may hold several rows: the tiles run on from the end of one
    ''' row to the start of the next.
    ''' </summary>
    Public Function GetAdvancedOffsetImage(ByVal Image As Bitmap, ByVal Size As Size, ByVal Offset As Integer, ByVal Align As eImageAlign) As Bitmap
        If Image Is Nothing OrElse Size.Width <= 0 OrElse Size.Height <= 0 OrElse Offset < 0 Then Return Nothing
        Dim iPerRow As Integer = Image.Width \ Size.Width
        If iPerRow < 1 Then Return Nothing
        Return CutTile(Image, New Rectangle((Offset Mod iPerRow) * Size.Width, (Offset \ iPerRow) * Size.Height, Size.Width, Size.Height))
    End Function

    Private Function CutTile(ByVal oImage As Bitmap, ByVal oSource As Rectangle) As Bitmap
        If oSource.Right > oImage.Width OrElse oSource.Bottom > oImage.Height Then Return Nothing
        Dim oTile As New Bitmap(oSource.Width, oSource.Height, Imaging.PixelFormat.Format32bppArgb)
        Using g As Graphics = Graphics.FromImage(oTile)
            g.CompositingMode = Drawing2D.CompositingMode.SourceCopy
            g.DrawImage(oImage, New Rectangle(0, 0, oSource.Width, oSource.Height), oSource, GraphicsUnit.Pixel)
        End Using
        Return oTile
    End Function

    ''' <summary>
    ''' Shared help behaviour of the controls: on focus the control's help text goes to the panel.
    ''' Blank text leaves the panel as it was.
    ''' </summary>
    Friend Sub ShowHelpText(ByVal oPanel As SlidePanel, ByVal sHelpText As String)
        If oPanel IsNot Nothing AndAlso sHelpText IsNot Nothing AndAlso sHelpText.Trim() <> "" Then
            oPanel.HTMLLabel.Text = sHelpText
            oPanel.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' F1 slides the attached panel in or out.
    ''' </summary>
    Friend Sub HelpKey(ByVal oPanel As SlidePanel, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.F1 AndAlso oPanel IsNot Nothing Then oPanel.InvokeSlide()
    End Sub

End Module
