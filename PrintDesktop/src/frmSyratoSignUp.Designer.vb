<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSyratoSignUp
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
    Me.pnlMainText = New System.Windows.Forms.Panel
    Me.Label5 = New System.Windows.Forms.Label
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.pnlSignUp = New System.Windows.Forms.Panel
    Me.btnSignUp = New DalbeRex.HoverButton
    Me.Label8 = New System.Windows.Forms.Label
    Me.Label9 = New System.Windows.Forms.Label
    Me.Label10 = New System.Windows.Forms.Label
    Me.btnClose = New DalbeRex.HoverButton
    Me.pnlMainText.SuspendLayout()
    Me.pnlSignUp.SuspendLayout()
    Me.SuspendLayout()
    '
    'pnlMainText
    '
    Me.pnlMainText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.pnlMainText.Controls.Add(Me.Label5)
    Me.pnlMainText.Controls.Add(Me.Label4)
    Me.pnlMainText.Controls.Add(Me.Label3)
    Me.pnlMainText.Controls.Add(Me.Label2)
    Me.pnlMainText.Controls.Add(Me.Label1)
    Me.pnlMainText.Location = New System.Drawing.Point(14, 12)
    Me.pnlMainText.Name = "pnlMainText"
    Me.pnlMainText.Size = New System.Drawing.Size(518, 101)
    Me.pnlMainText.TabIndex = 1
    '
    'Label5
    '
    Me.Label5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
    Me.Label5.Location = New System.Drawing.Point(1, 78)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(515, 16)
    Me.Label5.TabIndex = 4
    Me.Label5.Text = "can be found in our help guide."
    '
    'Label4
    '
    Me.Label4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
    Me.Label4.Location = New System.Drawing.Point(1, 59)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(515, 16)
    Me.Label4.TabIndex = 3
    Me.Label4.Text = "Syrato they will receive documents from you electronically.  Full details of the" & _
        " process"
    '
    'Label3
    '
    Me.Label3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
    Me.Label3.Location = New System.Drawing.Point(1, 40)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(515, 16)
    Me.Label3.TabIndex = 2
    Me.Label3.Text = "no cost to you) will be included with your mailing and once your recipients regis" & _
        "ter for"
    '
    'Label2
    '
    Me.Label2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
    Me.Label2.Location = New System.Drawing.Point(1, 21)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(515, 16)
    Me.Label2.TabIndex = 1
    Me.Label2.Text = "print and post.  Once the option is enabled on your account an advert for the ser" & _
        "vice (at"
    '
    'Label1
    '
    Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
    Me.Label1.Location = New System.Drawing.Point(1, 2)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(515, 16)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "Syrato allows you to send electronically to a secure digital post box, rather th" & _
        "an using"
    '
    'pnlSignUp
    '
    Me.pnlSignUp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.pnlSignUp.Controls.Add(Me.btnSignUp)
    Me.pnlSignUp.Controls.Add(Me.Label8)
    Me.pnlSignUp.Controls.Add(Me.Label9)
    Me.pnlSignUp.Controls.Add(Me.Label10)
    Me.pnlSignUp.Location = New System.Drawing.Point(14, 124)
    Me.pnlSignUp.Name = "pnlSignUp"
    Me.pnlSignUp.Size = New System.Drawing.Size(518, 108)
    Me.pnlSignUp.TabIndex = 2
    '
    'btnSignUp
    '
    Me.btnSignUp.AlwaysSelected = False
    Me.btnSignUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.btnSignUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
    Me.btnSignUp.BackColorDisabled = System.Drawing.Color.Gainsboro
    Me.btnSignUp.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
    Me.btnSignUp.BorderColorDisabled = System.Drawing.Color.Gainsboro
    Me.btnSignUp.BorderWidth = 2
    Me.btnSignUp.DisplayBorder = True
    Me.btnSignUp.ForeColor = System.Drawing.Color.White
    Me.btnSignUp.HelpText = ""
    Me.btnSignUp.HighlightBackcolor = System.Drawing.Color.Black
    Me.btnSignUp.HighlightBorderColor = System.Drawing.Color.Black
    Me.btnSignUp.HighlightForeColor = System.Drawing.Color.White
    Me.btnSignUp.Location = New System.Drawing.Point(4, 75)
    Me.btnSignUp.Name = "btnSignUp"
    Me.btnSignUp.Size = New System.Drawing.Size(161, 28)
    Me.btnSignUp.SlidePanel = Nothing
    Me.btnSignUp.Style = DalbeRex.Globals.eStyleType.BUTTON_LARGE
    Me.btnSignUp.TabIndex = 3
    Me.btnSignUp.Text = "Sign up to Syrato"
    Me.btnSignUp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.btnSignUp.UnderLineWhenFocused = False
    '
    'Label8
    '
    Me.Label8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
    Me.Label8.Location = New System.Drawing.Point(1, 40)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(515, 33)
    Me.Label8.TabIndex = 2
    Me.Label8.Text = "approved and enabled on your account."
    '
    'Label9
    '
    Me.Label9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
    Me.Label9.Location = New System.Drawing.Point(1, 21)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(515, 33)
    Me.Label9.TabIndex = 1
    Me.Label9.Text = "and complete the details.  We will contact you once your Syrato application has b" & _
        "een"
    '
    'Label10
    '
    Me.Label10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
    Me.Label10.Location = New System.Drawing.Point(1, 2)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(515, 33)
    Me.Label10.TabIndex = 0
    Me.Label10.Text = "If you would like to have Syrato enabled on your account please click on the lin" & _
        "k below"
    '
    'btnClose
    '
    Me.btnClose.AlwaysSelected = False
    Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
    Me.btnClose.BackColorDisabled = System.Drawing.Color.Gainsboro
    Me.btnClose.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
    Me.btnClose.BorderColorDisabled = System.Drawing.Color.Gainsboro
    Me.btnClose.BorderWidth = 2
    Me.btnClose.DisplayBorder = True
    Me.btnClose.ForeColor = System.Drawing.Color.White
    Me.btnClose.HelpText = ""
    Me.btnClose.HighlightBackcolor = System.Drawing.Color.Black
    Me.btnClose.HighlightBorderColor = System.Drawing.Color.Black
    Me.btnClose.HighlightForeColor = System.Drawing.Color.White
    Me.btnClose.Location = New System.Drawing.Point(400, 238)
    Me.btnClose.Name = "btnClose"
    Me.btnClose.Size = New System.Drawing.Size(132, 32)
    Me.btnClose.SlidePanel = Nothing
    Me.btnClose.Style = DalbeRex.Globals.eStyleType.BUTTON_LARGE
    Me.btnClose.TabIndex = 4
    Me.btnClose.Text = "Close"
    Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.btnClose.UnderLineWhenFocused = False
    '
    'frmSyratoSignUp
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.ClientSize = New System.Drawing.Size(546, 282)
    Me.Controls.Add(Me.btnClose)
    Me.Controls.Add(Me.pnlSignUp)
    Me.Controls.Add(Me.pnlMainText)
    Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmSyratoSignUp"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Syrato Sign-Up"
    Me.pnlMainText.ResumeLayout(False)
    Me.pnlSignUp.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents pnlMainText As System.Windows.Forms.Panel
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents pnlSignUp As System.Windows.Forms.Panel
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents btnClose As DalbeRex.HoverButton
  Friend WithEvents btnSignUp As DalbeRex.HoverButton
End Class
