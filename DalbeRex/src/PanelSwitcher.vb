' A tab control used as a page switcher: tabs sit on the left at a fixed 3x1 size, and the whole
' control surface is cleared to MainBackColor, so no tab strip shows. Setting CurrentTab enables
' only the page with the matching Name and selects it.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Public Class PanelSwitcher
    Inherits System.Windows.Forms.TabControl

    Private _MainBackColor As Color = Color.White
#Region " Properties "
    ''' <summary>
    ''' Left alignment is applied again each time a handle is created.
    ''' </summary>
    Protected Overrides Sub CreateHandle()
        MyBase.CreateHandle()
        Alignment = TabAlignment.Left
    End Sub

    <EditorBrowsable(EditorBrowsableState.Always), _
    Browsable(True), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property CurrentTab() As TabPage
        Get
            Return SelectedTab
        End Get
        Set(ByVal Value As TabPage)

            ' Pages are matched by Name, so every page sharing that name stays enabled; a Nothing
            ' value throws at Value.Name.
            For Each T As TabPage In TabPages
                'Select the current Tab
                If T.Name <> Value.Name Then
                    T.Enabled = False
                Else
                    T.Enabled = True
                End If
            Next

            SelectedTab = Value


        End Set
    End Property
    Public Property MainBackColor() As Color
        Get
            Return _MainBackColor
        End Get
        Set(ByVal Value As Color)
            _MainBackColor = Value
            Invalidate()
        End Set
    End Property


#End Region

#Region " Methods "
    ''' <summary>
    ''' Replaces all base painting with a single clear; tab pages are child controls and paint
    ''' themselves.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        e.Graphics.Clear(_MainBackColor)
    End Sub

    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.DoubleBuffer Or ControlStyles.ResizeRedraw, True)
        DoubleBuffered = True
        SizeMode = TabSizeMode.Fixed
        ItemSize = New Size(3, 1)
    End Sub

#End Region

End Class
