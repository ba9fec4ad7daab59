<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddAddresses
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
        Me.pnlAddAddresses = New DalbeRex.TextHeaderPanel()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New DalbeRex.TextBox()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.txtAddress1 = New DalbeRex.TextBox()
        Me.txtAddress2 = New DalbeRex.TextBox()
        Me.txtAddress3 = New DalbeRex.TextBox()
        Me.txtAddress4 = New DalbeRex.TextBox()
        Me.txtAddress5 = New DalbeRex.TextBox()
        Me.txtAddress6 = New DalbeRex.TextBox()
        Me.btnAdd = New DalbeRex.HoverButton()
        Me.lblImport = New System.Windows.Forms.Label()
        Me.chkHasHeader = New DalbeRex.HPCheckBox()
        Me.btnImport = New DalbeRex.HoverButton()
        Me.lblAddressCount = New System.Windows.Forms.Label()
        Me.btnBack = New DalbeRex.HoverButton()
        Me.btnNext = New DalbeRex.HoverButton()
        Me.pnlMain.SuspendLayout()
        Me.pnlAddAddresses.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlAddAddresses)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlMain.TabIndex = 5
        '
        'pnlAddAddresses
        '
        Me.pnlAddAddresses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAddAddresses.AutoCollapse = True
        Me.pnlAddAddresses.BackColor = System.Drawing.Color.White
        Me.pnlAddAddresses.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlAddAddresses.BorderColorFocused = System.Drawing.Color.White
        Me.pnlAddAddresses.BorderWidth = 1
        Me.pnlAddAddresses.DisplayBorder = True
        Me.pnlAddAddresses.DisplayExtraText = False
        Me.pnlAddAddresses.DisplayHeaderImage = False
        Me.pnlAddAddresses.EnableCollapse = True
        Me.pnlAddAddresses.ExtraText = ""
        Me.pnlAddAddresses.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlAddAddresses.ExtraTextPadding = 10
        Me.pnlAddAddresses.FilterComboOffset = 50
        Me.pnlAddAddresses.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlAddAddresses.ForeColor = System.Drawing.Color.White
        Me.pnlAddAddresses.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlAddAddresses.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlAddAddresses.HeaderHeight = 28
        Me.pnlAddAddresses.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlAddAddresses.HeaderImagePadding = 5
        Me.pnlAddAddresses.IsCollapsed = False
        Me.pnlAddAddresses.Location = New System.Drawing.Point(0, 0)
        Me.pnlAddAddresses.MaxPanelHeight = 100
        Me.pnlAddAddresses.Name = "pnlAddAddresses"
        Me.pnlAddAddresses.Size = New System.Drawing.Size(405, 563)
        Me.pnlAddAddresses.Style = DalbeRex.Globals.eStyleType.Vertical
        Me.pnlAddAddresses.TabIndex = 2
        Me.pnlAddAddresses.Text = "Add addresses"
        Me.pnlAddAddresses.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlAddAddresses.TextPadding = 10
        Me.pnlAddAddresses.Controls.Add(Me.lblName)
        Me.pnlAddAddresses.Controls.Add(Me.txtName)
        Me.pnlAddAddresses.Controls.Add(Me.lblAddress)
        Me.pnlAddAddresses.Controls.Add(Me.txtAddress1)
        Me.pnlAddAddresses.Controls.Add(Me.txtAddress2)
        Me.pnlAddAddresses.Controls.Add(Me.txtAddress3)
        Me.pnlAddAddresses.Controls.Add(Me.txtAddress4)
        Me.pnlAddAddresses.Controls.Add(Me.txtAddress5)
        Me.pnlAddAddresses.Controls.Add(Me.txtAddress6)
        Me.pnlAddAddresses.Controls.Add(Me.btnAdd)
        Me.pnlAddAddresses.Controls.Add(Me.lblImport)
        Me.pnlAddAddresses.Controls.Add(Me.chkHasHeader)
        Me.pnlAddAddresses.Controls.Add(Me.btnImport)
        Me.pnlAddAddresses.Controls.Add(Me.lblAddressCount)
        Me.pnlAddAddresses.Controls.Add(Me.btnBack)
        Me.pnlAddAddresses.Controls.Add(Me.btnNext)
        '
        'lblName
        '
        Me.lblName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.Black
        Me.lblName.Location = New System.Drawing.Point(12, 42)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(90, 16)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(110, 40)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(282, 21)
        Me.txtName.TabIndex = 201
        '
        'lblAddress
        '
        Me.lblAddress.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAddress.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.ForeColor = System.Drawing.Color.Black
        Me.lblAddress.Location = New System.Drawing.Point(12, 69)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(90, 16)
        Me.lblAddress.TabIndex = 2
        Me.lblAddress.Text = "Address"
        '
        'txtAddress1
        '
        Me.txtAddress1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(110, 67)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(282, 21)
        Me.txtAddress1.TabIndex = 202
        '
        'txtAddress2
        '
        Me.txtAddress2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Location = New System.Drawing.Point(110, 94)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(282, 21)
        Me.txtAddress2.TabIndex = 203
        '
        'txtAddress3
        '
        Me.txtAddress3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress3.Location = New System.Drawing.Point(110, 121)
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Size = New System.Drawing.Size(282, 21)
        Me.txtAddress3.TabIndex = 204
        '
        'txtAddress4
        '
        Me.txtAddress4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress4.Location = New System.Drawing.Point(110, 148)
        Me.txtAddress4.Name = "txtAddress4"
        Me.txtAddress4.Size = New System.Drawing.Size(282, 21)
        Me.txtAddress4.TabIndex = 205
        '
        'txtAddress5
        '
        Me.txtAddress5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress5.Location = New System.Drawing.Point(110, 175)
        Me.txtAddress5.Name = "txtAddress5"
        Me.txtAddress5.Size = New System.Drawing.Size(282, 21)
        Me.txtAddress5.TabIndex = 206
        '
        'txtAddress6
        '
        Me.txtAddress6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress6.Location = New System.Drawing.Point(110, 202)
        Me.txtAddress6.Name = "txtAddress6"
        Me.txtAddress6.Size = New System.Drawing.Size(282, 21)
        Me.txtAddress6.TabIndex = 207
        '
        'btnAdd
        '
        Me.btnAdd.AlwaysSelected = False
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnAdd.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnAdd.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnAdd.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnAdd.BorderWidth = 2
        Me.btnAdd.DisplayBorder = True
        Me.btnAdd.ForeColor = System.Drawing.Color.White
        Me.btnAdd.HelpText = ""
        Me.btnAdd.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnAdd.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnAdd.HighlightForeColor = System.Drawing.Color.White
        Me.btnAdd.Location = New System.Drawing.Point(242, 232)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(150, 32)
        Me.btnAdd.SlidePanel = Nothing
        Me.btnAdd.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.btnAdd.TabIndex = 208
        Me.btnAdd.Text = "Add address"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnAdd.UnderLineWhenFocused = False
        '
        'lblImport
        '
        Me.lblImport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblImport.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImport.ForeColor = System.Drawing.Color.Black
        Me.lblImport.Location = New System.Drawing.Point(12, 282)
        Me.lblImport.Name = "lblImport"
        Me.lblImport.Size = New System.Drawing.Size(380, 32)
        Me.lblImport.TabIndex = 3
        Me.lblImport.Text = "Or import a CSV file: one address a row, the name first, then up to six address lines."
        '
        'chkHasHeader
        '
        Me.chkHasHeader.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkHasHeader.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHasHeader.Location = New System.Drawing.Point(12, 318)
        Me.chkHasHeader.Name = "chkHasHeader"
        Me.chkHasHeader.Size = New System.Drawing.Size(380, 20)
        Me.chkHasHeader.TabIndex = 209
        Me.chkHasHeader.ForeColor = System.Drawing.Color.Black
        Me.chkHasHeader.Text = "The first row holds the column names"
        '
        'btnImport
        '
        Me.btnImport.AlwaysSelected = False
        Me.btnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImport.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnImport.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnImport.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnImport.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnImport.BorderWidth = 2
        Me.btnImport.DisplayBorder = True
        Me.btnImport.ForeColor = System.Drawing.Color.White
        Me.btnImport.HelpText = ""
        Me.btnImport.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnImport.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnImport.HighlightForeColor = System.Drawing.Color.White
        Me.btnImport.Location = New System.Drawing.Point(242, 344)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(150, 32)
        Me.btnImport.SlidePanel = Nothing
        Me.btnImport.Style = DalbeRex.Globals.eStyleType.Horizontal
        Me.btnImport.TabIndex = 210
        Me.btnImport.Text = "Import CSV file..."
        Me.btnImport.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnImport.UnderLineWhenFocused = False
        '
        'lblAddressCount
        '
        Me.lblAddressCount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAddressCount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddressCount.ForeColor = System.Drawing.Color.Black
        Me.lblAddressCount.Location = New System.Drawing.Point(12, 392)
        Me.lblAddressCount.Name = "lblAddressCount"
        Me.lblAddressCount.Size = New System.Drawing.Size(380, 20)
        Me.lblAddressCount.TabIndex = 4
        Me.lblAddressCount.Text = "No addresses yet"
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
        'frmAddAddresses
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 570)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmAddAddresses"
        Me.Text = "frmAddAddresses"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlAddAddresses.ResumeLayout(False)
        Me.pnlAddAddresses.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlAddAddresses As DalbeRex.TextHeaderPanel
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As DalbeRex.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As DalbeRex.TextBox
    Friend WithEvents txtAddress2 As DalbeRex.TextBox
    Friend WithEvents txtAddress3 As DalbeRex.TextBox
    Friend WithEvents txtAddress4 As DalbeRex.TextBox
    Friend WithEvents txtAddress5 As DalbeRex.TextBox
    Friend WithEvents txtAddress6 As DalbeRex.TextBox
    Friend WithEvents btnAdd As DalbeRex.HoverButton
    Friend WithEvents lblImport As System.Windows.Forms.Label
    Friend WithEvents chkHasHeader As DalbeRex.HPCheckBox
    Friend WithEvents btnImport As DalbeRex.HoverButton
    Friend WithEvents lblAddressCount As System.Windows.Forms.Label
    Friend WithEvents btnBack As DalbeRex.HoverButton
    Friend WithEvents btnNext As DalbeRex.HoverButton
End Class
