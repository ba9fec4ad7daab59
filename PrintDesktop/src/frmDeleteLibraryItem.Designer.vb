<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeleteLibraryItem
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
        Me.pnlDeleteLibraryItem = New DalbeRex.TextHeaderPanel()
        Me.btnNext = New DalbeRex.HoverButton()
        Me.btnBack = New DalbeRex.HoverButton()
        Me.pnlDeleteLibraryItemMain = New DalbeRex.BorderPanel()
        Me.lblDeleteItem = New System.Windows.Forms.Label()
        Me.pnlMain.SuspendLayout()
        Me.pnlDeleteLibraryItem.SuspendLayout()
        Me.pnlDeleteLibraryItemMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlDeleteLibraryItem)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlMain.TabIndex = 5
        '
        'pnlDeleteLibraryItem
        '
        Me.pnlDeleteLibraryItem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDeleteLibraryItem.AutoCollapse = True
        Me.pnlDeleteLibraryItem.BackColor = System.Drawing.Color.White
        Me.pnlDeleteLibraryItem.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlDeleteLibraryItem.BorderColorFocused = System.Drawing.Color.White
        Me.pnlDeleteLibraryItem.BorderWidth = 1
        Me.pnlDeleteLibraryItem.Controls.Add(Me.btnBack)
        Me.pnlDeleteLibraryItem.Controls.Add(Me.pnlDeleteLibraryItemMain)
        Me.pnlDeleteLibraryItem.Controls.Add(Me.btnNext)
        Me.pnlDeleteLibraryItem.DisplayBorder = True
        Me.pnlDeleteLibraryItem.DisplayExtraText = False
        Me.pnlDeleteLibraryItem.DisplayHeaderImage = False
        Me.pnlDeleteLibraryItem.EnableCollapse = True
        Me.pnlDeleteLibraryItem.ExtraText = ""
        Me.pnlDeleteLibraryItem.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlDeleteLibraryItem.ExtraTextPadding = 10
        Me.pnlDeleteLibraryItem.FilterComboOffset = 50
        Me.pnlDeleteLibraryItem.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDeleteLibraryItem.ForeColor = System.Drawing.Color.White
        Me.pnlDeleteLibraryItem.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlDeleteLibraryItem.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlDeleteLibraryItem.HeaderHeight = 28
        Me.pnlDeleteLibraryItem.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlDeleteLibraryItem.HeaderImagePadding = 5
        Me.pnlDeleteLibraryItem.IsCollapsed = False
        Me.pnlDeleteLibraryItem.Location = New System.Drawing.Point(0, 0)
        Me.pnlDeleteLibraryItem.MaxPanelHeight = 100
        Me.pnlDeleteLibraryItem.Name = "pnlDeleteLibraryItem"
        Me.pnlDeleteLibraryItem.Size = New System.Drawing.Size(405, 563)
        Me.pnlDeleteLibraryItem.Style = DalbeRex.Globals.eStyleType.Vertical
        Me.pnlDeleteLibraryItem.TabIndex = 2
        Me.pnlDeleteLibraryItem.Text = "Remove from mailing"
        Me.pnlDeleteLibraryItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlDeleteLibraryItem.TextPadding = 10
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
        Me.btnNext.Text = "Remove"
        Me.btnNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnNext.UnderLineWhenFocused = False
        '
        'pnlDeleteLibraryItemMain
        '
        Me.pnlDeleteLibraryItemMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDeleteLibraryItemMain.BackColor = System.Drawing.Color.White
        Me.pnlDeleteLibraryItemMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlDeleteLibraryItemMain.BorderWidth = 1
        Me.pnlDeleteLibraryItemMain.Controls.Add(Me.lblDeleteItem)
        Me.pnlDeleteLibraryItemMain.DisplayBorder = False
        Me.pnlDeleteLibraryItemMain.DisplayHandleShadow = True
        Me.pnlDeleteLibraryItemMain.ForeColorHighlighted = System.Drawing.Color.White
        Me.pnlDeleteLibraryItemMain.HandleAlign = DalbeRex.BorderPanel.eHandleAlign.Top
        Me.pnlDeleteLibraryItemMain.HandleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlDeleteLibraryItemMain.HandleShadowColor = System.Drawing.Color.Silver
        Me.pnlDeleteLibraryItemMain.HandleShadowWidth = 2
        Me.pnlDeleteLibraryItemMain.HandleWidth = 10
        Me.pnlDeleteLibraryItemMain.Location = New System.Drawing.Point(7, 37)
        Me.pnlDeleteLibraryItemMain.Name = "pnlDeleteLibraryItemMain"
        Me.pnlDeleteLibraryItemMain.Size = New System.Drawing.Size(390, 473)
        Me.pnlDeleteLibraryItemMain.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.pnlDeleteLibraryItemMain.TabIndex = 3
        '
        'lblDeleteItem
        '
        Me.lblDeleteItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDeleteItem.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeleteItem.ForeColor = System.Drawing.Color.Black
        Me.lblDeleteItem.Location = New System.Drawing.Point(15, 20)
        Me.lblDeleteItem.Name = "lblDeleteItem"
        Me.lblDeleteItem.Size = New System.Drawing.Size(360, 80)
        Me.lblDeleteItem.TabIndex = 200
        Me.lblDeleteItem.Text = ""
        '
        'frmDeleteLibraryItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmDeleteLibraryItem"
        Me.Text = "frmDeleteLibraryItem"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlDeleteLibraryItem.ResumeLayout(False)
        Me.pnlDeleteLibraryItem.PerformLayout()
        Me.pnlDeleteLibraryItemMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlDeleteLibraryItem As DalbeRex.TextHeaderPanel
    Friend WithEvents btnNext As DalbeRex.HoverButton
    Friend WithEvents btnBack As DalbeRex.HoverButton
    Friend WithEvents pnlDeleteLibraryItemMain As DalbeRex.BorderPanel
    Friend WithEvents lblDeleteItem As System.Windows.Forms.Label
End Class
