<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintAndPost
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
        Me.pnlPrintAndPost = New DalbeRex.TextHeaderPanel()
        Me.pnlPrintAndPostMain = New DalbeRex.BorderPanel()
        Me.btnGenerateProof = New DalbeRex.HoverButton()
        Me.btnBack = New DalbeRex.HoverButton()
        Me.lblPrinting = New System.Windows.Forms.Label()
        Me.chkPrintMono = New DalbeRex.HPCheckBox()
        Me.chkPrintDuplex = New DalbeRex.HPCheckBox()
        Me.lblDeliveryType = New System.Windows.Forms.Label()
        Me.cmbDeliveryType = New DalbeRex.FlatComboBox()
        Me.lblDespatch = New System.Windows.Forms.Label()
        Me.chkDespatchASAP = New DalbeRex.HPCheckBox()
        Me.dtpDespatchDate = New DalbeRex.HRDateTimePicker()
        Me.chkAutoSubmit = New DalbeRex.HPCheckBox()
        Me.btnEnvelopePreference = New DalbeRex.HoverButton()
        Me.btnSyrato = New DalbeRex.HoverButton()
        Me.lblSummary = New System.Windows.Forms.Label()
        Me.pnlMain.SuspendLayout()
        Me.pnlPrintAndPost.SuspendLayout()
        Me.pnlPrintAndPostMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlPrintAndPost)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlMain.TabIndex = 6
        '
        'pnlPrintAndPost
        '
        Me.pnlPrintAndPost.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPrintAndPost.AutoCollapse = True
        Me.pnlPrintAndPost.BackColor = System.Drawing.Color.White
        Me.pnlPrintAndPost.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlPrintAndPost.BorderColorFocused = System.Drawing.Color.White
        Me.pnlPrintAndPost.BorderWidth = 1
        Me.pnlPrintAndPost.Controls.Add(Me.btnGenerateProof)
        Me.pnlPrintAndPost.Controls.Add(Me.btnBack)
        Me.pnlPrintAndPost.Controls.Add(Me.pnlPrintAndPostMain)
        Me.pnlPrintAndPost.DisplayBorder = True
        Me.pnlPrintAndPost.DisplayExtraText = False
        Me.pnlPrintAndPost.DisplayHeaderImage = False
        Me.pnlPrintAndPost.EnableCollapse = True
        Me.pnlPrintAndPost.ExtraText = ""
        Me.pnlPrintAndPost.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlPrintAndPost.ExtraTextPadding = 10
        Me.pnlPrintAndPost.FilterComboOffset = 50
        Me.pnlPrintAndPost.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPrintAndPost.ForeColor = System.Drawing.Color.White
        Me.pnlPrintAndPost.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlPrintAndPost.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlPrintAndPost.HeaderHeight = 28
        Me.pnlPrintAndPost.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlPrintAndPost.HeaderImagePadding = 5
        Me.pnlPrintAndPost.IsCollapsed = False
        Me.pnlPrintAndPost.Location = New System.Drawing.Point(0, 0)
        Me.pnlPrintAndPost.MaxPanelHeight = 100
        Me.pnlPrintAndPost.Name = "pnlPrintAndPost"
        Me.pnlPrintAndPost.Size = New System.Drawing.Size(405, 563)
        Me.pnlPrintAndPost.Style = DalbeRex.Globals.eStyleType.Style2
        Me.pnlPrintAndPost.TabIndex = 2
        Me.pnlPrintAndPost.Text = "Print and post"
        Me.pnlPrintAndPost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlPrintAndPost.TextPadding = 10
        '
        'pnlPrintAndPostMain
        '
        Me.pnlPrintAndPostMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPrintAndPostMain.BackColor = System.Drawing.Color.White
        Me.pnlPrintAndPostMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlPrintAndPostMain.BorderWidth = 1
        Me.pnlPrintAndPostMain.Controls.Add(Me.lblPrinting)
        Me.pnlPrintAndPostMain.Controls.Add(Me.chkPrintMono)
        Me.pnlPrintAndPostMain.Controls.Add(Me.chkPrintDuplex)
        Me.pnlPrintAndPostMain.Controls.Add(Me.lblDeliveryType)
        Me.pnlPrintAndPostMain.Controls.Add(Me.cmbDeliveryType)
        Me.pnlPrintAndPostMain.Controls.Add(Me.lblDespatch)
        Me.pnlPrintAndPostMain.Controls.Add(Me.chkDespatchASAP)
        Me.pnlPrintAndPostMain.Controls.Add(Me.dtpDespatchDate)
        Me.pnlPrintAndPostMain.Controls.Add(Me.chkAutoSubmit)
        Me.pnlPrintAndPostMain.Controls.Add(Me.btnEnvelopePreference)
        Me.pnlPrintAndPostMain.Controls.Add(Me.btnSyrato)
        Me.pnlPrintAndPostMain.Controls.Add(Me.lblSummary)
        Me.pnlPrintAndPostMain.DisplayBorder = False
        Me.pnlPrintAndPostMain.DisplayHandleShadow = True
        Me.pnlPrintAndPostMain.ForeColorHighlighted = System.Drawing.Color.White
        Me.pnlPrintAndPostMain.HandleAlign = DalbeRex.BorderPanel.eHandleAlign.Left
        Me.pnlPrintAndPostMain.HandleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlPrintAndPostMain.HandleShadowColor = System.Drawing.Color.Silver
        Me.pnlPrintAndPostMain.HandleShadowWidth = 2
        Me.pnlPrintAndPostMain.HandleWidth = 10
        Me.pnlPrintAndPostMain.Location = New System.Drawing.Point(7, 37)
        Me.pnlPrintAndPostMain.Name = "pnlPrintAndPostMain"
        Me.pnlPrintAndPostMain.Size = New System.Drawing.Size(390, 473)
        Me.pnlPrintAndPostMain.Style = DalbeRex.Globals.eStyleType.Style1
        Me.pnlPrintAndPostMain.TabIndex = 3
        '
        'btnGenerateProof
        '
        Me.btnGenerateProof.AlwaysSelected = False
        Me.btnGenerateProof.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.btnGenerateProof.Location = New System.Drawing.Point(160, 521)
        Me.btnGenerateProof.Name = "btnGenerateProof"
        Me.btnGenerateProof.Size = New System.Drawing.Size(113, 32)
        Me.btnGenerateProof.SlidePanel = Nothing
        Me.btnGenerateProof.Style = DalbeRex.Globals.eStyleType.Style1
        Me.btnGenerateProof.TabIndex = 300
        Me.btnGenerateProof.Text = "Generate proof"
        Me.btnGenerateProof.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnGenerateProof.UnderLineWhenFocused = False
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
        Me.btnBack.Location = New System.Drawing.Point(279, 521)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(113, 32)
        Me.btnBack.SlidePanel = Nothing
        Me.btnBack.Style = DalbeRex.Globals.eStyleType.Style1
        Me.btnBack.TabIndex = 301
        Me.btnBack.Text = "Back"
        Me.btnBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBack.UnderLineWhenFocused = False
        '
        'lblPrinting
        '
        Me.lblPrinting.AutoSize = True
        Me.lblPrinting.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrinting.ForeColor = System.Drawing.Color.Black
        Me.lblPrinting.Location = New System.Drawing.Point(15, 12)
        Me.lblPrinting.Name = "lblPrinting"
                Me.lblPrinting.TabIndex = 0
        Me.lblPrinting.Text = "Printing"
        '
        'chkPrintMono
        '
        Me.chkPrintMono.AutoSize = True
        Me.chkPrintMono.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintMono.FocusBorderColour = System.Drawing.Color.Black
        Me.chkPrintMono.ForeColor = System.Drawing.Color.Black
        Me.chkPrintMono.HelpText = ""
        Me.chkPrintMono.Location = New System.Drawing.Point(15, 32)
        Me.chkPrintMono.Name = "chkPrintMono"
        Me.chkPrintMono.Size = New System.Drawing.Size(340, 17)
        Me.chkPrintMono.SlidePanel = Nothing
        Me.chkPrintMono.TabIndex = 1
        Me.chkPrintMono.Text = "Print in black and white"
        Me.chkPrintMono.UseVisualStyleBackColor = True
        '
        'chkPrintDuplex
        '
        Me.chkPrintDuplex.AutoSize = True
        Me.chkPrintDuplex.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintDuplex.FocusBorderColour = System.Drawing.Color.Black
        Me.chkPrintDuplex.ForeColor = System.Drawing.Color.Black
        Me.chkPrintDuplex.HelpText = ""
        Me.chkPrintDuplex.Location = New System.Drawing.Point(15, 56)
        Me.chkPrintDuplex.Name = "chkPrintDuplex"
        Me.chkPrintDuplex.Size = New System.Drawing.Size(340, 17)
        Me.chkPrintDuplex.SlidePanel = Nothing
        Me.chkPrintDuplex.TabIndex = 2
        Me.chkPrintDuplex.Text = "Print on both sides of the paper"
        Me.chkPrintDuplex.UseVisualStyleBackColor = True
        '
        'lblDeliveryType
        '
        Me.lblDeliveryType.AutoSize = True
        Me.lblDeliveryType.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeliveryType.ForeColor = System.Drawing.Color.Black
        Me.lblDeliveryType.Location = New System.Drawing.Point(15, 92)
        Me.lblDeliveryType.Name = "lblDeliveryType"
        Me.lblDeliveryType.TabIndex = 3
        Me.lblDeliveryType.Text = "Delivery"
        '
        'cmbDeliveryType
        '
        Me.cmbDeliveryType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDeliveryType.BorderColor = System.Drawing.Color.Silver
        Me.cmbDeliveryType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeliveryType.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDeliveryType.HelpText = ""
        Me.cmbDeliveryType.Location = New System.Drawing.Point(15, 112)
        Me.cmbDeliveryType.Name = "cmbDeliveryType"
        Me.cmbDeliveryType.Size = New System.Drawing.Size(355, 21)
        Me.cmbDeliveryType.SlidePanel = Nothing
        Me.cmbDeliveryType.TabIndex = 4
        '
        'lblDespatch
        '
        Me.lblDespatch.AutoSize = True
        Me.lblDespatch.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDespatch.ForeColor = System.Drawing.Color.Black
        Me.lblDespatch.Location = New System.Drawing.Point(15, 150)
        Me.lblDespatch.Name = "lblDespatch"
        Me.lblDespatch.TabIndex = 5
        Me.lblDespatch.Text = "Despatch"
        '
        'chkDespatchASAP
        '
        Me.chkDespatchASAP.AutoSize = True
        Me.chkDespatchASAP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDespatchASAP.FocusBorderColour = System.Drawing.Color.Black
        Me.chkDespatchASAP.ForeColor = System.Drawing.Color.Black
        Me.chkDespatchASAP.HelpText = ""
        Me.chkDespatchASAP.Location = New System.Drawing.Point(15, 170)
        Me.chkDespatchASAP.Name = "chkDespatchASAP"
        Me.chkDespatchASAP.Size = New System.Drawing.Size(340, 17)
        Me.chkDespatchASAP.SlidePanel = Nothing
        Me.chkDespatchASAP.TabIndex = 6
        Me.chkDespatchASAP.Text = "Despatch as soon as possible"
        Me.chkDespatchASAP.UseVisualStyleBackColor = True
        '
        'dtpDespatchDate
        '
        Me.dtpDespatchDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpDespatchDate.CustomFormat = "dddd d MMMM yyyy"
        Me.dtpDespatchDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDespatchDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDespatchDate.HelpText = ""
        Me.dtpDespatchDate.Location = New System.Drawing.Point(15, 194)
        Me.dtpDespatchDate.Name = "dtpDespatchDate"
        Me.dtpDespatchDate.Size = New System.Drawing.Size(355, 21)
        Me.dtpDespatchDate.SlidePanel = Nothing
        Me.dtpDespatchDate.TabIndex = 7
        '
        'chkAutoSubmit
        '
        Me.chkAutoSubmit.AutoSize = True
        Me.chkAutoSubmit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoSubmit.FocusBorderColour = System.Drawing.Color.Black
        Me.chkAutoSubmit.ForeColor = System.Drawing.Color.Black
        Me.chkAutoSubmit.HelpText = ""
        Me.chkAutoSubmit.Location = New System.Drawing.Point(15, 230)
        Me.chkAutoSubmit.Name = "chkAutoSubmit"
        Me.chkAutoSubmit.Size = New System.Drawing.Size(340, 17)
        Me.chkAutoSubmit.SlidePanel = Nothing
        Me.chkAutoSubmit.TabIndex = 8
        Me.chkAutoSubmit.Text = "Submit the mailing without approval"
        Me.chkAutoSubmit.UseVisualStyleBackColor = True
        Me.chkAutoSubmit.Visible = False
        '
        'btnEnvelopePreference
        '
        Me.btnEnvelopePreference.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnvelopePreference.AlwaysSelected = False
        Me.btnEnvelopePreference.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnEnvelopePreference.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnEnvelopePreference.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnEnvelopePreference.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnEnvelopePreference.BorderWidth = 2
        Me.btnEnvelopePreference.DisplayBorder = True
        Me.btnEnvelopePreference.ForeColor = System.Drawing.Color.White
        Me.btnEnvelopePreference.HelpText = ""
        Me.btnEnvelopePreference.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnEnvelopePreference.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnEnvelopePreference.HighlightForeColor = System.Drawing.Color.White
        Me.btnEnvelopePreference.Location = New System.Drawing.Point(15, 262)
        Me.btnEnvelopePreference.Name = "btnEnvelopePreference"
        Me.btnEnvelopePreference.Size = New System.Drawing.Size(355, 32)
        Me.btnEnvelopePreference.SlidePanel = Nothing
        Me.btnEnvelopePreference.Style = DalbeRex.Globals.eStyleType.Style1
        Me.btnEnvelopePreference.TabIndex = 9
        Me.btnEnvelopePreference.Text = "Envelope preference"
        Me.btnEnvelopePreference.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnEnvelopePreference.UnderLineWhenFocused = False
        '
        'btnSyrato
        '
        Me.btnSyrato.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSyrato.AlwaysSelected = False
        Me.btnSyrato.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnSyrato.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnSyrato.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnSyrato.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnSyrato.BorderWidth = 2
        Me.btnSyrato.DisplayBorder = True
        Me.btnSyrato.ForeColor = System.Drawing.Color.White
        Me.btnSyrato.HelpText = ""
        Me.btnSyrato.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnSyrato.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnSyrato.HighlightForeColor = System.Drawing.Color.White
        Me.btnSyrato.Location = New System.Drawing.Point(15, 302)
        Me.btnSyrato.Name = "btnSyrato"
        Me.btnSyrato.Size = New System.Drawing.Size(355, 32)
        Me.btnSyrato.SlidePanel = Nothing
        Me.btnSyrato.Style = DalbeRex.Globals.eStyleType.Style1
        Me.btnSyrato.TabIndex = 10
        Me.btnSyrato.Text = "Syrato campaign"
        Me.btnSyrato.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSyrato.UnderLineWhenFocused = False
        '
        'lblSummary
        '
        Me.lblSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSummary.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSummary.ForeColor = System.Drawing.Color.Black
        Me.lblSummary.Location = New System.Drawing.Point(15, 346)
        Me.lblSummary.Name = "lblSummary"
        Me.lblSummary.Size = New System.Drawing.Size(355, 110)
        Me.lblSummary.TabIndex = 11
        Me.lblSummary.Text = ""
        '
        'frmPrintAndPost
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmPrintAndPost"
        Me.Text = "frmPrintAndPost"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlPrintAndPost.ResumeLayout(False)
        Me.pnlPrintAndPostMain.ResumeLayout(False)
        Me.pnlPrintAndPostMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlPrintAndPost As DalbeRex.TextHeaderPanel
    Friend WithEvents pnlPrintAndPostMain As DalbeRex.BorderPanel
    Friend WithEvents btnGenerateProof As DalbeRex.HoverButton
    Friend WithEvents btnBack As DalbeRex.HoverButton
    Friend WithEvents lblPrinting As System.Windows.Forms.Label
    Friend WithEvents chkPrintMono As DalbeRex.HPCheckBox
    Friend WithEvents chkPrintDuplex As DalbeRex.HPCheckBox
    Friend WithEvents lblDeliveryType As System.Windows.Forms.Label
    Friend WithEvents cmbDeliveryType As DalbeRex.FlatComboBox
    Friend WithEvents lblDespatch As System.Windows.Forms.Label
    Friend WithEvents chkDespatchASAP As DalbeRex.HPCheckBox
    Friend WithEvents dtpDespatchDate As DalbeRex.HRDateTimePicker
    Friend WithEvents chkAutoSubmit As DalbeRex.HPCheckBox
    Friend WithEvents btnEnvelopePreference As DalbeRex.HoverButton
    Friend WithEvents btnSyrato As DalbeRex.HoverButton
    Friend WithEvents lblSummary As System.Windows.Forms.Label
End Class
