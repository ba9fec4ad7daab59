<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnvelopePreference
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
        Me.pnlEnvelopePreference = New DalbeRex.TextHeaderPanel()
        Me.pnlEnvelopePreferenceMain = New DalbeRex.BorderPanel()
        Me.btnBack = New DalbeRex.HoverButton()
        Me.lblEnvelopeSize = New System.Windows.Forms.Label()
        Me.cmbEnvelopeSize = New DalbeRex.FlatComboBox()
        Me.lblOuterEnvelope = New System.Windows.Forms.Label()
        Me.chkClosedFaceEnvelope = New DalbeRex.HPCheckBox()
        Me.cmbClosedFaceEnvelope = New DalbeRex.FlatComboBox()
        Me.lblReturnAddress = New System.Windows.Forms.Label()
        Me.txtReturnAddress = New DalbeRex.TextBox()
        Me.pnlMain.SuspendLayout()
        Me.pnlEnvelopePreference.SuspendLayout()
        Me.pnlEnvelopePreferenceMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlEnvelopePreference)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlMain.TabIndex = 6
        '
        'pnlEnvelopePreference
        '
        Me.pnlEnvelopePreference.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlEnvelopePreference.AutoCollapse = True
        Me.pnlEnvelopePreference.BackColor = System.Drawing.Color.White
        Me.pnlEnvelopePreference.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlEnvelopePreference.BorderColorFocused = System.Drawing.Color.White
        Me.pnlEnvelopePreference.BorderWidth = 1
        Me.pnlEnvelopePreference.Controls.Add(Me.btnBack)
        Me.pnlEnvelopePreference.Controls.Add(Me.pnlEnvelopePreferenceMain)
        Me.pnlEnvelopePreference.DisplayBorder = True
        Me.pnlEnvelopePreference.DisplayExtraText = False
        Me.pnlEnvelopePreference.DisplayHeaderImage = False
        Me.pnlEnvelopePreference.EnableCollapse = True
        Me.pnlEnvelopePreference.ExtraText = ""
        Me.pnlEnvelopePreference.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlEnvelopePreference.ExtraTextPadding = 10
        Me.pnlEnvelopePreference.FilterComboOffset = 50
        Me.pnlEnvelopePreference.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlEnvelopePreference.ForeColor = System.Drawing.Color.White
        Me.pnlEnvelopePreference.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlEnvelopePreference.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlEnvelopePreference.HeaderHeight = 28
        Me.pnlEnvelopePreference.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlEnvelopePreference.HeaderImagePadding = 5
        Me.pnlEnvelopePreference.IsCollapsed = False
        Me.pnlEnvelopePreference.Location = New System.Drawing.Point(0, 0)
        Me.pnlEnvelopePreference.MaxPanelHeight = 100
        Me.pnlEnvelopePreference.Name = "pnlEnvelopePreference"
        Me.pnlEnvelopePreference.Size = New System.Drawing.Size(405, 563)
        Me.pnlEnvelopePreference.Style = DalbeRex.Globals.eStyleType.Style2
        Me.pnlEnvelopePreference.TabIndex = 2
        Me.pnlEnvelopePreference.Text = "Envelope preference"
        Me.pnlEnvelopePreference.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlEnvelopePreference.TextPadding = 10
        '
        'pnlEnvelopePreferenceMain
        '
        Me.pnlEnvelopePreferenceMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlEnvelopePreferenceMain.BackColor = System.Drawing.Color.White
        Me.pnlEnvelopePreferenceMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlEnvelopePreferenceMain.BorderWidth = 1
        Me.pnlEnvelopePreferenceMain.Controls.Add(Me.lblEnvelopeSize)
        Me.pnlEnvelopePreferenceMain.Controls.Add(Me.cmbEnvelopeSize)
        Me.pnlEnvelopePreferenceMain.Controls.Add(Me.lblOuterEnvelope)
        Me.pnlEnvelopePreferenceMain.Controls.Add(Me.chkClosedFaceEnvelope)
        Me.pnlEnvelopePreferenceMain.Controls.Add(Me.cmbClosedFaceEnvelope)
        Me.pnlEnvelopePreferenceMain.Controls.Add(Me.lblReturnAddress)
        Me.pnlEnvelopePreferenceMain.Controls.Add(Me.txtReturnAddress)
        Me.pnlEnvelopePreferenceMain.DisplayBorder = False
        Me.pnlEnvelopePreferenceMain.DisplayHandleShadow = True
        Me.pnlEnvelopePreferenceMain.ForeColorHighlighted = System.Drawing.Color.White
        Me.pnlEnvelopePreferenceMain.HandleAlign = DalbeRex.BorderPanel.eHandleAlign.Left
        Me.pnlEnvelopePreferenceMain.HandleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlEnvelopePreferenceMain.HandleShadowColor = System.Drawing.Color.Silver
        Me.pnlEnvelopePreferenceMain.HandleShadowWidth = 2
        Me.pnlEnvelopePreferenceMain.HandleWidth = 10
        Me.pnlEnvelopePreferenceMain.Location = New System.Drawing.Point(7, 37)
        Me.pnlEnvelopePreferenceMain.Name = "pnlEnvelopePreferenceMain"
        Me.pnlEnvelopePreferenceMain.Size = New System.Drawing.Size(390, 473)
        Me.pnlEnvelopePreferenceMain.Style = DalbeRex.Globals.eStyleType.Style1
        Me.pnlEnvelopePreferenceMain.TabIndex = 3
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
        'lblEnvelopeSize
        '
        Me.lblEnvelopeSize.AutoSize = True
        Me.lblEnvelopeSize.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnvelopeSize.ForeColor = System.Drawing.Color.Black
        Me.lblEnvelopeSize.Location = New System.Drawing.Point(15, 12)
        Me.lblEnvelopeSize.Name = "lblEnvelopeSize"
        Me.lblEnvelopeSize.TabIndex = 0
        Me.lblEnvelopeSize.Text = "Envelope size"
        '
        'cmbEnvelopeSize
        '
        Me.cmbEnvelopeSize.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbEnvelopeSize.BorderColor = System.Drawing.Color.Silver
        Me.cmbEnvelopeSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEnvelopeSize.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEnvelopeSize.HelpText = ""
        Me.cmbEnvelopeSize.Location = New System.Drawing.Point(15, 32)
        Me.cmbEnvelopeSize.Name = "cmbEnvelopeSize"
        Me.cmbEnvelopeSize.Size = New System.Drawing.Size(355, 21)
        Me.cmbEnvelopeSize.SlidePanel = Nothing
        Me.cmbEnvelopeSize.TabIndex = 1
        '
        'lblOuterEnvelope
        '
        Me.lblOuterEnvelope.AutoSize = True
        Me.lblOuterEnvelope.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOuterEnvelope.ForeColor = System.Drawing.Color.Black
        Me.lblOuterEnvelope.Location = New System.Drawing.Point(15, 70)
        Me.lblOuterEnvelope.Name = "lblOuterEnvelope"
        Me.lblOuterEnvelope.TabIndex = 2
        Me.lblOuterEnvelope.Text = "Outer envelope"
        '
        'chkClosedFaceEnvelope
        '
        Me.chkClosedFaceEnvelope.AutoSize = True
        Me.chkClosedFaceEnvelope.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClosedFaceEnvelope.FocusBorderColour = System.Drawing.Color.Black
        Me.chkClosedFaceEnvelope.ForeColor = System.Drawing.Color.Black
        Me.chkClosedFaceEnvelope.HelpText = ""
        Me.chkClosedFaceEnvelope.Location = New System.Drawing.Point(15, 90)
        Me.chkClosedFaceEnvelope.Name = "chkClosedFaceEnvelope"
        Me.chkClosedFaceEnvelope.Size = New System.Drawing.Size(340, 17)
        Me.chkClosedFaceEnvelope.SlidePanel = Nothing
        Me.chkClosedFaceEnvelope.TabIndex = 3
        Me.chkClosedFaceEnvelope.Text = "Use a closed-face envelope"
        Me.chkClosedFaceEnvelope.UseVisualStyleBackColor = True
        '
        'cmbClosedFaceEnvelope
        '
        Me.cmbClosedFaceEnvelope.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbClosedFaceEnvelope.BorderColor = System.Drawing.Color.Silver
        Me.cmbClosedFaceEnvelope.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClosedFaceEnvelope.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClosedFaceEnvelope.HelpText = ""
        Me.cmbClosedFaceEnvelope.Location = New System.Drawing.Point(15, 114)
        Me.cmbClosedFaceEnvelope.Name = "cmbClosedFaceEnvelope"
        Me.cmbClosedFaceEnvelope.Size = New System.Drawing.Size(355, 21)
        Me.cmbClosedFaceEnvelope.SlidePanel = Nothing
        Me.cmbClosedFaceEnvelope.TabIndex = 4
        '
        'lblReturnAddress
        '
        Me.lblReturnAddress.AutoSize = True
        Me.lblReturnAddress.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReturnAddress.ForeColor = System.Drawing.Color.Black
        Me.lblReturnAddress.Location = New System.Drawing.Point(15, 152)
        Me.lblReturnAddress.Name = "lblReturnAddress"
        Me.lblReturnAddress.TabIndex = 5
        Me.lblReturnAddress.Text = "Return address"
        '
        'txtReturnAddress
        '
        Me.txtReturnAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReturnAddress.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReturnAddress.HelpText = ""
        Me.txtReturnAddress.Multiline = True
        Me.txtReturnAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReturnAddress.Location = New System.Drawing.Point(15, 172)
        Me.txtReturnAddress.Name = "txtReturnAddress"
        Me.txtReturnAddress.Size = New System.Drawing.Size(355, 100)
        Me.txtReturnAddress.SlidePanel = Nothing
        Me.txtReturnAddress.TabIndex = 6
        Me.txtReturnAddress.Text = ""
        '
        'frmEnvelopePreference
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmEnvelopePreference"
        Me.Text = "frmEnvelopePreference"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlEnvelopePreference.ResumeLayout(False)
        Me.pnlEnvelopePreferenceMain.ResumeLayout(False)
        Me.pnlEnvelopePreferenceMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlEnvelopePreference As DalbeRex.TextHeaderPanel
    Friend WithEvents pnlEnvelopePreferenceMain As DalbeRex.BorderPanel
    Friend WithEvents btnBack As DalbeRex.HoverButton
    Friend WithEvents lblEnvelopeSize As System.Windows.Forms.Label
    Friend WithEvents cmbEnvelopeSize As DalbeRex.FlatComboBox
    Friend WithEvents lblOuterEnvelope As System.Windows.Forms.Label
    Friend WithEvents chkClosedFaceEnvelope As DalbeRex.HPCheckBox
    Friend WithEvents cmbClosedFaceEnvelope As DalbeRex.FlatComboBox
    Friend WithEvents lblReturnAddress As System.Windows.Forms.Label
    Friend WithEvents txtReturnAddress As DalbeRex.TextBox
End Class
