<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddLibraryDocument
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
        Me.pnlLibraryDocuments = New DalbeRex.TextHeaderPanel()
        Me.pnlAddLibraryDocumentMain = New DalbeRex.BorderPanel()
        Me.fpAddLibraryDocument = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnBack = New DalbeRex.HoverButton()
        Me.AddLibraryDocument_lbl_NoDocuments = New System.Windows.Forms.Label()
        Me.pnlMain.SuspendLayout()
        Me.pnlLibraryDocuments.SuspendLayout()
        Me.pnlAddLibraryDocumentMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlLibraryDocuments)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlMain.TabIndex = 4
        '
        'pnlLibraryDocuments
        '
        Me.pnlLibraryDocuments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLibraryDocuments.AutoCollapse = True
        Me.pnlLibraryDocuments.BackColor = System.Drawing.Color.White
        Me.pnlLibraryDocuments.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlLibraryDocuments.BorderColorFocused = System.Drawing.Color.White
        Me.pnlLibraryDocuments.BorderWidth = 1
        Me.pnlLibraryDocuments.Controls.Add(Me.AddLibraryDocument_lbl_NoDocuments)
        Me.pnlLibraryDocuments.Controls.Add(Me.btnBack)
        Me.pnlLibraryDocuments.Controls.Add(Me.pnlAddLibraryDocumentMain)
        Me.pnlLibraryDocuments.DisplayBorder = True
        Me.pnlLibraryDocuments.DisplayExtraText = False
        Me.pnlLibraryDocuments.DisplayHeaderImage = False
        Me.pnlLibraryDocuments.EnableCollapse = True
        Me.pnlLibraryDocuments.ExtraText = ""
        Me.pnlLibraryDocuments.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlLibraryDocuments.ExtraTextPadding = 10
        Me.pnlLibraryDocuments.FilterComboOffset = 50
        Me.pnlLibraryDocuments.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLibraryDocuments.ForeColor = System.Drawing.Color.White
        Me.pnlLibraryDocuments.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlLibraryDocuments.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlLibraryDocuments.HeaderHeight = 28
        Me.pnlLibraryDocuments.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlLibraryDocuments.HeaderImagePadding = 5
        Me.pnlLibraryDocuments.IsCollapsed = False
        Me.pnlLibraryDocuments.Location = New System.Drawing.Point(0, 0)
        Me.pnlLibraryDocuments.MaxPanelHeight = 100
        Me.pnlLibraryDocuments.Name = "pnlLibraryDocuments"
        Me.pnlLibraryDocuments.Size = New System.Drawing.Size(405, 563)
        Me.pnlLibraryDocuments.Style = DalbeRex.Globals.eStyleType.Page
        Me.pnlLibraryDocuments.TabIndex = 2
        Me.pnlLibraryDocuments.Text = "Showing 0 A4 documents"
        Me.pnlLibraryDocuments.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlLibraryDocuments.TextPadding = 10
        '
        'pnlAddLibraryDocumentMain
        '
        Me.pnlAddLibraryDocumentMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAddLibraryDocumentMain.BackColor = System.Drawing.Color.White
        Me.pnlAddLibraryDocumentMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlAddLibraryDocumentMain.BorderWidth = 1
        Me.pnlAddLibraryDocumentMain.Controls.Add(Me.fpAddLibraryDocument)
        Me.pnlAddLibraryDocumentMain.DisplayBorder = False
        Me.pnlAddLibraryDocumentMain.DisplayHandleShadow = True
        Me.pnlAddLibraryDocumentMain.ForeColorHighlighted = System.Drawing.Color.White
        Me.pnlAddLibraryDocumentMain.HandleAlign = DalbeRex.BorderPanel.eHandleAlign.Right
        Me.pnlAddLibraryDocumentMain.HandleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlAddLibraryDocumentMain.HandleShadowColor = System.Drawing.Color.Silver
        Me.pnlAddLibraryDocumentMain.HandleShadowWidth = 2
        Me.pnlAddLibraryDocumentMain.HandleWidth = 10
        Me.pnlAddLibraryDocumentMain.Location = New System.Drawing.Point(7, 37)
        Me.pnlAddLibraryDocumentMain.Name = "pnlAddLibraryDocumentMain"
        Me.pnlAddLibraryDocumentMain.Size = New System.Drawing.Size(390, 473)
        Me.pnlAddLibraryDocumentMain.Style = DalbeRex.Globals.eStyleType.Standard
        Me.pnlAddLibraryDocumentMain.TabIndex = 3
        '
        'fpAddLibraryDocument
        '
        Me.fpAddLibraryDocument.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fpAddLibraryDocument.AutoScroll = True
        Me.fpAddLibraryDocument.Location = New System.Drawing.Point(1, 1)
        Me.fpAddLibraryDocument.Name = "fpAddLibraryDocument"
        Me.fpAddLibraryDocument.Size = New System.Drawing.Size(388, 471)
        Me.fpAddLibraryDocument.TabIndex = 2
        Me.fpAddLibraryDocument.TabStop = True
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
        Me.btnBack.Style = DalbeRex.Globals.eStyleType.Standard
        Me.btnBack.TabIndex = 301
        Me.btnBack.Text = "Back"
        Me.btnBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBack.UnderLineWhenFocused = False
        '
        'AddLibraryDocument_lbl_NoDocuments
        '
        Me.AddLibraryDocument_lbl_NoDocuments.AutoSize = True
        Me.AddLibraryDocument_lbl_NoDocuments.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddLibraryDocument_lbl_NoDocuments.ForeColor = System.Drawing.Color.Black
        Me.AddLibraryDocument_lbl_NoDocuments.Location = New System.Drawing.Point(62, 73)
        Me.AddLibraryDocument_lbl_NoDocuments.Name = "AddLibraryDocument_lbl_NoDocuments"
        Me.AddLibraryDocument_lbl_NoDocuments.Size = New System.Drawing.Size(286, 13)
        Me.AddLibraryDocument_lbl_NoDocuments.TabIndex = 62
        Me.AddLibraryDocument_lbl_NoDocuments.Text = "There are no documents available to be selected"
        Me.AddLibraryDocument_lbl_NoDocuments.Visible = False
        '
        'frmAddLibraryDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmAddLibraryDocument"
        Me.Text = "frmAddLibraryDocument"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlLibraryDocuments.ResumeLayout(False)
        Me.pnlLibraryDocuments.PerformLayout()
        Me.pnlAddLibraryDocumentMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As Panel
    Friend WithEvents pnlLibraryDocuments As DalbeRex.TextHeaderPanel
    Friend WithEvents btnBack As DalbeRex.HoverButton
    Friend WithEvents pnlAddLibraryDocumentMain As DalbeRex.BorderPanel
    Friend WithEvents fpAddLibraryDocument As FlowLayoutPanel
    Friend WithEvents AddLibraryDocument_lbl_NoDocuments As Label
End Class
