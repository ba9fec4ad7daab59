' Extends the image button with a status value. The status draws up to two status icons, can swap
' one status for an animated picture, is shown in a tooltip, and is appended to the base button's
' click and key events. Setting Status raises StatusChanged when the value differs, then refreshes
' the animation picture box's visibility and the tooltip. The Paint handler reads the same status
' fields to pick icons from the enabled or disabled strip, and skips any static icon whose status
' equals the animation status. Tooltip state lives in a ToolTip object that exists only while
' ToolTipEnabled is true.
Imports System.Drawing.Drawing2D

Public Class ImageButtonWithStatus
    Inherits DalbeRex.ImageButton

#Region "Fields"
    ''' <summary>
    ''' Child picture box that shows AnimatedGif. The constructor parents it to this control, so its
    ''' Location is in this control's client coordinates, and after construction only
    ''' SetAnimationEnabled changes its visibility.
    ''' </summary>
    Private pbAnimation As New PictureBox
    ''' <summary>
    ''' Created when ToolTipEnabled becomes true, and disposed and cleared when it becomes false.
    ''' UpdateTooltip touches it only while _ToolTipEnabled is true, which keeps it non-null there.
    ''' </summary>
    Private oTooltip As ToolTip
#End Region

#Region "Events"

    ''' <summary>
    ''' Each ...WithStatus event mirrors a base ...WithID event with the same arguments, plus the
    ''' status held at the moment the base event fired.
    ''' </summary>
    Public Event MouseClickImageWithStatus(ByVal e As EventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long, ByVal Status As StatusEnum)
    Public Event MouseClickNonImageWithStatus(ByVal e As MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long, ByVal Status As StatusEnum)
    Public Event MouseClickWithStatus(ByVal e As MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long, ByVal Status As StatusEnum)
    Public Event KeyDownWithStatus(ByVal e As KeyEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long, ByVal Status As StatusEnum)
    ''' <summary>
    ''' Raised from the Status setter before the field is updated, so a handler reading the Status
    ''' property still sees the old value; the new value arrives in the Status parameter.
    ''' </summary>
    Public Event StatusChanged(ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long, ByVal Status As StatusEnum)


#End Region


#Region "Properties"

    ''' <summary>
    ''' Strip of status icons used while the control is enabled. The Paint handler passes it with
    ''' the status number and the icon size to Globals.GetOffsetImage, and draws nothing from it
    ''' while it is Nothing.
    ''' </summary>
    Private _StatusImages As Bitmap = Nothing
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property StatusImages() As Bitmap
        Get
            Return _StatusImages
        End Get
        Set(ByVal value As Bitmap)
            _StatusImages = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Counterpart strip used by the Paint handler when Enabled is false, for both the first and
    ''' second status icons. Without it a disabled control draws no status icons, even if the
    ''' enabled strip is set.
    ''' </summary>
    Private _StatusImagesDisabled As Bitmap = Nothing
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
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
    ''' Must be true for the first status icon to be drawn; it does not affect the animated picture
    ''' or the second icon.
    ''' </summary>
    Private _DisplayStatusImage As Boolean = False
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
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
    ''' Top-left corner, in client coordinates, where the first status icon is drawn; with the
    ''' default size a 26 by 26 icon spans from (40, 40) to (66, 66).
    ''' </summary>
    Private _StatusImageLocation As New Point(40, 40)
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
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
    ''' Both width and height must be above zero or the Paint handler draws no first icon; the size
    ''' is also handed to Globals.GetOffsetImage.
    ''' </summary>
    Private _StatusImageSize As New Size(26, 26)
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property StatusImageSize() As Size
        Get
            Return _StatusImageSize
        End Get
        Set(ByVal value As Size)
            _StatusImageSize = value
            Invalidate()
        End Set
    End Property

    Private _Status As StatusEnum = StatusEnum.Undefined
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Status() As StatusEnum
        Get
            Return _Status
        End Get
        Set(ByVal value As StatusEnum)
            ' Only a real change raises StatusChanged, but the assignment, animation update and
            ' tooltip update run on every set, so assigning the same value still refreshes them.
            If Not value = _Status Then
                RaiseEvent StatusChanged(Name, ID, Product, ItemGuid, OrderRef, value)
            End If
            _Status = value
            ' Recomputes the animation visibility and repaints, which also re-evaluates which
            ' static icon the Paint handler suppresses.
            SetAnimationEnabled()
            UpdateTooltip()
        End Set
    End Property

    ''' <summary>
    ''' Display text for Status, used in the tooltip title. Any status without its own case (None,
    ''' Undefined and Refresh) yields "Undefined", and Proofed is shown as "Awaiting approval"
    ''' rather than its member name.
    ''' </summary>
    Public ReadOnly Property Status_Friendly As String
        Get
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
                Case StatusEnum.EditingInWeb
                    Return "Edited online"
                Case StatusEnum.DesignDocument
                    Return "Design document"
                Case StatusEnum.Ok
                    Return "Ok"
                Case StatusEnum.Alert
                    Return "Alert"
                Case Else
                    Return "Undefined"
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Body text of the tooltip; UpdateTooltip builds the title separately from Status_Friendly.
    ''' </summary>
    Private _Tooltip As String = ""
    ''' <summary>
    ''' Get or sets the tooltip text.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Tooltip() As String
        Get
            Return _Tooltip
        End Get
        Set(ByVal value As String)
            _Tooltip = value
            UpdateTooltip()
        End Set
    End Property

    ''' <summary>
    ''' if set true, then the tooltip (via the Tooltip property) will be displayed.
    ''' </summary>
    Private _ToolTipEnabled As Boolean = False
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property ToolTipEnabled() As Boolean
        Get
            Return _ToolTipEnabled
        End Get
        Set(ByVal value As Boolean)
            _ToolTipEnabled = value
            ' Turning it on reuses an existing ToolTip and turning it off releases it, so a later
            ' re-enable starts with a fresh ToolTip that UpdateTooltip below fills again.
            If _ToolTipEnabled Then
                If oTooltip Is Nothing Then
                    oTooltip = New System.Windows.Forms.ToolTip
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

    ''' <summary>
    ''' The color of the tooltip title.
    ''' </summary>
    Private _TooltipTitleColor As Color = Globals.DefaultColor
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
    ''' Status for which the animated picture replaces the first status icon. With the default None
    ''' the animation never shows, because SetAnimationEnabled also requires the status to differ
    ''' from None.
    ''' </summary>
    Private _DisplayAnimationOnStatus As StatusEnum = StatusEnum.None
    Public Property DisplayAnimationOnStatus() As StatusEnum
        Get
            Return _DisplayAnimationOnStatus
        End Get
        Set(ByVal value As StatusEnum)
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
            _AnimatedGif = value
            ' AutoSize makes the picture box take the image's own size, so only
            ' AnimatedGifLocation controls placement; the transparent back colour lets this
            ' control show around the image.
            pbAnimation.SizeMode = PictureBoxSizeMode.AutoSize
            pbAnimation.BackColor = Color.Transparent
            pbAnimation.Image = value
            SetAnimationEnabled()
        End Set
    End Property

    ''' <summary>
    ''' The location of the animated gif.
    ''' </summary>
    Private _AnimatedGifLocation As Point = Point.Empty
    Public Property AnimatedGifLocation() As Point
        Get
            Return _AnimatedGifLocation
        End Get
        Set(ByVal value As Point)
            _AnimatedGifLocation = value
            ' Moves the child picture box directly; the field copy is kept so the getter returns
            ' the last value set.
            pbAnimation.Location = value
            SetAnimationEnabled()
        End Set
    End Property

    ''' <summary>
    ''' The second icon is independent of Status: it draws the icon for SecondStatusImageStatus at
    ''' its own location and size, from the same enabled or disabled strips as the first.
    ''' </summary>
    Private _DisplaySecondStatusImage As Boolean = False
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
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
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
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
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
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
    ''' Also suppressed in the Paint handler when it equals DisplayAnimationOnStatus, even though
    ''' the animation itself is tied only to Status.
    ''' </summary>
    Private _SecondStatusImageStatus As StatusEnum = StatusEnum.Undefined
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property SecondStatusImageStatus() As StatusEnum
        Get
            Return _SecondStatusImageStatus
        End Get
        Set(ByVal value As StatusEnum)
            _SecondStatusImageStatus = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Validates whether the current 'Status' property is enough to determine whether animations
    ''' are allowed on this instance. 
    ''' Also sets the boolean of whether the animation should be animated.
    ''' Also ensures the picturebox containing the animation is behaving in sync with this control.
    ''' </summary>
    Private Sub SetAnimationEnabled()

        ' Visible only when an image is set, the current status equals the trigger status, and
        ' that status is not None. For example, with AnimatedGif set and DisplayAnimationOnStatus
        ' = Waiting, setting Status to Waiting shows it and setting Status to Complete hides it.
        pbAnimation.Visible = _AnimatedGif IsNot Nothing AndAlso _Status = _DisplayAnimationOnStatus AndAlso _Status <> StatusEnum.None
        ' Repaint so the Paint handler draws or skips the first static icon to match the new
        ' animation state.
        Invalidate()
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' The title is "Status: " plus Status_Friendly, so Status = Proofed gives "Status: Awaiting
    ''' approval", and the body is the Tooltip text. Called from every setter that affects either
    ''' part, and does nothing while tooltips are disabled.
    ''' </summary>
    Private Sub UpdateTooltip()
        If _ToolTipEnabled Then
            oTooltip.ToolTipTitle = "Status: " & Status_Friendly
            oTooltip.SetToolTip(Me, _Tooltip)
        End If
    End Sub

    ''' <summary>
    ''' Two independent passes, one per status icon. Each pass chooses the enabled or disabled strip
    ''' from Enabled, and checks the display flag, a non-null strip, a positive size, a non-negative
    ''' status and that the status differs from the animation status. Only then does it ask
    ''' Globals.GetOffsetImage for the icon.
    ''' </summary>
    Private Sub ImageButtonWithStatus_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        Dim bImg As Bitmap = Nothing
        If Enabled Then
            ' With Status = Complete (11) and DisplayAnimationOnStatus = Waiting (2), every test
            ' passes and the icon for 11 is drawn at StatusImageLocation. With Status = Waiting
            ' the last test fails and the animation shows instead. With Status = None and the
            ' default trigger None the last test also fails, so None draws no icon.
            If _DisplayStatusImage AndAlso _StatusImages IsNot Nothing AndAlso _StatusImageSize.Width > 0 AndAlso _StatusImageSize.Height > 0 AndAlso _Status >= 0 AndAlso _Status <> _DisplayAnimationOnStatus Then
                bImg = Globals.GetOffsetImage(_StatusImages, _StatusImageSize, _Status, Globals.eImageAlign.Horizontal)
            End If
        Else
            If _DisplayStatusImage AndAlso _StatusImagesDisabled IsNot Nothing AndAlso _StatusImageSize.Width > 0 AndAlso _StatusImageSize.Height > 0 AndAlso _Status >= 0 AndAlso _Status <> _DisplayAnimationOnStatus Then
                bImg = Globals.GetOffsetImage(_StatusImagesDisabled, _StatusImageSize, _Status, Globals.eImageAlign.Horizontal)
            End If
        End If
        ' bImg stays Nothing whenever any condition above fails, and then this pass draws nothing.
        If bImg IsNot Nothing Then
            e.Graphics.DrawImage(bImg, _StatusImageLocation)
        End If

        Dim bImg2 As Bitmap = Nothing
        If Enabled Then
            ' Same checks as the first pass, but with the second icon's flag, size and status.
            If _DisplaySecondStatusImage AndAlso _StatusImages IsNot Nothing AndAlso _SecondStatusImageSize.Width > 0 AndAlso _SecondStatusImageSize.Height > 0 AndAlso _SecondStatusImageStatus >= 0 AndAlso _SecondStatusImageStatus <> _DisplayAnimationOnStatus Then
                bImg2 = Globals.GetOffsetImage(_StatusImages, _SecondStatusImageSize, _SecondStatusImageStatus, Globals.eImageAlign.Horizontal)
            End If
        Else
            If _DisplaySecondStatusImage AndAlso _StatusImagesDisabled IsNot Nothing AndAlso _SecondStatusImageSize.Width > 0 AndAlso _SecondStatusImageSize.Height > 0 AndAlso _SecondStatusImageStatus >= 0 AndAlso _SecondStatusImageStatus <> _DisplayAnimationOnStatus Then
                bImg2 = Globals.GetOffsetImage(_StatusImagesDisabled, _SecondStatusImageSize, _SecondStatusImageStatus, Globals.eImageAlign.Horizontal)
            End If
        End If
        If bImg2 IsNot Nothing Then
            e.Graphics.DrawImage(bImg2, _SecondStatusImageLocation)
        End If

    End Sub

    ''' <summary>
    ''' Re-raises the base event unchanged with the current status appended; the other three
    ''' handlers below do the same for their events.
    ''' </summary>
    Private Sub ImageButtonWithStatus_MouseClickImageWithID(ByVal e As System.EventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long) Handles Me.MouseClickImageWithID
        RaiseEvent MouseClickImageWithStatus(e, Name, ID, Product, ItemGuid, OrderRef, _Status)
    End Sub

    Private Sub ImageButtonWithStatus_MouseClickNonImageWithID(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long) Handles Me.MouseClickNonImageWithID
        RaiseEvent MouseClickNonImageWithStatus(e, Name, ID, Product, ItemGuid, OrderRef, _Status)
    End Sub

    Private Sub ImageButtonWithStatus_MouseClickWithID(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long) Handles Me.MouseClickWithID
        RaiseEvent MouseClickWithStatus(e, Name, ID, Product, ItemGuid, OrderRef, _Status)
    End Sub

    Private Sub ImageButtonWithStatus_KeyDownWithID(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal Name As String, ByVal ID As String, ByVal Product As String, ByVal ItemGuid As Guid, ByVal OrderRef As Long) Handles Me.KeyDownWithID
        RaiseEvent KeyDownWithStatus(e, Name, ID, Product, ItemGuid, OrderRef, _Status)
    End Sub

    Public Sub New()
        ' UserPaint with AllPaintingInWmPaint and double buffering draws the control in one
        ' buffered pass, and ResizeRedraw repaints whenever the size changes.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        DoubleBuffered = True
        Style = Globals.eStyleType.MailingListImageButtons

        ' Hidden until SetAnimationEnabled finds an image and a matching status.
        pbAnimation.Visible = False
        ' Parenting to Me places the picture box inside this control, so its Location is relative
        ' to this control and it is shown only within it.
        pbAnimation.Parent = Me
    End Sub

#End Region

#Region "Enums"

    ''' <summary>
    ''' Members take implicit sequential values: Undefined = 1, Waiting = 2, through [Error] = 20,
    ''' then Ok = 21 and Alert = 22, appended so that no earlier tile moves.
    ''' Inserting or reordering members shifts these numbers, and with them the icon each status
    ''' selects from the strips.
    ''' </summary>
    Public Enum StatusEnum As Integer
        None = 0 ' Note that setting to zero makes no difference in this enum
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
        ''' <summary>
        ''' Has no case in Status_Friendly, so its display text is "Undefined".
        ''' </summary>
        Refresh
        PrintAndPost
        EditAddresses
        EditingInWeb
        DesignDocument
        [Error]
        Ok
        Alert
    End Enum

#End Region

End Class
