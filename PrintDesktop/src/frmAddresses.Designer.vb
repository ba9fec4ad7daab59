<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddresses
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
        Me.pnlAddresses = New DalbeRex.TextHeaderPanel()
        Me.lblAddressCount = New System.Windows.Forms.Label()
        Me.btnExtractAddresses = New DalbeRex.HoverButton()
        Me.btnAddAddresses = New DalbeRex.HoverButton()
        Me.btnEditAddresses = New DalbeRex.HoverButton()
        Me.btnBack = New DalbeRex.HoverButton()
        Me.pnlMain.SuspendLayout()
        Me.pnlAddresses.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlAddresses)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlMain.TabIndex = 5
        '
        'pnlAddresses
        '
        Me.pnlAddresses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAddresses.AutoCollapse = True
        Me.pnlAddresses.BackColor = System.Drawing.Color.White
        Me.pnlAddresses.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlAddresses.BorderColorFocused = System.Drawing.Color.White
        Me.pnlAddresses.BorderWidth = 1
        Me.pnlAddresses.DisplayBorder = True
        Me.pnlAddresses.DisplayExtraText = False
        Me.pnlAddresses.DisplayHeaderImage = False
        Me.pnlAddresses.EnableCollapse = True
        Me.pnlAddresses.ExtraText = ""
        Me.pnlAddresses.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlAddresses.ExtraTextPadding = 10
        Me.pnlAddresses.FilterComboOffset = 50
        Me.pnlAddresses.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlAddresses.ForeColor = System.Drawing.Color.White
        Me.pnlAddresses.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlAddresses.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlAddresses.HeaderHeight = 28
        Me.pnlAddresses.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlAddresses.HeaderImagePadding = 5
        Me.pnlAddresses.IsCollapsed = False
        Me.pnlAddresses.Location = New System.Drawing.Point(0, 0)
        Me.pnlAddresses.MaxPanelHeight = 100
        Me.pnlAddresses.Name = "pnlAddresses"
        Me.pnlAddresses.Size = New System.Drawing.Size(405, 563)
        Me.pnlAddresses.Style = DalbeRex.Globals.eStyleType.Vertical
        Me.pnlAddresses.TabIndex = 2
        Me.pnlAddresses.Text = "Addresses"
        Me.pnlAddresses.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlAddresses.TextPadding = 10
        Me.pnlAddresses.Controls.Add(Me.lblAddressCount)
        Me.pnlAddresses.Controls.Add(Me.btnExtractAddresses)
        Me.pnlAddresses.Controls.Add(Me.btnAddAddresses)
        Me.pnlAddresses.Controls.Add(Me.btnEditAddresses)
        Me.pnlAddresses.Controls.Add(Me.btnBack)
        '
        'lblAddressCount
        '
        Me.lblAddressCount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAddressCount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddressCount.ForeColor = System.Drawing.Color.Black
        Me.lblAddressCount.Location = New System.Drawing.Point(12, 40)
        Me.lblAddressCount.Name = "lblAddressCount"
        Me.lblAddressCount.Size = New System.Drawing.Size(380, 20)
        Me.lblAddressCount.TabIndex = 1
        Me.lblAddressCount.Text = "No addresses yet"
        '
        'btnExtractAddresses
        '
        Me.btnExtractAddresses.AlwaysSelected = False
        Me.btnExtractAddresses.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExtractAddresses.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnExtractAddresses.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnExtractAddresses.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnExtractAddresses.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnExtractAddresses.BorderWidth = 2
        Me.btnExtractAddresses.DisplayBorder = True
        Me.btnExtractAddresses.ForeColor = System.Drawing.Color.White
        Me.btnExtractAddresses.HelpText = ""
        Me.btnExtractAddresses.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnExtractAddresses.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnExtractAddresses.HighlightForeColor = System.Drawing.Color.White
        Me.btnExtractAddresses.Location = New System.Drawing.Point(12, 70)
        Me.btnExtractAddresses.Name = "btnExtractAddresses"
        Me.btnExtractAddresses.Size = New System.Drawing.Size(380, 32)
        Me.btnExtractAddresses.SlidePanel = Nothing
        Me.btnExtractAddresses.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.btnExtractAddresses.TabIndex = 201
        Me.btnExtractAddresses.Text = "Extract the addresses from the document"
        Me.btnExtractAddresses.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnExtractAddresses.UnderLineWhenFocused = False
        '
        'btnAddAddresses
        '
        Me.btnAddAddresses.AlwaysSelected = False
        Me.btnAddAddresses.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddAddresses.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnAddAddresses.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnAddAddresses.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnAddAddresses.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnAddAddresses.BorderWidth = 2
        Me.btnAddAddresses.DisplayBorder = True
        Me.btnAddAddresses.ForeColor = System.Drawing.Color.White
        Me.btnAddAddresses.HelpText = ""
        Me.btnAddAddresses.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnAddAddresses.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnAddAddresses.HighlightForeColor = System.Drawing.Color.White
        Me.btnAddAddresses.Location = New System.Drawing.Point(12, 112)
        Me.btnAddAddresses.Name = "btnAddAddresses"
        Me.btnAddAddresses.Size = New System.Drawing.Size(380, 32)
        Me.btnAddAddresses.SlidePanel = Nothing
        Me.btnAddAddresses.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.btnAddAddresses.TabIndex = 202
        Me.btnAddAddresses.Text = "Add or import addresses"
        Me.btnAddAddresses.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnAddAddresses.UnderLineWhenFocused = False
        '
        'btnEditAddresses
        '
        Me.btnEditAddresses.AlwaysSelected = False
        Me.btnEditAddresses.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditAddresses.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnEditAddresses.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnEditAddresses.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnEditAddresses.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnEditAddresses.BorderWidth = 2
        Me.btnEditAddresses.DisplayBorder = True
        Me.btnEditAddresses.ForeColor = System.Drawing.Color.White
        Me.btnEditAddresses.HelpText = ""
        Me.btnEditAddresses.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnEditAddresses.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnEditAddresses.HighlightForeColor = System.Drawing.Color.White
        Me.btnEditAddresses.Location = New System.Drawing.Point(12, 154)
        Me.btnEditAddresses.Name = "btnEditAddresses"
        Me.btnEditAddresses.Size = New System.Drawing.Size(380, 32)
        Me.btnEditAddresses.SlidePanel = Nothing
        Me.btnEditAddresses.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.btnEditAddresses.TabIndex = 203
        Me.btnEditAddresses.Text = "View and edit the addresses"
        Me.btnEditAddresses.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnEditAddresses.UnderLineWhenFocused = False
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
        Me.btnBack.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.btnBack.TabIndex = 301
        Me.btnBack.Text = "Back"
        Me.btnBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBack.UnderLineWhenFocused = False
        '
        'frmAddresses
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmAddresses"
        Me.Text = "frmAddresses"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlAddresses.ResumeLayout(False)
        Me.pnlAddresses.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlAddresses As DalbeRex.TextHeaderPanel
    Friend WithEvents lblAddressCount As System.Windows.Forms.Label
    Friend WithEvents btnExtractAddresses As DalbeRex.HoverButton
    Friend WithEvents btnAddAddresses As DalbeRex.HoverButton
    Friend WithEvents btnEditAddresses As DalbeRex.HoverButton
    Friend WithEvents btnBack As DalbeRex.HoverButton
End Class
