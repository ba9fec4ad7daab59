<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPageIDOptions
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
        Me.pnlPageIDOptions = New DalbeRex.TextHeaderPanel()
        Me.lblPagesPerRecipient = New System.Windows.Forms.Label()
        Me.cboIdentifierLogic = New DalbeRex.FlatComboBox()
        Me.nudFixedPageCount = New DalbeRex.HPNumericUpDown()
        Me.lblPageCount = New System.Windows.Forms.Label()
        Me.btnBack = New DalbeRex.HoverButton()
        Me.btnNext = New DalbeRex.HoverButton()
        CType(Me.nudFixedPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.pnlPageIDOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlPageIDOptions)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlMain.TabIndex = 5
        '
        'pnlPageIDOptions
        '
        Me.pnlPageIDOptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPageIDOptions.AutoCollapse = True
        Me.pnlPageIDOptions.BackColor = System.Drawing.Color.White
        Me.pnlPageIDOptions.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlPageIDOptions.BorderColorFocused = System.Drawing.Color.White
        Me.pnlPageIDOptions.BorderWidth = 1
        Me.pnlPageIDOptions.DisplayBorder = True
        Me.pnlPageIDOptions.DisplayExtraText = False
        Me.pnlPageIDOptions.DisplayHeaderImage = False
        Me.pnlPageIDOptions.EnableCollapse = True
        Me.pnlPageIDOptions.ExtraText = ""
        Me.pnlPageIDOptions.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlPageIDOptions.ExtraTextPadding = 10
        Me.pnlPageIDOptions.FilterComboOffset = 50
        Me.pnlPageIDOptions.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPageIDOptions.ForeColor = System.Drawing.Color.White
        Me.pnlPageIDOptions.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlPageIDOptions.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlPageIDOptions.HeaderHeight = 28
        Me.pnlPageIDOptions.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlPageIDOptions.HeaderImagePadding = 5
        Me.pnlPageIDOptions.IsCollapsed = False
        Me.pnlPageIDOptions.Location = New System.Drawing.Point(0, 0)
        Me.pnlPageIDOptions.MaxPanelHeight = 100
        Me.pnlPageIDOptions.Name = "pnlPageIDOptions"
        Me.pnlPageIDOptions.Size = New System.Drawing.Size(405, 563)
        Me.pnlPageIDOptions.Style = DalbeRex.Globals.eStyleType.Vertical
        Me.pnlPageIDOptions.TabIndex = 2
        Me.pnlPageIDOptions.Text = "Pages per recipient"
        Me.pnlPageIDOptions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlPageIDOptions.TextPadding = 10
        Me.pnlPageIDOptions.Controls.Add(Me.lblPagesPerRecipient)
        Me.pnlPageIDOptions.Controls.Add(Me.cboIdentifierLogic)
        Me.pnlPageIDOptions.Controls.Add(Me.nudFixedPageCount)
        Me.pnlPageIDOptions.Controls.Add(Me.lblPageCount)
        Me.pnlPageIDOptions.Controls.Add(Me.btnBack)
        Me.pnlPageIDOptions.Controls.Add(Me.btnNext)
        '
        'lblPagesPerRecipient
        '
        Me.lblPagesPerRecipient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPagesPerRecipient.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPagesPerRecipient.ForeColor = System.Drawing.Color.Black
        Me.lblPagesPerRecipient.Location = New System.Drawing.Point(12, 40)
        Me.lblPagesPerRecipient.Name = "lblPagesPerRecipient"
        Me.lblPagesPerRecipient.Size = New System.Drawing.Size(380, 32)
        Me.lblPagesPerRecipient.TabIndex = 1
        Me.lblPagesPerRecipient.Text = "How many printed pages does each recipient's letter have?"
        '
        'cboIdentifierLogic
        '
        Me.cboIdentifierLogic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboIdentifierLogic.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIdentifierLogic.Location = New System.Drawing.Point(12, 78)
        Me.cboIdentifierLogic.Name = "cboIdentifierLogic"
        Me.cboIdentifierLogic.Size = New System.Drawing.Size(250, 21)
        Me.cboIdentifierLogic.TabIndex = 201
        Me.cboIdentifierLogic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'nudFixedPageCount
        '
        Me.nudFixedPageCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudFixedPageCount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudFixedPageCount.Location = New System.Drawing.Point(272, 78)
        Me.nudFixedPageCount.Name = "nudFixedPageCount"
        Me.nudFixedPageCount.Size = New System.Drawing.Size(60, 21)
        Me.nudFixedPageCount.TabIndex = 202
        Me.nudFixedPageCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudFixedPageCount.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudFixedPageCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblPageCount
        '
        Me.lblPageCount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPageCount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPageCount.ForeColor = System.Drawing.Color.Black
        Me.lblPageCount.Location = New System.Drawing.Point(12, 112)
        Me.lblPageCount.Name = "lblPageCount"
        Me.lblPageCount.Size = New System.Drawing.Size(380, 40)
        Me.lblPageCount.TabIndex = 2
        Me.lblPageCount.Text = ""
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
        'frmPageIDOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmPageIDOptions"
        Me.Text = "frmPageIDOptions"
        CType(Me.nudFixedPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlPageIDOptions.ResumeLayout(False)
        Me.pnlPageIDOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlPageIDOptions As DalbeRex.TextHeaderPanel
    Friend WithEvents lblPagesPerRecipient As System.Windows.Forms.Label
    Friend WithEvents cboIdentifierLogic As DalbeRex.FlatComboBox
    Friend WithEvents nudFixedPageCount As DalbeRex.HPNumericUpDown
    Friend WithEvents lblPageCount As System.Windows.Forms.Label
    Friend WithEvents btnBack As DalbeRex.HoverButton
    Friend WithEvents btnNext As DalbeRex.HoverButton
End Class
