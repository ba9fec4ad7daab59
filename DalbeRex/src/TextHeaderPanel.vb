' Draws its own header strip, caption, optional ExtraText, fold triangle and border on every
' paint, so what it shows always follows the current property values. Setters that change the
' header's look call Invalidate so the change shows at once; plain auto-properties such as
' TextAlign or HeaderImageAlign only show at the next repaint. A click in the header strip flips
' IsCollapsed, which saves the current height before shrinking the panel to HeaderHeight and gives
' that height back on unfolding. Enter, Leave and EnabledChanged only force a repaint, because
' OnPaint picks the border colour from ContainsFocus and the header colour from Enabled.
Imports System.ComponentModel

''' <summary>
''' Panel with a coloured header strip showing its Text and, if asked, an ExtraText (a balance,
''' a count). With EnableCollapse, AutoCollapse and the header image (a fold arrow) shown, a click on
''' the header folds the panel up to the header and opens it again. The border turns
''' BorderColorFocused while a child has the focus.
''' </summary>
Public Class TextHeaderPanel
    Inherits Panel

    ''' <summary>Height to restore when the panel opens again.</summary>
    Private iExpandedHeight As Integer = 0

    Public Sub New()
        ' Double buffering with all painting in OnPaint avoids flicker, and ResizeRedraw repaints
        ' the whole panel on every resize, so the header, right-aligned text and border follow a
        ' new width.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

#Region "Properties"
    Public Property Style As Globals.eStyleType = Globals.eStyleType.Default
    Public Property AutoCollapse As Boolean = True
    Public Property EnableCollapse As Boolean = True
    Public Property MaxPanelHeight As Integer = 100
    Public Property FilterComboOffset As Integer = 50
    Public Property HeaderHeight As Integer = 28
    Public Property HeaderColorDisabled As Color = Color.Gray
    Public Property BorderColorFocused As Color = Color.White
    Public Property BorderWidth As Integer = 1
    Public Property DisplayBorder As Boolean = True
    Public Property TextAlign As ContentAlignment = ContentAlignment.MiddleLeft
    Public Property TextPadding As Integer = 10
    Public Property ExtraTextAlign As ContentAlignment = ContentAlignment.MiddleRight
    Public Property ExtraTextPadding As Integer = 10
    ''' <summary>The header image is the fold arrow, drawn at HeaderImageAlign.</summary>
    Public Property DisplayHeaderImage As Boolean = False
    Public Property HeaderImageAlign As ContentAlignment = ContentAlignment.MiddleRight
    Public Property HeaderImagePadding As Integer = 5

    ''' <summary>
    ''' Backing field for HeaderColor; OnPaint uses it only while the panel is Enabled and
    ''' HeaderColorDisabled otherwise.
    ''' </summary>
    Private _HeaderColor As Color = Globals.DefaultColor
    Public Property HeaderColor As Color
        Get
            Return _HeaderColor
        End Get
        Set(ByVal value As Color)
            _HeaderColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Used for the border only while no child has the focus; BorderColorFocused takes its place
    ''' otherwise.
    ''' </summary>
    Private _BorderColor As Color = Color.Silver
    Public Property BorderColor As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal value As Color)
            _BorderColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty string, so drawing skips it until it is set, even with DisplayExtraText
    ''' on.
    ''' </summary>
    Private _ExtraText As String = ""
    Public Property ExtraText As String
        Get
            Return _ExtraText
        End Get
        Set(ByVal value As String)
            _ExtraText = value
            Invalidate()
        End Set
    End Property

    Private _DisplayExtraText As Boolean = False
    Public Property DisplayExtraText As Boolean
        Get
            Return _DisplayExtraText
        End Get
        Set(ByVal value As Boolean)
            _DisplayExtraText = value
            Invalidate()
        End Set
    End Property

    ''' <summary>The caption in the header.</summary>
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            ' Text is painted by OnPaint rather than by the base control, so a new caption needs
            ' this explicit repaint.
            MyBase.Text = value
            Invalidate()
        End Set
    End Property

    ''' <summary>Folded up to the header. Folding needs EnableCollapse.</summary>
    Private _IsCollapsed As Boolean = False
    Public Property IsCollapsed As Boolean
        Get
            Return _IsCollapsed
        End Get
        Set(ByVal value As Boolean)
            ' Setting the value it already has does nothing, so a second fold cannot overwrite the
            ' saved height with HeaderHeight. Folding is refused without EnableCollapse, but
            ' unfolding is always allowed. Example: height 200, HeaderHeight 28; folding saves 200
            ' and sets 28, a second fold is ignored, and unfolding sets 200 again.
            If value = _IsCollapsed OrElse (value AndAlso Not EnableCollapse) Then Return
            _IsCollapsed = value
            If value Then
                ' The saved height must be read before Height changes, or the header height would
                ' be saved instead.
                iExpandedHeight = Height
                Height = HeaderHeight
            ElseIf iExpandedHeight > 0 Then
                Height = iExpandedHeight
            End If
            Invalidate()
        End Set
    End Property
#End Region

    Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        ' The header image (the fold arrow) is what shows the header can be clicked.
        If AutoCollapse AndAlso EnableCollapse AndAlso DisplayHeaderImage AndAlso e.Y < HeaderHeight Then IsCollapsed = Not _IsCollapsed
    End Sub

    ''' <summary>
    ''' Entering or leaving the panel changes ContainsFocus, which picks the border colour, so the
    ''' border is repainted.
    ''' </summary>
    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        MyBase.OnEnter(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        MyBase.OnLeave(e)
        Invalidate()
    End Sub

    ''' <summary>
    ''' Repaint so the header switches between HeaderColor and HeaderColorDisabled.
    ''' </summary>
    Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
        MyBase.OnEnabledChanged(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Dim oHeader As New Rectangle(0, 0, Width, HeaderHeight)
        Using b As New SolidBrush(If(Enabled, _HeaderColor, HeaderColorDisabled))
            g.FillRectangle(b, oHeader)
        End Using
        Using b As New SolidBrush(ForeColor)
            ' Text and ExtraText are drawn into the same header rectangle, each with its own
            ' alignment, so long values can overlap.
            DrawHeaderText(g, Text, b, TextAlign, TextPadding, oHeader)
            If _DisplayExtraText Then DrawHeaderText(g, _ExtraText, b, ExtraTextAlign, ExtraTextPadding, oHeader)
            If DisplayHeaderImage Then
                ' A small triangle: pointing up while open (click folds), down while folded.
                Dim iSize As Integer = 8
                ' Only the three Left alignments put the triangle at the left padding; every other
                ' alignment, centre included, puts it at the right edge, e.g. width 200 gives x =
                ' 200 - 5 - 8 = 187.
                Dim x As Integer = If(HeaderImageAlign = ContentAlignment.MiddleLeft OrElse HeaderImageAlign = ContentAlignment.TopLeft OrElse HeaderImageAlign = ContentAlignment.BottomLeft, HeaderImagePadding, Width - HeaderImagePadding - iSize)
                ' Centres the 4-pixel-high triangle in the strip: with HeaderHeight 28, y = (28 -
                ' 4) \ 2 = 12, so it spans 12 to 16 around the middle at 14.
                Dim y As Integer = (HeaderHeight - iSize \ 2) \ 2
                ' Folded, the flat side is on top and the tip at y + 4, so it points down; open,
                ' the tip is at y and it points up.
                g.FillPolygon(b, If(_IsCollapsed,
                    New Point() {New Point(x, y), New Point(x + iSize, y), New Point(x + iSize \ 2, y + iSize \ 2)},
                    New Point() {New Point(x, y + iSize \ 2), New Point(x + iSize, y + iSize \ 2), New Point(x + iSize \ 2, y)}))
            End If
        End Using
        If DisplayBorder AndAlso BorderWidth > 0 Then
            ' ContainsFocus is true while the panel or any child holds the focus, which is why
            ' OnEnter and OnLeave repaint.
            Using p As New Pen(If(ContainsFocus, BorderColorFocused, _BorderColor), BorderWidth)
                ' Inset keeps a wider pen inside the control's rectangle instead of centring it on
                ' the edge, where half of it would be clipped.
                p.Alignment = Drawing2D.PenAlignment.Inset
                g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
            End Using
        End If
    End Sub

    ''' <summary>Draws one line of header text at its alignment, padded in from the aligned side.</summary>
    Private Sub DrawHeaderText(ByVal g As Graphics, ByVal sText As String, ByVal b As Brush, ByVal oAlign As ContentAlignment, ByVal iPadding As Integer, ByVal oHeader As Rectangle)
        ' An empty or missing string draws nothing, so ExtraText can be left empty without a check
        ' in OnPaint.
        If String.IsNullOrEmpty(sText) Then Return
        ' NoWrap with EllipsisCharacter keeps the text on one line, cut with "…" when too long,
        ' and LineAlignment centres it vertically; the Top and Bottom part of ContentAlignment is
        ' therefore ignored.
        Dim oFormat As New StringFormat With {.LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}
        Select Case oAlign
            Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft
                oFormat.Alignment = StringAlignment.Near
            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                oFormat.Alignment = StringAlignment.Far
            Case Else
                oFormat.Alignment = StringAlignment.Center
        End Select
        ' The padding is taken off both sides whatever the alignment: width 200 and padding 10
        ' give a box from x 10, 180 wide, so centred text is centred within it.
        g.DrawString(sText, Font, b, New RectangleF(iPadding, 0, Width - 2 * iPadding, oHeader.Height), oFormat)
        ' StringFormat holds a native resource, so it is released here once the text is drawn.
        oFormat.Dispose()
    End Sub

End Class
