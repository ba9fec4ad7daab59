<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUploadDocument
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
        Me.pnlUploadDocument = New DalbeRex.TextHeaderPanel()
        Me.btnNext = New DalbeRex.HoverButton()
        Me.btnBack = New DalbeRex.HoverButton()
        Me.pnlUploadDocumentMain = New DalbeRex.BorderPanel()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.txtFileName = New DalbeRex.TextBox()
        Me.lblFileDetails = New System.Windows.Forms.Label()
        Me.btnBrowse = New DalbeRex.HoverButton()
        Me.pnlMain.SuspendLayout()
        Me.pnlUploadDocument.SuspendLayout()
        Me.pnlUploadDocumentMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlUploadDocument)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlMain.TabIndex = 5
        '
        'pnlUploadDocument
        '
        Me.pnlUploadDocument.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlUploadDocument.AutoCollapse = True
        Me.pnlUploadDocument.BackColor = System.Drawing.Color.White
        Me.pnlUploadDocument.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlUploadDocument.BorderColorFocused = System.Drawing.Color.White
        Me.pnlUploadDocument.BorderWidth = 1
        Me.pnlUploadDocument.Controls.Add(Me.btnBack)
        Me.pnlUploadDocument.Controls.Add(Me.pnlUploadDocumentMain)
        Me.pnlUploadDocument.Controls.Add(Me.btnNext)
        Me.pnlUploadDocument.DisplayBorder = True
        Me.pnlUploadDocument.DisplayExtraText = False
        Me.pnlUploadDocument.DisplayHeaderImage = False
        Me.pnlUploadDocument.EnableCollapse = True
        Me.pnlUploadDocument.ExtraText = ""
        Me.pnlUploadDocument.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlUploadDocument.ExtraTextPadding = 10
        Me.pnlUploadDocument.FilterComboOffset = 50
        Me.pnlUploadDocument.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlUploadDocument.ForeColor = System.Drawing.Color.White
        Me.pnlUploadDocument.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlUploadDocument.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlUploadDocument.HeaderHeight = 28
        Me.pnlUploadDocument.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlUploadDocument.HeaderImagePadding = 5
        Me.pnlUploadDocument.IsCollapsed = False
        Me.pnlUploadDocument.Location = New System.Drawing.Point(0, 0)
        Me.pnlUploadDocument.MaxPanelHeight = 100
        Me.pnlUploadDocument.Name = "pnlUploadDocument"
        Me.pnlUploadDocument.Size = New System.Drawing.Size(405, 563)
        Me.pnlUploadDocument.Style = DalbeRex.Globals.eStyleType.Vertical
        Me.pnlUploadDocument.TabIndex = 2
        Me.pnlUploadDocument.Text = "Upload a PDF"
        Me.pnlUploadDocument.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlUploadDocument.TextPadding = 10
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
        Me.btnNext.Text = "Add"
        Me.btnNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnNext.UnderLineWhenFocused = False
        '
        'pnlUploadDocumentMain
        '
        Me.pnlUploadDocumentMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlUploadDocumentMain.BackColor = System.Drawing.Color.White
        Me.pnlUploadDocumentMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlUploadDocumentMain.BorderWidth = 1
        Me.pnlUploadDocumentMain.Controls.Add(Me.lblFile)
        Me.pnlUploadDocumentMain.Controls.Add(Me.txtFileName)
        Me.pnlUploadDocumentMain.Controls.Add(Me.lblFileDetails)
        Me.pnlUploadDocumentMain.Controls.Add(Me.btnBrowse)
        Me.pnlUploadDocumentMain.DisplayBorder = False
        Me.pnlUploadDocumentMain.DisplayHandleShadow = True
        Me.pnlUploadDocumentMain.ForeColorHighlighted = System.Drawing.Color.White
        Me.pnlUploadDocumentMain.HandleAlign = DalbeRex.BorderPanel.eHandleAlign.Top
        Me.pnlUploadDocumentMain.HandleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlUploadDocumentMain.HandleShadowColor = System.Drawing.Color.Silver
        Me.pnlUploadDocumentMain.HandleShadowWidth = 2
        Me.pnlUploadDocumentMain.HandleWidth = 10
        Me.pnlUploadDocumentMain.Location = New System.Drawing.Point(7, 37)
        Me.pnlUploadDocumentMain.Name = "pnlUploadDocumentMain"
        Me.pnlUploadDocumentMain.Size = New System.Drawing.Size(390, 473)
        Me.pnlUploadDocumentMain.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.pnlUploadDocumentMain.TabIndex = 3
        '
        'lblFile
        '
        Me.lblFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFile.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFile.ForeColor = System.Drawing.Color.Black
        Me.lblFile.Location = New System.Drawing.Point(15, 20)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(360, 18)
        Me.lblFile.TabIndex = 200
        Me.lblFile.Text = "Choose the PDF file to add to your mailing:"
        '
        'txtFileName
        '
        Me.txtFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFileName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileName.HelpText = ""
        Me.txtFileName.Location = New System.Drawing.Point(15, 45)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(250, 21)
        Me.txtFileName.SlidePanel = Nothing
        Me.txtFileName.TabIndex = 201
        '
        'lblFileDetails
        '
        Me.lblFileDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFileDetails.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileDetails.ForeColor = System.Drawing.Color.Black
        Me.lblFileDetails.Location = New System.Drawing.Point(15, 85)
        Me.lblFileDetails.Name = "lblFileDetails"
        Me.lblFileDetails.Size = New System.Drawing.Size(360, 40)
        Me.lblFileDetails.TabIndex = 202
        Me.lblFileDetails.Text = "No file chosen"
        '
        'btnBrowse
        '
        Me.btnBrowse.AlwaysSelected = False
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnBrowse.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnBrowse.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnBrowse.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnBrowse.BorderWidth = 2
        Me.btnBrowse.DisplayBorder = True
        Me.btnBrowse.ForeColor = System.Drawing.Color.White
        Me.btnBrowse.HelpText = ""
        Me.btnBrowse.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnBrowse.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnBrowse.HighlightForeColor = System.Drawing.Color.White
        Me.btnBrowse.Location = New System.Drawing.Point(272, 40)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(100, 28)
        Me.btnBrowse.SlidePanel = Nothing
        Me.btnBrowse.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.btnBrowse.TabIndex = 203
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBrowse.UnderLineWhenFocused = False
        '
        'frmUploadDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmUploadDocument"
        Me.Text = "frmUploadDocument"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlUploadDocument.ResumeLayout(False)
        Me.pnlUploadDocument.PerformLayout()
        Me.pnlUploadDocumentMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlUploadDocument As DalbeRex.TextHeaderPanel
    Friend WithEvents btnNext As DalbeRex.HoverButton
    Friend WithEvents btnBack As DalbeRex.HoverButton
    Friend WithEvents pnlUploadDocumentMain As DalbeRex.BorderPanel
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents txtFileName As DalbeRex.TextBox
    Friend WithEvents lblFileDetails As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As DalbeRex.HoverButton
End Class
