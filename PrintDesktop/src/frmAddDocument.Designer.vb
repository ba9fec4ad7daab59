<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddDocument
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
        Me.pnlAddDocument = New DalbeRex.TextHeaderPanel()
        Me.AddDocument_lbl_Maintenance = New System.Windows.Forms.Label()
        Me.btnBack = New DalbeRex.HoverButton()
        Me.pnlAddDocumentMain = New DalbeRex.BorderPanel()
        Me.fpAddDocument = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlMain.SuspendLayout()
        Me.pnlAddDocument.SuspendLayout()
        Me.pnlAddDocumentMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlAddDocument)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlMain.TabIndex = 5
        '
        'pnlAddDocument
        '
        Me.pnlAddDocument.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAddDocument.AutoCollapse = True
        Me.pnlAddDocument.BackColor = System.Drawing.Color.White
        Me.pnlAddDocument.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlAddDocument.BorderColorFocused = System.Drawing.Color.White
        Me.pnlAddDocument.BorderWidth = 1
        Me.pnlAddDocument.Controls.Add(Me.btnBack)
        Me.pnlAddDocument.Controls.Add(Me.pnlAddDocumentMain)
        Me.pnlAddDocument.Controls.Add(Me.AddDocument_lbl_Maintenance)
        Me.pnlAddDocument.DisplayBorder = True
        Me.pnlAddDocument.DisplayExtraText = False
        Me.pnlAddDocument.DisplayHeaderImage = False
        Me.pnlAddDocument.EnableCollapse = True
        Me.pnlAddDocument.ExtraText = ""
        Me.pnlAddDocument.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlAddDocument.ExtraTextPadding = 10
        Me.pnlAddDocument.FilterComboOffset = 50
        Me.pnlAddDocument.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlAddDocument.ForeColor = System.Drawing.Color.White
        Me.pnlAddDocument.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlAddDocument.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlAddDocument.HeaderHeight = 28
        Me.pnlAddDocument.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlAddDocument.HeaderImagePadding = 5
        Me.pnlAddDocument.IsCollapsed = False
        Me.pnlAddDocument.Location = New System.Drawing.Point(0, 0)
        Me.pnlAddDocument.MaxPanelHeight = 100
        Me.pnlAddDocument.Name = "pnlAddDocument"
        Me.pnlAddDocument.Size = New System.Drawing.Size(405, 563)
        Me.pnlAddDocument.Style = DalbeRex.Globals.eStyleType.Vertical
        Me.pnlAddDocument.TabIndex = 2
        Me.pnlAddDocument.Text = "Add to your mailing"
        Me.pnlAddDocument.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlAddDocument.TextPadding = 10
        '
        'AddDocument_lbl_Maintenance
        '
        Me.AddDocument_lbl_Maintenance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddDocument_lbl_Maintenance.ForeColor = System.Drawing.Color.Black
        Me.AddDocument_lbl_Maintenance.Location = New System.Drawing.Point(12, 470)
        Me.AddDocument_lbl_Maintenance.Name = "AddDocument_lbl_Maintenance"
        Me.AddDocument_lbl_Maintenance.Size = New System.Drawing.Size(380, 40)
        Me.AddDocument_lbl_Maintenance.TabIndex = 62
        Me.AddDocument_lbl_Maintenance.Text = "The document library is closed for maintenance. You can still upload your own PDF."
        Me.AddDocument_lbl_Maintenance.Visible = False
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
        'pnlAddDocumentMain
        '
        Me.pnlAddDocumentMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAddDocumentMain.BackColor = System.Drawing.Color.White
        Me.pnlAddDocumentMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlAddDocumentMain.BorderWidth = 1
        Me.pnlAddDocumentMain.Controls.Add(Me.fpAddDocument)
        Me.pnlAddDocumentMain.DisplayBorder = False
        Me.pnlAddDocumentMain.DisplayHandleShadow = True
        Me.pnlAddDocumentMain.ForeColorHighlighted = System.Drawing.Color.White
        Me.pnlAddDocumentMain.HandleAlign = DalbeRex.BorderPanel.eHandleAlign.Top
        Me.pnlAddDocumentMain.HandleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlAddDocumentMain.HandleShadowColor = System.Drawing.Color.Silver
        Me.pnlAddDocumentMain.HandleShadowWidth = 2
        Me.pnlAddDocumentMain.HandleWidth = 10
        Me.pnlAddDocumentMain.Location = New System.Drawing.Point(7, 37)
        Me.pnlAddDocumentMain.Name = "pnlAddDocumentMain"
        Me.pnlAddDocumentMain.Size = New System.Drawing.Size(390, 425)
        Me.pnlAddDocumentMain.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.pnlAddDocumentMain.TabIndex = 3
        '
        'fpAddDocument
        '
        Me.fpAddDocument.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fpAddDocument.AutoScroll = True
        Me.fpAddDocument.Location = New System.Drawing.Point(1, 1)
        Me.fpAddDocument.Name = "fpAddDocument"
        Me.fpAddDocument.Size = New System.Drawing.Size(388, 423)
        Me.fpAddDocument.TabIndex = 2
        Me.fpAddDocument.TabStop = True
        '
        'frmAddDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmAddDocument"
        Me.Text = "frmAddDocument"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlAddDocument.ResumeLayout(False)
        Me.pnlAddDocument.PerformLayout()
        Me.pnlAddDocumentMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlAddDocument As DalbeRex.TextHeaderPanel
    Friend WithEvents AddDocument_lbl_Maintenance As System.Windows.Forms.Label
    Friend WithEvents btnBack As DalbeRex.HoverButton
    Friend WithEvents pnlAddDocumentMain As DalbeRex.BorderPanel
    Friend WithEvents fpAddDocument As System.Windows.Forms.FlowLayoutPanel
End Class
