' Two owner-drawn combo boxes that paint a one-colour border over the native control after each
' paint message and draw list items in custom colours. The border colour comes from the private
' state field, which UpdateState sets when Enabled changes, and from Focused at paint time. The
' focus handlers invalidate the control so the border is repainted. Both classes can link to a
' SlidePanel: on focus they copy non-blank HelpText into its HTMLLabel, and F1 calls its
' InvokeSlide. FlatComboBox also has a settable highlight text colour and double buffering, while
' FlatComboBoxNew always draws selected text in white.
Option Explicit On
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.ComponentModel

''' <summary>
''' A ComboBox whose border and list items are drawn here; the constructor makes it a non-editable,
''' owner-drawn list, so DrawItem and the border code run for every instance.
''' </summary>
Public Class FlatComboBox
    Inherits ComboBox

#Region " Declarations "

#Region " Enumerations "

    ''' <summary>
    ''' Visual states held in the state field; in DrawBorder only disabled changes the border
    ''' colour, while the others decide whether UpdateState must invalidate.
    ''' </summary>
    Public Enum states
        normal = 0
        focused = 1
        dropeddown = 2
        disabled = 3
    End Enum

#End Region

#Region " Variables "

    ''' <summary>
    ''' Written only by UpdateState; it starts as normal, so an EnabledChanged that finds the
    ''' control enabled, closed, unhovered and unfocused does not repaint.
    ''' </summary>
    Private state As states = states.normal

#End Region

#Region " Drawing Variables "

    ''' <summary>
    ''' A new pen is created in each DrawBorder call and disposed at its end, so this field holds no
    ''' live pen between paints.
    ''' </summary>
    Private BorderPen As Pen
    ''' <summary>
    ''' Set from CreateGraphics in WndProc and disposed as soon as the border is drawn.
    ''' </summary>
    Private g As Graphics

#End Region

#Region " Property Variables "
    Private _Style As Globals.eStyleType = Globals.eStyleType.Default
    Private _BorderStyle As BorderStyle = Windows.Forms.BorderStyle.FixedSingle
    Private _BorderColor As Color = Color.Black
    Private _BorderColor_Disabled As Color = Color.Gainsboro
    Private _BorderColor_Focused As Color = Color.Black
    Private _SlidePanel As SlidePanel = Nothing
    Private _HelpText As String = ""
    ''' <summary>
    ''' Pen thickness in pixels; it also shrinks the border rectangle in DrawBorder.
    ''' </summary>
    Private _BorderWidth As Integer = 1
    ''' <summary>
    ''' Fill colour of a selected list item in DrawItem.
    ''' </summary>
    Private _HighlightColor As Color = Color.FromArgb(97, 166, 231)
    ''' <summary>
    ''' Text colour of a selected list item in DrawItem.
    ''' </summary>
    Private _HighlightFontColor As Color = Color.FromArgb(255, 255, 255)


#End Region

#End Region

#Region " Properties "
    ''' <summary>
    ''' Stored without a repaint, unlike the colour and width properties below.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property Style() As Globals.eStyleType
        Get
            Return _Style
        End Get
        Set(ByVal Value As Globals.eStyleType)
            _Style = Value
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Shadows Property BorderStyle() As BorderStyle
        Get
            Return _BorderStyle
        End Get
        Set(ByVal Value As BorderStyle)
            _BorderStyle = Value
            Invalidate()
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Shadows Property BorderColor() As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal Value As Color)
            _BorderColor = Value
            Invalidate()
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Shadows Property BorderColor_Disabled() As Color
        Get
            Return _BorderColor_Disabled
        End Get
        Set(ByVal Value As Color)
            _BorderColor_Disabled = Value
            Invalidate()
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Shadows Property BorderColor_Focused() As Color
        Get
            Return _BorderColor_Focused
        End Get
        Set(ByVal Value As Color)
            _BorderColor_Focused = Value
            Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Help panel link; while it is Nothing, focus shows no help text and F1 does nothing.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property SlidePanel() As SlidePanel
        Get
            Return _SlidePanel
        End Get
        Set(ByVal Value As SlidePanel)
            _SlidePanel = Value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Copied to the SlidePanel's HTMLLabel on focus; an empty or whitespace-only value leaves the
    ''' panel unchanged. Setting Nothing makes the Trim call in the GotFocus handler throw.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpText() As String
        Get
            Return _HelpText
        End Get
        Set(ByVal Value As String)
            _HelpText = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting it repaints, so the border rectangle is recomputed from the new width.
    ''' </summary>
    Public Property BorderWidth() As Integer
        Get
            Return _BorderWidth
        End Get
        Set(ByVal Value As Integer)
            _BorderWidth = Value
            Invalidate()
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HighlightColor() As Color
        Get
            Return _HighlightColor
        End Get
        Set(ByVal Value As Color)
            _HighlightColor = Value
            Invalidate()
        End Set
    End Property

    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HighlightFontColor() As Color
        Get
            Return _HighlightFontColor
        End Get
        Set(ByVal Value As Color)
            _HighlightFontColor = Value
            Invalidate()
        End Set
    End Property


#End Region

#Region " Events "



    Public Event HoverOverItem(ByVal Item As String, ByVal Point As Point)

#End Region

#Region " Control Methods "

#End Region

#Region " Windows "
    ''' <summary>
    ''' The base control handles the message first; then, for message 15 (the Win32 paint message),
    ''' the border is drawn over what the base painted. Drawing before the base call would let the
    ''' native painting cover it. The Simple style is skipped and keeps its native frame.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)
        Me.SuspendLayout()
        Select Case m.Msg
            Case 15
                ' Exit Select rather than Return, so ResumeLayout still pairs with the
                ' SuspendLayout above.
                If DropDownStyle = ComboBoxStyle.Simple Then Exit Select
                ' CreateGraphics returns a new Graphics for the window on each call, so it is
                ' disposed straight after use.
                g = CreateGraphics()
                DrawBorder(g)
                g.Dispose()
        End Select
        Me.ResumeLayout(False)
    End Sub

#End Region

#Region " Message Handlers "

    ''' <summary>
    ''' Recomputes state when Enabled flips, so a disabled control gets the Gainsboro border when it
    ''' next paints.
    ''' </summary>
    Private Sub FlatComboBox_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        UpdateState()
    End Sub

    ''' <summary>
    ''' ORs bit &amp;H2000000 into the window style the base class supplies and keeps all the other
    ''' bits; it takes effect when the handle is created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams

        Get
            Dim Params As CreateParams = MyBase.CreateParams
            Params.Style = Params.Style Or &H2000000
            Return Params
        End Get
    End Property

#End Region

#Region " Disposal "

    ''' <summary>
    ''' Only base disposal is needed; pens and Graphics are released in the methods that create
    ''' them.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        MyBase.Dispose(e)

    End Sub

#End Region

#Region " Subs "

    ''' <summary>
    ''' Chooses the state by priority: disabled, then dropped down, then mouse over the client area,
    ''' then keyboard focus, else normal. Hover and focus both map to focused. It invalidates only
    ''' on a change: going from enabled to disabled moves normal to disabled and repaints, and a
    ''' repeat call with nothing changed does nothing.
    ''' </summary>
    Private Sub UpdateState()

        Dim oldstate As states = state

        If Enabled = True Then
            If DroppedDown = True Then
                state = states.dropeddown
            ElseIf ClientRectangle.Contains(PointToClient(MousePosition)) Then
                state = states.focused
            ElseIf Focused = True Then
                state = states.focused
            Else
                state = states.normal
            End If
        Else
            state = states.disabled
        End If

        If state <> oldstate Then Invalidate()

    End Sub

    ''' <summary>
    ''' Pen colour: Gainsboro when state is disabled, otherwise Black while focused and DarkGray
    ''' when not, always BorderWidth thick.
    ''' </summary>
    Private Sub DrawBorder(ByVal g As Graphics)

        If state = states.disabled Then
            'border
            BorderPen = New Pen(System.Drawing.Color.Gainsboro, _BorderWidth)
        Else
            If Me.Focused = True Then
                BorderPen = New Pen(System.Drawing.Color.Black, _BorderWidth)
            Else
                BorderPen = New Pen(System.Drawing.Color.DarkGray, _BorderWidth)
            End If
        End If
        ' The rectangle size is the control size minus BorderWidth. For a 120x21 control, width 1
        ' draws from (0,0) at 119x20, ending on pixel column 119 and row 20; width 2 starts at
        ' (1,1) with 118x19 and ends on the same column and row.
        If _BorderWidth = 1 Then
            g.DrawRectangle(BorderPen, New Rectangle(0, 0, Me.Width - _BorderWidth, Me.Height - _BorderWidth))
        Else
            g.DrawRectangle(BorderPen, New Rectangle(1, 1, Me.Width - _BorderWidth, Me.Height - _BorderWidth))
        End If
        BorderPen.Dispose()

    End Sub

#End Region

#Region " Constructor "
    ''' <summary>
    ''' DropDownList makes the list non-editable and OwnerDrawFixed raises DrawItem for every item
    ''' at a fixed height; double buffering is turned on as well.
    ''' </summary>
    Public Sub New()

        DropDownStyle = ComboBoxStyle.DropDownList
        FlatStyle = Windows.Forms.FlatStyle.Standard
        DrawMode = Windows.Forms.DrawMode.OwnerDrawFixed
        DoubleBuffered = True
    End Sub

#End Region

#Region " Routines "
    ''' <summary>
    ''' Shows this control's help in the linked panel when both are set, then invalidates so the
    ''' next paint draws the Black focused border.
    ''' </summary>
    Private Sub FlatComboBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        If _HelpText.Trim() <> "" Then
            If _SlidePanel IsNot Nothing Then
                _SlidePanel.HTMLLabel.Text = _HelpText
                _SlidePanel.Invalidate()
            End If

        End If
        Invalidate()
    End Sub
    ''' <summary>
    ''' Repaints so the border returns from Black to DarkGray.
    ''' </summary>
    Private Sub FlatComboBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' F1 slides the linked help panel; with no panel the key does nothing here.
    ''' </summary>
    Private Sub FlatComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 AndAlso _SlidePanel IsNot Nothing Then
            If _SlidePanel IsNot Nothing Then _SlidePanel.InvokeSlide()
        End If

    End Sub


#End Region

    ''' <summary>
    ''' Paints one list entry. An index of -1 means there is no item to draw, so it returns without
    ''' painting.
    ''' </summary>
    Private Sub FlatComboBox_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles MyBase.DrawItem
        If e.Index = -1 Then Return
        Me.SuspendLayout()

        ' pt sits 120 px right of the control's location and 30 px plus 10 px per item index below
        ' its bottom edge; item 2 of a 21-px-high control at (10,10) gives (130, 81).
        Dim pt As New Point(Me.Location.X + 120, Me.Location.Y + Me.Height + (30 + e.Index * 10))

        ' Default background first; each branch then fills the whole item bounds over it.
        e.DrawBackground()
        ' Selected is one flag inside e.State; a zero result after masking means the item is not
        ' highlighted, so the control's own BackColor and ForeColor are used.
        If (e.State And DrawItemState.Selected) = 0 Then
            Using Br As New SolidBrush(MyBase.BackColor)
                e.Graphics.FillRectangle(Br, e.Bounds)
                e.DrawFocusRectangle()
            End Using
            Using TBrush As Brush = New SolidBrush(MyBase.ForeColor)
                ' Text is drawn at the top-left corner of the bounds, with no centring or
                ' trimming.
                e.Graphics.DrawString(Me.Items(e.Index).ToString(), e.Font, TBrush, New Point(e.Bounds.X, e.Bounds.Y))
            End Using
        Else
            ' Highlighted item: HighlightColor fill with HighlightFontColor text.
            Using Br As New SolidBrush(_HighlightColor)
                e.Graphics.FillRectangle(Br, e.Bounds)
                e.DrawFocusRectangle()
            End Using
            Using TBrush As Brush = New SolidBrush(_HighlightFontColor)
                e.Graphics.DrawString(Me.Items(e.Index).ToString(), e.Font, TBrush, New Point(e.Bounds.X, e.Bounds.Y))
            End Using
        End If

        Me.ResumeLayout(False)
    End Sub


End Class


''' <summary>
''' Same border, state and help-panel logic as FlatComboBox, with a lighter default highlight and
''' white selected text; it changes no window style, suspends no layout and has no double buffering.
''' </summary>
Public Class FlatComboBoxNew
    Inherits ComboBox

#Region " Declarations "

#Region " Enumerations "

    Public Enum states
        normal = 0
        focused = 1
        dropeddown = 2
        disabled = 3
    End Enum

#End Region

#Region " Variables "

    Private state As states = states.normal

#End Region

#Region " Drawing Variables "

    Private BorderPen As Pen
    Private g As Graphics

#End Region

#Region " Property Variables "
    Private _Style As Globals.eStyleType = Globals.eStyleType.Default
    Private _BorderStyle As BorderStyle = Windows.Forms.BorderStyle.FixedSingle
    Private _BorderColor As Color = Color.Black
    Private _BorderColor_Disabled As Color = Color.Gainsboro
    Private _BorderColor_Focused As Color = Color.Black
    Private _SlidePanel As SlidePanel = Nothing
    Private _HelpText As String = ""
    Private _BorderWidth As Integer = 1
    ''' <summary>
    ''' Default fill for highlighted items; the text on it is always white in DrawItem.
    ''' </summary>
    Private _HighlightColor As Color = Color.FromArgb(146, 186, 224)


#End Region

#End Region

#Region " Properties "
    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property Style() As Globals.eStyleType
        Get
            Return _Style
        End Get
        Set(ByVal Value As Globals.eStyleType)
            _Style = Value
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Shadows Property BorderStyle() As BorderStyle
        Get
            Return _BorderStyle
        End Get
        Set(ByVal Value As BorderStyle)
            _BorderStyle = Value
            Invalidate()
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Shadows Property BorderColor() As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal Value As Color)
            _BorderColor = Value
            Invalidate()
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Shadows Property BorderColor_Disabled() As Color
        Get
            Return _BorderColor_Disabled
        End Get
        Set(ByVal Value As Color)
            _BorderColor_Disabled = Value
            Invalidate()
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Shadows Property BorderColor_Focused() As Color
        Get
            Return _BorderColor_Focused
        End Get
        Set(ByVal Value As Color)
            _BorderColor_Focused = Value
            Invalidate()
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property SlidePanel() As SlidePanel
        Get
            Return _SlidePanel
        End Get
        Set(ByVal Value As SlidePanel)
            _SlidePanel = Value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' As in FlatComboBox, setting Nothing makes Trim in the focus handler throw.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpText() As String
        Get
            Return _HelpText
        End Get
        Set(ByVal Value As String)
            _HelpText = Value
        End Set
    End Property
    Public Property BorderWidth() As Integer
        Get
            Return _BorderWidth
        End Get
        Set(ByVal Value As Integer)
            _BorderWidth = Value
            Invalidate()
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HighlightColor() As Color
        Get
            Return _HighlightColor
        End Get
        Set(ByVal Value As Color)
            _HighlightColor = Value
            Invalidate()
        End Set
    End Property


#End Region

#Region " Events "



    Public Event HoverOverItem(ByVal Item As String, ByVal Point As Point)

#End Region

#Region " Control Methods "

#End Region

#Region " Windows "
    ''' <summary>
    ''' Same border painting as FlatComboBox.WndProc; Return leaves directly because no layout call
    ''' needs closing.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)

        Select Case m.Msg
            Case 15
                If DropDownStyle = ComboBoxStyle.Simple Then Return
                g = CreateGraphics()
                DrawBorder(g)
                g.Dispose()
        End Select
    End Sub

#End Region

#Region " Message Handlers "

    Private Sub FlatComboBox_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        UpdateState()
    End Sub

#End Region

#Region " Disposal "

    Protected Overrides Sub Dispose(ByVal e As Boolean)
        MyBase.Dispose(e)

    End Sub

#End Region

#Region " Subs "

    ''' <summary>
    ''' Same priority order and change-only invalidation as FlatComboBox.UpdateState.
    ''' </summary>
    Private Sub UpdateState()

        Dim oldstate As states = state

        If Enabled = True Then
            If DroppedDown = True Then
                state = states.dropeddown
            ElseIf ClientRectangle.Contains(PointToClient(MousePosition)) Then
                state = states.focused
            ElseIf Focused = True Then
                state = states.focused
            Else
                state = states.normal
            End If
        Else
            state = states.disabled
        End If

        If state <> oldstate Then Invalidate()

    End Sub

    ''' <summary>
    ''' Same colour choice and rectangle arithmetic as FlatComboBox.DrawBorder.
    ''' </summary>
    Private Sub DrawBorder(ByVal g As Graphics)

        If state = states.disabled Then
            'border
            BorderPen = New Pen(System.Drawing.Color.Gainsboro, _BorderWidth)
        Else
            If Me.Focused = True Then
                BorderPen = New Pen(System.Drawing.Color.Black, _BorderWidth)
            Else
                BorderPen = New Pen(System.Drawing.Color.DarkGray, _BorderWidth)
            End If
        End If
        If _BorderWidth = 1 Then
            g.DrawRectangle(BorderPen, New Rectangle(0, 0, Me.Width - _BorderWidth, Me.Height - _BorderWidth))
        Else
            g.DrawRectangle(BorderPen, New Rectangle(1, 1, Me.Width - _BorderWidth, Me.Height - _BorderWidth))
        End If
        BorderPen.Dispose()

    End Sub

#End Region

#Region " Constructor "
    ''' <summary>
    ''' Same list and owner-draw setup as FlatComboBox, without turning on double buffering.
    ''' </summary>
    Public Sub New()

        DropDownStyle = ComboBoxStyle.DropDownList
        FlatStyle = Windows.Forms.FlatStyle.Standard
        DrawMode = Windows.Forms.DrawMode.OwnerDrawFixed
    End Sub

#End Region

#Region " Routines "
    Private Sub FlatComboBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        If _HelpText.Trim() <> "" Then
            If _SlidePanel IsNot Nothing Then
                _SlidePanel.HTMLLabel.Text = _HelpText
                _SlidePanel.Invalidate()
            End If

        End If
        Invalidate()
    End Sub
    Private Sub FlatComboBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        Me.Invalidate()
    End Sub
    Private Sub FlatComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 AndAlso _SlidePanel IsNot Nothing Then
            If _SlidePanel IsNot Nothing Then _SlidePanel.InvokeSlide()
        End If

    End Sub


#End Region

    ''' <summary>
    ''' Same item painting as FlatComboBox.DrawItem, except for the text colour of selected items.
    ''' </summary>
    Private Sub FlatComboBox_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles MyBase.DrawItem
        If e.Index = -1 Then Return

        Dim pt As New Point(Me.Location.X + 120, Me.Location.Y + Me.Height + (30 + e.Index * 10))

        e.DrawBackground()
        If (e.State And DrawItemState.Selected) = 0 Then
            Using Br As New SolidBrush(MyBase.BackColor)
                e.Graphics.FillRectangle(Br, e.Bounds)
                e.DrawFocusRectangle()
            End Using
            Using TBrush As Brush = New SolidBrush(MyBase.ForeColor)
                e.Graphics.DrawString(Me.Items(e.Index).ToString(), e.Font, TBrush, New Point(e.Bounds.X, e.Bounds.Y))
            End Using
        Else
            Using Br As New SolidBrush(_HighlightColor)
                e.Graphics.FillRectangle(Br, e.Bounds)
                e.DrawFocusRectangle()
            End Using
            ' Selected text is always white; only the fill follows HighlightColor.
            Using TBrush As Brush = New SolidBrush(Color.White)
                e.Graphics.DrawString(Me.Items(e.Index).ToString(), e.Font, TBrush, New Point(e.Bounds.X, e.Bounds.Y))
            End Using
        End If

    End Sub


End Class
