<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocuments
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
        Me.pnlDocuments = New DalbeRex.TextHeaderPanel()
        Me.btnAddDocument = New DalbeRex.HoverButton()
        Me.btnNext = New DalbeRex.HoverButton()
        Me.btnBack = New DalbeRex.HoverButton()
        Me.pnlDocumentsMain = New DalbeRex.BorderPanel()
        Me.fpDocuments = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlMain.SuspendLayout()
        Me.pnlDocuments.SuspendLayout()
        Me.pnlDocumentsMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlDocuments)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlMain.TabIndex = 5
        '
        'pnlDocuments
        '
        Me.pnlDocuments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDocuments.AutoCollapse = True
        Me.pnlDocuments.BackColor = System.Drawing.Color.White
        Me.pnlDocuments.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlDocuments.BorderColorFocused = System.Drawing.Color.White
        Me.pnlDocuments.BorderWidth = 1
        Me.pnlDocuments.Controls.Add(Me.btnBack)
        Me.pnlDocuments.Controls.Add(Me.pnlDocumentsMain)
        Me.pnlDocuments.Controls.Add(Me.btnAddDocument)
        Me.pnlDocuments.Controls.Add(Me.btnNext)
        Me.pnlDocuments.DisplayBorder = True
        Me.pnlDocuments.DisplayExtraText = False
        Me.pnlDocuments.DisplayHeaderImage = False
        Me.pnlDocuments.EnableCollapse = True
        Me.pnlDocuments.ExtraText = ""
        Me.pnlDocuments.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlDocuments.ExtraTextPadding = 10
        Me.pnlDocuments.FilterComboOffset = 50
        Me.pnlDocuments.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDocuments.ForeColor = System.Drawing.Color.White
        Me.pnlDocuments.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlDocuments.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlDocuments.HeaderHeight = 28
        Me.pnlDocuments.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlDocuments.HeaderImagePadding = 5
        Me.pnlDocuments.IsCollapsed = False
        Me.pnlDocuments.Location = New System.Drawing.Point(0, 0)
        Me.pnlDocuments.MaxPanelHeight = 100
        Me.pnlDocuments.Name = "pnlDocuments"
        Me.pnlDocuments.Size = New System.Drawing.Size(405, 563)
        Me.pnlDocuments.Style = DalbeRex.Globals.eStyleType.Vertical
        Me.pnlDocuments.TabIndex = 2
        Me.pnlDocuments.Text = "Showing 0 documents"
        Me.pnlDocuments.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlDocuments.TextPadding = 10
        '
        'btnAddDocument
        '
        Me.btnAddDocument.AlwaysSelected = False
        Me.btnAddDocument.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAddDocument.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnAddDocument.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnAddDocument.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnAddDocument.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnAddDocument.BorderWidth = 2
        Me.btnAddDocument.DisplayBorder = True
        Me.btnAddDocument.ForeColor = System.Drawing.Color.White
        Me.btnAddDocument.HelpText = ""
        Me.btnAddDocument.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnAddDocument.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnAddDocument.HighlightForeColor = System.Drawing.Color.White
        Me.btnAddDocument.Location = New System.Drawing.Point(7, 37)
        Me.btnAddDocument.Name = "btnAddDocument"
        Me.btnAddDocument.Size = New System.Drawing.Size(130, 32)
        Me.btnAddDocument.SlidePanel = Nothing
        Me.btnAddDocument.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.btnAddDocument.TabIndex = 200
        Me.btnAddDocument.Text = "Add document"
        Me.btnAddDocument.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnAddDocument.UnderLineWhenFocused = False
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
        'pnlDocumentsMain
        '
        Me.pnlDocumentsMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDocumentsMain.BackColor = System.Drawing.Color.White
        Me.pnlDocumentsMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlDocumentsMain.BorderWidth = 1
        Me.pnlDocumentsMain.Controls.Add(Me.fpDocuments)
        Me.pnlDocumentsMain.DisplayBorder = False
        Me.pnlDocumentsMain.DisplayHandleShadow = True
        Me.pnlDocumentsMain.ForeColorHighlighted = System.Drawing.Color.White
        Me.pnlDocumentsMain.HandleAlign = DalbeRex.BorderPanel.eHandleAlign.Top
        Me.pnlDocumentsMain.HandleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlDocumentsMain.HandleShadowColor = System.Drawing.Color.Silver
        Me.pnlDocumentsMain.HandleShadowWidth = 2
        Me.pnlDocumentsMain.HandleWidth = 10
        Me.pnlDocumentsMain.Location = New System.Drawing.Point(7, 77)
        Me.pnlDocumentsMain.Name = "pnlDocumentsMain"
        Me.pnlDocumentsMain.Size = New System.Drawing.Size(390, 433)
        Me.pnlDocumentsMain.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.pnlDocumentsMain.TabIndex = 3
        '
        'fpDocuments
        '
        Me.fpDocuments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fpDocuments.AutoScroll = True
        Me.fpDocuments.Location = New System.Drawing.Point(1, 1)
        Me.fpDocuments.Name = "fpDocuments"
        Me.fpDocuments.Size = New System.Drawing.Size(388, 431)
        Me.fpDocuments.TabIndex = 2
        Me.fpDocuments.TabStop = True
        '
        'frmDocuments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmDocuments"
        Me.Text = "frmDocuments"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlDocuments.ResumeLayout(False)
        Me.pnlDocuments.PerformLayout()
        Me.pnlDocumentsMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlDocuments As DalbeRex.TextHeaderPanel
    Friend WithEvents btnAddDocument As DalbeRex.HoverButton
    Friend WithEvents btnNext As DalbeRex.HoverButton
    Friend WithEvents btnBack As DalbeRex.HoverButton
    Friend WithEvents pnlDocumentsMain As DalbeRex.BorderPanel
    Friend WithEvents fpDocuments As System.Windows.Forms.FlowLayoutPanel
End Class
