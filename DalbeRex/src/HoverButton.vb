''' <summary>
''' Flat owner-drawn text button. Hover or focus switches it to the Highlight colours (AlwaysSelected
''' keeps them on), disabled it shows the Disabled colours. It raises the usual Click and KeyDown.
''' </summary>
Public Class HoverButton
    Inherits Control

    ''' <summary>
    ''' Set by OnMouseEnter and cleared by OnMouseLeave. It is one of the three inputs to
    ''' IsSelected.
    ''' </summary>
    Private bMouseOver As Boolean = False

    Public Sub New()
        ' SupportsTransparentBackColor allows BackColor to be Transparent. Selectable together
        ' with TabStop lets the button take focus and receive keys.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.Selectable, True)
        Size = New Size(100, 30)
        TabStop = True
    End Sub

#Region "Properties"
    Public Property Style As Globals.eStyleType = Globals.eStyleType.Default
    Public Property HelpText As String = ""
    Public Property SlidePanel As SlidePanel = Nothing

    Private _BorderColor As Color = Globals.DefaultColor
    Private _HighlightBackcolor As Color = Color.Black
    Private _HighlightBorderColor As Color = Color.Black
    Private _HighlightForeColor As Color = Color.White
    Private _BackColorDisabled As Color = Color.Gainsboro
    Private _BorderColorDisabled As Color = Color.Gainsboro
    Private _BorderWidth As Integer = 2
    Private _DisplayBorder As Boolean = True
    Private _AlwaysSelected As Boolean = False
    Private _UnderLineWhenFocused As Boolean = False
    Private _TextAlign As ContentAlignment = ContentAlignment.MiddleCenter

    ''' <summary>
    ''' Stores the value in the backing field and repaints. Every appearance property sets through
    ''' this, so a change shows at once.
    ''' </summary>
    Private Sub SetValue(Of T)(ByRef oField As T, ByVal oValue As T)
        oField = oValue
        Invalidate()
    End Sub

    Public Property BorderColor As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal value As Color)
            SetValue(_BorderColor, value)
        End Set
    End Property
    Public Property HighlightBackcolor As Color
        Get
            Return _HighlightBackcolor
        End Get
        Set(ByVal value As Color)
            SetValue(_HighlightBackcolor, value)
        End Set
    End Property
    Public Property HighlightBorderColor As Color
        Get
            Return _HighlightBorderColor
        End Get
        Set(ByVal value As Color)
            SetValue(_HighlightBorderColor, value)
        End Set
    End Property
    Public Property HighlightForeColor As Color
        Get
            Return _HighlightForeColor
        End Get
        Set(ByVal value As Color)
            SetValue(_HighlightForeColor, value)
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
    Public Property AlwaysSelected As Boolean
        Get
            Return _AlwaysSelected
        End Get
        Set(ByVal value As Boolean)
            SetValue(_AlwaysSelected, value)
        End Set
    End Property
    ''' <summary>Underlines the caption while the button has the focus.</summary>
    Public Property UnderLineWhenFocused As Boolean
        Get
            Return _UnderLineWhenFocused
        End Get
        Set(ByVal value As Boolean)
            SetValue(_UnderLineWhenFocused, value)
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
#End Region

#Region "Painting"
    Private ReadOnly Property IsSelected As Boolean
        Get
            ' Any one of these switches to the Highlight colours. Unlike ImageButton, hovering
            ' cannot be turned off here.
            Return _AlwaysSelected OrElse bMouseOver OrElse Focused
        End Get
    End Property

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        ' The caption is painted by OnPaint, so a text change needs a repaint.
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim oBack, oBorder, oFore As Color
        ' The disabled state beats selection. Disabled text is always Gray, whatever ForeColor is.
        If Not Enabled Then
            oBack = _BackColorDisabled : oBorder = _BorderColorDisabled : oFore = Color.Gray
        ElseIf IsSelected Then
            oBack = _HighlightBackcolor : oBorder = _HighlightBorderColor : oFore = _HighlightForeColor
        Else
            oBack = BackColor : oBorder = _BorderColor : oFore = ForeColor
        End If
        ' A Transparent colour skips the fill, leaving the background painted beneath by the base
        ' class.
        If oBack <> Color.Transparent Then
            Using b As New SolidBrush(oBack)
                e.Graphics.FillRectangle(b, ClientRectangle)
            End Using
        End If
        ' The border is drawn inset within the client area, so its width does not spill outside
        ' the control.
        If _DisplayBorder AndAlso _BorderWidth > 0 Then
            Using p As New Pen(oBorder, _BorderWidth)
                p.Alignment = Drawing2D.PenAlignment.Inset
                e.Graphics.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
            End Using
        End If
        ' Text is inset by the border width (when a border is shown) plus 3 px on each side. For
        ' example, a 100×30 button with BorderWidth 2 draws text in (5, 5, 90, 20).
        Dim iPad As Integer = If(_DisplayBorder, _BorderWidth, 0) + 3
        ' Text that is too long for the box is trimmed with an ellipsis character.
        Dim oFormat As New StringFormat With {.Trimming = StringTrimming.EllipsisCharacter}
        ' The Left column maps to Near and the Right column to Far. The Center column is not
        ' listed, so it maps to Center.
        oFormat.Alignment = AlignOf(_TextAlign, ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft, ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight)
        ' For the vertical alignment, the Top row maps to Near, the Bottom row to Far and the
        ' Middle row to Center.
        oFormat.LineAlignment = AlignOf(_TextAlign, ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight, ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight)
        ' A font is derived on each paint to add the underline while focused, and it is disposed
        ' right after drawing.
        Using oFont As New Font(Font, If(_UnderLineWhenFocused AndAlso Focused, Font.Style Or FontStyle.Underline, Font.Style))
            Using b As New SolidBrush(oFore)
                e.Graphics.DrawString(Text, oFont, b, New RectangleF(iPad, iPad, Width - 2 * iPad, Height - 2 * iPad), oFormat)
            End Using
        End Using
        oFormat.Dispose()
        ' The base call comes last, so Paint handlers draw over the button.
        MyBase.OnPaint(e)
    End Sub

    ''' <summary>Near for the first three alignments, Far for the next three, Center otherwise.</summary>
    Private Shared Function AlignOf(ByVal oAlign As ContentAlignment, ByVal ParamArray oNearFar() As ContentAlignment) As StringAlignment
        ' For example, MiddleRight passed as the horizontal list is at index 4, so it gives Far.
        ' TopCenter is not in that list, so it gives Center.
        Dim i As Integer = Array.IndexOf(oNearFar, oAlign)
        Return If(i < 0, StringAlignment.Center, If(i < 3, StringAlignment.Near, StringAlignment.Far))
    End Function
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

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        ' Focus is taken on mouse down so the highlight and help text appear at the press, before
        ' any click handler runs.
        If Not Focused Then Focus()
        MyBase.OnMouseDown(e)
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

    Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
        ' Enabled decides between the disabled and the normal or highlight colours, so a change
        ' needs a repaint.
        Invalidate()
        MyBase.OnEnabledChanged(e)
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        ' F1 slides the help panel. Other keys pass on unchanged.
        Globals.HelpKey(SlidePanel, e)
        MyBase.OnKeyDown(e)
    End Sub

    ''' <summary>Enter reaches the button's KeyDown handlers rather than the form's accept button.</summary>
    Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
        Return keyData = Keys.Enter OrElse MyBase.IsInputKey(keyData)
    End Function
#End Region

End Class
