' Extends AdvancedImageButton with a status value that drives three things: a picture cut from a
' status image strip (plus an optional second picture), a child PictureBox that shows an animated
' image for one chosen status, and a balloon tooltip titled with a readable status name. Each
' property setter stores its value and then calls Invalidate, SetAnimationEnabled or
' UpdateTooltip, so the Paint handler, the PictureBox visibility and the tooltip are all rebuilt
' from the shared fields. The base class's ID-carrying click and key events are caught and
' re-raised with the current status appended. StatusChanged fires when Status is given a different
' value.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel

Public Class AdvancedImageButtonWithStatus
    Inherits AdvancedImageButton

    ''' <summary>
    ''' Child control that displays AnimatedGif. The constructor hides it and parents it to this
    ''' button, so its Location is in this control's client coordinates.
    ''' </summary>
    Private pbAnimation As New PictureBox
    ''' <summary>
    ''' Stays Nothing until ToolTipEnabled is set to True, and is disposed and cleared again when it
    ''' is set to False; UpdateTooltip does nothing while it is Nothing.
    ''' </summary>
    Private oTooltip As ToolTip
#Region "Events"
    ''' <summary>
    ''' Each of these carries the same identifying values as the base class's ID events, plus the
    ''' status current at the moment the event was relayed.
    ''' </summary>
    Public Event MouseClickImageWithStatus(ByVal e As EventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long, ByVal Status As AdvancedStatusEnum)
    Public Event MouseClickNonImageWithStatus(ByVal e As MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long, ByVal Status As AdvancedStatusEnum)
    Public Event MouseClickWithStatus(ByVal e As MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long, ByVal Status As AdvancedStatusEnum)
    Public Event KeyDownWithStatus(ByVal e As KeyEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long, ByVal Status As AdvancedStatusEnum)
    ''' <summary>
    ''' Raised from the Status setter only when the value differs, and before the field is updated,
    ''' so handlers get the new value as an argument while the Status property still reads the old
    ''' one.
    ''' </summary>
    Public Event StatusChanged(ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long, ByVal Status As AdvancedStatusEnum)
#End Region

#Region "State Property"
    ''' <summary>
    ''' Strip of status pictures used while Enabled; the disabled strip below replaces it when the
    ''' control is disabled. The Paint handler cuts both strips with GetAdvancedOffsetImage.
    ''' </summary>
    Private _StatusImages As Bitmap = Nothing
    <EditorBrowsable(EditorBrowsableState.Always), Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property StatusImages() As Bitmap
        Get
            Return _StatusImages
        End Get
        Set(ByVal value As Bitmap)
            _StatusImages = value
            Invalidate()
        End Set
    End Property

    Private _StatusImagesDisabled As Bitmap = Nothing
    <EditorBrowsable(EditorBrowsableState.Always), Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property StatusImagesDisabled() As Bitmap
        Get
            Return _StatusImagesDisabled
        End Get
        Set(ByVal value As Bitmap)
            _StatusImagesDisabled = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Off by default; while False, the primary status picture is drawn from neither the enabled
    ''' nor the disabled strip.
    ''' </summary>
    Private _DisplayStatusImage As Boolean = False
    <EditorBrowsable(EditorBrowsableState.Always), Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property DisplayStatusImage() As Boolean
        Get
            Return _DisplayStatusImage
        End Get
        Set(ByVal value As Boolean)
            _DisplayStatusImage = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Pixel position in this control where the primary status picture is drawn. The second picture
    ''' defaults to the same point, so the two overlap unless one is moved.
    ''' </summary>
    Private _StatusImageLocation As New Point(40, 40)
    <EditorBrowsable(EditorBrowsableState.Always), Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property StatusImageLocation() As Point
        Get
            Return _StatusImageLocation
        End Get
        Set(ByVal value As Point)
            _StatusImageLocation = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Passed as the cell size to GetAdvancedOffsetImage; a zero width or height makes the Paint
    ''' handler skip the picture.
    ''' </summary>
    Private _StatusImageSize As New Size(26, 26)
    <EditorBrowsable(EditorBrowsableState.Always), Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property StatusImageSize() As Size
        Get
            Return _StatusImageSize
        End Get
        Set(ByVal value As Size)
            _StatusImageSize = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The integer value of each member is passed to GetAdvancedOffsetImage as its index argument
    ''' (None is 0, Undefined 1, Waiting 2, and so on). Inserting or reordering members therefore
    ''' changes the number passed for every later member.
    ''' </summary>
    Public Enum AdvancedStatusEnum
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
        Deleted
        Approved
        Submitted
        Refresh
        PrintAndPost
        EditAddresses
        EditingInWeb
        DesignDocument
        ''' <summary>
        ''' Bracketed because Error is a Visual Basic keyword.
        ''' </summary>
        [Error]
    End Enum

    ''' <summary>
    ''' Starts as Undefined, which differs from the default DisplayAnimationOnStatus of None.
    ''' </summary>
    Private _Status As AdvancedStatusEnum = AdvancedStatusEnum.Undefined
    <EditorBrowsable(EditorBrowsableState.Always), Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property Status() As AdvancedStatusEnum
        Get
            Return _Status
        End Get
        Set(ByVal value As AdvancedStatusEnum)
            ' Assigning the same value raises no event, but the animation and tooltip are still
            ' refreshed below.
            If value <> _Status Then
                RaiseEvent StatusChanged(Name, ID, Product, ItemGuid, OrderRef, value)

            End If
            _Status = value
            ' Both refreshes run on every assignment; the tooltip title is rebuilt from
            ' Status_Friendly, which reads the field just stored.
            SetAnimationEnabled()
            UpdateTooltip()
        End Set
    End Property

    ''' <summary>
    ''' Readable name used in the tooltip title. None, Undefined and Refresh have no case of their
    ''' own and fall to "Undefined". A few names differ from their member: Proofed reads "Awaiting
    ''' approval" and EditingInWeb reads "Edited online".
    ''' </summary>
    Public ReadOnly Property Status_Friendly() As String
        Get
            Select Case Status
                Case AdvancedStatusEnum.Approved
                    Return "Approved"
                Case AdvancedStatusEnum.Cancelled
                    Return "Cancelled"
                Case AdvancedStatusEnum.Complete
                    Return "Complete"
                Case AdvancedStatusEnum.CreateMailing
                    Return "Create mailing"
                Case AdvancedStatusEnum.CreateProof
                    Return "Create proof"
                Case AdvancedStatusEnum.Deleted
                    Return "Deleted"
                Case AdvancedStatusEnum.Eldatia
                    Return "Eldatia"
                Case AdvancedStatusEnum.Error
                    Return "Error"
                Case AdvancedStatusEnum.MailingOptions
                    Return "Mailing options"
                Case AdvancedStatusEnum.PlaceOrder
                    Return "Place order"
                Case AdvancedStatusEnum.Profiler
                    Return "Profiler"
                Case AdvancedStatusEnum.Proofed
                    Return "Awaiting approval"
                Case AdvancedStatusEnum.Submitted
                    Return "Submitted"
                Case AdvancedStatusEnum.Waiting
                    Return "Waiting"
                Case AdvancedStatusEnum.EditAddresses
                    Return "Edit addresses"
                Case AdvancedStatusEnum.PrintAndPost
                    Return "Print and Post"
                Case AdvancedStatusEnum.EditingInWeb
                    Return "Edited online"
                Case AdvancedStatusEnum.DesignDocument
                    Return "Design document"
                Case Else
                    Return "Undefined"
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Body text of the balloon tooltip. It is stored even while tooltips are off and applied the
    ''' next time UpdateTooltip finds a ToolTip.
    ''' </summary>
    Private _Tooltip As String = ""
    <EditorBrowsable(EditorBrowsableState.Always), Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property Tooltip() As String
        Get
            Return _Tooltip
        End Get
        Set(ByVal value As String)
            _Tooltip = value
            UpdateTooltip()
        End Set
    End Property

    Private _ToolTipEnabled As Boolean = False
    <EditorBrowsable(EditorBrowsableState.Always), Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property ToolTipEnabled() As Boolean
        Get
            Return _ToolTipEnabled
        End Get
        Set(ByVal value As Boolean)
            ' Enabling creates the ToolTip only once, so repeated True assignments keep the same
            ' instance. Disabling disposes it and clears the reference, so a later True builds a
            ' fresh one, and UpdateTooltip then reapplies the title and text.
            _ToolTipEnabled = value
            If _ToolTipEnabled Then
                If oTooltip Is Nothing Then
                    oTooltip = New ToolTip
                End If
            Else
                If oTooltip IsNot Nothing Then
                    oTooltip.Dispose()
                    oTooltip = Nothing
                End If
            End If
            UpdateTooltip()
        End Set
    End Property

    Private _TooltipTitleColor As Color = DefaultColor
    Public Property TooltipTitleColor() As Color
        Get
            Return _TooltipTitleColor
        End Get
        Set(ByVal value As Color)
            _TooltipTitleColor = value
            UpdateTooltip()
        End Set
    End Property

    ''' <summary>
    ''' The single status for which the animated image replaces the static status picture. With the
    ''' default of None the animation never shows, because SetAnimationEnabled rejects None.
    ''' </summary>
    Private _DisplayAnimationOnStatus As AdvancedStatusEnum = AdvancedStatusEnum.None
    Public Property DisplayAnimationOnStatus() As AdvancedStatusEnum
        Get
            Return _DisplayAnimationOnStatus
        End Get
        Set(ByVal value As AdvancedStatusEnum)
            _DisplayAnimationOnStatus = value
            SetAnimationEnabled()
        End Set
    End Property


    Private _AnimatedGif As Image = Nothing
    Public Property AnimatedGif() As Image
        Get
            Return _AnimatedGif
        End Get
        Set(ByVal value As Image)
            ' AutoSize makes the PictureBox take the image's own size, and the transparent back
            ' color lets the button show around it. A PictureBox plays a multi-frame GIF by itself
            ' once it is visible.
            _AnimatedGif = value
            pbAnimation.SizeMode = PictureBoxSizeMode.AutoSize
            pbAnimation.BackColor = Color.Transparent
            pbAnimation.Image = value
            SetAnimationEnabled()
        End Set
    End Property
    Private _AnimatedGifLocation As Point = Point.Empty
    Public Property AnimatedGifLocation() As Point
        Get
            Return _AnimatedGifLocation
        End Get
        Set(ByVal value As Point)
            ' Kept in the field and pushed straight to the child control, so the position is
            ' relative to this button.
            _AnimatedGifLocation = value
            pbAnimation.Location = value
            SetAnimationEnabled()
        End Set
    End Property

    ''' <summary>
    ''' Shows the animation only when an image exists, Status equals DisplayAnimationOnStatus, and
    ''' that status is not None. Example: with AnimatedGif set and DisplayAnimationOnStatus =
    ''' Waiting, Status = Waiting gives Visible True and Status = Complete gives False. Invalidate
    ''' follows because the Paint handler compares the same two statuses to decide whether the
    ''' static picture is drawn.
    ''' </summary>
    Private Sub SetAnimationEnabled()
        pbAnimation.Visible = _AnimatedGif IsNot Nothing AndAlso
            _Status = _DisplayAnimationOnStatus AndAlso _Status <> AdvancedStatusEnum.None
        Invalidate()
    End Sub

#End Region
#Region "Tooltip"
    ''' <summary>
    ''' Acts only when a ToolTip exists and tooltips are enabled; otherwise the call does nothing,
    ''' so any setter can call it in any order.
    ''' </summary>
    Private Sub UpdateTooltip()
        If oTooltip IsNot Nothing AndAlso _ToolTipEnabled Then
            oTooltip.IsBalloon = True
            oTooltip.ToolTipTitle = "Status: " & Status_Friendly
            ' SetToolTip attaches the text to this control, replacing any text set before.
            oTooltip.SetToolTip(Me, _Tooltip)
        End If
    End Sub

#End Region

#Region "Draw additional Status images"
    ''' <summary>
    ''' Second status picture, drawn with its own status, size and location but cut from the same
    ''' enabled or disabled strips as the primary one.
    ''' </summary>
    Private _DisplaySecondStatusImage As Boolean = False
    <EditorBrowsable(EditorBrowsableState.Always), Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property DisplaySecondStatusImage() As Boolean
        Get
            Return _DisplaySecondStatusImage
        End Get
        Set(ByVal value As Boolean)
            _DisplaySecondStatusImage = value
            Invalidate()
        End Set
    End Property

    Private _SecondStatusImageLocation As New Point(40, 40)
    <EditorBrowsable(EditorBrowsableState.Always), Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property SecondStatusImageLocation() As Point
        Get
            Return _SecondStatusImageLocation
        End Get
        Set(ByVal value As Point)
            _SecondStatusImageLocation = value
            Invalidate()
        End Set
    End Property

    Private _SecondStatusImageSize As New Size(26, 26)
    <EditorBrowsable(EditorBrowsableState.Always), Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property SecondStatusImageSize() As Size
        Get
            Return _SecondStatusImageSize
        End Get
        Set(ByVal value As Size)
            _SecondStatusImageSize = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Independent of Status: changing it raises no StatusChanged and does not affect the tooltip
    ''' or the animation, only the second picture.
    ''' </summary>
    Private _SecondStatusImageStatus As AdvancedStatusEnum = AdvancedStatusEnum.Undefined
    <EditorBrowsable(EditorBrowsableState.Always), Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property SecondStatusImageStatus() As AdvancedStatusEnum
        Get
            Return _SecondStatusImageStatus
        End Get
        Set(ByVal value As AdvancedStatusEnum)
            _SecondStatusImageStatus = value
            Invalidate()
        End Set
    End Property
#End Region
#Region "Custom paint"
    ''' <summary>
    ''' Runs on each Paint event. For each of the two pictures it picks the enabled or disabled
    ''' strip according to Enabled. It then requires the display flag, a strip, a positive cell
    ''' size, and a status different from DisplayAnimationOnStatus. If all hold, it asks
    ''' GetAdvancedOffsetImage for a bitmap and draws it at the configured location.
    ''' </summary>
    Private Sub ImageButtonWithStatus_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim oBmp As Bitmap = Nothing
        Dim oSecondStatusBmp As Bitmap = Nothing
        Try
            If Enabled Then
                ' The status must differ from DisplayAnimationOnStatus, so the static picture and
                ' the animation are never shown together. This holds even with no AnimatedGif:
                ' with both at None, a Status of None draws nothing.
                If _DisplayStatusImage AndAlso
                    _StatusImages IsNot Nothing AndAlso
                    _StatusImageSize.Width > 0 AndAlso
                    _StatusImageSize.Height > 0 AndAlso
                    _Status >= 0 AndAlso
                    _Status <> _DisplayAnimationOnStatus Then

                    oBmp = GetAdvancedOffsetImage(_StatusImages, _StatusImageSize, _Status, eImageAlign.Horizontal)
                End If
            Else
                ' Same test against the disabled strip. A disabled control with no disabled strip
                ' draws no status picture at all, rather than falling back to the enabled strip.
                If _DisplayStatusImage AndAlso
                    _StatusImagesDisabled IsNot Nothing AndAlso
                    _StatusImageSize.Width > 0 AndAlso
                    _StatusImageSize.Height > 0 AndAlso
                    _Status >= 0 AndAlso
                    _Status <> _DisplayAnimationOnStatus Then

                    oBmp = GetAdvancedOffsetImage(_StatusImagesDisabled, _StatusImageSize, _Status, eImageAlign.Horizontal)
                End If
            End If

            ' Drawn with its top-left corner at StatusImageLocation.
            If oBmp IsNot Nothing Then e.Graphics.DrawImage(oBmp, _StatusImageLocation)

            ' The second picture repeats the same checks with its own size and status. It is drawn
            ' after the first, so where the two overlap it lands on top.
            If Enabled Then
                If _DisplaySecondStatusImage AndAlso
                _StatusImages IsNot Nothing AndAlso
                _SecondStatusImageSize.Width > 0 AndAlso
                    _SecondStatusImageSize.Height > 0 AndAlso
                    _SecondStatusImageStatus >= 0 AndAlso
                    _SecondStatusImageStatus <> _DisplayAnimationOnStatus Then

                    oSecondStatusBmp = GetAdvancedOffsetImage(_StatusImages, _SecondStatusImageSize, _SecondStatusImageStatus, eImageAlign.Horizontal)
                End If
            Else
                If _DisplaySecondStatusImage AndAlso
                    _StatusImagesDisabled IsNot Nothing AndAlso
                    _SecondStatusImageSize.Width > 0 AndAlso
                    _SecondStatusImageSize.Height > 0 AndAlso
                    _SecondStatusImageStatus >= 0 AndAlso
                    _SecondStatusImageStatus <> _DisplayAnimationOnStatus Then

                    oSecondStatusBmp = GetAdvancedOffsetImage(_StatusImagesDisabled, _SecondStatusImageSize, _SecondStatusImageStatus, eImageAlign.Horizontal)
                End If
            End If

            If oSecondStatusBmp IsNot Nothing Then e.Graphics.DrawImage(oSecondStatusBmp, _SecondStatusImageLocation)
        Finally
            ' Both bitmaps are built on each paint by GetAdvancedOffsetImage and disposed here
            ' even when drawing throws, so each repaint releases what it created.
            If oBmp IsNot Nothing Then
                oBmp.Dispose()
                oBmp = Nothing
            End If
            If oSecondStatusBmp IsNot Nothing Then
                oSecondStatusBmp.Dispose()
                oSecondStatusBmp = Nothing
            End If
        End Try
    End Sub

#End Region
#Region "Propagate Mouse events"
    ''' <summary>
    ''' Relays the base class's event with the current status added; Name, ID and the other values
    ''' pass through unchanged.
    ''' </summary>
    Private Sub ImageButtonWithStatus_MouseClickImageWithID(ByVal e As System.EventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long) Handles Me.MouseClickImageWithID
        RaiseEvent MouseClickImageWithStatus(e, Name, ID, Product, ItemGuid, OrderRef, _Status)
    End Sub

    ''' <summary>
    ''' Same relay for clicks outside the image, keeping the base's mouse arguments.
    ''' </summary>
    Private Sub ImageButtonWithStatus_MouseClickNonImageWithID(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long) Handles Me.MouseClickNonImageWithID
        RaiseEvent MouseClickNonImageWithStatus(e, Name, ID, Product, ItemGuid, OrderRef, _Status)
    End Sub

    Private Sub ImageButtonWithStatus_MouseClickWithID(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long) Handles Me.MouseClickWithID
        RaiseEvent MouseClickWithStatus(e, Name, ID, Product, ItemGuid, OrderRef, _Status)
    End Sub

    ''' <summary>
    ''' Same relay for key presses; handlers receive the original KeyEventArgs, so setting Handled
    ''' on it affects that same object.
    ''' </summary>
    Private Sub ImageButtonWithStatus_KeyDownWithID(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As System.Guid, ByVal OrderRef As Long) Handles Me.KeyDownWithID
        RaiseEvent KeyDownWithStatus(e, Name, ID, Product, ItemGuid, OrderRef, _Status)
    End Sub

#End Region

    Public Sub New()
        ' lets disable background painting to speed up the redraw of the form
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        DoubleBuffered = True
        Style = Globals.eStyleType.MailingListImageButtons
        ' Hidden until SetAnimationEnabled decides otherwise. Setting Parent to this control makes
        ' the PictureBox a child drawn inside the button, positioned by AnimatedGifLocation.
        pbAnimation.Visible = False
        pbAnimation.Parent = Me
    End Sub

End Class
