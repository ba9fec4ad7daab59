<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddLibraryInsert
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
        Me.pnlLibraryInserts = New DalbeRex.TextHeaderPanel()
        Me.AddLibraryInsert_lbl_NoDocuments = New System.Windows.Forms.Label()
        Me.btnBack = New DalbeRex.HoverButton()
        Me.pnlAddLibraryDocumentMain = New DalbeRex.BorderPanel()
        Me.fpAddLibraryInsert = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlMain.SuspendLayout()
        Me.pnlLibraryInserts.SuspendLayout()
        Me.pnlAddLibraryDocumentMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlLibraryInserts)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlMain.TabIndex = 5
        '
        'pnlLibraryInserts
        '
        Me.pnlLibraryInserts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLibraryInserts.AutoCollapse = True
        Me.pnlLibraryInserts.BackColor = System.Drawing.Color.White
        Me.pnlLibraryInserts.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlLibraryInserts.BorderColorFocused = System.Drawing.Color.White
        Me.pnlLibraryInserts.BorderWidth = 1
        Me.pnlLibraryInserts.Controls.Add(Me.btnBack)
        Me.pnlLibraryInserts.Controls.Add(Me.pnlAddLibraryDocumentMain)
        Me.pnlLibraryInserts.Controls.Add(Me.AddLibraryInsert_lbl_NoDocuments)
        Me.pnlLibraryInserts.DisplayBorder = True
        Me.pnlLibraryInserts.DisplayExtraText = False
        Me.pnlLibraryInserts.DisplayHeaderImage = False
        Me.pnlLibraryInserts.EnableCollapse = True
        Me.pnlLibraryInserts.ExtraText = ""
        Me.pnlLibraryInserts.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlLibraryInserts.ExtraTextPadding = 10
        Me.pnlLibraryInserts.FilterComboOffset = 50
        Me.pnlLibraryInserts.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLibraryInserts.ForeColor = System.Drawing.Color.White
        Me.pnlLibraryInserts.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlLibraryInserts.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlLibraryInserts.HeaderHeight = 28
        Me.pnlLibraryInserts.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlLibraryInserts.HeaderImagePadding = 5
        Me.pnlLibraryInserts.IsCollapsed = False
        Me.pnlLibraryInserts.Location = New System.Drawing.Point(0, 0)
        Me.pnlLibraryInserts.MaxPanelHeight = 100
        Me.pnlLibraryInserts.Name = "pnlLibraryInserts"
        Me.pnlLibraryInserts.Size = New System.Drawing.Size(405, 563)
        Me.pnlLibraryInserts.Style = DalbeRex.Globals.eStyleType.Vertical
        Me.pnlLibraryInserts.TabIndex = 2
        Me.pnlLibraryInserts.Text = "Showing 0 inserts"
        Me.pnlLibraryInserts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlLibraryInserts.TextPadding = 10
        '
        'AddLibraryInsert_lbl_NoDocuments
        '
        Me.AddLibraryInsert_lbl_NoDocuments.AutoSize = True
        Me.AddLibraryInsert_lbl_NoDocuments.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddLibraryInsert_lbl_NoDocuments.ForeColor = System.Drawing.Color.Black
        Me.AddLibraryInsert_lbl_NoDocuments.Location = New System.Drawing.Point(62, 73)
        Me.AddLibraryInsert_lbl_NoDocuments.Name = "AddLibraryInsert_lbl_NoDocuments"
        Me.AddLibraryInsert_lbl_NoDocuments.Size = New System.Drawing.Size(262, 13)
        Me.AddLibraryInsert_lbl_NoDocuments.TabIndex = 62
        Me.AddLibraryInsert_lbl_NoDocuments.Text = "There are no inserts available to be selected"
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
        Me.btnBack.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.btnBack.TabIndex = 301
        Me.btnBack.Text = "Back"
        Me.btnBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBack.UnderLineWhenFocused = False
        '
        'pnlAddLibraryDocumentMain
        '
        Me.pnlAddLibraryDocumentMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAddLibraryDocumentMain.BackColor = System.Drawing.Color.White
        Me.pnlAddLibraryDocumentMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlAddLibraryDocumentMain.BorderWidth = 1
        Me.pnlAddLibraryDocumentMain.Controls.Add(Me.fpAddLibraryInsert)
        Me.pnlAddLibraryDocumentMain.DisplayBorder = False
        Me.pnlAddLibraryDocumentMain.DisplayHandleShadow = True
        Me.pnlAddLibraryDocumentMain.ForeColorHighlighted = System.Drawing.Color.White
        Me.pnlAddLibraryDocumentMain.HandleAlign = DalbeRex.BorderPanel.eHandleAlign.Top
        Me.pnlAddLibraryDocumentMain.HandleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlAddLibraryDocumentMain.HandleShadowColor = System.Drawing.Color.Silver
        Me.pnlAddLibraryDocumentMain.HandleShadowWidth = 2
        Me.pnlAddLibraryDocumentMain.HandleWidth = 10
        Me.pnlAddLibraryDocumentMain.Location = New System.Drawing.Point(7, 37)
        Me.pnlAddLibraryDocumentMain.Name = "pnlAddLibraryDocumentMain"
        Me.pnlAddLibraryDocumentMain.Size = New System.Drawing.Size(390, 473)
        Me.pnlAddLibraryDocumentMain.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.pnlAddLibraryDocumentMain.TabIndex = 3
        '
        'fpAddLibraryInsert
        '
        Me.fpAddLibraryInsert.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fpAddLibraryInsert.AutoScroll = True
        Me.fpAddLibraryInsert.Location = New System.Drawing.Point(1, 1)
        Me.fpAddLibraryInsert.Name = "fpAddLibraryInsert"
        Me.fpAddLibraryInsert.Size = New System.Drawing.Size(388, 471)
        Me.fpAddLibraryInsert.TabIndex = 2
        Me.fpAddLibraryInsert.TabStop = True
        '
        'frmAddLibraryInsert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmAddLibraryInsert"
        Me.Text = "frmAddLibraryInsert"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlLibraryInserts.ResumeLayout(False)
        Me.pnlLibraryInserts.PerformLayout()
        Me.pnlAddLibraryDocumentMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlLibraryInserts As DalbeRex.TextHeaderPanel
    Friend WithEvents AddLibraryInsert_lbl_NoDocuments As System.Windows.Forms.Label
    Friend WithEvents btnBack As DalbeRex.HoverButton
    Friend WithEvents pnlAddLibraryDocumentMain As DalbeRex.BorderPanel
    Friend WithEvents fpAddLibraryInsert As System.Windows.Forms.FlowLayoutPanel
End Class
