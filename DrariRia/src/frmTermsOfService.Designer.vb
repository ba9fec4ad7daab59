<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTermsOfService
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
        Me.pnlMain = New DalbeRex.TextHeaderPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkConfirm = New DalbeRex.HPCheckBox()
        Me.btnTOS = New DalbeRex.HoverButton()
        Me.chkTelephone = New DalbeRex.HPCheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkPost = New DalbeRex.HPCheckBox()
        Me.chkEmail = New DalbeRex.HPCheckBox()
        Me.chkTextMessage = New DalbeRex.HPCheckBox()
        Me.btnCancel = New DalbeRex.HoverButton()
        Me.btnOK = New DalbeRex.HoverButton()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.AutoCollapse = True
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlMain.BorderColorFocused = System.Drawing.Color.White
        Me.pnlMain.BorderWidth = 1
        Me.pnlMain.Controls.Add(Me.chkEmail)
        Me.pnlMain.Controls.Add(Me.Label1)
        Me.pnlMain.Controls.Add(Me.chkTextMessage)
        Me.pnlMain.Controls.Add(Me.chkTelephone)
        Me.pnlMain.Controls.Add(Me.btnTOS)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.chkConfirm)
        Me.pnlMain.Controls.Add(Me.chkPost)
        Me.pnlMain.Controls.Add(Me.Label4)
        Me.pnlMain.DisplayBorder = True
        Me.pnlMain.DisplayExtraText = False
        Me.pnlMain.DisplayHeaderImage = False
        Me.pnlMain.EnableCollapse = True
        Me.pnlMain.ExtraText = ""
        Me.pnlMain.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlMain.ExtraTextPadding = 10
        Me.pnlMain.FilterComboOffset = 50
        Me.pnlMain.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMain.ForeColor = System.Drawing.Color.White
        Me.pnlMain.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlMain.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlMain.HeaderHeight = 28
        Me.pnlMain.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlMain.HeaderImagePadding = 5
        Me.pnlMain.IsCollapsed = False
        Me.pnlMain.Location = New System.Drawing.Point(12, 12)
        Me.pnlMain.MaxPanelHeight = 100
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(597, 276)
        Me.pnlMain.Style = DalbeRex.Globals.eStyleType.Normal
        Me.pnlMain.TabIndex = 1
        Me.pnlMain.Text = "Terms of service"
        Me.pnlMain.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlMain.TextPadding = 10
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(11, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(583, 32)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "We would like to send you information about our products and special offers. Plea" &
    "se tick the boxes below if you would like to receive this information by:"
        '
        'chkConfirm
        '
        Me.chkConfirm.AutoCheck = False
        Me.chkConfirm.AutoSize = True
        Me.chkConfirm.FocusBorderColour = System.Drawing.Color.White
        Me.chkConfirm.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConfirm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.chkConfirm.HelpText = ""
        Me.chkConfirm.Location = New System.Drawing.Point(14, 249)
        Me.chkConfirm.MaximumSize = New System.Drawing.Size(520, 48)
        Me.chkConfirm.Name = "chkConfirm"
        Me.chkConfirm.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.chkConfirm.Size = New System.Drawing.Size(106, 17)
        Me.chkConfirm.SlidePanel = Nothing
        Me.chkConfirm.TabIndex = 6
        Me.chkConfirm.Text = "I agree to the"
        Me.chkConfirm.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkConfirm.UseVisualStyleBackColor = True
        '
        'btnTOS
        '
        Me.btnTOS.AlwaysSelected = False
        Me.btnTOS.BackColor = System.Drawing.Color.White
        Me.btnTOS.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnTOS.BorderColor = System.Drawing.Color.White
        Me.btnTOS.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnTOS.BorderWidth = 2
        Me.btnTOS.DisplayBorder = False
        Me.btnTOS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTOS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.btnTOS.HelpText = ""
        Me.btnTOS.HighlightBackcolor = System.Drawing.Color.White
        Me.btnTOS.HighlightBorderColor = System.Drawing.Color.White
        Me.btnTOS.HighlightForeColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.btnTOS.Location = New System.Drawing.Point(117, 247)
        Me.btnTOS.Name = "btnTOS"
        Me.btnTOS.Size = New System.Drawing.Size(196, 19)
        Me.btnTOS.SlidePanel = Nothing
        Me.btnTOS.Style = DalbeRex.Globals.eStyleType.Link
        Me.btnTOS.TabIndex = 7
        Me.btnTOS.Text = "Terms of service"
        Me.btnTOS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTOS.UnderLineWhenFocused = True
        '
        'chkTelephone
        '
        Me.chkTelephone.AutoSize = True
        Me.chkTelephone.FocusBorderColour = System.Drawing.Color.White
        Me.chkTelephone.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTelephone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.chkTelephone.HelpText = ""
        Me.chkTelephone.Location = New System.Drawing.Point(100, 138)
        Me.chkTelephone.MaximumSize = New System.Drawing.Size(520, 48)
        Me.chkTelephone.Name = "chkTelephone"
        Me.chkTelephone.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.chkTelephone.Size = New System.Drawing.Size(86, 17)
        Me.chkTelephone.SlidePanel = Nothing
        Me.chkTelephone.TabIndex = 4
        Me.chkTelephone.Text = "Telephone"
        Me.chkTelephone.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkTelephone.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(11, 194)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(569, 21)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "You do not need to tick any of the above boxes if you do not want to receive info" &
    "rmation from us."
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(11, 219)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(569, 21)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Please confirm you agree to our latest terms of service:"
        '
        'chkPost
        '
        Me.chkPost.AutoSize = True
        Me.chkPost.FocusBorderColour = System.Drawing.Color.White
        Me.chkPost.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.chkPost.HelpText = ""
        Me.chkPost.Location = New System.Drawing.Point(100, 115)
        Me.chkPost.MaximumSize = New System.Drawing.Size(520, 48)
        Me.chkPost.Name = "chkPost"
        Me.chkPost.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.chkPost.Size = New System.Drawing.Size(51, 17)
        Me.chkPost.SlidePanel = Nothing
        Me.chkPost.TabIndex = 3
        Me.chkPost.Text = "Post"
        Me.chkPost.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkPost.UseVisualStyleBackColor = True
        '
        'chkEmail
        '
        Me.chkEmail.AutoSize = True
        Me.chkEmail.FocusBorderColour = System.Drawing.Color.White
        Me.chkEmail.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.chkEmail.HelpText = ""
        Me.chkEmail.Location = New System.Drawing.Point(100, 92)
        Me.chkEmail.MaximumSize = New System.Drawing.Size(520, 48)
        Me.chkEmail.Name = "chkEmail"
        Me.chkEmail.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.chkEmail.Size = New System.Drawing.Size(58, 17)
        Me.chkEmail.SlidePanel = Nothing
        Me.chkEmail.TabIndex = 2
        Me.chkEmail.Text = "Email"
        Me.chkEmail.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkEmail.UseVisualStyleBackColor = True
        '
        'chkTextMessage
        '
        Me.chkTextMessage.AutoSize = True
        Me.chkTextMessage.FocusBorderColour = System.Drawing.Color.White
        Me.chkTextMessage.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTextMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.chkTextMessage.HelpText = ""
        Me.chkTextMessage.Location = New System.Drawing.Point(100, 161)
        Me.chkTextMessage.MaximumSize = New System.Drawing.Size(520, 48)
        Me.chkTextMessage.Name = "chkTextMessage"
        Me.chkTextMessage.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.chkTextMessage.Size = New System.Drawing.Size(107, 17)
        Me.chkTextMessage.SlidePanel = Nothing
        Me.chkTextMessage.TabIndex = 5
        Me.chkTextMessage.Text = "Text message"
        Me.chkTextMessage.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkTextMessage.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.AlwaysSelected = False
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnCancel.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnCancel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnCancel.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnCancel.BorderWidth = 2
        Me.btnCancel.DisplayBorder = True
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.HelpText = ""
        Me.btnCancel.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnCancel.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnCancel.HighlightForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(453, 298)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 21)
        Me.btnCancel.SlidePanel = Nothing
        Me.btnCancel.Style = DalbeRex.Globals.eStyleType.Normal
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.UnderLineWhenFocused = False
        '
        'btnOK
        '
        Me.btnOK.AlwaysSelected = False
        Me.btnOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnOK.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnOK.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnOK.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnOK.BorderWidth = 2
        Me.btnOK.DisplayBorder = True
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.HelpText = ""
        Me.btnOK.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnOK.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnOK.HighlightForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(534, 298)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 21)
        Me.btnOK.SlidePanel = Nothing
        Me.btnOK.Style = DalbeRex.Globals.eStyleType.Normal
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.UnderLineWhenFocused = False
        '
        'frmTermsOfService
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(621, 331)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(637, 369)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(637, 369)
        Me.Name = "frmTermsOfService"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Terms of service confirmation"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As DalbeRex.TextHeaderPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkEmail As DalbeRex.HPCheckBox
    Friend WithEvents chkPost As DalbeRex.HPCheckBox
    Friend WithEvents chkTelephone As DalbeRex.HPCheckBox
    Friend WithEvents chkConfirm As DalbeRex.HPCheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkTextMessage As DalbeRex.HPCheckBox
    Friend WithEvents btnCancel As DalbeRex.HoverButton
    Friend WithEvents btnOK As DalbeRex.HoverButton
    Friend WithEvents btnTOS As DalbeRex.HoverButton
End Class
