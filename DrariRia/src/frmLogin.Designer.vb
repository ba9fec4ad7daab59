<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
        Me.lblUsername = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.chkRememberMe = New System.Windows.Forms.CheckBox()
        Me.lblLoginMethod = New System.Windows.Forms.Label()
        Me.pbLogo = New System.Windows.Forms.PictureBox()
        Me.lblLoginMessage = New System.Windows.Forms.Label()
        Me.cmbLoginMethod = New DalbeRex.FlatComboBox()
        Me.btnInfo = New DalbeRex.HoverButton()
        Me.btnLoginLogin = New DalbeRex.HoverButton()
        Me.btnLoginCancel = New DalbeRex.HoverButton()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblUsername
        '
        Me.lblUsername.AutoSize = True
        Me.lblUsername.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsername.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblUsername.Location = New System.Drawing.Point(26, 224)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(65, 13)
        Me.lblUsername.TabIndex = 0
        Me.lblUsername.Text = "Username"
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblPassword.Location = New System.Drawing.Point(26, 274)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(61, 13)
        Me.lblPassword.TabIndex = 1
        Me.lblPassword.Text = "Password"
        '
        'txtUsername
        '
        Me.txtUsername.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUsername.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.txtUsername.Location = New System.Drawing.Point(29, 240)
        Me.txtUsername.MaxLength = 70
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(389, 20)
        Me.txtUsername.TabIndex = 0
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.txtPassword.Location = New System.Drawing.Point(29, 290)
        Me.txtPassword.MaxLength = 30
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(389, 20)
        Me.txtPassword.TabIndex = 1
        '
        'chkRememberMe
        '
        Me.chkRememberMe.AutoSize = True
        Me.chkRememberMe.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRememberMe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.chkRememberMe.Location = New System.Drawing.Point(29, 327)
        Me.chkRememberMe.Name = "chkRememberMe"
        Me.chkRememberMe.Size = New System.Drawing.Size(117, 17)
        Me.chkRememberMe.TabIndex = 2
        Me.chkRememberMe.Text = "Remember me?"
        Me.chkRememberMe.UseVisualStyleBackColor = True
        '
        'lblLoginMethod
        '
        Me.lblLoginMethod.AutoSize = True
        Me.lblLoginMethod.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoginMethod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblLoginMethod.Location = New System.Drawing.Point(26, 167)
        Me.lblLoginMethod.Name = "lblLoginMethod"
        Me.lblLoginMethod.Size = New System.Drawing.Size(82, 13)
        Me.lblLoginMethod.TabIndex = 82
        Me.lblLoginMethod.Text = "Login Method"
        '
        'pbLogo
        '
        Me.pbLogo.BackColor = System.Drawing.Color.Transparent
        Me.pbLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbLogo.Location = New System.Drawing.Point(29, 24)
        Me.pbLogo.Name = "pbLogo"
        Me.pbLogo.Size = New System.Drawing.Size(232, 80)
        Me.pbLogo.TabIndex = 83
        Me.pbLogo.TabStop = False
        '
        'lblLoginMessage
        '
        Me.lblLoginMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblLoginMessage.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoginMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.lblLoginMessage.Location = New System.Drawing.Point(25, 116)
        Me.lblLoginMessage.Name = "lblLoginMessage"
        Me.lblLoginMessage.Size = New System.Drawing.Size(355, 33)
        Me.lblLoginMessage.TabIndex = 84
        Me.lblLoginMessage.Text = "Please log into your account"
        Me.lblLoginMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbLoginMethod
        '
        Me.cmbLoginMethod.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLoginMethod.BorderColor = System.Drawing.Color.Black
        Me.cmbLoginMethod.BorderColor_Disabled = System.Drawing.Color.Gainsboro
        Me.cmbLoginMethod.BorderColor_Focused = System.Drawing.Color.Gray
        Me.cmbLoginMethod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmbLoginMethod.BorderWidth = 1
        Me.cmbLoginMethod.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbLoginMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoginMethod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbLoginMethod.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLoginMethod.ForeColor = System.Drawing.Color.Black
        Me.cmbLoginMethod.FormattingEnabled = True
        Me.cmbLoginMethod.HelpText = ""
        Me.cmbLoginMethod.HighlightColor = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.cmbLoginMethod.HighlightFontColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbLoginMethod.Items.AddRange(New Object() {"Single Sign On", "Default"})
        Me.cmbLoginMethod.Location = New System.Drawing.Point(29, 183)
        Me.cmbLoginMethod.Name = "cmbLoginMethod"
        Me.cmbLoginMethod.Size = New System.Drawing.Size(389, 22)
        Me.cmbLoginMethod.SlidePanel = Nothing
        Me.cmbLoginMethod.Style = DalbeRex.Globals.eStyleType.StyleBlue
        Me.cmbLoginMethod.TabIndex = 81
        '
        'btnInfo
        '
        Me.btnInfo.AlwaysSelected = False
        Me.btnInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnInfo.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnInfo.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnInfo.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnInfo.BorderWidth = 2
        Me.btnInfo.DisplayBorder = True
        Me.btnInfo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInfo.ForeColor = System.Drawing.Color.White
        Me.btnInfo.HelpText = ""
        Me.btnInfo.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnInfo.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnInfo.HighlightForeColor = System.Drawing.Color.White
        Me.btnInfo.Location = New System.Drawing.Point(249, 363)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(104, 34)
        Me.btnInfo.SlidePanel = Nothing
        Me.btnInfo.Style = DalbeRex.Globals.eStyleType.StyleBlack
        Me.btnInfo.TabIndex = 5
        Me.btnInfo.Text = "Info"
        Me.btnInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnInfo.UnderLineWhenFocused = False
        '
        'btnLoginLogin
        '
        Me.btnLoginLogin.AlwaysSelected = False
        Me.btnLoginLogin.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnLoginLogin.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnLoginLogin.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnLoginLogin.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnLoginLogin.BorderWidth = 2
        Me.btnLoginLogin.DisplayBorder = True
        Me.btnLoginLogin.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoginLogin.ForeColor = System.Drawing.Color.White
        Me.btnLoginLogin.HelpText = ""
        Me.btnLoginLogin.HighlightBackcolor = System.Drawing.Color.Gray
        Me.btnLoginLogin.HighlightBorderColor = System.Drawing.Color.Gray
        Me.btnLoginLogin.HighlightForeColor = System.Drawing.Color.White
        Me.btnLoginLogin.Location = New System.Drawing.Point(29, 363)
        Me.btnLoginLogin.Name = "btnLoginLogin"
        Me.btnLoginLogin.Size = New System.Drawing.Size(104, 34)
        Me.btnLoginLogin.SlidePanel = Nothing
        Me.btnLoginLogin.Style = DalbeRex.Globals.eStyleType.StyleBlack
        Me.btnLoginLogin.TabIndex = 3
        Me.btnLoginLogin.Text = "Login"
        Me.btnLoginLogin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnLoginLogin.UnderLineWhenFocused = False
        '
        'btnLoginCancel
        '
        Me.btnLoginCancel.AlwaysSelected = False
        Me.btnLoginCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnLoginCancel.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnLoginCancel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnLoginCancel.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnLoginCancel.BorderWidth = 2
        Me.btnLoginCancel.DisplayBorder = True
        Me.btnLoginCancel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoginCancel.ForeColor = System.Drawing.Color.White
        Me.btnLoginCancel.HelpText = ""
        Me.btnLoginCancel.HighlightBackcolor = System.Drawing.Color.Gray
        Me.btnLoginCancel.HighlightBorderColor = System.Drawing.Color.Gray
        Me.btnLoginCancel.HighlightForeColor = System.Drawing.Color.White
        Me.btnLoginCancel.Location = New System.Drawing.Point(139, 363)
        Me.btnLoginCancel.Name = "btnLoginCancel"
        Me.btnLoginCancel.Size = New System.Drawing.Size(104, 34)
        Me.btnLoginCancel.SlidePanel = Nothing
        Me.btnLoginCancel.Style = DalbeRex.Globals.eStyleType.StyleBlack
        Me.btnLoginCancel.TabIndex = 4
        Me.btnLoginCancel.Text = "Cancel"
        Me.btnLoginCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnLoginCancel.UnderLineWhenFocused = False
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(445, 426)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblLoginMessage)
        Me.Controls.Add(Me.pbLogo)
        Me.Controls.Add(Me.lblLoginMethod)
        Me.Controls.Add(Me.cmbLoginMethod)
        Me.Controls.Add(Me.btnInfo)
        Me.Controls.Add(Me.btnLoginLogin)
        Me.Controls.Add(Me.btnLoginCancel)
        Me.Controls.Add(Me.chkRememberMe)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lblUsername)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(410, 261)
        Me.Name = "frmLogin"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login"
        Me.TopMost = True
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblUsername As Label
    Friend WithEvents lblPassword As Label
    Friend WithEvents txtUsername As TextBox
    Friend WithEvents txtPassword As TextBox
    Friend WithEvents chkRememberMe As CheckBox
    Friend WithEvents btnLoginCancel As DalbeRex.HoverButton
    Friend WithEvents btnLoginLogin As DalbeRex.HoverButton
    Friend WithEvents btnInfo As DalbeRex.HoverButton
    Friend WithEvents cmbLoginMethod As DalbeRex.FlatComboBox
    Friend WithEvents lblLoginMethod As Label
    Friend WithEvents pbLogo As PictureBox
    Friend WithEvents lblLoginMessage As Label
End Class
