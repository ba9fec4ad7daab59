<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCredentialsExired
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pbExpiredLogo = New System.Windows.Forms.PictureBox()
        Me.lblExpiredMessage = New System.Windows.Forms.Label()
        Me.btnExpiredLogin = New DalbeRex.HoverButton()
        Me.btnExpiredQuit = New DalbeRex.HoverButton()
        CType(Me.pbExpiredLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbExpiredLogo
        '
        Me.pbExpiredLogo.Image = My.Resources.Resources.warning_icon_white
        Me.pbExpiredLogo.Location = New System.Drawing.Point(19, 19)
        Me.pbExpiredLogo.Name = "pbExpiredLogo"
        Me.pbExpiredLogo.Size = New System.Drawing.Size(42, 42)
        Me.pbExpiredLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbExpiredLogo.TabIndex = 3
        Me.pbExpiredLogo.TabStop = False
        '
        'lblExpiredMessage
        '
        Me.lblExpiredMessage.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiredMessage.ForeColor = System.Drawing.Color.White
        Me.lblExpiredMessage.Location = New System.Drawing.Point(82, 11)
        Me.lblExpiredMessage.Name = "lblExpiredMessage"
        Me.lblExpiredMessage.Size = New System.Drawing.Size(340, 58)
        Me.lblExpiredMessage.TabIndex = 2
        Me.lblExpiredMessage.Text = "Your credentials have expired. Please log back in to carry on, or quit the application."
        Me.lblExpiredMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExpiredLogin
        '
        Me.btnExpiredLogin.AlwaysSelected = False
        Me.btnExpiredLogin.BackColor = System.Drawing.Color.White
        Me.btnExpiredLogin.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnExpiredLogin.BorderColor = System.Drawing.Color.White
        Me.btnExpiredLogin.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnExpiredLogin.BorderWidth = 2
        Me.btnExpiredLogin.DisplayBorder = True
        Me.btnExpiredLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExpiredLogin.ForeColor = System.Drawing.Color.Black
        Me.btnExpiredLogin.HelpText = ""
        Me.btnExpiredLogin.HighlightBackcolor = System.Drawing.Color.LightGray
        Me.btnExpiredLogin.HighlightBorderColor = System.Drawing.Color.LightGray
        Me.btnExpiredLogin.HighlightForeColor = System.Drawing.Color.White
        Me.btnExpiredLogin.Location = New System.Drawing.Point(203, 82)
        Me.btnExpiredLogin.Name = "btnExpiredLogin"
        Me.btnExpiredLogin.Size = New System.Drawing.Size(104, 34)
        Me.btnExpiredLogin.SlidePanel = Nothing
        Me.btnExpiredLogin.Style = DalbeRex.Globals.eStyleType.Style07
        Me.btnExpiredLogin.TabIndex = 0
        Me.btnExpiredLogin.Text = "Login"
        Me.btnExpiredLogin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnExpiredLogin.UnderLineWhenFocused = False
        '
        'btnExpiredQuit
        '
        Me.btnExpiredQuit.AlwaysSelected = False
        Me.btnExpiredQuit.BackColor = System.Drawing.Color.White
        Me.btnExpiredQuit.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnExpiredQuit.BorderColor = System.Drawing.Color.White
        Me.btnExpiredQuit.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnExpiredQuit.BorderWidth = 2
        Me.btnExpiredQuit.DisplayBorder = True
        Me.btnExpiredQuit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExpiredQuit.ForeColor = System.Drawing.Color.Black
        Me.btnExpiredQuit.HelpText = ""
        Me.btnExpiredQuit.HighlightBackcolor = System.Drawing.Color.LightGray
        Me.btnExpiredQuit.HighlightBorderColor = System.Drawing.Color.LightGray
        Me.btnExpiredQuit.HighlightForeColor = System.Drawing.Color.White
        Me.btnExpiredQuit.Location = New System.Drawing.Point(318, 82)
        Me.btnExpiredQuit.Name = "btnExpiredQuit"
        Me.btnExpiredQuit.Size = New System.Drawing.Size(104, 34)
        Me.btnExpiredQuit.SlidePanel = Nothing
        Me.btnExpiredQuit.Style = DalbeRex.Globals.eStyleType.Style07
        Me.btnExpiredQuit.TabIndex = 1
        Me.btnExpiredQuit.Text = "Quit"
        Me.btnExpiredQuit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnExpiredQuit.UnderLineWhenFocused = False
        '
        'frmCredentialsExired
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(440, 132)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnExpiredQuit)
        Me.Controls.Add(Me.btnExpiredLogin)
        Me.Controls.Add(Me.lblExpiredMessage)
        Me.Controls.Add(Me.pbExpiredLogo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCredentialsExired"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Credentials expired"
        Me.TopMost = True
        CType(Me.pbExpiredLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pbExpiredLogo As PictureBox
    Friend WithEvents lblExpiredMessage As Label
    Friend WithEvents btnExpiredLogin As DalbeRex.HoverButton
    Friend WithEvents btnExpiredQuit As DalbeRex.HoverButton
End Class
