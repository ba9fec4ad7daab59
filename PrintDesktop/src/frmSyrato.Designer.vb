<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSyrato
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
        Me.pnlSyrato = New DalbeRex.TextHeaderPanel()
        Me.pnlSyratoMain = New DalbeRex.BorderPanel()
        Me.btnBack = New DalbeRex.HoverButton()
        Me.lblSyratoCampaign = New System.Windows.Forms.Label()
        Me.cmbSyratoCampaign = New DalbeRex.FlatComboBox()
        Me.lblSyratoInfo = New System.Windows.Forms.Label()
        Me.pnlMain.SuspendLayout()
        Me.pnlSyrato.SuspendLayout()
        Me.pnlSyratoMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlSyrato)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlMain.TabIndex = 6
        '
        'pnlSyrato
        '
        Me.pnlSyrato.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSyrato.AutoCollapse = True
        Me.pnlSyrato.BackColor = System.Drawing.Color.White
        Me.pnlSyrato.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlSyrato.BorderColorFocused = System.Drawing.Color.White
        Me.pnlSyrato.BorderWidth = 1
        Me.pnlSyrato.Controls.Add(Me.btnBack)
        Me.pnlSyrato.Controls.Add(Me.pnlSyratoMain)
        Me.pnlSyrato.DisplayBorder = True
        Me.pnlSyrato.DisplayExtraText = False
        Me.pnlSyrato.DisplayHeaderImage = False
        Me.pnlSyrato.EnableCollapse = True
        Me.pnlSyrato.ExtraText = ""
        Me.pnlSyrato.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlSyrato.ExtraTextPadding = 10
        Me.pnlSyrato.FilterComboOffset = 50
        Me.pnlSyrato.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSyrato.ForeColor = System.Drawing.Color.White
        Me.pnlSyrato.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlSyrato.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlSyrato.HeaderHeight = 28
        Me.pnlSyrato.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlSyrato.HeaderImagePadding = 5
        Me.pnlSyrato.IsCollapsed = False
        Me.pnlSyrato.Location = New System.Drawing.Point(0, 0)
        Me.pnlSyrato.MaxPanelHeight = 100
        Me.pnlSyrato.Name = "pnlSyrato"
        Me.pnlSyrato.Size = New System.Drawing.Size(405, 563)
        Me.pnlSyrato.Style = DalbeRex.Globals.eStyleType.Style2
        Me.pnlSyrato.TabIndex = 2
        Me.pnlSyrato.Text = "Syrato"
        Me.pnlSyrato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlSyrato.TextPadding = 10
        '
        'pnlSyratoMain
        '
        Me.pnlSyratoMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSyratoMain.BackColor = System.Drawing.Color.White
        Me.pnlSyratoMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlSyratoMain.BorderWidth = 1
        Me.pnlSyratoMain.Controls.Add(Me.lblSyratoCampaign)
        Me.pnlSyratoMain.Controls.Add(Me.cmbSyratoCampaign)
        Me.pnlSyratoMain.Controls.Add(Me.lblSyratoInfo)
        Me.pnlSyratoMain.DisplayBorder = False
        Me.pnlSyratoMain.DisplayHandleShadow = True
        Me.pnlSyratoMain.ForeColorHighlighted = System.Drawing.Color.White
        Me.pnlSyratoMain.HandleAlign = DalbeRex.BorderPanel.eHandleAlign.Left
        Me.pnlSyratoMain.HandleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlSyratoMain.HandleShadowColor = System.Drawing.Color.Silver
        Me.pnlSyratoMain.HandleShadowWidth = 2
        Me.pnlSyratoMain.HandleWidth = 10
        Me.pnlSyratoMain.Location = New System.Drawing.Point(7, 37)
        Me.pnlSyratoMain.Name = "pnlSyratoMain"
        Me.pnlSyratoMain.Size = New System.Drawing.Size(390, 473)
        Me.pnlSyratoMain.Style = DalbeRex.Globals.eStyleType.Style1
        Me.pnlSyratoMain.TabIndex = 3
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
        'lblSyratoCampaign
        '
        Me.lblSyratoCampaign.AutoSize = True
        Me.lblSyratoCampaign.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyratoCampaign.ForeColor = System.Drawing.Color.Black
        Me.lblSyratoCampaign.Location = New System.Drawing.Point(15, 12)
        Me.lblSyratoCampaign.Name = "lblSyratoCampaign"
        Me.lblSyratoCampaign.TabIndex = 0
        Me.lblSyratoCampaign.Text = "Syrato campaign"
        '
        'cmbSyratoCampaign
        '
        Me.cmbSyratoCampaign.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSyratoCampaign.BorderColor = System.Drawing.Color.Silver
        Me.cmbSyratoCampaign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSyratoCampaign.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSyratoCampaign.HelpText = ""
        Me.cmbSyratoCampaign.Location = New System.Drawing.Point(15, 32)
        Me.cmbSyratoCampaign.Name = "cmbSyratoCampaign"
        Me.cmbSyratoCampaign.Size = New System.Drawing.Size(355, 21)
        Me.cmbSyratoCampaign.SlidePanel = Nothing
        Me.cmbSyratoCampaign.TabIndex = 1
        '
        'lblSyratoInfo
        '
        Me.lblSyratoInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSyratoInfo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyratoInfo.ForeColor = System.Drawing.Color.Black
        Me.lblSyratoInfo.Location = New System.Drawing.Point(15, 70)
        Me.lblSyratoInfo.Name = "lblSyratoInfo"
        Me.lblSyratoInfo.Size = New System.Drawing.Size(355, 60)
        Me.lblSyratoInfo.TabIndex = 2
        Me.lblSyratoInfo.Text = "The mailing also goes to the campaign's Syrato audience."
        '
        'frmSyrato
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmSyrato"
        Me.Text = "frmSyrato"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlSyrato.ResumeLayout(False)
        Me.pnlSyratoMain.ResumeLayout(False)
        Me.pnlSyratoMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlSyrato As DalbeRex.TextHeaderPanel
    Friend WithEvents pnlSyratoMain As DalbeRex.BorderPanel
    Friend WithEvents btnBack As DalbeRex.HoverButton
    Friend WithEvents lblSyratoCampaign As System.Windows.Forms.Label
    Friend WithEvents cmbSyratoCampaign As DalbeRex.FlatComboBox
    Friend WithEvents lblSyratoInfo As System.Windows.Forms.Label
End Class
