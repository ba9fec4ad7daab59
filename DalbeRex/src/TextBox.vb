' A standard text box that can be linked to a SlidePanel: on focus it copies non-blank HelpText
' into the panel's HTMLLabel and repaints the panel, and F1 slides the panel. With no linked
' panel, both actions do nothing.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel

Public Class TextBox
    Inherits System.Windows.Forms.TextBox

    Private _SlidePanel As SlidePanel = Nothing
    Private _HelpText As String = ""

    Public Sub New()
        MyBase.New()
    End Sub

#Region " Properties "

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
    ''' Setting Nothing makes Trim in the focus handler throw; whitespace-only text leaves the panel
    ''' unchanged.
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

#End Region

    Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 AndAlso _SlidePanel IsNot Nothing Then
            If _SlidePanel IsNot Nothing Then _SlidePanel.InvokeSlide()
        End If

    End Sub

    ''' <summary>
    ''' Updates only the panel; unlike the combo boxes, the text box itself is not invalidated.
    ''' </summary>
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        If _HelpText.Trim() <> "" Then
            If _SlidePanel IsNot Nothing Then
                _SlidePanel.HTMLLabel.Text = _HelpText
                _SlidePanel.Invalidate()
            End If

        End If
    End Sub
End Class
