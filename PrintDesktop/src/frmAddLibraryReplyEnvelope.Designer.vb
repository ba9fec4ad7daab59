<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddLibraryReplyEnvelope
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
        Me.pnlLibraryReplyEnvelopes = New DalbeRex.TextHeaderPanel()
        Me.pnlAddLibraryDocumentMain = New DalbeRex.BorderPanel()
        Me.fpAddLibraryReplyEnvelopes = New System.Windows.Forms.FlowLayoutPanel()
        Me.AddLibraryInsert_lbl_NoDocuments = New System.Windows.Forms.Label()
        Me.btnBack = New DalbeRex.HoverButton()
        Me.pnlMain.SuspendLayout()
        Me.pnlLibraryReplyEnvelopes.SuspendLayout()
        Me.pnlAddLibraryDocumentMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlLibraryReplyEnvelopes)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlMain.TabIndex = 6
        '
        'pnlLibraryReplyEnvelopes
        '
        Me.pnlLibraryReplyEnvelopes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLibraryReplyEnvelopes.AutoCollapse = True
        Me.pnlLibraryReplyEnvelopes.BackColor = System.Drawing.Color.White
        Me.pnlLibraryReplyEnvelopes.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlLibraryReplyEnvelopes.BorderColorFocused = System.Drawing.Color.White
        Me.pnlLibraryReplyEnvelopes.BorderWidth = 1
        Me.pnlLibraryReplyEnvelopes.Controls.Add(Me.AddLibraryInsert_lbl_NoDocuments)
        Me.pnlLibraryReplyEnvelopes.Controls.Add(Me.btnBack)
        Me.pnlLibraryReplyEnvelopes.Controls.Add(Me.pnlAddLibraryDocumentMain)
        Me.pnlLibraryReplyEnvelopes.DisplayBorder = True
        Me.pnlLibraryReplyEnvelopes.DisplayExtraText = False
        Me.pnlLibraryReplyEnvelopes.DisplayHeaderImage = False
        Me.pnlLibraryReplyEnvelopes.EnableCollapse = True
        Me.pnlLibraryReplyEnvelopes.ExtraText = ""
        Me.pnlLibraryReplyEnvelopes.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlLibraryReplyEnvelopes.ExtraTextPadding = 10
        Me.pnlLibraryReplyEnvelopes.FilterComboOffset = 50
        Me.pnlLibraryReplyEnvelopes.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLibraryReplyEnvelopes.ForeColor = System.Drawing.Color.White
        Me.pnlLibraryReplyEnvelopes.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlLibraryReplyEnvelopes.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlLibraryReplyEnvelopes.HeaderHeight = 28
        Me.pnlLibraryReplyEnvelopes.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlLibraryReplyEnvelopes.HeaderImagePadding = 5
        Me.pnlLibraryReplyEnvelopes.IsCollapsed = False
        Me.pnlLibraryReplyEnvelopes.Location = New System.Drawing.Point(0, 0)
        Me.pnlLibraryReplyEnvelopes.MaxPanelHeight = 100
        Me.pnlLibraryReplyEnvelopes.Name = "pnlLibraryReplyEnvelopes"
        Me.pnlLibraryReplyEnvelopes.Size = New System.Drawing.Size(405, 563)
        Me.pnlLibraryReplyEnvelopes.Style = DalbeRex.Globals.eStyleType.Style2
        Me.pnlLibraryReplyEnvelopes.TabIndex = 2
        Me.pnlLibraryReplyEnvelopes.Text = "Showing 0 reply envelopes"
        Me.pnlLibraryReplyEnvelopes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlLibraryReplyEnvelopes.TextPadding = 10
        '
        'pnlAddLibraryDocumentMain
        '
        Me.pnlAddLibraryDocumentMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAddLibraryDocumentMain.BackColor = System.Drawing.Color.White
        Me.pnlAddLibraryDocumentMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlAddLibraryDocumentMain.BorderWidth = 1
        Me.pnlAddLibraryDocumentMain.Controls.Add(Me.fpAddLibraryReplyEnvelopes)
        Me.pnlAddLibraryDocumentMain.DisplayBorder = False
        Me.pnlAddLibraryDocumentMain.DisplayHandleShadow = True
        Me.pnlAddLibraryDocumentMain.ForeColorHighlighted = System.Drawing.Color.White
        Me.pnlAddLibraryDocumentMain.HandleAlign = DalbeRex.BorderPanel.eHandleAlign.Left
        Me.pnlAddLibraryDocumentMain.HandleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlAddLibraryDocumentMain.HandleShadowColor = System.Drawing.Color.Silver
        Me.pnlAddLibraryDocumentMain.HandleShadowWidth = 2
        Me.pnlAddLibraryDocumentMain.HandleWidth = 10
        Me.pnlAddLibraryDocumentMain.Location = New System.Drawing.Point(7, 37)
        Me.pnlAddLibraryDocumentMain.Name = "pnlAddLibraryDocumentMain"
        Me.pnlAddLibraryDocumentMain.Size = New System.Drawing.Size(390, 473)
        Me.pnlAddLibraryDocumentMain.Style = DalbeRex.Globals.eStyleType.Style1
        Me.pnlAddLibraryDocumentMain.TabIndex = 3
        '
        'fpAddLibraryReplyEnvelopes
        '
        Me.fpAddLibraryReplyEnvelopes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fpAddLibraryReplyEnvelopes.AutoScroll = True
        Me.fpAddLibraryReplyEnvelopes.Location = New System.Drawing.Point(1, 1)
        Me.fpAddLibraryReplyEnvelopes.Name = "fpAddLibraryReplyEnvelopes"
        Me.fpAddLibraryReplyEnvelopes.Size = New System.Drawing.Size(388, 471)
        Me.fpAddLibraryReplyEnvelopes.TabIndex = 2
        Me.fpAddLibraryReplyEnvelopes.TabStop = True
        '
        'AddLibraryInsert_lbl_NoDocuments
        '
        Me.AddLibraryInsert_lbl_NoDocuments.AutoSize = True
        Me.AddLibraryInsert_lbl_NoDocuments.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddLibraryInsert_lbl_NoDocuments.ForeColor = System.Drawing.Color.Black
        Me.AddLibraryInsert_lbl_NoDocuments.Location = New System.Drawing.Point(47, 73)
        Me.AddLibraryInsert_lbl_NoDocuments.Name = "AddLibraryInsert_lbl_NoDocuments"
        Me.AddLibraryInsert_lbl_NoDocuments.Size = New System.Drawing.Size(315, 13)
        Me.AddLibraryInsert_lbl_NoDocuments.TabIndex = 62
        Me.AddLibraryInsert_lbl_NoDocuments.Text = "There are no reply envelopes available to be selected"
        Me.AddLibraryInsert_lbl_NoDocuments.Visible = False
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
        'frmAddLibraryReplyEnvelope
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmAddLibraryReplyEnvelope"
        Me.Text = "frmAddLibraryReplyEnvelope"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlLibraryReplyEnvelopes.ResumeLayout(False)
        Me.pnlLibraryReplyEnvelopes.PerformLayout()
        Me.pnlAddLibraryDocumentMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlLibraryReplyEnvelopes As DalbeRex.TextHeaderPanel
    Friend WithEvents pnlAddLibraryDocumentMain As DalbeRex.BorderPanel
    Friend WithEvents fpAddLibraryReplyEnvelopes As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnBack As DalbeRex.HoverButton
    Friend WithEvents AddLibraryInsert_lbl_NoDocuments As System.Windows.Forms.Label
End Class
