<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessageBoxConfirm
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
        Me.chkConfirm = New DalbeRex.HPCheckBox()
        Me.lblExtractionMethod = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblMainPages = New System.Windows.Forms.Label()
        Me.lblExtractedAddresses = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pbMain = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnHoverCancel = New DalbeRex.HoverButton()
        Me.btnHoverOK = New DalbeRex.HoverButton()
        Me.pnlMain.SuspendLayout()
        CType(Me.pbMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.AutoCollapse = True
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlMain.BorderColorFocused = System.Drawing.Color.White
        Me.pnlMain.BorderWidth = 1
        Me.pnlMain.Controls.Add(Me.Label5)
        Me.pnlMain.Controls.Add(Me.chkConfirm)
        Me.pnlMain.Controls.Add(Me.lblExtractionMethod)
        Me.pnlMain.Controls.Add(Me.Label4)
        Me.pnlMain.Controls.Add(Me.lblMainPages)
        Me.pnlMain.Controls.Add(Me.pbMain)
        Me.pnlMain.Controls.Add(Me.lblExtractedAddresses)
        Me.pnlMain.Controls.Add(Me.Label1)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.Label3)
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
        Me.pnlMain.Size = New System.Drawing.Size(540, 230)
        Me.pnlMain.Style = DalbeRex.Globals.eStyleType.Popup
        Me.pnlMain.TabIndex = 10
        Me.pnlMain.Text = "Confirm details"
        Me.pnlMain.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlMain.TextPadding = 10
        '
        'chkConfirm
        '
        Me.chkConfirm.FocusBorderColour = System.Drawing.Color.White
        Me.chkConfirm.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConfirm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.chkConfirm.HelpText = ""
        Me.chkConfirm.Location = New System.Drawing.Point(14, 202)
        Me.chkConfirm.MaximumSize = New System.Drawing.Size(520, 48)
        Me.chkConfirm.Name = "chkConfirm"
        Me.chkConfirm.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.chkConfirm.Size = New System.Drawing.Size(520, 17)
        Me.chkConfirm.SlidePanel = Nothing
        Me.chkConfirm.TabIndex = 9
        Me.chkConfirm.Text = "I confirm I have checked the source file has X pages per recipient."
        Me.chkConfirm.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkConfirm.UseVisualStyleBackColor = True
        '
        'lblExtractionMethod
        '
        Me.lblExtractionMethod.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtractionMethod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblExtractionMethod.Location = New System.Drawing.Point(223, 102)
        Me.lblExtractionMethod.Name = "lblExtractionMethod"
        Me.lblExtractionMethod.Size = New System.Drawing.Size(312, 13)
        Me.lblExtractionMethod.TabIndex = 20
        Me.lblExtractionMethod.Text = "Fixed, 1 page per address"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(70, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(116, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Extraction method:"
        '
        'lblMainPages
        '
        Me.lblMainPages.AutoSize = True
        Me.lblMainPages.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainPages.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMainPages.Location = New System.Drawing.Point(223, 62)
        Me.lblMainPages.Name = "lblMainPages"
        Me.lblMainPages.Size = New System.Drawing.Size(14, 13)
        Me.lblMainPages.TabIndex = 16
        Me.lblMainPages.Text = "1"
        '
        'lblExtractedAddresses
        '
        Me.lblExtractedAddresses.AutoSize = True
        Me.lblExtractedAddresses.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtractedAddresses.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblExtractedAddresses.Location = New System.Drawing.Point(223, 82)
        Me.lblExtractedAddresses.Name = "lblExtractedAddresses"
        Me.lblExtractedAddresses.Size = New System.Drawing.Size(14, 13)
        Me.lblExtractedAddresses.TabIndex = 19
        Me.lblExtractedAddresses.Text = "1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(70, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Extracted addresses:"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(11, 130)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(524, 64)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Is this correct?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "RISK: Selecting the wrong number of pag" &
    "es can result in personal data being sent to the wrong recipient."
        '
        'pbMain
        '
        Me.pbMain.Image = My.Resources.Resources.question
        Me.pbMain.Location = New System.Drawing.Point(14, 42)
        Me.pbMain.Name = "pbMain"
        Me.pbMain.Size = New System.Drawing.Size(35, 33)
        Me.pbMain.TabIndex = 5
        Me.pbMain.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(70, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Pages in main document:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(70, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(328, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "You have selected the following settings for this mailing:"
        '
        'btnHoverCancel
        '
        Me.btnHoverCancel.AlwaysSelected = False
        Me.btnHoverCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnHoverCancel.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnHoverCancel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnHoverCancel.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnHoverCancel.BorderWidth = 2
        Me.btnHoverCancel.DisplayBorder = True
        Me.btnHoverCancel.ForeColor = System.Drawing.Color.White
        Me.btnHoverCancel.HelpText = ""
        Me.btnHoverCancel.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnHoverCancel.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnHoverCancel.HighlightForeColor = System.Drawing.Color.White
        Me.btnHoverCancel.Location = New System.Drawing.Point(477, 254)
        Me.btnHoverCancel.Name = "btnHoverCancel"
        Me.btnHoverCancel.Size = New System.Drawing.Size(75, 21)
        Me.btnHoverCancel.SlidePanel = Nothing
        Me.btnHoverCancel.Style = DalbeRex.Globals.eStyleType.Popup
        Me.btnHoverCancel.TabIndex = 8
        Me.btnHoverCancel.Text = "Cancel"
        Me.btnHoverCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnHoverCancel.UnderLineWhenFocused = False
        '
        'btnHoverOK
        '
        Me.btnHoverOK.AlwaysSelected = False
        Me.btnHoverOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnHoverOK.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnHoverOK.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnHoverOK.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnHoverOK.BorderWidth = 2
        Me.btnHoverOK.DisplayBorder = True
        Me.btnHoverOK.ForeColor = System.Drawing.Color.White
        Me.btnHoverOK.HelpText = ""
        Me.btnHoverOK.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnHoverOK.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnHoverOK.HighlightForeColor = System.Drawing.Color.White
        Me.btnHoverOK.Location = New System.Drawing.Point(396, 254)
        Me.btnHoverOK.Name = "btnHoverOK"
        Me.btnHoverOK.Size = New System.Drawing.Size(75, 21)
        Me.btnHoverOK.SlidePanel = Nothing
        Me.btnHoverOK.Style = DalbeRex.Globals.eStyleType.Popup
        Me.btnHoverOK.TabIndex = 7
        Me.btnHoverOK.Text = "OK"
        Me.btnHoverOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnHoverOK.UnderLineWhenFocused = False
        '
        'frmMessageBoxConfirm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(564, 286)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.btnHoverCancel)
        Me.Controls.Add(Me.btnHoverOK)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(580, 325)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(580, 325)
        Me.Name = "frmMessageBoxConfirm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate proof"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.pbMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbMain As PictureBox
    Friend WithEvents btnHoverCancel As DalbeRex.HoverButton
    Friend WithEvents btnHoverOK As DalbeRex.HoverButton
    Friend WithEvents chkConfirm As DalbeRex.HPCheckBox
    Friend WithEvents pnlMain As DalbeRex.TextHeaderPanel
    Friend WithEvents lblMainPages As Label
    Friend WithEvents lblExtractedAddresses As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lblExtractionMethod As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label5 As Label
End Class
