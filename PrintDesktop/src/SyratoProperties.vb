' Holds the display settings for one proof preview panel and tells the hosting control when to
' redraw, through events instead of direct calls. Most setters store the new value first and then
' raise an event, so a handler reading the properties back always sees the updated state. Address,
' indicia and mouse-over settings raise UpdatePreviewImage, title settings raise UpdateTitle, and
' the viewed markers also raise SetPanelBackgroundColour and ResetToolTipMessage. A few properties
' raise nothing, so changing them has no visible effect until a later setter raises an event.
Imports DrariRia

Public Class SyratoProperties

#Region "Private variables"

    ''' <summary>
    ''' Starts as True but is always replaced by the constructor argument, and is read only by the
    ''' HasBeenViewed setter.
    ''' </summary>
    Dim bDesignMode As Boolean = True
    Dim iID As Integer = 0
    Dim sProofFilename As String = ""
    Dim sEnvelopeName As String = ""
    ''' <summary>
    ''' The getter hands out this same list object, so adding or removing items in place raises no
    ''' event; only assigning a whole list through AddressList triggers a preview update.
    ''' </summary>
    Dim oAddressList As ArrayList = New ArrayList
    Dim iAddress_X_Offset As Integer = 10
    Dim iAddress_Y_Offset As Integer = 50
    ''' <summary>
    ''' GraphicsUnit.Pixel makes the size 10 mean 10 pixels, not points, so the text height does not
    ''' follow the screen's DPI setting.
    ''' </summary>
    Dim fAddress_Font As Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Pixel)
    Dim oAddress_Font_Colour As Color = Color.Gray
    Dim oAddress_Highlight_Font_Colour As Color = Color.Black
    ''' <summary>
    ''' Used as the panel background once HasBeenViewed holds a non-empty string.
    ''' </summary>
    Dim oBorderHighlightColour As Color = Color.FromArgb(32, 146, 194)
    Dim oBorderColour As Color = Color.LightGray
    Dim oIndiciaType As ProofItem.eIndiciaType = ProofItem.eIndiciaType.NoIndicia
    ''' <summary>
    ''' Both viewed markers are strings used as flags, and the HasBeenViewed setter treats any
    ''' non-empty value as "viewed".
    ''' </summary>
    Dim sHasBeenViewedOverwritten As String = ""
    Dim sHasBeenViewed As String = ""
    Dim bIsMouseOver As Boolean = False
    ''' <summary>
    ''' Stored only; setting it raises no event.
    ''' </summary>
    Dim bHaveAllBeenViewed As Boolean = False
    Dim sTitle As String = "Title"
    Dim oTitle_Colour As Color = Color.Gray
    Dim oTitle_HighlightColour As Color = Color.Black
    Dim fTitle_Font As Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Pixel)

#End Region

    ''' <summary>
    ''' DesignMode decides whether clearing HasBeenViewed may repaint the panel background with the
    ''' normal border colour.
    ''' </summary>
    Public Sub New(ByVal DesignMode As Boolean)
        bDesignMode = DesignMode
    End Sub

#Region "Public events"

    ''' <summary>
    ''' Raised after any setting that changes the drawn preview, so the handler should read the
    ''' current properties back from this object.
    ''' </summary>
    Public Event UpdatePreviewImage()
    Public Event SetPanelBackgroundColour(ByVal oColour As Color)
    Public Event ResetToolTipMessage()
    ''' <summary>
    ''' Carries the title text, font and normal colour as arguments, so a handler does not need to
    ''' read them back.
    ''' </summary>
    Public Event UpdateTitle(ByVal sTitle As String, ByVal oFont As Font, ByVal oColour As Color)

#End Region

#Region "Public variables"

    ''' <summary>
    ''' The attributes on each property show it in the property grid and let the designer write its
    ''' value into generated code.
    ''' </summary>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property ID() As Integer
        Get
            Return iID
        End Get
        Set(ByVal value As Integer)
            iID = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property ProofFilename() As String
        Get
            Return sProofFilename
        End Get
        Set(ByVal value As String)
            sProofFilename = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property EnvelopeName() As String
        Get
            Return sEnvelopeName
        End Get
        Set(ByVal value As String)
            sEnvelopeName = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property AddressList() As ArrayList
        Get
            Return oAddressList
        End Get
        Set(ByVal value As ArrayList)
            ' Assigned before the event is raised so that a handler reading AddressList gets the
            ' new list.
            oAddressList = value
            RaiseEvent UpdatePreviewImage()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property Address_X_Offset() As Integer
        Get
            Return iAddress_X_Offset
        End Get
        Set(ByVal value As Integer)
            iAddress_X_Offset = value
            RaiseEvent UpdatePreviewImage()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property Address_Y_Offset() As Integer
        Get
            Return iAddress_Y_Offset
        End Get
        Set(ByVal value As Integer)
            iAddress_Y_Offset = value
            RaiseEvent UpdatePreviewImage()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property Address_Font() As Font
        Get
            Return fAddress_Font
        End Get
        Set(ByVal value As Font)
            fAddress_Font = value
            RaiseEvent UpdatePreviewImage()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property Address_Font_Colour() As Color
        Get
            Return oAddress_Font_Colour
        End Get
        Set(ByVal value As Color)
            oAddress_Font_Colour = value
            RaiseEvent UpdatePreviewImage()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property Address_Highlight_Font_Colour() As Color
        Get
            Return oAddress_Highlight_Font_Colour
        End Get
        Set(ByVal value As Color)
            oAddress_Highlight_Font_Colour = value
            RaiseEvent UpdatePreviewImage()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property BorderHighlightColour() As Color
        Get
            Return oBorderHighlightColour
        End Get
        Set(ByVal value As Color)
            ' Raises no event, so a new highlight colour only reaches the panel the next time
            ' HasBeenViewed is assigned.
            oBorderHighlightColour = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property BorderColour() As Color
        Get
            Return oBorderColour
        End Get
        Set(ByVal value As Color)
            ' Like the highlight colour, this only takes effect on a later HasBeenViewed
            ' assignment, and only when not in design mode.
            oBorderColour = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property IndiciaType() As ProofItem.eIndiciaType
        Get
            Return oIndiciaType
        End Get
        Set(ByVal value As ProofItem.eIndiciaType)
            oIndiciaType = value
            RaiseEvent UpdatePreviewImage()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property HasBeenViewedOverwritten() As String
        Get
            Return sHasBeenViewedOverwritten
        End Get
        Set(ByVal value As String)
            ' Only the tooltip is refreshed here; the preview image and panel colour are left as
            ' they are.
            sHasBeenViewedOverwritten = value
            RaiseEvent ResetToolTipMessage()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property HasBeenViewed() As String
        Get
            Return sHasBeenViewed
        End Get
        Set(ByVal value As String)
            sHasBeenViewed = value

            ' The preview is refreshed before the background colour, so handlers of
            ' UpdatePreviewImage still see the old panel colour.
            RaiseEvent UpdatePreviewImage()

            ' For example, assigning "x" paints the panel with BorderHighlightColour. Assigning ""
            ' at run time paints it with BorderColour. Assigning "" in design mode raises no
            ' colour event, so the panel keeps its current background.
            If sHasBeenViewed <> "" Then
                RaiseEvent SetPanelBackgroundColour(oBorderHighlightColour)
            Else
                If bDesignMode = False Then
                    RaiseEvent SetPanelBackgroundColour(oBorderColour)
                End If
            End If

            ' Raised last, after both the preview and the background colour have been updated.
            RaiseEvent ResetToolTipMessage()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property IsMouseOver() As Boolean
        Get
            Return bIsMouseOver
        End Get
        Set(ByVal value As Boolean)
            ' Only the flag is stored. Any switch between normal and highlight colours has to be
            ' made by the UpdatePreviewImage handler.
            bIsMouseOver = value
            RaiseEvent UpdatePreviewImage()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property HaveAllBeenViewed() As Boolean
        Get
            Return bHaveAllBeenViewed
        End Get
        Set(ByVal value As Boolean)
            ' Nothing is raised, so any display that depends on this flag has to be refreshed by
            ' the caller.
            bHaveAllBeenViewed = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property Title() As String
        Get
            Return sTitle
        End Get
        Set(ByVal value As String)
            sTitle = value
            ' The event always passes the normal title colour, never Title_HighlightColour, so a
            ' handler that wants highlighting must read that property itself.
            RaiseEvent UpdateTitle(sTitle, fTitle_Font, oTitle_Colour)
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property Title_Colour() As Color
        Get
            Return oTitle_Colour
        End Get
        Set(ByVal value As Color)
            oTitle_Colour = value
            ' Raising UpdateTitle with the new colour repaints the title straight away, even when
            ' the title text itself has not changed.
            RaiseEvent UpdateTitle(sTitle, fTitle_Font, oTitle_Colour)
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property Title_HighlightColour() As Color
        Get
            Return oTitle_HighlightColour
        End Get
        Set(ByVal value As Color)
            ' Stored without raising UpdateTitle, so the new value is only seen by code that reads
            ' it directly.
            oTitle_HighlightColour = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Property Title_Font() As Font
        Get
            Return fTitle_Font
        End Get
        Set(ByVal value As Font)
            fTitle_Font = value
            ' The font field is replaced before the event, so the handler receives the new font
            ' together with the current text and normal colour.
            RaiseEvent UpdateTitle(sTitle, fTitle_Font, oTitle_Colour)
        End Set
    End Property

#End Region

End Class
