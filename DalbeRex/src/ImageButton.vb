' Paints a selectable button in layers: a background fill, then the caption and the images in the
' order set by TextImageRelation, then the border. Whether the button is enabled or selected
' decides between the normal, hover and disabled colours and images. Every appearance property
' sets through SetValue, so any change repaints at once. DrawImages records where the background
' image landed on each paint, and OnMouseClick uses that rectangle to choose the image or
' non-image click event, so hit testing follows the most recent paint. Focus sends HelpText to the
' SlidePanel, and F1 slides that panel.
Imports System.ComponentModel

''' <summary>
''' Owner-drawn button with a caption and a background image (and an overlay image on top of it),
''' each placed by its own alignment and padding. Hovering or focus switches to the Hover colours
''' and images. Clicks and Enter come as WithID events carrying Name, ID, Product, ItemGuid and
''' OrderRef. It follows the rules of SimpleImageButtonWithStatus, without the status.
''' </summary>
Public Class ImageButton
    Inherits Control

    ''' <summary>Chooses which of image and caption is painted last, and so lies on top.</summary>
    Public Enum eTextImageRelation
        ImageAboveText
        TextAboveImage
    End Enum

    ''' <summary>
    ''' Declared with EventArgs, but OnMouseClick passes its MouseEventArgs, so a handler can cast
    ''' the argument back to read the position.
    ''' </summary>
    Public Event MouseClickImageWithID(ByVal e As EventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long)
    Public Event MouseClickNonImageWithID(ByVal e As MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long)
    Public Event MouseClickWithID(ByVal e As MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long)
    Public Event KeyDownWithID(ByVal e As KeyEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long)

    ''' <summary>
    ''' Set on mouse enter and cleared on leave whatever EnableHoverLogic is. IsSelected decides
    ''' whether it counts.
    ''' </summary>
    Private bMouseOver As Boolean = False
    ''' <summary>Where the background image was last drawn; empty when none was.</summary>
    Private oImageRect As Rectangle = Rectangle.Empty

    Public Sub New()
        ' SupportsTransparentBackColor allows a Transparent BackColor, which OnPaint then leaves
        ' unfilled. Selectable together with TabStop lets the button take focus, so Enter and F1
        ' reach OnKeyDown.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.Selectable, True)
        Size = New Size(100, 80)
        ForeColor = Globals.DefaultColor
        BackColor = Color.White
        TabStop = True
    End Sub

#Region "Properties"
    Public Property Style As Globals.eStyleType = Globals.eStyleType.Default
    ''' <summary>
    ''' ID, Product, ItemGuid and OrderRef are not used for drawing. They are only passed unchanged
    ''' in the WithID events.
    ''' </summary>
    Public Property ID As String = ""
    Public Property Product As String = ""
    Public Property ItemGuid As Guid = Guid.Empty
    Public Property OrderRef As Long = 0
    Public Property HelpText As String = ""
    Public Property SlidePanel As SlidePanel = Nothing

    ''' <summary>
    ''' These images are only drawn here and never disposed by this class, so whoever assigns them
    ''' keeps them.
    ''' </summary>
    Private _BackgroundImg, _HoverBackgroundImg, _OverlayImage, _HoverOverlayImage As Image
    Private _HoverBackColor As Color = Globals.DefaultColor
    Private _BackColorDisabled As Color = Color.Gainsboro
    Private _HoverForeColor As Color = Color.White
    Private _BorderColor As Color = Globals.DefaultColor
    Private _HoverBorderColor As Color = Globals.DefaultColor
    Private _BorderColorDisabled As Color = Color.Gainsboro
    Private _BorderWidth As Integer = 1
    Private _DisplayBorder As Boolean = False
    Private _DisplayOverlayImage As Boolean = True
    Private _OverlayOffset As Point = Point.Empty
    Private _BackgroundImgAlign As ContentAlignment = ContentAlignment.TopCenter
    ''' <summary>
    ''' Both paddings start at 0. They apply only on the aligned sides; DrawImages ignores them for
    ''' centred positions.
    ''' </summary>
    Private _BackgroundImgHorizontalPadding, _BackgroundImgVerticalPadding As Integer
    Private _TextAlign As ContentAlignment = ContentAlignment.BottomCenter
    Private _TextPaddingHorizontal As Integer = Globals.DefaultTextPadding
    Private _TextPaddingVertical As Integer = Globals.DefaultTextPadding
    Private _TextImageRelation As eTextImageRelation = eTextImageRelation.ImageAboveText
    Private _MaxTextLines As Integer = 3
    Private _EnableHoverLogic As Boolean = True
    Private _AlwaysSelected As Boolean = False

    ''' <summary>Stores a value and repaints; every appearance property sets through this.</summary>
    Private Sub SetValue(Of T)(ByRef oField As T, ByVal oValue As T)
        oField = oValue
        Invalidate()
    End Sub

    Public Property BackgroundImg As Image
        Get
            Return _BackgroundImg
        End Get
        Set(ByVal value As Image)
            SetValue(_BackgroundImg, value)
        End Set
    End Property
    Public Property HoverBackgroundImg As Image
        Get
            Return _HoverBackgroundImg
        End Get
        Set(ByVal value As Image)
            SetValue(_HoverBackgroundImg, value)
        End Set
    End Property
    Public Property OverlayImage As Image
        Get
            Return _OverlayImage
        End Get
        Set(ByVal value As Image)
            SetValue(_OverlayImage, value)
        End Set
    End Property
    Public Property HoverOverlayImage As Image
        Get
            Return _HoverOverlayImage
        End Get
        Set(ByVal value As Image)
            SetValue(_HoverOverlayImage, value)
        End Set
    End Property
    Public Property HoverBackColor As Color
        Get
            Return _HoverBackColor
        End Get
        Set(ByVal value As Color)
            SetValue(_HoverBackColor, value)
        End Set
    End Property
    Public Property BackColorDisabled As Color
        Get
            Return _BackColorDisabled
        End Get
        Set(ByVal value As Color)
            SetValue(_BackColorDisabled, value)
        End Set
    End Property
    Public Property HoverForeColor As Color
        Get
            Return _HoverForeColor
        End Get
        Set(ByVal value As Color)
            SetValue(_HoverForeColor, value)
        End Set
    End Property
    Public Property BorderColor As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal value As Color)
            SetValue(_BorderColor, value)
        End Set
    End Property
    Public Property HoverBorderColor As Color
        Get
            Return _HoverBorderColor
        End Get
        Set(ByVal value As Color)
            SetValue(_HoverBorderColor, value)
        End Set
    End Property
    Public Property BorderColorDisabled As Color
        Get
            Return _BorderColorDisabled
        End Get
        Set(ByVal value As Color)
            SetValue(_BorderColorDisabled, value)
        End Set
    End Property
    Public Property BorderWidth As Integer
        Get
            Return _BorderWidth
        End Get
        Set(ByVal value As Integer)
            SetValue(_BorderWidth, value)
        End Set
    End Property
    Public Property DisplayBorder As Boolean
        Get
            Return _DisplayBorder
        End Get
        Set(ByVal value As Boolean)
            SetValue(_DisplayBorder, value)
        End Set
    End Property
    Public Property DisplayOverlayImage As Boolean
        Get
            Return _DisplayOverlayImage
        End Get
        Set(ByVal value As Boolean)
            SetValue(_DisplayOverlayImage, value)
        End Set
    End Property
    ''' <summary>Offset of the overlay image from the background image's top-left corner.</summary>
    Public Property OverLayOffset As Point
        Get
            Return _OverlayOffset
        End Get
        Set(ByVal value As Point)
            SetValue(_OverlayOffset, value)
        End Set
    End Property
    Public Property BackgroundImgAlign As ContentAlignment
        Get
            Return _BackgroundImgAlign
        End Get
        Set(ByVal value As ContentAlignment)
            SetValue(_BackgroundImgAlign, value)
        End Set
    End Property
    Public Property BackgroundImgHorizontalPadding As Integer
        Get
            Return _BackgroundImgHorizontalPadding
        End Get
        Set(ByVal value As Integer)
            SetValue(_BackgroundImgHorizontalPadding, value)
        End Set
    End Property
    Public Property BackgroundImgVerticalPadding As Integer
        Get
            Return _BackgroundImgVerticalPadding
        End Get
        Set(ByVal value As Integer)
            SetValue(_BackgroundImgVerticalPadding, value)
        End Set
    End Property
    Public Property TextAlign As ContentAlignment
        Get
            Return _TextAlign
        End Get
        Set(ByVal value As ContentAlignment)
            SetValue(_TextAlign, value)
        End Set
    End Property
    Public Property TextPaddingHorizontal As Integer
        Get
            Return _TextPaddingHorizontal
        End Get
        Set(ByVal value As Integer)
            SetValue(_TextPaddingHorizontal, value)
        End Set
    End Property
    Public Property TextPaddingVertical As Integer
        Get
            Return _TextPaddingVertical
        End Get
        Set(ByVal value As Integer)
            SetValue(_TextPaddingVertical, value)
        End Set
    End Property
    Public Property TextImageRelation As eTextImageRelation
        Get
            Return _TextImageRelation
        End Get
        Set(ByVal value As eTextImageRelation)
            SetValue(_TextImageRelation, value)
        End Set
    End Property
    ''' <summary>A longer caption is cut to this many lines and ends in "...".</summary>
    Public Property MaxTextLines As Integer
        Get
            Return _MaxTextLines
        End Get
        Set(ByVal value As Integer)
            SetValue(_MaxTextLines, value)
        End Set
    End Property
    ''' <summary>When off, only keyboard focus (not the mouse) switches to the hover look.</summary>
    Public Property EnableHoverLogic As Boolean
        Get
            Return _EnableHoverLogic
        End Get
        Set(ByVal value As Boolean)
            SetValue(_EnableHoverLogic, value)
        End Set
    End Property
    ''' <summary>Keeps the hover look on whatever the mouse and focus do.</summary>
    Public Property AlwaysSelected As Boolean
        Get
            Return _AlwaysSelected
        End Get
        Set(ByVal value As Boolean)
            SetValue(_AlwaysSelected, value)
        End Set
    End Property
#End Region

#Region "Painting"
    ''' <summary>Selected means hover look: always selected, focused, or hovered with hover logic on.</summary>
    Private ReadOnly Property IsSelected As Boolean
        Get
            ' Focus and AlwaysSelected apply even when EnableHoverLogic is off. Only the mouse
            ' hover depends on it.
            Return _AlwaysSelected OrElse Focused OrElse (_EnableHoverLogic AndAlso bMouseOver)
        End Get
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' Disabled beats selected, which beats the plain BackColor.
        Dim oBack As Color = If(Not Enabled, _BackColorDisabled, If(IsSelected, _HoverBackColor, BackColor))
        ' Transparent skips the fill, so the background painted beneath by the base class shows.
        If oBack <> Color.Transparent Then
            Using b As New SolidBrush(oBack)
                e.Graphics.FillRectangle(b, ClientRectangle)
            End Using
        End If
        ' ImageAboveText draws the caption first, so the images cover it where they overlap.
        ' TextAboveImage does the reverse.
        If _TextImageRelation = eTextImageRelation.ImageAboveText Then
            DrawCaption(e.Graphics)
            DrawImages(e.Graphics)
        Else
            DrawImages(e.Graphics)
            DrawCaption(e.Graphics)
        End If
        ' The border is drawn after the caption and images, so it lies over both. Disabled beats
        ' selected in choosing its colour.
        If _DisplayBorder AndAlso _BorderWidth > 0 Then
            Using p As New Pen(If(Not Enabled, _BorderColorDisabled, If(IsSelected, _HoverBorderColor, _BorderColor)), _BorderWidth)
                p.Alignment = Drawing2D.PenAlignment.Inset
                e.Graphics.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
            End Using
        End If
        ' Paint handlers of derived classes (the status icons) draw over all of this.
        MyBase.OnPaint(e)
    End Sub

    ''' <summary>
    ''' The caption box: horizontal padding on the aligned side (both sides when centred), vertical
    ''' padding from the top or bottom edge; middle rows ignore the vertical padding.
    ''' </summary>
    Private Sub DrawCaption(ByVal g As Graphics)
        ' A blank or whitespace-only caption draws nothing and skips all measuring.
        If Text Is Nothing OrElse Text.Trim() = "" Then Return
        Dim iH As Integer = _TextPaddingHorizontal, iV As Integer = _TextPaddingVertical
        Dim oFormat As New StringFormat()
        Dim oRect As Rectangle
        Select Case _TextAlign
            Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft
                ' With Width 100 and horizontal padding 5, the boxes are: left (5, 0, 95, H),
                ' right (0, 0, 95, H), and centre (5, 0, 90, H).
                oFormat.Alignment = StringAlignment.Near : oRect = New Rectangle(iH, 0, Width - iH, Height)
            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                oFormat.Alignment = StringAlignment.Far : oRect = New Rectangle(0, 0, Width - iH, Height)
            Case Else
                oFormat.Alignment = StringAlignment.Center : oRect = New Rectangle(iH, 0, Width - 2 * iH, Height)
        End Select
        Select Case _TextAlign
            Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                ' With Height 80 and vertical padding 5, a top caption box runs from y 5 to 80. A
                ' bottom caption box keeps y 0 and ends at 75, so the text sits 5 px above the
                ' bottom edge.
                oFormat.LineAlignment = StringAlignment.Near : oRect.Y = iV : oRect.Height -= iV
            Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                oFormat.LineAlignment = StringAlignment.Far : oRect.Height -= iV
            Case Else
                oFormat.LineAlignment = StringAlignment.Center
        End Select
        ' Cut the caption a character at a time until it fits MaxTextLines, then end it in "...".
        Dim sText As String = Text, iChars, iLines As Integer, bCut As Boolean = False
        ' The width is clamped to at least 1 so measuring never gets a zero or negative width. The
        ' height of 1000 lets all lines be counted, not just those that fit in the button.
        Dim oLayout As New SizeF(Math.Max(1, oRect.Width), 1000)
        ' MeasureString reports in iLines how many lines the text wraps to at this width. That
        ' count drives the cutting below.
        g.MeasureString(sText, Font, oLayout, oFormat, iChars, iLines)
        ' Each pass drops one character and measures again with "..." appended, which is how the
        ' text will be drawn. The loop stops at or below MaxTextLines, or at 4 characters. With a
        ' MaxTextLines of 0 or less, it always runs down to 4 characters.
        While iLines > _MaxTextLines AndAlso sText.Length > 4
            sText = sText.Substring(0, sText.Length - 1) : bCut = True
            g.MeasureString(sText & "...", Font, oLayout, oFormat, iChars, iLines)
        End While
        ' The ellipsis is added once, and only if the loop removed something.
        If bCut Then sText &= "..."
        ' The caption colour depends only on selection, not on Enabled.
        Using b As New SolidBrush(If(IsSelected, _HoverForeColor, ForeColor))
            g.DrawString(sText, Font, b, oRect, oFormat)
        End Using
        oFormat.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the background image (hover image when selected) by its alignment and paddings and the
    ''' overlay on it, and keeps its rectangle for telling image clicks from the rest.
    ''' </summary>
    Private Sub DrawImages(ByVal g As Graphics)
        Dim bSelected As Boolean = IsSelected
        ' While selected, only the hover images count. A missing HoverBackgroundImg means no image
        ' is drawn and every click counts as a non-image click, even if BackgroundImg is set.
        Dim oBack As Image = If(bSelected, _HoverBackgroundImg, _BackgroundImg)
        Dim oOverlay As Image = If(bSelected, _HoverOverlayImage, _OverlayImage)
        If oBack Is Nothing Then
            ' An empty rectangle makes every click a non-image click until an image is drawn
            ' again.
            oImageRect = Rectangle.Empty
            Return
        End If
        Dim x, y As Integer
        Select Case _BackgroundImgAlign
            Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft
                x = _BackgroundImgHorizontalPadding
            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                ' For example, Width 100, an image 32 wide and padding 4 give x = 100 - 32 - 4 =
                ' 64.
                x = Width - oBack.Width - _BackgroundImgHorizontalPadding
            Case Else
                ' Centring ignores the horizontal padding. For example, Width 100 with an image 32
                ' wide gives x = 34.
                x = (Width - oBack.Width) \ 2
        End Select
        Select Case _BackgroundImgAlign
            Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                y = _BackgroundImgVerticalPadding
            Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                y = Height - oBack.Height - _BackgroundImgVerticalPadding
            Case Else
                ' The Middle row likewise ignores the vertical padding.
                y = (Height - oBack.Height) \ 2
        End Select
        ' The image is drawn at its own pixel size, not scaled to the button. Part of it can fall
        ' outside the button if it is larger.
        g.DrawImage(oBack, x, y, oBack.Width, oBack.Height)
        ' The rectangle is recorded for OnMouseClick and covers only the background image, not the
        ' overlay.
        oImageRect = New Rectangle(x, y, oBack.Width, oBack.Height)
        ' The overlay is placed relative to the background image's top-left corner. It is only
        ' reached when a background image exists, because the method returns earlier otherwise.
        If _DisplayOverlayImage AndAlso oOverlay IsNot Nothing Then g.DrawImage(oOverlay, x + _OverlayOffset.X, y + _OverlayOffset.Y, oOverlay.Width, oOverlay.Height)
    End Sub
#End Region

#Region "Mouse, focus and keys"
    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        bMouseOver = True
        Cursor = Cursors.Hand
        Invalidate()
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        bMouseOver = False
        Cursor = Cursors.Default
        Invalidate()
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        ' The help text is shown before the base raises GotFocus.
        Globals.ShowHelpText(SlidePanel, HelpText)
        Invalidate()
        MyBase.OnGotFocus(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        Invalidate()
        MyBase.OnLostFocus(e)
    End Sub

    ''' <summary>
    ''' A click on the drawn background image raises MouseClickImageWithID, anywhere else
    ''' MouseClickNonImageWithID; MouseClickWithID follows either. Focus is taken afterwards.
    ''' </summary>
    Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        ' The bounds include Right and Bottom, one pixel beyond Rectangle.Contains. For example,
        ' an image at x 34 with width 32 takes clicks from X 34 to 66 inclusive.
        If Not oImageRect.IsEmpty AndAlso e.X >= oImageRect.X AndAlso e.Y >= oImageRect.Y AndAlso e.X <= oImageRect.Right AndAlso e.Y <= oImageRect.Bottom Then
            RaiseEvent MouseClickImageWithID(e, Name, ID, Product, ItemGuid, OrderRef)
        Else
            RaiseEvent MouseClickNonImageWithID(e, Name, ID, Product, ItemGuid, OrderRef)
        End If
        ' The general event follows the image or non-image event, so handlers of both see the same
        ' click.
        RaiseEvent MouseClickWithID(e, Name, ID, Product, ItemGuid, OrderRef)
        If Not Focused Then Focus()
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        ' The base runs first, so plain KeyDown handlers see the key before HelpKey runs and
        ' before KeyDownWithID is raised.
        MyBase.OnKeyDown(e)
        Globals.HelpKey(SlidePanel, e)
        ' Only Enter raises the WithID event. Space does nothing extra here.
        If e.KeyCode = Keys.Enter Then RaiseEvent KeyDownWithID(e, Name, ID, Product, ItemGuid, OrderRef)
    End Sub

    ''' <summary>Enter belongs to the button, not to the form's accept button.</summary>
    Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
        Return keyData = Keys.Enter OrElse MyBase.IsInputKey(keyData)
    End Function
#End Region

End Class
