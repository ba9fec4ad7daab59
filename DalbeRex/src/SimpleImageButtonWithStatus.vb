' Implements a self-painted button control that draws a background colour, an optional image with
' an overlay, wrapped and trimmed text, a border and up to two status icons cut from image strips.
' It chooses between normal and hover looks from mouse-over, focus and the AlwaysSelected flag.
' Nearly every property setter stores its value and calls Invalidate, so all drawing happens in
' the Paint handler, which calls DrawImage and DrawText in the order set by TextImageRelation.
' DrawImage records where the image landed in _ImageRect, and the click handler later uses that
' rectangle to choose between image and non-image click events. Setting Status raises
' StatusChanged when the value changes, shows or hides a child PictureBox animation and rebuilds
' the tooltip. Each *WithID event is caught by the control itself and raised again as a
' *WithStatus event that also carries the current status.
Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports System.Drawing.Drawing2D

''' <summary>
''' Every notification event carries Name, ID, Product, ItemGuid and OrderRef, so a handler wired to
''' many of these buttons can tell from the arguments which one fired.
''' </summary>
Public Class SimpleImageButtonWithStatus
    Inherits Control

#Region "Directives for classes"
    Public Enum eHorizontalBackgroundImageAlign
        Center
        Left
        Right
    End Enum
    Public Enum eVerticalBackgroundImageAlign
        Center
        Top
        Bottom
    End Enum
    ''' <summary>
    ''' Sets the paint order in the Paint handler. With TextOnTop the image is painted first and the
    ''' text over it. With ImageOnTop the text is painted first and the image can cover it.
    ''' </summary>
    Public Enum eTextImageRelation
        ImageOnTop
        TextOnTop
    End Enum
#End Region

#Region "Class variables"
    ''' <summary>
    ''' Set only by MouseEnter and MouseLeave. When hover logic is on, Paint, DrawText and DrawImage
    ''' treat it the same as having keyboard focus.
    ''' </summary>
    Dim _MouseOver As Boolean = False 'Class variable to detect whether user is hovering over the image button
    ''' <summary>
    ''' Rewritten by DrawImage on every paint and set to an empty rectangle when no image was drawn.
    ''' MouseClick hit-tests against the last painted value, so before the first paint every click
    ''' counts as a non-image click.
    ''' </summary>
    Dim _ImageRect As New Rectangle 'Class variable to hold location (Rectangle) of background image - if present
#End Region

#Region "Methods for class init, hover on and off"
    ''' <summary>
    ''' Child picture box that shows AnimatedGif over the painted button. It starts hidden, and only
    ''' SetAnimationEnabled makes it visible.
    ''' </summary>
    Private pbAnimation As New PictureBox
    ''' <summary>
    ''' The one ToolTip instance for this control. UpdateTooltip rewrites its title and text rather
    ''' than creating a new one.
    ''' </summary>
    Private oTooltip As New ToolTip
    ''' <summary>
    ''' Field initialisers run before this body, so values set here replace the declared defaults:
    ''' for example Style ends as MailingListImageButtons and both text paddings end as 0. UserPaint
    ''' together with AllPaintingInWmPaint routes all drawing through the Paint handler.
    ''' ResizeRedraw repaints on every resize because the text and image positions are computed from
    ''' Width and Height.
    ''' </summary>
    Public Sub New()
        'Set the standard BC control styles and a few others
        SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        DoubleBuffered = True

        'We'll set some default properties below
        Width = 100
        Height = 80
        ForeColor = Globals.DefaultColor
        ' Goes through the shadowing Text property below, so _Text, which DrawText reads, and the
        ' base Text are both set.
        Text = "ImageButton"
        TextAlign = ContentAlignment.BottomCenter
        TextPaddingVertical = 0
        TextPaddingHorizontal = 0
        TextImageRelation = eTextImageRelation.TextOnTop
        BackgroundImgAlign = ContentAlignment.TopCenter
        Style = Globals.eStyleType.MailingListImageButtons

        pbAnimation.Visible = False
        ' Setting Parent adds the picture box to this control's Controls collection, so it is
        ' positioned in this control's client coordinates.
        pbAnimation.Parent = Me
        ' Sets the tooltip body directly instead of calling UpdateTooltip. With the initial
        ' Undefined status it reads "Status: Undefined" even though ToolTipEnabled starts False.
        ' The first call to UpdateTooltip, made by the Status, Tooltip, ToolTipEnabled or
        ' TooltipTitleColor setters, replaces this text.
        oTooltip.SetToolTip(Me, "Status: " & Status_Friendly)
    End Sub
#End Region

#Region "Properties"

    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property Style As Globals.eStyleType = Globals.eStyleType.Default

    ''' <summary>
    ''' The four image properties only store the reference and invalidate. DrawImage picks between
    ''' the normal and hover variants at paint time.
    ''' </summary>
    Private _BackgroundImg As Image = Nothing
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property BackgroundImg As Image
        Set(value As Image)
            _BackgroundImg = value
            Invalidate()
        End Set
        Get
            Return _BackgroundImg
        End Get
    End Property
    Private _HoverBackgroundImg As Image = Nothing
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property HoverBackgroundImg As Image
        Set(value As Image)
            _HoverBackgroundImg = value
            Invalidate()
        End Set
        Get
            Return _HoverBackgroundImg
        End Get
    End Property
    ''' <summary>
    ''' The overlay is drawn only when a background image was drawn and DisplayOverlayImage is True.
    ''' It is placed at the background image's top-left corner plus OverLayOffset.
    ''' </summary>
    Private _OverlayImage As Image = Nothing
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property OverlayImage As Image
        Set(value As Image)
            _OverlayImage = value
            Invalidate()
        End Set
        Get
            Return _OverlayImage
        End Get
    End Property
    Private _HoverOverlayImage As Image = Nothing
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property HoverOverlayImage As Image
        Set(value As Image)
            _HoverOverlayImage = value
            Invalidate()
        End Set
        Get
            Return _HoverOverlayImage
        End Get
    End Property

    ''' <summary>
    ''' Shadows Control.BackColor. The value is kept in _BackColor for Paint and also written to the
    ''' base, so code holding a plain Control reference sees the same colour. Color.Transparent is
    ''' accepted by the base because the constructor enabled SupportsTransparentBackColor, and Paint
    ''' then skips the fill entirely.
    ''' </summary>
    Private _BackColor As Color = Color.White
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overloads Property BackColor As Color
        Set(value As Color)
            _BackColor = value
            MyBase.BackColor = value
            Invalidate()
        End Set
        Get
            Return _BackColor
        End Get
    End Property

    Private _HoverBackColor As Color = Globals.DefaultColor
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property HoverBackColor As Color
        Set(value As Color)
            _HoverBackColor = value
            Invalidate()
        End Set
        Get
            Return _HoverBackColor
        End Get
    End Property
    ''' <summary>
    ''' The two disabled colours are used whenever Enabled is False, taking priority over
    ''' AlwaysSelected and hover in Paint.
    ''' </summary>
    Private _BackColorDisabled As Color = Color.Gainsboro
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property BackColorDisabled As Color
        Set(value As Color)
            _BackColorDisabled = value
            Invalidate()
        End Set
        Get
            Return _BackColorDisabled
        End Get
    End Property
    Private _BorderColorDisabled As Color = Color.Gainsboro
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property BorderColorDisabled As Color
        Set(value As Color)
            _BorderColorDisabled = value
            Invalidate()
        End Set
        Get
            Return _BorderColorDisabled
        End Get
    End Property
    Private _DisplayOverlayImage As Boolean = True
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property DisplayOverlayImage As Boolean
        Set(value As Boolean)
            _DisplayOverlayImage = value
            Invalidate()
        End Set
        Get
            Return _DisplayOverlayImage
        End Get
    End Property

    ''' <summary>
    ''' Shadows Control.Text. The value is stored in _Text for drawing and copied to the base so
    ''' both agree.
    ''' </summary>
    Private _Text As String = ""
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overloads Property Text As String
        Set(value As String)
            _Text = value
            MyBase.Text = value
            Invalidate()
        End Set
        Get
            Return _Text
        End Get
    End Property

    ''' <summary>
    ''' For centred text this padding is taken off both sides of the text rectangle. For left or
    ''' right text it is taken off one side only (see DrawText).
    ''' </summary>
    Private _TextPaddingHorizontal As Integer = Globals.DefaultTextPadding
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property TextPaddingHorizontal As Integer
        Set(value As Integer)
            _TextPaddingHorizontal = value
            Invalidate()
        End Set
        Get
            Return _TextPaddingHorizontal
        End Get
    End Property
    ''' <summary>
    ''' Only the top and bottom text alignments use this padding. The middle alignments span the
    ''' full height.
    ''' </summary>
    Private _TextPaddingVertical As Integer = Globals.DefaultTextPadding
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property TextPaddingVertical As Integer
        Set(value As Integer)
            _TextPaddingVertical = value
            Invalidate()
        End Set
        Get
            Return _TextPaddingVertical
        End Get
    End Property

    Private _HoverForeColor As Color = Color.White
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property HoverForeColor As Color
        Set(value As Color)
            _HoverForeColor = value
            Invalidate()
        End Set
        Get
            Return _HoverForeColor
        End Get
    End Property

    Private _DisplayBorder As Boolean = False
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property DisplayBorder As Boolean
        Set(value As Boolean)
            _DisplayBorder = value
            Invalidate()
        End Set
        Get
            Return _DisplayBorder
        End Get
    End Property
    ''' <summary>
    ''' A width of 0 or less suppresses the border even when DisplayBorder is True.
    ''' </summary>
    Private _BorderWidth As Integer = 1
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property BorderWidth As Integer
        Set(value As Integer)
            _BorderWidth = value
            Invalidate()
        End Set
        Get
            Return _BorderWidth
        End Get
    End Property
    Private _BorderColor As Color = Globals.DefaultColor
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property BorderColor As Color
        Set(value As Color)
            _BorderColor = value
            Invalidate()
        End Set
        Get
            Return _BorderColor
        End Get
    End Property
    Private _HoverBorderColor As Color = Globals.DefaultColor
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property HoverBorderColor As Color
        Set(value As Color)
            _HoverBorderColor = value
            Invalidate()
        End Set
        Get
            Return _HoverBorderColor
        End Get
    End Property

    Private _OverlayOffset As Point = New Point(0, 0)
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property OverLayOffset As Point
        Set(value As Point)
            _OverlayOffset = value
            Invalidate()
        End Set
        Get
            Return _OverlayOffset
        End Get
    End Property

    ''' <summary>
    ''' Used by DrawImage. The padding properties apply only along an axis where the image sits
    ''' against an edge, and centred axes ignore them.
    ''' </summary>
    Private _BackgroundImgAlign As ContentAlignment = ContentAlignment.MiddleCenter
    Public Property BackgroundImgAlign As ContentAlignment
        Set(value As ContentAlignment)
            _BackgroundImgAlign = value
            Invalidate()
        End Set
        Get
            Return _BackgroundImgAlign
        End Get
    End Property

    Private _BackgroundImgHorizontalPadding As Integer = 0
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property BackgroundImgHorizontalPadding As Integer
        Set(value As Integer)
            _BackgroundImgHorizontalPadding = value
            Invalidate()
        End Set
        Get
            Return _BackgroundImgHorizontalPadding
        End Get
    End Property
    Private _BackgroundImgVerticalPadding As Integer = 0
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property BackgroundImgVerticalPadding As Integer
        Set(value As Integer)
            _BackgroundImgVerticalPadding = value
            Invalidate()
        End Set
        Get
            Return _BackgroundImgVerticalPadding
        End Get
    End Property
    ''' <summary>
    ''' DrawText removes characters from the end until the wrapped text needs no more than this many
    ''' lines, then appends an ellipsis.
    ''' </summary>
    Private _MaxTextLines As Integer = 3
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property MaxTextLines As Integer
        Set(value As Integer)
            _MaxTextLines = value
            Invalidate()
        End Set
        Get
            Return _MaxTextLines
        End Get
    End Property
    ''' <summary>
    ''' When the control gains focus, the panel's HTMLLabel receives HelpText. Pressing F1 calls
    ''' InvokeSlide on it.
    ''' </summary>
    Private _SlidePanel As SlidePanel = Nothing
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property SlidePanel As SlidePanel
        Set(value As SlidePanel)
            _SlidePanel = value
            Invalidate()
        End Set
        Get
            Return _SlidePanel
        End Get
    End Property

    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property HelpText As String = ""
    ''' <summary>
    ''' ID, Product, ItemGuid and OrderRef play no part in drawing. They are only passed through the
    ''' events so handlers can identify the item.
    ''' </summary>
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property ID As String = ""

    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property Product As String = ""

    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property ItemGuid As Guid = Nothing
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property OrderRef As Long = 0

    Private _TextImageRelation As eTextImageRelation = eTextImageRelation.TextOnTop
    Public Property TextImageRelation As eTextImageRelation
        Set(value As eTextImageRelation)
            _TextImageRelation = value
            Invalidate()
        End Set
        Get
            Return _TextImageRelation
        End Get
    End Property
    Private _TextAlign As ContentAlignment = ContentAlignment.BottomCenter
    Public Property TextAlign As ContentAlignment
        Set(value As ContentAlignment)
            _TextAlign = value
            Invalidate()
        End Set
        Get
            Return _TextAlign
        End Get
    End Property
    Private _EnableHoverLogic As Boolean = True
    ''' <summary>
    ''' When False, mouse-over is ignored and only keyboard focus switches to the hover colours and
    ''' images.
    ''' </summary>
    Public Property EnableHoverLogic As Boolean
        Set(value As Boolean)
            _EnableHoverLogic = value
            Invalidate()
        End Set
        Get
            Return _EnableHoverLogic
        End Get
    End Property
    Private _AlwaysSelected As Boolean = False 'Doesn't really make sense. But I need it for the mailing list controls.... *sigh*
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property AlwaysSelected As Boolean
        Set(value As Boolean)
            _AlwaysSelected = value
            Refresh()
        End Set
        Get
            Return _AlwaysSelected
        End Get
    End Property

    'Status image set
    Private _StatusImages As Bitmap = Nothing
    ''' <summary>
    ''' Strip of status icons. Paint passes it, StatusImageSize and the status value to
    ''' Globals.GetOffsetImage and draws the bitmap it returns. The second status icon is cut from
    ''' the same strip.
    ''' </summary>
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property StatusImages As Bitmap
        Set(value As Bitmap)
            _StatusImages = value
            Invalidate()
        End Set
        Get
            Return _StatusImages
        End Get
    End Property
    Private _StatusImagesDisabled As Bitmap = Nothing
    ''' <summary>
    ''' Used instead of StatusImages when Enabled is False. If it is Nothing, no status icons are
    ''' drawn while disabled.
    ''' </summary>
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property StatusImagesDisabled As Bitmap
        Set(value As Bitmap)
            _StatusImagesDisabled = value
            Invalidate()
        End Set
        Get
            Return _StatusImagesDisabled
        End Get
    End Property
    Private _DisplayStatusImage As Boolean = False
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property DisplayStatusImage As Boolean
        Set(value As Boolean)
            _DisplayStatusImage = value
            Invalidate()
        End Set
        Get
            Return _DisplayStatusImage
        End Get
    End Property
    Private _StatusImageLocation As Point = New Point(40, 40)
    ''' <summary>
    ''' Client coordinates of the icon's top-left corner. Icons are drawn after the border, so they
    ''' sit above it.
    ''' </summary>
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property StatusImageLocation As Point
        Set(value As Point)
            _StatusImageLocation = value
            Invalidate()
        End Set
        Get
            Return _StatusImageLocation
        End Get
    End Property
    Private _StatusImageSize As Size = New Size(26, 26)
    ''' <summary>
    ''' A zero width or height suppresses the icon, because Paint checks both dimensions before
    ''' cutting it from the strip.
    ''' </summary>
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property StatusImageSize As Size
        Set(value As Size)
            _StatusImageSize = value
            Invalidate()
        End Set
        Get
            Return _StatusImageSize
        End Get
    End Property

    'Status stuff
    Public Event StatusChanged(ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long, ByVal Status As StatusEnum)
    ''' <summary>
    ''' Members take implicit values from 0 (None) upward in declaration order. Paint hands these
    ''' values to Globals.GetOffsetImage with the image strip, so inserting or reordering members
    ''' changes the value passed for a given status.
    ''' </summary>
    Enum StatusEnum
        None
        Undefined
        Waiting
        Cancelled
        CreateMailing
        CreateProof
        Eldatia
        MailingOptions
        Profiler
        Proofed
        PlaceOrder
        Complete
        Deleted    'When something has been submitted to bi and approved, the DB record will be marked as completed but not yet moved.
        Approved    'Approval is nother bi step when waiting approval
        Submitted   'Approval is nother bi step when waiting approval

        Refresh 'Firstly for the history filter (to wait to restart on refresh) and also offered as a RestartLevel on the historyView control.
        PrintAndPost    'Task that has not yet been completed.
        EditAddresses

        [Error]
    End Enum
    ''' <summary>
    ''' Starts as Undefined. The setter raises StatusChanged only on a change, so assigning
    ''' Undefined first raises no event.
    ''' </summary>
    Private _Status As StatusEnum = StatusEnum.Undefined
    'Be clever, turn the Enumim into a string.
    Public ReadOnly Property Status_Friendly() As String
        Get
            ' Statuses without a case, namely None, Undefined and Refresh, fall to Else and read
            ' "Undefined". Proofed is shown as "Awaiting approval".
            Select Case Status
                Case StatusEnum.Approved
                    Return "Approved"
                Case StatusEnum.Cancelled
                    Return "Cancelled"
                Case StatusEnum.Complete
                    Return "Complete"
                Case StatusEnum.CreateMailing
                    Return "Create mailing"
                Case StatusEnum.CreateProof
                    Return "Create proof"
                Case StatusEnum.Deleted
                    Return "Deleted"
                Case StatusEnum.Eldatia
                    Return "Eldatia"
                Case StatusEnum.Error
                    Return "Error"
                Case StatusEnum.MailingOptions
                    Return "Mailing options"
                Case StatusEnum.PlaceOrder
                    Return "Place order"
                Case StatusEnum.Profiler
                    Return "Profiler"
                Case StatusEnum.Proofed
                    Return "Awaiting approval"
                Case StatusEnum.Submitted
                    Return "Submitted"
                Case StatusEnum.Waiting
                    Return "Waiting"
                Case StatusEnum.EditAddresses
                    Return "Edit addresses"
                Case StatusEnum.PrintAndPost
                    Return "Print and Post"
                Case Else
                    Return "Undefined"
            End Select
        End Get
    End Property

    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property Status As StatusEnum
        Set(value As StatusEnum)
            ' The event is raised before _Status is assigned, so a handler that reads Status still
            ' sees the old value, while the event argument carries the new one.
            If Not value = _Status Then
                RaiseEvent StatusChanged(Name, ID, Product, ItemGuid, OrderRef, value)
            End If
            _Status = value
            ' These two steps run on every assignment, even an unchanged one, so assigning the
            ' same status again still re-evaluates the animation and rewrites the tooltip.
            SetAnimationEnabled()
            UpdateTooltip()
        End Set
        Get
            Return _Status
        End Get
    End Property

    Private _Tooltip As String = ""
    ''' <summary>
    ''' The body text of the tooltip. It is shown only while ToolTipEnabled is True, under a title
    ''' built from Status_Friendly.
    ''' </summary>
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property Tooltip As String
        Set(value As String)
            _Tooltip = value
            UpdateTooltip()
        End Set
        Get
            Return _Tooltip
        End Get
    End Property

    Private _ToolTipEnabled As Boolean = False
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property ToolTipEnabled As Boolean
        Set(value As Boolean)
            _ToolTipEnabled = value
            UpdateTooltip()
        End Set
        Get
            Return _ToolTipEnabled
        End Get
    End Property

    Private _TooltipTitleColor As Color = Globals.DefaultColor
    ''' <summary>
    ''' Setting this reapplies the tooltip through UpdateTooltip.
    ''' </summary>
    Public Property TooltipTitleColor As Color
        Set(value As Color)
            _TooltipTitleColor = value
            UpdateTooltip()
        End Set
        Get
            Return _TooltipTitleColor
        End Get
    End Property

    ''' <summary>
    ''' The status at which the animation replaces the status icon. Paint skips the first and second
    ''' icons whenever their status equals this value, even if no AnimatedGif is set. The default,
    ''' None, never shows the animation.
    ''' </summary>
    Public Property DisplayAnimationOnStatus As StatusEnum
        Set(value As StatusEnum)
            _DisplayAnimationOnStatus = value
            SetAnimationEnabled()
        End Set
        Get
            Return _DisplayAnimationOnStatus
        End Get
    End Property
    'Toggle animation containing the load image.
    Public Property AnimatedGif As Image
        Set(value As Image)
            ' AutoSize makes the picture box take the image's own size. The transparent back
            ' colour lets the painted button show around the image.
            _AnimatedGif = value
            pbAnimation.SizeMode = PictureBoxSizeMode.AutoSize
            pbAnimation.BackColor = Color.Transparent
            pbAnimation.Image = _AnimatedGif
            SetAnimationEnabled()
        End Set
        Get
            Return _AnimatedGif
        End Get
    End Property
    Public Property AnimatedGifLocation As Point
        Set(value As Point)
            _AnimatedGifLocation = value
            ' The location is applied to the picture box at once, so it is in this control's
            ' client coordinates.
            pbAnimation.Location = value
            SetAnimationEnabled()
        End Set
        Get
            Return _AnimatedGifLocation
        End Get
    End Property

    Private Sub SetAnimationEnabled()

        ' For example, with a GIF set and DisplayAnimationOnStatus = Waiting, a Status of Waiting
        ' shows the box and a Status of Complete hides it. None never animates, because the third
        ' test rejects it even when both values are None.
        If Not _AnimatedGif Is Nothing AndAlso _Status = _DisplayAnimationOnStatus AndAlso _Status <> StatusEnum.None Then
            pbAnimation.Visible = True
        Else
            pbAnimation.Visible = False
        End If

        ' Repaints so the status icons are redrawn for the current status and trigger.
        Invalidate()
    End Sub
    Private _AnimatedGif As Image = Nothing
    Private _AnimatedGifLocation As Point = Point.Empty

    Private _DisplayAnimationOnStatus As StatusEnum = StatusEnum.None

    ''' <summary>
    ''' When disabled, the tooltip's title and text are both cleared. When enabled, the title shows
    ''' the friendly status and the body shows Tooltip, so each status change must come through here
    ''' to keep the title current.
    ''' </summary>
    Private Sub UpdateTooltip()
        'As a status change will alter the tooltip or delete it...
        Dim oColor As String = ""
        If Not _ToolTipEnabled Then
            oTooltip.ToolTipTitle = ""
            oTooltip.SetToolTip(Me, "")
        Else
            oTooltip.ToolTipTitle = "Status: " & Status_Friendly
            oTooltip.SetToolTip(Me, _Tooltip)
        End If
    End Sub
    'Second status image set - drawn on top of the first one
    Private _DisplaySecondStatusImage As Boolean = False
    ''' <summary>
    ''' The second icon is drawn after the first, so where they overlap it lies on top. It is cut
    ''' from StatusImages or StatusImagesDisabled using its own size, location and status.
    ''' </summary>
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property DisplaySecondStatusImage As Boolean
        Set(value As Boolean)
            _DisplaySecondStatusImage = value
            Invalidate()
        End Set
        Get
            Return _DisplaySecondStatusImage
        End Get
    End Property
    Private _SecondStatusImageLocation As Point = New Point(40, 40)
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property SecondStatusImageLocation As Point
        Set(value As Point)
            _SecondStatusImageLocation = value
            Invalidate()
        End Set
        Get
            Return _SecondStatusImageLocation
        End Get
    End Property
    Private _SecondStatusImageSize As Size = New Size(26, 26)
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property SecondStatusImageSize As Size
        Set(value As Size)
            _SecondStatusImageSize = value
            Invalidate()
        End Set
        Get
            Return _SecondStatusImageSize
        End Get
    End Property
    Private _SecondStatusImageStatus As StatusEnum = StatusEnum.Undefined
    ''' <summary>
    ''' Independent of Status. Changing it only repaints and raises no StatusChanged event.
    ''' </summary>
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property SecondStatusImageStatus As StatusEnum
        Set(value As StatusEnum)
            _SecondStatusImageStatus = value
            Invalidate()
        End Set
        Get
            Return _SecondStatusImageStatus
        End Get
    End Property

#End Region

#Region "Methods for drawing control"
    'Draw the whole thing here
    Private Sub ImageButton_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        'Paint background color
        Dim _BackColor As Color
        ' The local _BackColor and _BorderColor shadow the fields of the same names, so inside
        ' this method the fields are reached only through Me.
        Dim _BorderColor As Color
        ' Colour priority is disabled, then AlwaysSelected, then hover. With hover logic on,
        ' mouse-over or focus selects the hover pair. With it off, only focus does.
        If Me.Enabled Then
            If _AlwaysSelected Then
                _BackColor = Me._HoverBackColor
                _BorderColor = Me._HoverBorderColor
            Else

                If _EnableHoverLogic Then
                    If _MouseOver = True OrElse Focused Then
                        _BackColor = Me._HoverBackColor
                        _BorderColor = Me._HoverBorderColor
                    Else
                        _BackColor = Me._BackColor
                        _BorderColor = Me._BorderColor
                    End If
                Else
                    If Focused Then
                        _BackColor = Me._HoverBackColor
                        _BorderColor = Me._HoverBorderColor
                    Else
                        _BackColor = Me._BackColor
                        _BorderColor = Me._BorderColor
                    End If
                End If
            End If
        Else
            _BackColor = Me._BackColorDisabled
            _BorderColor = Me._BorderColorDisabled
        End If

        ' A transparent colour skips the fill, leaving whatever the base painted for a transparent
        ' background.
        If Not _BackColor = Color.Transparent Then
            Using sb As New SolidBrush(_BackColor)
                e.Graphics.FillRectangle(sb, New Rectangle(0, 0, Me.Width, Me.Height))
            End Using
        End If

        ' Whatever is drawn second lies on top where the text and image overlap.
        If _TextImageRelation = eTextImageRelation.TextOnTop Then
            DrawImage(e.Graphics)
            DrawText(e.Graphics)
        Else
            DrawText(e.Graphics)
            DrawImage(e.Graphics)
        End If

        'Paint the border
        If _DisplayBorder AndAlso _BorderWidth > 0 Then
            Using p As New Pen(_BorderColor, BorderWidth)
                ' The rectangle is inset by one pixel and shrunk by two. For an 80-pixel-high
                ' control its edges sit at y = 1 and y = 79.
                e.Graphics.DrawRectangle(p, New Rectangle(1, 1, ClientRectangle.Width - 2, ClientRectangle.Height - 2))
            End Using
        End If

        'Draw status image
        Dim oStatusImage As Bitmap = Nothing
        If Me.Enabled Then
            ' Every test must pass: the flag is set, the strip exists, the size is positive, the
            ' status is not negative, and the status differs from the animation trigger. For
            ' example, Status Waiting with DisplayAnimationOnStatus Waiting draws no icon here.
            If Me._DisplayStatusImage AndAlso _StatusImages IsNot Nothing AndAlso Me._StatusImageSize.Width > 0 AndAlso Me._StatusImageSize.Height > 0 AndAlso _Status >= 0 AndAlso _Status <> _DisplayAnimationOnStatus Then
                oStatusImage = Globals.GetOffsetImage(Me._StatusImages, Me._StatusImageSize, _Status, Globals.eImageAlign.Horizontal)
            End If
        Else
            If Me._DisplayStatusImage AndAlso _StatusImagesDisabled IsNot Nothing AndAlso Me._StatusImageSize.Width > 0 AndAlso Me._StatusImageSize.Height > 0 AndAlso _Status >= 0 AndAlso _Status <> _DisplayAnimationOnStatus Then
                oStatusImage = Globals.GetOffsetImage(Me._StatusImagesDisabled, Me._StatusImageSize, _Status, Globals.eImageAlign.Horizontal)
            End If
        End If
        If Not oStatusImage Is Nothing Then
            e.Graphics.DrawImage(oStatusImage, _StatusImageLocation)
        End If

        'Draw second status image
        Dim oSecondStatusImage As Bitmap = Nothing
        If Me.Enabled Then
            ' Same tests as for the first icon, but using SecondStatusImageSize and
            ' SecondStatusImageStatus against the same strips.
            If Me._DisplaySecondStatusImage AndAlso Me._StatusImages IsNot Nothing AndAlso Me._SecondStatusImageSize.Width > 0 AndAlso Me._SecondStatusImageSize.Height > 0 AndAlso _SecondStatusImageStatus >= 0 AndAlso _SecondStatusImageStatus <> _DisplayAnimationOnStatus Then
                oSecondStatusImage = Globals.GetOffsetImage(Me._StatusImages, Me._SecondStatusImageSize, _SecondStatusImageStatus, DalbeRex.Globals.eImageAlign.Horizontal)
            End If
        Else
            If Me._DisplaySecondStatusImage AndAlso Me._StatusImagesDisabled IsNot Nothing AndAlso Me._SecondStatusImageSize.Width > 0 AndAlso Me._SecondStatusImageSize.Height > 0 AndAlso _SecondStatusImageStatus >= 0 AndAlso _SecondStatusImageStatus <> _DisplayAnimationOnStatus Then
                oSecondStatusImage = Globals.GetOffsetImage(Me._StatusImagesDisabled, Me._SecondStatusImageSize, _SecondStatusImageStatus, DalbeRex.Globals.eImageAlign.Horizontal)
            End If
        End If
        If Not oSecondStatusImage Is Nothing Then
            e.Graphics.DrawImage(oSecondStatusImage, _SecondStatusImageLocation)
        End If
    End Sub

    ''' <summary>
    ''' The image-click event is declared with EventArgs, but ImageButton_MouseClick passes its
    ''' MouseEventArgs, so handlers can cast back to read the position.
    ''' </summary>
    Public Event MouseClickImageWithID(ByVal e As EventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long)
    Public Event MouseClickImageWithStatus(ByVal e As EventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long, ByVal Status As StatusEnum)
    ''' <summary>
    ''' These handlers catch the control's own *WithID events and raise the matching *WithStatus
    ''' event with the current _Status appended, so each *WithID raise is followed by its
    ''' *WithStatus twin.
    ''' </summary>
    Private Sub ImageButtonWithStatus_MouseClickImageWithID(e As EventArgs, Name As String, ID As String, Product As String, ItemGuid As Guid, OrderRef As Long) Handles Me.MouseClickImageWithID
        RaiseEvent MouseClickImageWithStatus(e, Name, ID, Product, ItemGuid, OrderRef, _Status)
    End Sub
    Public Event MouseClickNonImageWithID(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long)
    Public Event MouseClickNonImageWithStatus(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long, ByVal Status As StatusEnum)
    Private Sub ImageButtonWithStatus_MouseClickNonImageWithID(e As MouseEventArgs, Name As String, ID As String, Product As String, ItemGuid As Guid, OrderRef As Long) Handles Me.MouseClickNonImageWithID
        RaiseEvent MouseClickNonImageWithStatus(e, Name, ID, Product, ItemGuid, OrderRef, _Status)
    End Sub
    Public Event MouseClickWithID(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long)
    Public Event MouseClickWithStatus(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long, ByVal Status As StatusEnum)
    Private Sub ImageButtonWithStatus_MouseClickWithID(e As MouseEventArgs, Name As String, ID As String, Product As String, ItemGuid As Guid, OrderRef As Long) Handles Me.MouseClickWithID
        RaiseEvent MouseClickWithStatus(e, Name, ID, Product, ItemGuid, OrderRef, _Status)
    End Sub
    Public Event KeyDownWithID(ByVal e As KeyEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long)
    Public Event KeyDownWithStatus(ByVal e As KeyEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long, ByVal Status As StatusEnum)
    Private Sub ImageButtonWithStatus_KeyDownWithID(e As KeyEventArgs, Name As String, ID As String, Product As String, ItemGuid As Guid, OrderRef As Long) Handles Me.KeyDownWithID
        RaiseEvent KeyDownWithStatus(e, Name, ID, Product, ItemGuid, OrderRef, _Status)
    End Sub

    ''' <summary>
    ''' Returns at once for empty or whitespace-only text. It builds a layout rectangle and
    ''' StringFormat from TextAlign, picks the text colour, trims the string to MaxTextLines and
    ''' draws it.
    ''' </summary>
    Private Sub DrawText(ByRef e As System.Drawing.Graphics)
        'Draw the text
        If Not _Text.Trim = "" Then
            Dim sString As String = _Text
            Dim oAlign As StringFormat = New StringFormat
            Dim oTextRect As Rectangle
            Select Case TextAlign
                Case ContentAlignment.BottomCenter
                    oAlign.Alignment = StringAlignment.Center
                    oAlign.LineAlignment = StringAlignment.Far
                    ' For example, Width 100, Height 80, horizontal padding 5 and vertical padding
                    ' 4 give (5, 0, 90, 76): inset on both sides, with the bottom raised by 4.
                    oTextRect = New Rectangle(_TextPaddingHorizontal, 0, Me.Width - _TextPaddingHorizontal - _TextPaddingHorizontal, Me.Height - _TextPaddingVertical)
                Case ContentAlignment.BottomLeft
                    oAlign.Alignment = StringAlignment.Near
                    oAlign.LineAlignment = StringAlignment.Far
                    ' Left and right cases inset one side only. With the same numbers BottomLeft
                    ' gives (5, 0, 95, 76), and BottomRight gives (0, 0, 95, 76) below.
                    oTextRect = New Rectangle(_TextPaddingHorizontal, 0, Me.Width - _TextPaddingHorizontal, Me.Height - _TextPaddingVertical)
                Case ContentAlignment.BottomRight
                    oAlign.Alignment = StringAlignment.Far
                    oAlign.LineAlignment = StringAlignment.Far
                    oTextRect = New Rectangle(0, 0, Me.Width - _TextPaddingHorizontal, Me.Height - _TextPaddingVertical)
                Case ContentAlignment.MiddleCenter
                    oAlign.Alignment = StringAlignment.Center
                    oAlign.LineAlignment = StringAlignment.Center
                    oTextRect = New Rectangle(_TextPaddingHorizontal, 0, Me.Width - _TextPaddingHorizontal - _TextPaddingHorizontal, Me.Height)
                Case ContentAlignment.MiddleLeft
                    oAlign.Alignment = StringAlignment.Near
                    oAlign.LineAlignment = StringAlignment.Center
                    oTextRect = New Rectangle(_TextPaddingHorizontal, 0, Me.Width - _TextPaddingHorizontal, Me.Height)
                Case ContentAlignment.MiddleRight
                    oAlign.Alignment = StringAlignment.Far
                    oAlign.LineAlignment = StringAlignment.Center
                    oTextRect = New Rectangle(0, 0, Me.Width - _TextPaddingHorizontal, Me.Height)
                Case ContentAlignment.TopCenter
                    oAlign.Alignment = StringAlignment.Center
                    oAlign.LineAlignment = StringAlignment.Near
                    oTextRect = New Rectangle(_TextPaddingHorizontal, _TextPaddingVertical, Me.Width - _TextPaddingHorizontal - _TextPaddingHorizontal, Me.Height - _TextPaddingVertical)
                Case ContentAlignment.TopLeft
                    oAlign.Alignment = StringAlignment.Near
                    oAlign.LineAlignment = StringAlignment.Near
                    oTextRect = New Rectangle(_TextPaddingHorizontal, _TextPaddingVertical, Me.Width - _TextPaddingHorizontal, Me.Height - _TextPaddingVertical)
                Case ContentAlignment.TopRight
                    oAlign.Alignment = StringAlignment.Far
                    oAlign.LineAlignment = StringAlignment.Near
                    oTextRect = New Rectangle(0, _TextPaddingVertical, Me.Width - _TextPaddingHorizontal, Me.Height - _TextPaddingVertical)
            End Select

            ' Text colour follows the same hover and focus rules as the background but ignores
            ' Enabled, so disabled text still uses ForeColor or HoverForeColor.
            Dim oTextColor As Color
            'Selected = always selected, or hover
            If _AlwaysSelected Then
                oTextColor = Me.HoverForeColor
            Else
                'Hover on
                If _EnableHoverLogic Then
                    If _MouseOver = True OrElse Focused Then
                        oTextColor = Me.HoverForeColor
                    Else
                        oTextColor = Me.ForeColor
                    End If
                Else
                    If Focused Then
                        oTextColor = Me.HoverForeColor
                    Else
                        oTextColor = Me.ForeColor
                    End If
                End If
            End If

            'Trim long strings
            Dim Chars As Integer
            Dim Lines As Integer
            Dim oTrimmed As Boolean = False
            ' Measures against the text rectangle's width and a fixed height of 100, not the
            ' rectangle's own height. The Lines output is what the loop compares with
            ' MaxTextLines.
            e.MeasureString(sString, Me.Font, New SizeF(oTextRect.Width, 100), oAlign, Chars, Lines)
            ' Drops one character at a time and remeasures. For example, text that wraps to 4
            ' lines with MaxTextLines = 3 is shortened until it wraps to 3 lines, and the loop
            ' then stops.
            While Lines > _MaxTextLines
                sString = sString.Substring(0, sString.Length - 1)
                e.MeasureString(sString, Me.Font, New SizeF(oTextRect.Width, 100), oAlign, Chars, Lines)
                oTrimmed = True
            End While
            ' After trimming, three more characters are removed and replaced by "...", keeping the
            ' length the loop settled on.
            If oTrimmed Then sString = sString.Substring(0, sString.Length - 3) & "..."

            Using sb As New SolidBrush(oTextColor)
                e.DrawString(sString, Me.Font, sb, oTextRect, oAlign)
            End Using
            ' The StringFormat is disposed by hand because it was not created in a Using block.
            oAlign.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Chooses the background and overlay images from the hover and focus state, positions the
    ''' background by BackgroundImgAlign and the padding values, draws it and records its bounds in
    ''' _ImageRect for click hit-testing.
    ''' </summary>
    Private Sub DrawImage(ByRef e As Graphics)
        'Set the image overlay and background image
        Dim oBackgroundImage As Image = Nothing
        Dim oOverlayImage As Image = Nothing
        If _AlwaysSelected Then
            If Not _HoverBackgroundImg Is Nothing Then
                oBackgroundImage = _HoverBackgroundImg
            End If
            If Not _HoverOverlayImage Is Nothing Then
                oOverlayImage = _HoverOverlayImage
            End If
        Else
            If _EnableHoverLogic Then
                ' With hover logic on there is no fallback. If the mouse is over the control or it
                ' has focus and HoverBackgroundImg is Nothing, no background image is drawn and
                ' _ImageRect becomes empty.
                If _BackgroundImg IsNot Nothing AndAlso _MouseOver = False AndAlso Focused = False Then
                    oBackgroundImage = _BackgroundImg
                ElseIf _HoverBackgroundImg IsNot Nothing AndAlso (_MouseOver = True OrElse Focused = True) Then
                    oBackgroundImage = _HoverBackgroundImg
                End If
                If _OverlayImage IsNot Nothing AndAlso _MouseOver = False AndAlso Focused = False Then
                    oOverlayImage = _OverlayImage
                ElseIf _HoverOverlayImage IsNot Nothing AndAlso (_MouseOver = True OrElse Focused = True) Then
                    oOverlayImage = _HoverOverlayImage
                End If
            Else
                ' With hover logic off, the hover background is used only when the control has
                ' focus and a hover background exists. Otherwise the normal one is used.
                If Me.Focused AndAlso Not _HoverBackgroundImg Is Nothing Then
                    oBackgroundImage = _HoverBackgroundImg
                Else
                    oBackgroundImage = _BackgroundImg
                End If
                If Me.Focused AndAlso Not _HoverBackgroundImg Is Nothing Then
                    oOverlayImage = _HoverOverlayImage
                Else
                    oOverlayImage = _OverlayImage
                End If
            End If
        End If

        'Paint the image if present
        If Not oBackgroundImage Is Nothing Then
            Dim oX As Integer = 0
            Dim oY As Integer = 0
            ' Each axis is either padded from an edge or centred. For example, Width 100, Height
            ' 80, a 48×48 image, BottomRight and both paddings 4 give x = 100 − 48 − 4 = 48 and y
            ' = 80 − 48 − 4 = 28.
            Select Case _BackgroundImgAlign
                Case ContentAlignment.BottomCenter
                    oX = CInt((Width - oBackgroundImage.Width) / 2)
                    oY = Height - oBackgroundImage.Height - _BackgroundImgVerticalPadding
                Case ContentAlignment.BottomLeft
                    oX = _BackgroundImgHorizontalPadding
                    oY = Height - oBackgroundImage.Height - _BackgroundImgVerticalPadding
                Case ContentAlignment.BottomRight
                    oX = Width - oBackgroundImage.Width - _BackgroundImgHorizontalPadding
                    oY = Height - oBackgroundImage.Height - _BackgroundImgVerticalPadding

                Case ContentAlignment.MiddleCenter
                    ' CInt rounds halves to even. A 49-pixel-wide image in a 100-pixel control
                    ' gives 51 / 2 = 25.5, which becomes 26.
                    oX = CInt((Width - oBackgroundImage.Width) / 2)
                    oY = CInt((Height - oBackgroundImage.Height) / 2)
                Case ContentAlignment.MiddleLeft
                    oX = _BackgroundImgHorizontalPadding
                    oY = CInt((Height - oBackgroundImage.Height) / 2)
                Case ContentAlignment.MiddleRight
                    oX = Width - oBackgroundImage.Width - _BackgroundImgHorizontalPadding
                    oY = CInt((Height - oBackgroundImage.Height) / 2)

                Case ContentAlignment.TopCenter
                    oX = CInt((Width - oBackgroundImage.Width) / 2)
                    oY = _BackgroundImgVerticalPadding
                Case ContentAlignment.TopLeft
                    oX = _BackgroundImgHorizontalPadding
                    oY = _BackgroundImgVerticalPadding
                Case ContentAlignment.TopRight
                    oX = Width - oBackgroundImage.Width - _BackgroundImgHorizontalPadding
                    oY = _BackgroundImgVerticalPadding
            End Select

            e.DrawImage(oBackgroundImage, New Point(oX, oY))
            ' Bounds of the drawn image, kept for MouseClick. With the TopCenter example above
            ' (image at x = 26, y = 0) it becomes (26, 0, 48, 48).
            _ImageRect = New Rectangle(oX, oY, oBackgroundImage.Width, oBackgroundImage.Height)

            If DisplayOverlayImage AndAlso Not oOverlayImage Is Nothing Then
                ' The offset is relative to the background's corner. An image at (26, 0) with
                ' OverLayOffset (30, 30) places the overlay at (56, 30).
                e.DrawImage(oOverlayImage, New Point(oX + Me._OverlayOffset.X, oY + Me._OverlayOffset.Y))
            End If
        Else 'Reset visible image rect
            ' No background image was drawn on this paint, so later clicks all count as non-image
            ' clicks.
            _ImageRect = New Rectangle(0, 0, 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Hover state changes the colours and images, so a repaint follows. The hand cursor shows
    ''' while the pointer is over the control.
    ''' </summary>
    Private Sub ImageButton_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter
        _MouseOver = True
        'Set cursor to hand
        Me.Cursor = Cursors.Hand
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Clears the hover state and restores the arrow cursor. A focused control still keeps its
    ''' hover look after the pointer leaves.
    ''' </summary>
    Private Sub ImageButton_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseLeave
        _MouseOver = False
        'Set cursor to default arrow again
        Me.Cursor = Cursors.Default
        Me.Invalidate()
    End Sub
    'Events to link to documentview control to manage focus.
    Public Event GotFocusWithID(ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid)
    ''' <summary>
    ''' Raises GotFocusWithID first. If HelpText is not blank and a SlidePanel is set, the text is
    ''' copied into the panel's HTMLLabel and the panel is repainted.
    ''' </summary>
    Private Sub ImageButton_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        RaiseEvent GotFocusWithID(Name, ID, Product, ItemGuid)
        If Not _HelpText.Trim = "" AndAlso Not _SlidePanel Is Nothing Then
            _SlidePanel.HTMLLabel.Text = _HelpText
            _SlidePanel.Invalidate()

        End If

        ' Focus counts as hover for the colours, images and text, so the control repaints in its
        ' focused look.
        Me.Invalidate()
    End Sub

    Public Event LostFocusWithID(ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid)
    ''' <summary>
    ''' Repaints so the control drops back to its non-focused look, unless the mouse is still over
    ''' it with hover logic on.
    ''' </summary>
    Private Sub ImageButton_LostFocus(sender As Object, e As EventArgs) Handles Me.LostFocus
        RaiseEvent LostFocusWithID(Name, ID, Product, ItemGuid)
        Me.Invalidate()
    End Sub

    Private Sub ImageButton_MouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseClick
        ' An empty _ImageRect, meaning no image was drawn on the last paint, sends every click to
        ' the non-image event.
        If _ImageRect.Width > 0 AndAlso _ImageRect.Height > 0 Then
            ' The bounds are inclusive on all four edges. With _ImageRect (26, 0, 48, 48), a click
            ' at (74, 48) counts as an image click and one at (75, 10) does not.
            If e.X >= _ImageRect.X AndAlso e.Y >= _ImageRect.Y AndAlso e.X <= _ImageRect.X + _ImageRect.Width AndAlso Not e.Y > _ImageRect.Y + _ImageRect.Height Then
                RaiseEvent MouseClickImageWithID(e, Name, ID, Product, ItemGuid, OrderRef)
            Else
                RaiseEvent MouseClickNonImageWithID(e, Name, ID, Product, ItemGuid, OrderRef)
            End If
        Else
            RaiseEvent MouseClickNonImageWithID(e, Name, ID, Product, ItemGuid, OrderRef)
        End If
        ' Raised after exactly one of the image or non-image events, so a handler on this event
        ' sees every click.
        RaiseEvent MouseClickWithID(e, Name, ID, Product, ItemGuid, OrderRef)
        ' Clicking gives the control keyboard focus, which triggers GotFocus, the help panel
        ' update and the focused repaint.
        If Not Me.Focused Then Me.Focus()
    End Sub

    ''' <summary>
    ''' Handles only two keys: F1 slides the help panel when one is set, and Enter raises
    ''' KeyDownWithID, which the control re-raises as KeyDownWithStatus.
    ''' </summary>
    Private Sub ImageButton_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'Slide the help panel in and out if present with F1
        If e.KeyCode = Keys.F1 AndAlso Not _SlidePanel Is Nothing Then
            If Not _SlidePanel Is Nothing Then _SlidePanel.InvokeSlide()
        End If

        'Enter key...
        If e.KeyCode = Keys.Enter Then
            ' Only Enter is forwarded. Other keys raise none of the *WithID or *WithStatus key
            ' events.
            RaiseEvent KeyDownWithID(e, Name, ID, Product, ItemGuid, OrderRef)
        End If
    End Sub
#End Region


End Class
