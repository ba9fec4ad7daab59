''' <summary>
''' An image tab control that draws either a normal or a collapsed image, then a one-pixel border
''' whose color depends on focus. It is tied to a SlidePanel. On gaining focus it pushes its help
''' text into the panel's HTMLLabel, and pressing F1 while it has focus asks the panel to slide.
''' Property setters store a field and call Invalidate, so the Paint handler always redraws from
''' current state. Mouse and focus events trigger the same redraw. The constructor enables owner
''' drawing with double buffering and a transparent back color.
''' </summary>
Public Class TabImage
    Inherits Control

    Private _MouseOverButton As Boolean = False
    Private _oTooltip As ToolTip = New ToolTip
    ''' <summary>
    ''' Optional link; the focus and F1 handlers do nothing with the panel while this is Nothing.
    ''' </summary>
    Private _SlidePanel As SlidePanel = Nothing
    Private _HelpText As String = ""
    Private _BackgroundImg As Image = Nothing
    Private _BackgroundImgCollapsed As Image = Nothing
    Private _FocusBorderColor As Color = Color.Black
    Private _BorderColor As Color = Color.Gray
    Private _DisplayBorder As Boolean = True
    Private _IsCollapsed As Boolean = False
    Private _Tooltip As String = ""

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property SlidePanel() As SlidePanel
        Get
            Return _SlidePanel
        End Get
        Set(ByVal value As SlidePanel)
            _SlidePanel = value
            Invalidate()
        End Set
    End Property
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property HelpText() As String
        Get
            Return _HelpText
        End Get
        Set(ByVal Value As String)
            _HelpText = Value
        End Set
    End Property
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property BackgroundImg() As Image
        Get
            Return _BackgroundImg
        End Get
        Set(ByVal Value As Image)
            _BackgroundImg = Value
            If Value IsNot Nothing Then
                ' The control takes the image's pixel size, so a 32x48 image makes the control 32
                ' wide and 48 tall. Clearing the image falls back to 26x26.
                MyBase.Size = New Size(Value.Width, Value.Height)
            Else
                MyBase.Size = New Size(26, 26)
            End If
            Invalidate()
        End Set
    End Property
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property BackgroundImgCollapsed() As Image
        Get
            Return _BackgroundImgCollapsed
        End Get
        Set(ByVal Value As Image)
            ' Unlike BackgroundImg, this setter does not resize the control. A collapsed image is
            ' drawn at the origin inside whatever size the normal image set, so a larger one is
            ' clipped.
            _BackgroundImgCollapsed = Value
            Invalidate()
        End Set
    End Property
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property FocusBorderColor() As Color
        Get
            Return _FocusBorderColor
        End Get
        Set(ByVal Value As Color)
            _FocusBorderColor = Value
            Invalidate()
        End Set
    End Property
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property BorderColor() As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal Value As Color)
            _BorderColor = Value
            Invalidate()
        End Set
    End Property
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property DisplayBorder() As Boolean
        Get
            Return _DisplayBorder
        End Get
        Set(ByVal Value As Boolean)
            _DisplayBorder = Value
            Invalidate()
        End Set
    End Property
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property IsCollapsed() As Boolean
        Get
            Return _IsCollapsed
        End Get
        Set(ByVal Value As Boolean)
            _IsCollapsed = Value
            Invalidate()
        End Set
    End Property
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overloads Property TabIndex() As Integer
        Get
            Return MyBase.TabIndex
        End Get
        Set(ByVal Value As Integer)
            MyBase.TabIndex = Value
        End Set
    End Property
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overloads Property ToolTip() As String
        Get
            Return _Tooltip
        End Get
        Set(ByVal Value As String)
            _Tooltip = Value
            ' The text is registered with this control's own ToolTip component, which shows it on
            ' hover; the string is also kept in _Tooltip for the getter.
            _oTooltip.SetToolTip(Me, Value)
        End Set
    End Property

    Private Sub TabImage_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter
        _MouseOverButton = True
        ' The hand cursor marks the control as clickable while the pointer is over it; MouseLeave
        ' restores the default.
        Me.Cursor = Cursors.Hand
        Invalidate()
    End Sub
    Private Sub TabImage_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseLeave
        _MouseOverButton = False
        Me.Cursor = Cursors.Default
        Invalidate()
    End Sub
    Private Sub TabImage_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        ' Repainting on focus loss replaces the focus border with the normal border, or with none.
        Invalidate()
    End Sub
    Private Sub TabImage_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Only F1 is handled, and only when a SlidePanel has been assigned.
        If e.KeyCode = Keys.F1 Then
            If _SlidePanel IsNot Nothing Then
                _SlidePanel.InvokeSlide()
            End If
        End If
    End Sub
    Private Sub TabImage_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Me.GotFocus
        ' Blank or whitespace-only help text leaves the panel showing whatever text it already
        ' had.
        If _HelpText.Trim() <> "" Then
            If _SlidePanel IsNot Nothing Then
                _SlidePanel.HTMLLabel.Text = _HelpText
                _SlidePanel.Invalidate()
            End If
        End If
        ' Invalidate runs whether or not help text was sent, so the focus border always appears.
        Invalidate()
    End Sub
    Private Sub TabImage_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        Using oBrush As New SolidBrush(Me.BackColor)
            ' The back color is filled first. With the default Transparent back color, the parent
            ' shows through around and under the image.
            e.Graphics.FillRectangle(oBrush, ClientRectangle)
        End Using

        Dim oImage As Image = Nothing
        ' IsCollapsed selects which image is drawn. If the selected image is Nothing, only the
        ' back color and border are painted.
        If _IsCollapsed = True Then
            oImage = _BackgroundImgCollapsed
        Else
            oImage = _BackgroundImg
        End If
        If oImage IsNot Nothing Then
            e.Graphics.DrawImage(oImage, New Point(0, 0))
        End If
        ' The focus border takes precedence over the normal one, and DisplayBorder only affects
        ' the unfocused state. A Transparent color suppresses the border. The size is reduced by
        ' one because DrawRectangle with a 1-pixel pen covers width+1 pixels; for a 26x26 control
        ' the lines fall on pixels 0 and 25.
        If Me.Focused = True AndAlso Not _FocusBorderColor = Color.Transparent Then
            Using oPen As New Pen(_FocusBorderColor, 1)
                e.Graphics.DrawRectangle(oPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        ElseIf Me.Focused = False AndAlso Me.DisplayBorder = True AndAlso Not _BorderColor = Color.Transparent Then
            Using oPen As New Pen(_BorderColor, 1)
                e.Graphics.DrawRectangle(oPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
    End Sub

    Public Sub New()
        ' UserPaint together with AllPaintingInWmPaint makes the Paint handler do all drawing, and
        ' ResizeRedraw repaints when the size changes. SupportsTransparentBackColor must be set
        ' before the next lines assign Color.Transparent, because WinForms rejects a transparent
        ' BackColor without it.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.DoubleBuffer Or ControlStyles.SupportsTransparentBackColor, True)
        MyBase.DoubleBuffered = True
        MyBase.BackColor = Color.Transparent
    End Sub
    Public Overloads Sub Focus()
        ' Forwards to the base Focus. A successful call raises GotFocus, which sends the help text
        ' to the panel.
        MyBase.Focus()
    End Sub
End Class
