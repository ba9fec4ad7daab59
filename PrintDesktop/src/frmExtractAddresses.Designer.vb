<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExtractAddresses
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
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.pnlExtractAddresses = New DalbeRex.TextHeaderPanel()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.lblExtractedAddress = New System.Windows.Forms.Label()
        Me.txtExtractedAddress = New DalbeRex.TextBox()
        Me.lblAddressCount = New System.Windows.Forms.Label()
        Me.btnClearBox = New DalbeRex.HoverButton()
        Me.btnBack = New DalbeRex.HoverButton()
        Me.btnNext = New DalbeRex.HoverButton()
        Me.pnlMain.SuspendLayout()
        Me.pnlExtractAddresses.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlExtractAddresses)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlMain.TabIndex = 5
        '
        'pnlExtractAddresses
        '
        Me.pnlExtractAddresses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlExtractAddresses.AutoCollapse = True
        Me.pnlExtractAddresses.BackColor = System.Drawing.Color.White
        Me.pnlExtractAddresses.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlExtractAddresses.BorderColorFocused = System.Drawing.Color.White
        Me.pnlExtractAddresses.BorderWidth = 1
        Me.pnlExtractAddresses.DisplayBorder = True
        Me.pnlExtractAddresses.DisplayExtraText = False
        Me.pnlExtractAddresses.DisplayHeaderImage = False
        Me.pnlExtractAddresses.EnableCollapse = True
        Me.pnlExtractAddresses.ExtraText = ""
        Me.pnlExtractAddresses.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlExtractAddresses.ExtraTextPadding = 10
        Me.pnlExtractAddresses.FilterComboOffset = 50
        Me.pnlExtractAddresses.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlExtractAddresses.ForeColor = System.Drawing.Color.White
        Me.pnlExtractAddresses.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlExtractAddresses.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlExtractAddresses.HeaderHeight = 28
        Me.pnlExtractAddresses.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlExtractAddresses.HeaderImagePadding = 5
        Me.pnlExtractAddresses.IsCollapsed = False
        Me.pnlExtractAddresses.Location = New System.Drawing.Point(0, 0)
        Me.pnlExtractAddresses.MaxPanelHeight = 100
        Me.pnlExtractAddresses.Name = "pnlExtractAddresses"
        Me.pnlExtractAddresses.Size = New System.Drawing.Size(405, 563)
        Me.pnlExtractAddresses.Style = DalbeRex.Globals.eStyleType.Vertical
        Me.pnlExtractAddresses.TabIndex = 2
        Me.pnlExtractAddresses.Text = "Extract addresses"
        Me.pnlExtractAddresses.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlExtractAddresses.TextPadding = 10
        Me.pnlExtractAddresses.Controls.Add(Me.lblInstructions)
        Me.pnlExtractAddresses.Controls.Add(Me.lblExtractedAddress)
        Me.pnlExtractAddresses.Controls.Add(Me.txtExtractedAddress)
        Me.pnlExtractAddresses.Controls.Add(Me.lblAddressCount)
        Me.pnlExtractAddresses.Controls.Add(Me.btnClearBox)
        Me.pnlExtractAddresses.Controls.Add(Me.btnBack)
        Me.pnlExtractAddresses.Controls.Add(Me.btnNext)
        '
        'lblInstructions
        '
        Me.lblInstructions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInstructions.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions.ForeColor = System.Drawing.Color.Black
        Me.lblInstructions.Location = New System.Drawing.Point(12, 40)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(380, 45)
        Me.lblInstructions.TabIndex = 1
        Me.lblInstructions.Text = "Click and drag a box around the name and address on the preview. The same area is read on the first page of every recipient's letter."
        '
        'lblExtractedAddress
        '
        Me.lblExtractedAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExtractedAddress.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtractedAddress.ForeColor = System.Drawing.Color.Black
        Me.lblExtractedAddress.Location = New System.Drawing.Point(12, 92)
        Me.lblExtractedAddress.Name = "lblExtractedAddress"
        Me.lblExtractedAddress.Size = New System.Drawing.Size(380, 16)
        Me.lblExtractedAddress.TabIndex = 2
        Me.lblExtractedAddress.Text = "Address read on the page shown:"
        '
        'txtExtractedAddress
        '
        Me.txtExtractedAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExtractedAddress.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExtractedAddress.Location = New System.Drawing.Point(12, 112)
        Me.txtExtractedAddress.Name = "txtExtractedAddress"
        Me.txtExtractedAddress.Size = New System.Drawing.Size(380, 130)
        Me.txtExtractedAddress.TabIndex = 3
        Me.txtExtractedAddress.Multiline = True
        Me.txtExtractedAddress.ReadOnly = True
        '
        'lblAddressCount
        '
        Me.lblAddressCount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAddressCount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddressCount.ForeColor = System.Drawing.Color.Black
        Me.lblAddressCount.Location = New System.Drawing.Point(12, 252)
        Me.lblAddressCount.Name = "lblAddressCount"
        Me.lblAddressCount.Size = New System.Drawing.Size(380, 20)
        Me.lblAddressCount.TabIndex = 4
        Me.lblAddressCount.Text = "No addresses yet"
        '
        'btnClearBox
        '
        Me.btnClearBox.AlwaysSelected = False
        Me.btnClearBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnClearBox.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnClearBox.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnClearBox.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnClearBox.BorderWidth = 2
        Me.btnClearBox.DisplayBorder = True
        Me.btnClearBox.ForeColor = System.Drawing.Color.White
        Me.btnClearBox.HelpText = ""
        Me.btnClearBox.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnClearBox.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnClearBox.HighlightForeColor = System.Drawing.Color.White
        Me.btnClearBox.Location = New System.Drawing.Point(12, 280)
        Me.btnClearBox.Name = "btnClearBox"
        Me.btnClearBox.Size = New System.Drawing.Size(150, 32)
        Me.btnClearBox.SlidePanel = Nothing
        Me.btnClearBox.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.btnClearBox.TabIndex = 201
        Me.btnClearBox.Text = "Clear the box"
        Me.btnClearBox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnClearBox.UnderLineWhenFocused = False
        '
        'btnBack
        '
        Me.btnBack.AlwaysSelected = False
        Me.btnBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnBack.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnBack.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnBack.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnBack.BorderWidth = 2
        Me.btnBack.DisplayBorder = True
        Me.btnBack.ForeColor = System.Drawing.Color.White
        Me.btnBack.HelpText = ""
        Me.btnBack.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnBack.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnBack.HighlightForeColor = System.Drawing.Color.White
        Me.btnBack.Location = New System.Drawing.Point(160, 521)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(113, 32)
        Me.btnBack.SlidePanel = Nothing
        Me.btnBack.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.btnBack.TabIndex = 301
        Me.btnBack.Text = "Back"
        Me.btnBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBack.UnderLineWhenFocused = False
        '
        'btnNext
        '
        Me.btnNext.AlwaysSelected = False
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnNext.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnNext.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnNext.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnNext.BorderWidth = 2
        Me.btnNext.DisplayBorder = True
        Me.btnNext.ForeColor = System.Drawing.Color.White
        Me.btnNext.HelpText = ""
        Me.btnNext.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnNext.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnNext.HighlightForeColor = System.Drawing.Color.White
        Me.btnNext.Location = New System.Drawing.Point(279, 521)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(113, 32)
        Me.btnNext.SlidePanel = Nothing
        Me.btnNext.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.btnNext.TabIndex = 302
        Me.btnNext.Text = "Next"
        Me.btnNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnNext.UnderLineWhenFocused = False
        '
        'frmExtractAddresses
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmExtractAddresses"
        Me.Text = "frmExtractAddresses"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlExtractAddresses.ResumeLayout(False)
        Me.pnlExtractAddresses.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlExtractAddresses As DalbeRex.TextHeaderPanel
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents lblExtractedAddress As System.Windows.Forms.Label
    Friend WithEvents txtExtractedAddress As DalbeRex.TextBox
    Friend WithEvents lblAddressCount As System.Windows.Forms.Label
    Friend WithEvents btnClearBox As DalbeRex.HoverButton
    Friend WithEvents btnBack As DalbeRex.HoverButton
    Friend WithEvents btnNext As DalbeRex.HoverButton
End Class
