Imports System.ComponentModel
Imports System.Text.RegularExpressions

''' <summary>
''' Help or message panel that slides in and out along one edge. InvokeSlide toggles it; the
''' size it had when last open is the size it slides back to. Its text is shown by HTMLLabel,
''' which understands the few tags the help texts use.
''' </summary>
Public Class SlidePanel
    Inherits Panel

    Public Enum eDirection
        Up
        Down
        Left
        Right
        Expanding
    End Enum

    Public Enum eSpeed
        Low
        Medium
        High
    End Enum

    Private WithEvents oSlideTimer As New Timer With {.Interval = 15}
    Private WithEvents oCloseTimer As New Timer
    Private WithEvents _HTMLLabel As New HTMLTextLabel
    Private bOpening As Boolean = False
    ''' <summary>The width or height the panel had when last open; 0 until it has been open.</summary>
    Private iOpenSize As Integer = 0
    Private bCreatedShut As Boolean = False

    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        Controls.Add(_HTMLLabel)
    End Sub

#Region "Properties"
    Public Property Style As Globals.eStyleType = Globals.eStyleType.Default
    Public Property SlideDirection As eDirection = eDirection.Right
    Public Property Speed As eSpeed = eSpeed.Medium
    Public Property AutoClosePanel As Boolean = False
    ''' <summary>Seconds an auto-closing panel stays open.</summary>
    Public Property AutoClosePanelTime As Integer = 5
    Public Property CloseOnClick As Boolean = False
    Public Property MaxPanelSize As Integer = 100
    Public Property DisplayBorder As Boolean = True
    Public Property BorderColor As Color = Globals.DefaultColor
    Public Property BorderWidth As Integer = 1
    Public Property DisplayBigBorder As Boolean = True
    Public Property BigBorderColor As Color = Globals.DefaultColor
    Public Property BigBorderWidth As Integer = 2
    Public Property DisplayBigBorderShadow As Boolean = True
    Public Property BigBorderShadowColor As Color = Color.Silver
    Public Property BigBorderShadowWidth As Integer = 1
    Public Property DisplayLogo As Boolean = False
    Public Property Logo As Image = Nothing
    Public Property LogoPosition As New Point(10, 10)

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property HTMLLabel As HTMLTextLabel
        Get
            Return _HTMLLabel
        End Get
    End Property

    Private _ChildControlsEnabled As Boolean = True
    Public Property ChildControlsEnabled As Boolean
        Get
            Return _ChildControlsEnabled
        End Get
        Set(ByVal value As Boolean)
            _ChildControlsEnabled = value
            For Each oChild As Control In Controls
                oChild.Enabled = value
            Next
        End Set
    End Property

    ''' <summary>
    ''' True while the panel is shut (no width or height along its slide direction). Setting it
    ''' opens or shuts the panel at once, without the slide.
    ''' </summary>
    Public Property IsCollapsed As Boolean
        Get
            Return Extent = 0
        End Get
        Set(ByVal value As Boolean)
            oSlideTimer.Stop()
            If value Then
                If Extent > 0 Then iOpenSize = Extent
                Extent = 0
            ElseIf Extent = 0 Then
                Extent = OpenSize()
            End If
        End Set
    End Property
#End Region

    ''' <summary>The timers go with the panel, so none ticks on a disposed panel.</summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            oSlideTimer.Dispose()
            oCloseTimer.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Sliding"
    ''' <summary>
    ''' Slides the panel open when it is shut and shut when it is open; called again during a slide
    ''' it turns the slide round.
    ''' </summary>
    Public Sub InvokeSlide()
        oCloseTimer.Stop()
        bCreatedShut = False
        If oSlideTimer.Enabled Then
            bOpening = Not bOpening
        Else
            bOpening = (Extent = 0)
            If Not bOpening Then iOpenSize = Extent
            oSlideTimer.Start()
        End If
    End Sub

    Private ReadOnly Property IsHorizontal As Boolean
        Get
            Return SlideDirection = eDirection.Left OrElse SlideDirection = eDirection.Right
        End Get
    End Property

    ''' <summary>
    ''' The panel's size along its slide direction. An undocked panel keeps the edge it slides
    ''' from in place: the bottom for Up, the right edge for Right.
    ''' </summary>
    Private Property Extent As Integer
        Get
            Return If(IsHorizontal, Width, Height)
        End Get
        Set(ByVal value As Integer)
            Select Case SlideDirection
                Case eDirection.Up
                    Dim iBottom As Integer = Bottom
                    Height = value
                    If Dock = DockStyle.None Then Top = iBottom - Height
                Case eDirection.Right
                    Dim iRight As Integer = Right
                    Width = value
                    If Dock = DockStyle.None Then Left = iRight - Width
                Case eDirection.Left
                    Width = value
                Case Else
                    Height = value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Expanding panels open just far enough for their text, up to MaxPanelSize; the others open
    ''' to the size they had when last open, or MaxPanelSize if they never were.
    ''' </summary>
    Private Function OpenSize() As Integer
        If SlideDirection = eDirection.Expanding Then
            Dim oInner As Rectangle = LabelBounds(New Size(Width, 1000))
            Using g As Graphics = CreateGraphics()
                Return Math.Min(MaxPanelSize, _HTMLLabel.LayoutText(g, oInner.Width, False) + 1000 - oInner.Height)
            End Using
        End If
        Return If(iOpenSize > 0, iOpenSize, MaxPanelSize)
    End Function

    ''' <summary>
    ''' Mono makes a new window at least one pixel in size, so a panel created shut (an Expanding
    ''' panel starts at 0) is shut again once its window exists.
    ''' </summary>
    Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
        bCreatedShut = (Extent = 0)
        MyBase.OnHandleCreated(e)
    End Sub

    Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
        MyBase.OnSizeChanged(e)
        If bCreatedShut AndAlso Extent = 1 Then
            bCreatedShut = False
            Extent = 0
        End If
    End Sub

    Private Sub oSlideTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles oSlideTimer.Tick
        Dim iStep As Integer = New Integer() {4, 10, 25}(Speed)
        If bOpening Then
            Dim iTarget As Integer = OpenSize()
            Extent = Math.Min(iTarget, Extent + iStep)
            If Extent >= iTarget Then
                oSlideTimer.Stop()
                If AutoClosePanel AndAlso AutoClosePanelTime > 0 Then
                    oCloseTimer.Interval = AutoClosePanelTime * 1000
                    oCloseTimer.Start()
                End If
            End If
        Else
            Extent = Math.Max(0, Extent - iStep)
            If Extent = 0 Then oSlideTimer.Stop()
        End If
    End Sub

    Private Sub oCloseTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles oCloseTimer.Tick
        oCloseTimer.Stop()
        If Extent > 0 Then InvokeSlide()
    End Sub

    Private Sub Panel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click, _HTMLLabel.Click
        If CloseOnClick AndAlso Extent > 0 Then InvokeSlide()
    End Sub

    ''' <summary>An open Expanding panel follows the length of a new text.</summary>
    Private Sub HTMLLabel_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _HTMLLabel.TextChanged
        If SlideDirection = eDirection.Expanding AndAlso Extent > 0 AndAlso Not oSlideTimer.Enabled Then Extent = OpenSize()
    End Sub
#End Region

#Region "Painting and layout"
    ''' <summary>
    ''' The text sits inside the borders, on the far side of the thick border and right of the
    ''' logo when one is shown.
    ''' </summary>
    Private Function LabelBounds(ByVal oSize As Size) As Rectangle
        Dim iEdge As Integer = If(DisplayBorder, BorderWidth, 0) + 5
        Dim iBig As Integer = If(DisplayBigBorder, BigBorderWidth, 0) + If(DisplayBigBorderShadow, BigBorderShadowWidth, 0)
        Dim oRect As New Rectangle(iEdge, iEdge, oSize.Width - 2 * iEdge, oSize.Height - 2 * iEdge)
        Select Case SlideDirection
            Case eDirection.Right : oRect.X += iBig : oRect.Width -= iBig
            Case eDirection.Left : oRect.Width -= iBig
            Case eDirection.Up : oRect.Y += iBig : oRect.Height -= iBig
            Case Else : oRect.Height -= iBig
        End Select
        If DisplayLogo AndAlso Logo IsNot Nothing Then
            Dim iShift As Integer = Math.Max(0, LogoPosition.X + Logo.Width + 5 - oRect.X)
            oRect.X += iShift : oRect.Width -= iShift
        End If
        oRect.Width = Math.Max(0, oRect.Width) : oRect.Height = Math.Max(0, oRect.Height)
        Return oRect
    End Function

    Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
        MyBase.OnLayout(levent)
        _HTMLLabel.Bounds = LabelBounds(ClientSize)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        If DisplayBorder AndAlso BorderWidth > 0 Then
            Using p As New Pen(BorderColor, BorderWidth)
                p.Alignment = Drawing2D.PenAlignment.Inset
                g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
            End Using
        End If
        ' The thick border runs along the inner edge, the one facing the rest of the form, with
        ' its shadow just inside it.
        Dim iBig As Integer = If(DisplayBigBorder, BigBorderWidth, 0)
        Dim iShadow As Integer = If(DisplayBigBorderShadow, BigBorderShadowWidth, 0)
        Dim oBig, oShadow As Rectangle
        Select Case SlideDirection
            Case eDirection.Right
                oBig = New Rectangle(0, 0, iBig, Height) : oShadow = New Rectangle(iBig, 0, iShadow, Height)
            Case eDirection.Left
                oBig = New Rectangle(Width - iBig, 0, iBig, Height) : oShadow = New Rectangle(Width - iBig - iShadow, 0, iShadow, Height)
            Case eDirection.Up
                oBig = New Rectangle(0, 0, Width, iBig) : oShadow = New Rectangle(0, iBig, Width, iShadow)
            Case Else
                oBig = New Rectangle(0, Height - iBig, Width, iBig) : oShadow = New Rectangle(0, Height - iBig - iShadow, Width, iShadow)
        End Select
        If iBig > 0 Then
            Using b As New SolidBrush(BigBorderColor)
                g.FillRectangle(b, oBig)
            End Using
        End If
        If iShadow > 0 Then
            Using b As New SolidBrush(BigBorderShadowColor)
                g.FillRectangle(b, oShadow)
            End Using
        End If
        If DisplayLogo AndAlso Logo IsNot Nothing Then g.DrawImage(Logo, LogoPosition.X, LogoPosition.Y, Logo.Width, Logo.Height)
    End Sub
#End Region

    ''' <summary>
    ''' Shows text with the few HTML tags help texts use: h1-h3, p, br, b/strong, i/em, u, li.
    ''' Other tags are skipped and entities decoded; the words wrap at the label's width.
    ''' </summary>
    Public Class HTMLTextLabel
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            LayoutText(e.Graphics, Width, True)
        End Sub

        ''' <summary>Lays the text out in the given width, drawing it if asked; returns its height.</summary>
        Friend Function LayoutText(ByVal g As Graphics, ByVal iWidth As Integer, ByVal bDraw As Boolean) As Integer
            Dim x, y, iLineHeight As Integer
            Dim iBold, iItalic, iUnderline As Integer
            Dim fHeadingScale As Single = 1.0F
            Dim oFormat As StringFormat = StringFormat.GenericTypographic
            Dim NewLine = Sub()
                              y += If(iLineHeight > 0, iLineHeight, Font.Height)
                              x = 0 : iLineHeight = 0
                          End Sub
            For Each m As Match In Regex.Matches(If(Text, ""), "<(/?)(\w+)[^>]*>|[^<]+")
                If m.Groups(2).Success Then
                    Dim bClose As Boolean = m.Groups(1).Value = "/"
                    Dim iDelta As Integer = If(bClose, -1, 1)
                    Select Case m.Groups(2).Value.ToLowerInvariant()
                        Case "b", "strong" : iBold += iDelta
                        Case "i", "em" : iItalic += iDelta
                        Case "u" : iUnderline += iDelta
                        Case "br" : NewLine()
                        Case "p", "div", "ul"
                            If x > 0 Then NewLine()
                            If Not bClose AndAlso y > 0 Then y += Font.Height \ 2
                        Case "li"
                            If x > 0 Then NewLine()
                            If Not bClose Then x = Font.Height \ 2 : DrawRun(g, "• ", Font, bDraw, x, y, iLineHeight, oFormat)
                        Case "h1", "h2", "h3"
                            If x > 0 Then NewLine()
                            If bClose Then
                                fHeadingScale = 1.0F : iBold -= 1 : y += Font.Height \ 3
                            Else
                                fHeadingScale = If(m.Groups(2).Value = "h1", 1.6F, If(m.Groups(2).Value = "h2", 1.35F, 1.15F)) : iBold += 1
                            End If
                    End Select
                Else
                    Dim oStyle As FontStyle = If(iBold > 0, FontStyle.Bold, FontStyle.Regular) Or If(iItalic > 0, FontStyle.Italic, FontStyle.Regular) Or If(iUnderline > 0, FontStyle.Underline, FontStyle.Regular)
                    Using oFont As New Font(Font.FontFamily, Font.Size * fHeadingScale, oStyle)
                        Dim iSpace As Integer = CInt(g.MeasureString("x x", oFont, PointF.Empty, oFormat).Width - g.MeasureString("xx", oFont, PointF.Empty, oFormat).Width)
                        Dim sText As String = Net.WebUtility.HtmlDecode(m.Value)
                        If sText.Length > 0 AndAlso Char.IsWhiteSpace(sText(0)) AndAlso x > 0 Then x += iSpace
                        For Each sWord As String In sText.Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                            Dim iWordWidth As Integer = CInt(Math.Ceiling(g.MeasureString(sWord, oFont, PointF.Empty, oFormat).Width))
                            If x > 0 AndAlso x + iWordWidth > iWidth Then NewLine()
                            DrawRun(g, sWord, oFont, bDraw, x, y, iLineHeight, oFormat)
                            x += iSpace
                        Next
                        If sText.Length > 0 AndAlso Not Char.IsWhiteSpace(sText(sText.Length - 1)) AndAlso x > 0 Then x -= iSpace
                    End Using
                End If
            Next
            Return If(x > 0, y + iLineHeight, y)
        End Function

        Private Sub DrawRun(ByVal g As Graphics, ByVal sText As String, ByVal oFont As Font, ByVal bDraw As Boolean, ByRef x As Integer, ByVal y As Integer, ByRef iLineHeight As Integer, ByVal oFormat As StringFormat)
            If bDraw Then
                Using b As New SolidBrush(ForeColor)
                    g.DrawString(sText, oFont, b, x, y, oFormat)
                End Using
            End If
            x += CInt(Math.Ceiling(g.MeasureString(sText, oFont, PointF.Empty, oFormat).Width))
            iLineHeight = Math.Max(iLineHeight, oFont.Height)
        End Sub
    End Class

End Class
