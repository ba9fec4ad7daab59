<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMailingOptions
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
        Me.pnlMailingOptions = New DalbeRex.TextHeaderPanel()
        Me.lblProfile = New System.Windows.Forms.Label()
        Me.cmbProfile = New DalbeRex.FlatComboBox()
        Me.lblProduct = New System.Windows.Forms.Label()
        Me.cmbProduct = New DalbeRex.FlatComboBox()
        Me.chkPrintMono = New DalbeRex.HPCheckBox()
        Me.chkPrintDuplex = New DalbeRex.HPCheckBox()
        Me.chkExtractAddresses = New DalbeRex.HPCheckBox()
        Me.btnGenerateProof = New DalbeRex.HoverButton()
        Me.btnStartAutomation = New DalbeRex.HoverButton()
        Me.btnNext = New DalbeRex.HoverButton()
        Me.pnlMain.SuspendLayout()
        Me.pnlMailingOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlMailingOptions)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlMain.TabIndex = 5
        '
        'pnlMailingOptions
        '
        Me.pnlMailingOptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMailingOptions.AutoCollapse = False
        Me.pnlMailingOptions.BackColor = System.Drawing.Color.White
        Me.pnlMailingOptions.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlMailingOptions.BorderColorFocused = System.Drawing.Color.White
        Me.pnlMailingOptions.BorderWidth = 1
        Me.pnlMailingOptions.Controls.Add(Me.lblProfile)
        Me.pnlMailingOptions.Controls.Add(Me.cmbProfile)
        Me.pnlMailingOptions.Controls.Add(Me.lblProduct)
        Me.pnlMailingOptions.Controls.Add(Me.cmbProduct)
        Me.pnlMailingOptions.Controls.Add(Me.chkPrintMono)
        Me.pnlMailingOptions.Controls.Add(Me.chkPrintDuplex)
        Me.pnlMailingOptions.Controls.Add(Me.chkExtractAddresses)
        Me.pnlMailingOptions.Controls.Add(Me.btnGenerateProof)
        Me.pnlMailingOptions.Controls.Add(Me.btnStartAutomation)
        Me.pnlMailingOptions.Controls.Add(Me.btnNext)
        Me.pnlMailingOptions.DisplayBorder = True
        Me.pnlMailingOptions.DisplayExtraText = False
        Me.pnlMailingOptions.DisplayHeaderImage = False
        Me.pnlMailingOptions.EnableCollapse = False
        Me.pnlMailingOptions.ExtraText = ""
        Me.pnlMailingOptions.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlMailingOptions.ExtraTextPadding = 10
        Me.pnlMailingOptions.FilterComboOffset = 50
        Me.pnlMailingOptions.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMailingOptions.ForeColor = System.Drawing.Color.White
        Me.pnlMailingOptions.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlMailingOptions.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlMailingOptions.HeaderHeight = 28
        Me.pnlMailingOptions.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlMailingOptions.HeaderImagePadding = 5
        Me.pnlMailingOptions.IsCollapsed = False
        Me.pnlMailingOptions.Location = New System.Drawing.Point(0, 0)
        Me.pnlMailingOptions.MaxPanelHeight = 100
        Me.pnlMailingOptions.Name = "pnlMailingOptions"
        Me.pnlMailingOptions.Size = New System.Drawing.Size(405, 563)
        Me.pnlMailingOptions.Style = DalbeRex.Globals.eStyleType.Vertical
        Me.pnlMailingOptions.TabIndex = 2
        Me.pnlMailingOptions.Text = "Mailing options"
        Me.pnlMailingOptions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlMailingOptions.TextPadding = 10
        '
        'lblProfile
        '
        Me.lblProfile.AutoSize = True
        Me.lblProfile.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfile.ForeColor = System.Drawing.Color.Black
        Me.lblProfile.Location = New System.Drawing.Point(15, 45)
        Me.lblProfile.Name = "lblProfile"
        Me.lblProfile.Size = New System.Drawing.Size(51, 13)
        Me.lblProfile.TabIndex = 60
        Me.lblProfile.Text = "Profile"
        '
        'cmbProfile
        '
        Me.cmbProfile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbProfile.BorderColor = System.Drawing.Color.Black
        Me.cmbProfile.BorderColor_Disabled = System.Drawing.Color.Gainsboro
        Me.cmbProfile.BorderColor_Focused = System.Drawing.Color.Gray
        Me.cmbProfile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmbProfile.BorderWidth = 1
        Me.cmbProfile.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbProfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProfile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbProfile.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProfile.FormattingEnabled = True
        Me.cmbProfile.HelpText = ""
        Me.cmbProfile.HighlightColor = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.cmbProfile.HighlightFontColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbProfile.Location = New System.Drawing.Point(15, 63)
        Me.cmbProfile.Name = "cmbProfile"
        Me.cmbProfile.Size = New System.Drawing.Size(375, 22)
        Me.cmbProfile.SlidePanel = Nothing
        Me.cmbProfile.Style = DalbeRex.Globals.eStyleType.Style12
        Me.cmbProfile.TabIndex = 201
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProduct.ForeColor = System.Drawing.Color.Black
        Me.lblProduct.Location = New System.Drawing.Point(15, 100)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(56, 13)
        Me.lblProduct.TabIndex = 61
        Me.lblProduct.Text = "Product"
        '
        'cmbProduct
        '
        Me.cmbProduct.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbProduct.BorderColor = System.Drawing.Color.Black
        Me.cmbProduct.BorderColor_Disabled = System.Drawing.Color.Gainsboro
        Me.cmbProduct.BorderColor_Focused = System.Drawing.Color.Gray
        Me.cmbProduct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmbProduct.BorderWidth = 1
        Me.cmbProduct.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProduct.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbProduct.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProduct.FormattingEnabled = True
        Me.cmbProduct.HelpText = ""
        Me.cmbProduct.HighlightColor = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.cmbProduct.HighlightFontColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbProduct.Location = New System.Drawing.Point(15, 118)
        Me.cmbProduct.Name = "cmbProduct"
        Me.cmbProduct.Size = New System.Drawing.Size(375, 22)
        Me.cmbProduct.SlidePanel = Nothing
        Me.cmbProduct.Style = DalbeRex.Globals.eStyleType.Style12
        Me.cmbProduct.TabIndex = 202
        '
        'chkPrintMono
        '
        Me.chkPrintMono.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintMono.ForeColor = System.Drawing.Color.Black
        Me.chkPrintMono.HelpText = ""
        Me.chkPrintMono.Location = New System.Drawing.Point(15, 160)
        Me.chkPrintMono.Name = "chkPrintMono"
        Me.chkPrintMono.Size = New System.Drawing.Size(375, 20)
        Me.chkPrintMono.SlidePanel = Nothing
        Me.chkPrintMono.TabIndex = 203
        Me.chkPrintMono.Text = "Print in black and white"
        '
        'chkPrintDuplex
        '
        Me.chkPrintDuplex.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintDuplex.ForeColor = System.Drawing.Color.Black
        Me.chkPrintDuplex.HelpText = ""
        Me.chkPrintDuplex.Location = New System.Drawing.Point(15, 185)
        Me.chkPrintDuplex.Name = "chkPrintDuplex"
        Me.chkPrintDuplex.Size = New System.Drawing.Size(375, 20)
        Me.chkPrintDuplex.SlidePanel = Nothing
        Me.chkPrintDuplex.TabIndex = 204
        Me.chkPrintDuplex.Text = "Print on both sides of the paper"
        '
        'chkExtractAddresses
        '
        Me.chkExtractAddresses.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExtractAddresses.ForeColor = System.Drawing.Color.Black
        Me.chkExtractAddresses.HelpText = ""
        Me.chkExtractAddresses.Location = New System.Drawing.Point(15, 210)
        Me.chkExtractAddresses.Name = "chkExtractAddresses"
        Me.chkExtractAddresses.Size = New System.Drawing.Size(375, 20)
        Me.chkExtractAddresses.SlidePanel = Nothing
        Me.chkExtractAddresses.TabIndex = 205
        Me.chkExtractAddresses.Text = "Take the addresses from the printed document"
        '
        'btnGenerateProof
        '
        Me.btnGenerateProof.AlwaysSelected = False
        Me.btnGenerateProof.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGenerateProof.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnGenerateProof.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnGenerateProof.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnGenerateProof.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnGenerateProof.BorderWidth = 2
        Me.btnGenerateProof.DisplayBorder = True
        Me.btnGenerateProof.ForeColor = System.Drawing.Color.White
        Me.btnGenerateProof.HelpText = ""
        Me.btnGenerateProof.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnGenerateProof.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnGenerateProof.HighlightForeColor = System.Drawing.Color.White
        Me.btnGenerateProof.Location = New System.Drawing.Point(7, 521)
        Me.btnGenerateProof.Name = "btnGenerateProof"
        Me.btnGenerateProof.Size = New System.Drawing.Size(113, 32)
        Me.btnGenerateProof.SlidePanel = Nothing
        Me.btnGenerateProof.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.btnGenerateProof.TabIndex = 299
        Me.btnGenerateProof.Text = "Generate proof"
        Me.btnGenerateProof.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnGenerateProof.UnderLineWhenFocused = False
        '
        'btnStartAutomation
        '
        Me.btnStartAutomation.AlwaysSelected = False
        Me.btnStartAutomation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnStartAutomation.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnStartAutomation.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnStartAutomation.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnStartAutomation.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnStartAutomation.BorderWidth = 2
        Me.btnStartAutomation.DisplayBorder = True
        Me.btnStartAutomation.ForeColor = System.Drawing.Color.White
        Me.btnStartAutomation.HelpText = ""
        Me.btnStartAutomation.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnStartAutomation.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnStartAutomation.HighlightForeColor = System.Drawing.Color.White
        Me.btnStartAutomation.Location = New System.Drawing.Point(126, 521)
        Me.btnStartAutomation.Name = "btnStartAutomation"
        Me.btnStartAutomation.Size = New System.Drawing.Size(113, 32)
        Me.btnStartAutomation.SlidePanel = Nothing
        Me.btnStartAutomation.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.btnStartAutomation.TabIndex = 300
        Me.btnStartAutomation.Text = "Start automation"
        Me.btnStartAutomation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnStartAutomation.UnderLineWhenFocused = False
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
        Me.btnNext.TabIndex = 301
        Me.btnNext.Text = "Next"
        Me.btnNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnNext.UnderLineWhenFocused = False
        '
        'frmMailingOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlMain)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmMailingOptions"
        Me.Text = "frmMailingOptions"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMailingOptions.ResumeLayout(False)
        Me.pnlMailingOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlMailingOptions As DalbeRex.TextHeaderPanel
    Friend WithEvents lblProfile As System.Windows.Forms.Label
    Friend WithEvents cmbProfile As DalbeRex.FlatComboBox
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents cmbProduct As DalbeRex.FlatComboBox
    Friend WithEvents chkPrintMono As DalbeRex.HPCheckBox
    Friend WithEvents chkPrintDuplex As DalbeRex.HPCheckBox
    Friend WithEvents chkExtractAddresses As DalbeRex.HPCheckBox
    Friend WithEvents btnGenerateProof As DalbeRex.HoverButton
    Friend WithEvents btnStartAutomation As DalbeRex.HoverButton
    Friend WithEvents btnNext As DalbeRex.HoverButton
End Class
