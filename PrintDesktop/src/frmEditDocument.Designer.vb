<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditDocument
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
        Me.pnlEditDocument = New DalbeRex.TextHeaderPanel()
        Me.btnNext = New DalbeRex.HoverButton()
        Me.btnBack = New DalbeRex.HoverButton()
        Me.pnlEditDocumentMain = New DalbeRex.BorderPanel()
        Me.lblDocumentName = New System.Windows.Forms.Label()
        Me.txtDocumentName = New DalbeRex.TextBox()
        Me.lblBackground = New System.Windows.Forms.Label()
        Me.cmbBackground = New DalbeRex.FlatComboBox()
        Me.lblDocumentDetails = New System.Windows.Forms.Label()
        Me.pnlMain.SuspendLayout()
        Me.pnlEditDocument.SuspendLayout()
        Me.pnlEditDocumentMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlEditDocument)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlMain.TabIndex = 5
        '
        'pnlEditDocument
        '
        Me.pnlEditDocument.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlEditDocument.AutoCollapse = True
        Me.pnlEditDocument.BackColor = System.Drawing.Color.White
        Me.pnlEditDocument.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlEditDocument.BorderColorFocused = System.Drawing.Color.White
        Me.pnlEditDocument.BorderWidth = 1
        Me.pnlEditDocument.Controls.Add(Me.btnBack)
        Me.pnlEditDocument.Controls.Add(Me.pnlEditDocumentMain)
        Me.pnlEditDocument.Controls.Add(Me.btnNext)
        Me.pnlEditDocument.DisplayBorder = True
        Me.pnlEditDocument.DisplayExtraText = False
        Me.pnlEditDocument.DisplayHeaderImage = False
        Me.pnlEditDocument.EnableCollapse = True
        Me.pnlEditDocument.ExtraText = ""
        Me.pnlEditDocument.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlEditDocument.ExtraTextPadding = 10
        Me.pnlEditDocument.FilterComboOffset = 50
        Me.pnlEditDocument.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlEditDocument.ForeColor = System.Drawing.Color.White
        Me.pnlEditDocument.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlEditDocument.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlEditDocument.HeaderHeight = 28
        Me.pnlEditDocument.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlEditDocument.HeaderImagePadding = 5
        Me.pnlEditDocument.IsCollapsed = False
        Me.pnlEditDocument.Location = New System.Drawing.Point(0, 0)
        Me.pnlEditDocument.MaxPanelHeight = 100
        Me.pnlEditDocument.Name = "pnlEditDocument"
        Me.pnlEditDocument.Size = New System.Drawing.Size(405, 563)
        Me.pnlEditDocument.Style = DalbeRex.Globals.eStyleType.Vertical
        Me.pnlEditDocument.TabIndex = 2
        Me.pnlEditDocument.Text = "Edit document"
        Me.pnlEditDocument.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlEditDocument.TextPadding = 10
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
        Me.btnNext.Text = "Save"
        Me.btnNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnNext.UnderLineWhenFocused = False
        '
        'pnlEditDocumentMain
        '
        Me.pnlEditDocumentMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlEditDocumentMain.BackColor = System.Drawing.Color.White
        Me.pnlEditDocumentMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlEditDocumentMain.BorderWidth = 1
        Me.pnlEditDocumentMain.Controls.Add(Me.lblDocumentName)
        Me.pnlEditDocumentMain.Controls.Add(Me.txtDocumentName)
        Me.pnlEditDocumentMain.Controls.Add(Me.lblBackground)
        Me.pnlEditDocumentMain.Controls.Add(Me.cmbBackground)
        Me.pnlEditDocumentMain.Controls.Add(Me.lblDocumentDetails)
        Me.pnlEditDocumentMain.DisplayBorder = False
        Me.pnlEditDocumentMain.DisplayHandleShadow = True
        Me.pnlEditDocumentMain.ForeColorHighlighted = System.Drawing.Color.White
        Me.pnlEditDocumentMain.HandleAlign = DalbeRex.BorderPanel.eHandleAlign.Top
        Me.pnlEditDocumentMain.HandleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlEditDocumentMain.HandleShadowColor = System.Drawing.Color.Silver
        Me.pnlEditDocumentMain.HandleShadowWidth = 2
        Me.pnlEditDocumentMain.HandleWidth = 10
        Me.pnlEditDocumentMain.Location = New System.Drawing.Point(7, 37)
        Me.pnlEditDocumentMain.Name = "pnlEditDocumentMain"
        Me.pnlEditDocumentMain.Size = New System.Drawing.Size(390, 473)
        Me.pnlEditDocumentMain.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.pnlEditDocumentMain.TabIndex = 3
        '
        'lblDocumentName
        '
        Me.lblDocumentName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDocumentName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocumentName.ForeColor = System.Drawing.Color.Black
        Me.lblDocumentName.Location = New System.Drawing.Point(15, 20)
        Me.lblDocumentName.Name = "lblDocumentName"
        Me.lblDocumentName.Size = New System.Drawing.Size(360, 18)
        Me.lblDocumentName.TabIndex = 200
        Me.lblDocumentName.Text = "Document name:"
        '
        'txtDocumentName
        '
        Me.txtDocumentName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocumentName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocumentName.HelpText = ""
        Me.txtDocumentName.Location = New System.Drawing.Point(15, 45)
        Me.txtDocumentName.Name = "txtDocumentName"
        Me.txtDocumentName.Size = New System.Drawing.Size(357, 21)
        Me.txtDocumentName.SlidePanel = Nothing
        Me.txtDocumentName.TabIndex = 201
        '
        'lblBackground
        '
        Me.lblBackground.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBackground.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackground.ForeColor = System.Drawing.Color.Black
        Me.lblBackground.Location = New System.Drawing.Point(15, 85)
        Me.lblBackground.Name = "lblBackground"
        Me.lblBackground.Size = New System.Drawing.Size(360, 18)
        Me.lblBackground.TabIndex = 202
        Me.lblBackground.Text = "Background printed behind the document:"
        '
        'cmbBackground
        '
        Me.cmbBackground.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbBackground.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBackground.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBackground.Location = New System.Drawing.Point(15, 110)
        Me.cmbBackground.Name = "cmbBackground"
        Me.cmbBackground.Size = New System.Drawing.Size(357, 21)
        Me.cmbBackground.TabIndex = 203
        '
        'lblDocumentDetails
        '
        Me.lblDocumentDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDocumentDetails.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocumentDetails.ForeColor = System.Drawing.Color.Black
        Me.lblDocumentDetails.Location = New System.Drawing.Point(15, 150)
        Me.lblDocumentDetails.Name = "lblDocumentDetails"
        Me.lblDocumentDetails.Size = New System.Drawing.Size(360, 40)
        Me.lblDocumentDetails.TabIndex = 204
        Me.lblDocumentDetails.Text = ""
        '
        'frmEditDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmEditDocument"
        Me.Text = "frmEditDocument"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlEditDocument.ResumeLayout(False)
        Me.pnlEditDocument.PerformLayout()
        Me.pnlEditDocumentMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlEditDocument As DalbeRex.TextHeaderPanel
    Friend WithEvents btnNext As DalbeRex.HoverButton
    Friend WithEvents btnBack As DalbeRex.HoverButton
    Friend WithEvents pnlEditDocumentMain As DalbeRex.BorderPanel
    Friend WithEvents lblDocumentName As System.Windows.Forms.Label
    Friend WithEvents txtDocumentName As DalbeRex.TextBox
    Friend WithEvents lblBackground As System.Windows.Forms.Label
    Friend WithEvents cmbBackground As DalbeRex.FlatComboBox
    Friend WithEvents lblDocumentDetails As System.Windows.Forms.Label
End Class
