' Draws an options panel with a top border strip, an optional bottom border strip and a clickable
' box placed along the top edge by BoxAlignment. ToggleCollapse is the only code that changes
' bCollapsed. It saves the current height before shrinking the panel to BoxHeight and restores
' that height when the panel opens. The Collapsed setter, a click on the box, and Enter or Space
' all go through it. Mouse tracking keeps bMouseOverBox, which sets the cursor, the tooltip and
' the box colour. Focus also changes the box colour and sends HelpText to the attached SlidePanel.
Imports System.ComponentModel

''' <summary>
''' Panel of advanced options with a small box on its top edge. Clicking the box (or Enter or
''' Space while it has the focus) folds the panel up to the box and opens it again. The box shows
''' BoxImage, or the Text when there is no image, turned upside down while folded.
''' </summary>
Public Class AdvancedOptionsPanel
    Inherits Panel

    Public Enum eBoxAlignment
        Left
        Center
        Right
    End Enum

    ''' <summary>
    ''' Whether the pointer was over the box at the last mouse move. It changes only when the
    ''' pointer crosses the box edge, so the cursor, tooltip and repaint are updated once per
    ''' crossing rather than on every move.
    ''' </summary>
    Private bMouseOverBox As Boolean = False
    Private bCollapsed As Boolean = False
    ''' <summary>
    ''' The height saved at the moment of folding and restored on opening. It stays 0 until the
    ''' first fold.
    ''' </summary>
    Private iExpandedHeight As Integer = 0
    Private ReadOnly oToolTip As New ToolTip()

    Public Sub New()
        ' ResizeRedraw is needed because the box position and the bottom strip depend on Width and
        ' Height. Selectable together with TabStop lets the panel take focus, so Enter, Space and
        ' F1 reach OnKeyDown.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.Selectable, True)
        TabStop = True
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The tooltip belongs to this panel and is released with it, only on the disposing path.
        If disposing Then oToolTip.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Public Property Style As Globals.eStyleType = Globals.eStyleType.Default
    Public Property HelpText As String = ""
    Public Property SlidePanel As SlidePanel = Nothing
    Public Property BorderColor As Color = Globals.DefaultColor
    Public Property BorderWidth As Integer = 1
    Public Property DisplayBottomBorder As Boolean = True
    Public Property BoxAlignment As eBoxAlignment = eBoxAlignment.Center
    Public Property BoxColor As Color = Globals.DefaultColor
    Public Property BoxHighlightColor As Color = Color.Black
    Public Property BoxFocusColor As Color = Color.Black
    Public Property BoxWidth As Integer = 40
    Public Property BoxHeight As Integer = 22
    Public Property BoxImage As Image = Nothing

    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
            ' Without an image, the box shows the text, so a new text needs a repaint.
            Invalidate()
        End Set
    End Property

    ''' <summary>Tip shown over the box while the panel is open.</summary>
    Public Property Tooltip As String = ""

    Private ReadOnly Property BoxRect As Rectangle
        Get
            ' For example, with Width 200 and BoxWidth 40: Left gives x = 0, Right gives x = 160,
            ' and Center gives (200 - 40) \ 2 = 80. Integer division drops the remainder, so Width
            ' 201 also gives 80.
            Dim x As Integer = If(BoxAlignment = eBoxAlignment.Left, 0, If(BoxAlignment = eBoxAlignment.Right, Width - BoxWidth, (Width - BoxWidth) \ 2))
            Return New Rectangle(x, 0, BoxWidth, BoxHeight)
        End Get
    End Property

    ''' <summary>True while the panel is folded up to its box; setting it folds or opens the panel.</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Collapsed As Boolean
        Get
            Return bCollapsed
        End Get
        Set(ByVal value As Boolean)
            ' Only a real change toggles. Assigning the current value does nothing, so the saved
            ' height is not overwritten by a folded height.
            If value <> bCollapsed Then ToggleCollapse()
        End Set
    End Property

    ''' <summary>Folds the panel up to its box, or opens it to the height it had.</summary>
    Private Sub ToggleCollapse()
        bCollapsed = Not bCollapsed
        If bCollapsed Then
            ' The height is saved before shrinking. For example, Height 150 with BoxHeight 22
            ' folds to 22 and opens back to 150, even if the height was changed while folded.
            iExpandedHeight = Height
            Height = BoxHeight
        Else
            Height = iExpandedHeight
        End If
        ' The tip shows only while the panel is open and the pointer is over the box. An empty
        ' string clears it.
        oToolTip.SetToolTip(Me, If(bMouseOverBox AndAlso Not bCollapsed, Tooltip, ""))
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim bOver As Boolean = BoxRect.Contains(e.Location)
        If bOver <> bMouseOverBox Then
            bMouseOverBox = bOver
            Cursor = If(bOver, Cursors.Hand, Cursors.Default)
            oToolTip.SetToolTip(Me, If(bOver AndAlso Not bCollapsed, Tooltip, ""))
            ' Only the box area is repainted, because the hover state changes nothing else.
            Invalidate(BoxRect)
        End If
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e)
        bMouseOverBox = False
        Cursor = Cursors.Default
        Invalidate(BoxRect)
    End Sub

    Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        ' Clicks outside the box are ignored. Focus is taken before toggling so the repaint uses
        ' the focus colour.
        If BoxRect.Contains(e.Location) Then
            Focus()
            ToggleCollapse()
        End If
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        ' F1 is handled first. It slides the help panel and is not one of the toggle keys.
        Globals.HelpKey(SlidePanel, e)
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Space Then ToggleCollapse()
    End Sub

    Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
        ' Treating Enter as an input key makes it reach OnKeyDown instead of being used as the
        ' form's accept key.
        Return keyData = Keys.Enter OrElse MyBase.IsInputKey(keyData)
    End Function

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        Globals.ShowHelpText(SlidePanel, HelpText)
        ' The box colour depends on focus, so it is repainted.
        Invalidate(BoxRect)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        MyBase.OnLostFocus(e)
        Invalidate(BoxRect)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Dim oBox As Rectangle = BoxRect
        ' Borders are filled strips lying inside the edges, not pen lines. A BorderWidth of 0 or
        ' less skips both strips.
        If BorderWidth > 0 Then
            Using b As New SolidBrush(BorderColor)
                g.FillRectangle(b, 0, 0, Width, BorderWidth)
                ' The bottom strip is left out while folded, so a folded panel shows only the top
                ' strip and the box.
                If DisplayBottomBorder AndAlso Not bCollapsed Then g.FillRectangle(b, 0, Height - BorderWidth, Width, BorderWidth)
            End Using
        End If
        ' Focus colour beats hover colour, and hover colour beats the normal box colour.
        Using b As New SolidBrush(If(Focused, BoxFocusColor, If(bMouseOverBox, BoxHighlightColor, BoxColor)))
            g.FillRectangle(b, oBox)
        End Using
        If BoxImage IsNot Nothing Then
            ' The image is centred in the box. For example, a 40×22 box at x 80 with a 16×16 image
            ' gives x = 80 + 12 = 92 and y = 0 + 3 = 3.
            Dim x As Integer = oBox.X + (oBox.Width - BoxImage.Width) \ 2, y As Integer = oBox.Y + (oBox.Height - BoxImage.Height) \ 2
            ' Folded, the image is drawn mirrored top to bottom.
            Dim yTop As Integer = If(bCollapsed, y + BoxImage.Height, y), yBottom As Integer = If(bCollapsed, y, y + BoxImage.Height)
            ' DrawImage with three points maps the image's upper-left, upper-right and lower-left
            ' corners. Swapping the top and bottom y values flips the image vertically without
            ' changing its size.
            g.DrawImage(BoxImage, New Point() {New Point(x, yTop), New Point(x + BoxImage.Width, yTop), New Point(x, yBottom)})
        ElseIf Not String.IsNullOrEmpty(Text) Then
            ' The graphics state is saved so the rotation below does not carry over to anything
            ' drawn later with the same Graphics.
            Dim oState As Drawing2D.GraphicsState = g.Save()
            If bCollapsed Then
                ' This rotates 180° about the box centre: move the centre to the origin, rotate,
                ' then move it back. The text stays in the box but reads upside down.
                g.TranslateTransform(oBox.X + oBox.Width / 2.0F, oBox.Y + oBox.Height / 2.0F)
                g.RotateTransform(180)
                g.TranslateTransform(-(oBox.X + oBox.Width / 2.0F), -(oBox.Y + oBox.Height / 2.0F))
            End If
            ' The text is centred both ways within the box rectangle.
            Using b As New SolidBrush(ForeColor), oFormat As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                g.DrawString(Text, Font, b, oBox, oFormat)
            End Using
            g.Restore(oState)
        End If
    End Sub

End Class
