<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditAddresses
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
        Me.pnlEditAddresses = New DalbeRex.TextHeaderPanel()
        Me.dgvAddresses = New DalbeRex.HPDataGridView()
        Me.btnRemove = New DalbeRex.HoverButton()
        Me.btnBack = New DalbeRex.HoverButton()
        Me.btnNext = New DalbeRex.HoverButton()
        CType(Me.dgvAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.pnlEditAddresses.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlEditAddresses)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlMain.TabIndex = 5
        '
        'pnlEditAddresses
        '
        Me.pnlEditAddresses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlEditAddresses.AutoCollapse = True
        Me.pnlEditAddresses.BackColor = System.Drawing.Color.White
        Me.pnlEditAddresses.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlEditAddresses.BorderColorFocused = System.Drawing.Color.White
        Me.pnlEditAddresses.BorderWidth = 1
        Me.pnlEditAddresses.DisplayBorder = True
        Me.pnlEditAddresses.DisplayExtraText = False
        Me.pnlEditAddresses.DisplayHeaderImage = False
        Me.pnlEditAddresses.EnableCollapse = True
        Me.pnlEditAddresses.ExtraText = ""
        Me.pnlEditAddresses.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlEditAddresses.ExtraTextPadding = 10
        Me.pnlEditAddresses.FilterComboOffset = 50
        Me.pnlEditAddresses.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlEditAddresses.ForeColor = System.Drawing.Color.White
        Me.pnlEditAddresses.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlEditAddresses.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlEditAddresses.HeaderHeight = 28
        Me.pnlEditAddresses.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlEditAddresses.HeaderImagePadding = 5
        Me.pnlEditAddresses.IsCollapsed = False
        Me.pnlEditAddresses.Location = New System.Drawing.Point(0, 0)
        Me.pnlEditAddresses.MaxPanelHeight = 100
        Me.pnlEditAddresses.Name = "pnlEditAddresses"
        Me.pnlEditAddresses.Size = New System.Drawing.Size(405, 563)
        Me.pnlEditAddresses.Style = DalbeRex.Globals.eStyleType.Vertical
        Me.pnlEditAddresses.TabIndex = 2
        Me.pnlEditAddresses.Text = "No addresses"
        Me.pnlEditAddresses.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlEditAddresses.TextPadding = 10
        Me.pnlEditAddresses.Controls.Add(Me.dgvAddresses)
        Me.pnlEditAddresses.Controls.Add(Me.btnRemove)
        Me.pnlEditAddresses.Controls.Add(Me.btnBack)
        Me.pnlEditAddresses.Controls.Add(Me.btnNext)
        '
        'dgvAddresses
        '
        Me.dgvAddresses.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvAddresses.Location = New System.Drawing.Point(12, 40)
        Me.dgvAddresses.Name = "dgvAddresses"
        Me.dgvAddresses.Size = New System.Drawing.Size(380, 430)
        Me.dgvAddresses.TabIndex = 201
        Me.dgvAddresses.AllowUserToAddRows = False
        Me.dgvAddresses.AllowUserToDeleteRows = False
        Me.dgvAddresses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvAddresses.BackgroundColor = System.Drawing.Color.White
        Me.dgvAddresses.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'btnRemove
        '
        Me.btnRemove.AlwaysSelected = False
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnRemove.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnRemove.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnRemove.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnRemove.BorderWidth = 2
        Me.btnRemove.DisplayBorder = True
        Me.btnRemove.ForeColor = System.Drawing.Color.White
        Me.btnRemove.HelpText = ""
        Me.btnRemove.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnRemove.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnRemove.HighlightForeColor = System.Drawing.Color.White
        Me.btnRemove.Location = New System.Drawing.Point(12, 480)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(150, 32)
        Me.btnRemove.SlidePanel = Nothing
        Me.btnRemove.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.btnRemove.TabIndex = 202
        Me.btnRemove.Text = "Remove address"
        Me.btnRemove.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnRemove.UnderLineWhenFocused = False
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
        'frmEditAddresses
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmEditAddresses"
        Me.Text = "frmEditAddresses"
        CType(Me.dgvAddresses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlEditAddresses.ResumeLayout(False)
        Me.pnlEditAddresses.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlEditAddresses As DalbeRex.TextHeaderPanel
    Friend WithEvents dgvAddresses As DalbeRex.HPDataGridView
    Friend WithEvents btnRemove As DalbeRex.HoverButton
    Friend WithEvents btnBack As DalbeRex.HoverButton
    Friend WithEvents btnNext As DalbeRex.HoverButton
End Class
