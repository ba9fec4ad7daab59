<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddLibraryOuterEnvelope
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
        Me.pnlLibraryOuterEnvelopes = New DalbeRex.TextHeaderPanel()
        Me.btnBack = New DalbeRex.HoverButton()
        Me.pnlAddLibraryDocumentMain = New DalbeRex.BorderPanel()
        Me.fpAddLibraryOuterEnvelopes = New System.Windows.Forms.FlowLayoutPanel()
        Me.AddLibraryInsert_lbl_NoDocuments = New System.Windows.Forms.Label()
        Me.pnlLibraryOuterEnvelopes.SuspendLayout()
        Me.pnlAddLibraryDocumentMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlLibraryOuterEnvelopes
        '
        Me.pnlLibraryOuterEnvelopes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlLibraryOuterEnvelopes.AutoCollapse = True
        Me.pnlLibraryOuterEnvelopes.BackColor = System.Drawing.Color.White
        Me.pnlLibraryOuterEnvelopes.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlLibraryOuterEnvelopes.BorderColorFocused = System.Drawing.Color.White
        Me.pnlLibraryOuterEnvelopes.BorderWidth = 1
        Me.pnlLibraryOuterEnvelopes.Controls.Add(Me.pnlAddLibraryDocumentMain)
        Me.pnlLibraryOuterEnvelopes.Controls.Add(Me.AddLibraryInsert_lbl_NoDocuments)
        Me.pnlLibraryOuterEnvelopes.Controls.Add(Me.btnBack)
        Me.pnlLibraryOuterEnvelopes.DisplayBorder = True
        Me.pnlLibraryOuterEnvelopes.DisplayExtraText = False
        Me.pnlLibraryOuterEnvelopes.DisplayHeaderImage = False
        Me.pnlLibraryOuterEnvelopes.EnableCollapse = True
        Me.pnlLibraryOuterEnvelopes.ExtraText = ""
        Me.pnlLibraryOuterEnvelopes.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlLibraryOuterEnvelopes.ExtraTextPadding = 10
        Me.pnlLibraryOuterEnvelopes.FilterComboOffset = 50
        Me.pnlLibraryOuterEnvelopes.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLibraryOuterEnvelopes.ForeColor = System.Drawing.Color.White
        Me.pnlLibraryOuterEnvelopes.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlLibraryOuterEnvelopes.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlLibraryOuterEnvelopes.HeaderHeight = 28
        Me.pnlLibraryOuterEnvelopes.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlLibraryOuterEnvelopes.HeaderImagePadding = 5
        Me.pnlLibraryOuterEnvelopes.IsCollapsed = False
        Me.pnlLibraryOuterEnvelopes.Location = New System.Drawing.Point(12, 4)
        Me.pnlLibraryOuterEnvelopes.MaxPanelHeight = 100
        Me.pnlLibraryOuterEnvelopes.Name = "pnlLibraryOuterEnvelopes"
        Me.pnlLibraryOuterEnvelopes.Size = New System.Drawing.Size(405, 563)
        Me.pnlLibraryOuterEnvelopes.Style = DalbeRex.Globals.eStyleType.GridHeader
        Me.pnlLibraryOuterEnvelopes.TabIndex = 3
        Me.pnlLibraryOuterEnvelopes.Text = "Showing 0 outer envelopes"
        Me.pnlLibraryOuterEnvelopes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlLibraryOuterEnvelopes.TextPadding = 10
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
        Me.btnBack.Style = CType(0, DalbeRex.Globals.eStyleType)
        Me.btnBack.TabIndex = 301
        Me.btnBack.Text = "Back"
        Me.btnBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBack.UnderLineWhenFocused = False
        '
        'pnlAddLibraryDocumentMain
        '
        Me.pnlAddLibraryDocumentMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlAddLibraryDocumentMain.BackColor = System.Drawing.Color.White
        Me.pnlAddLibraryDocumentMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlAddLibraryDocumentMain.BorderWidth = 1
        Me.pnlAddLibraryDocumentMain.Controls.Add(Me.fpAddLibraryOuterEnvelopes)
        Me.pnlAddLibraryDocumentMain.DisplayBorder = False
        Me.pnlAddLibraryDocumentMain.DisplayHandleShadow = True
        Me.pnlAddLibraryDocumentMain.ForeColorHighlighted = System.Drawing.Color.White
        Me.pnlAddLibraryDocumentMain.HandleAlign = DalbeRex.BorderPanel.eHandleAlign.eTop
        Me.pnlAddLibraryDocumentMain.HandleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlAddLibraryDocumentMain.HandleShadowColor = System.Drawing.Color.Silver
        Me.pnlAddLibraryDocumentMain.HandleShadowWidth = 2
        Me.pnlAddLibraryDocumentMain.HandleWidth = 10
        Me.pnlAddLibraryDocumentMain.Location = New System.Drawing.Point(7, 37)
        Me.pnlAddLibraryDocumentMain.Name = "pnlAddLibraryDocumentMain"
        Me.pnlAddLibraryDocumentMain.Size = New System.Drawing.Size(390, 473)
        Me.pnlAddLibraryDocumentMain.Style = CType(0, DalbeRex.Globals.eStyleType)
        Me.pnlAddLibraryDocumentMain.TabIndex = 3
        '
        'fpAddLibraryOuterEnvelopes
        '
        Me.fpAddLibraryOuterEnvelopes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fpAddLibraryOuterEnvelopes.AutoScroll = True
        Me.fpAddLibraryOuterEnvelopes.Location = New System.Drawing.Point(1, 1)
        Me.fpAddLibraryOuterEnvelopes.Name = "fpAddLibraryOuterEnvelopes"
        Me.fpAddLibraryOuterEnvelopes.Size = New System.Drawing.Size(388, 471)
        Me.fpAddLibraryOuterEnvelopes.TabIndex = 2
        Me.fpAddLibraryOuterEnvelopes.TabStop = True
        '
        'AddLibraryInsert_lbl_NoDocuments
        '
        Me.AddLibraryInsert_lbl_NoDocuments.AutoSize = True
        Me.AddLibraryInsert_lbl_NoDocuments.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddLibraryInsert_lbl_NoDocuments.ForeColor = System.Drawing.Color.Black
        Me.AddLibraryInsert_lbl_NoDocuments.Location = New System.Drawing.Point(47, 73)
        Me.AddLibraryInsert_lbl_NoDocuments.Name = "AddLibraryInsert_lbl_NoDocuments"
        Me.AddLibraryInsert_lbl_NoDocuments.Size = New System.Drawing.Size(316, 13)
        Me.AddLibraryInsert_lbl_NoDocuments.TabIndex = 62
        Me.AddLibraryInsert_lbl_NoDocuments.Text = "There are no outer envelopes available to be selected"
        Me.AddLibraryInsert_lbl_NoDocuments.Visible = False
        '
        'frmAddLibraryOuterEnvelope
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlLibraryOuterEnvelopes)
        Me.Name = "frmAddLibraryOuterEnvelope"
        Me.Text = "frmAddLibraryOuterEnvelope"
        Me.pnlLibraryOuterEnvelopes.ResumeLayout(False)
        Me.pnlLibraryOuterEnvelopes.PerformLayout()
        Me.pnlAddLibraryDocumentMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlLibraryOuterEnvelopes As DalbeRex.TextHeaderPanel
    Friend WithEvents btnBack As DalbeRex.HoverButton
    Friend WithEvents pnlAddLibraryDocumentMain As DalbeRex.BorderPanel
    Friend WithEvents fpAddLibraryOuterEnvelopes As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents AddLibraryInsert_lbl_NoDocuments As System.Windows.Forms.Label
End Class
