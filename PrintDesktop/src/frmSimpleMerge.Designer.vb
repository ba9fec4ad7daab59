<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSimpleMerge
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
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.dgFiles = New DalbeRex.HPDataGridView()
        Me.colSelected = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colDocument = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPages = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrinted = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnMoveUp = New DalbeRex.HoverButton()
        Me.btnMoveDown = New DalbeRex.HoverButton()
        Me.btnRemove = New DalbeRex.HoverButton()
        Me.btnMerge = New DalbeRex.HoverButton()
        Me.btnClose = New DalbeRex.HoverButton()
        CType(Me.dgFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblInfo.Location = New System.Drawing.Point(12, 9)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(552, 36)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "These documents were printed in merge mode. Tick the ones to merge, put them in order and press Merge: they become one document for a new mailing."
        '
        'dgFiles
        '
        Me.dgFiles.AllowUserToAddRows = False
        Me.dgFiles.AllowUserToDeleteRows = False
        Me.dgFiles.AllowUserToResizeRows = False
        Me.dgFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgFiles.AutoGenerateColumns = False
        Me.dgFiles.BackgroundColor = System.Drawing.Color.White
        Me.dgFiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgFiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSelected, Me.colDocument, Me.colPages, Me.colPrinted})
        Me.dgFiles.FocusBorderColour = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.dgFiles.Location = New System.Drawing.Point(12, 50)
        Me.dgFiles.MultiSelect = False
        Me.dgFiles.Name = "dgFiles"
        Me.dgFiles.RowHeadersVisible = False
        Me.dgFiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgFiles.Size = New System.Drawing.Size(450, 396)
        Me.dgFiles.TabIndex = 1
        '
        'colSelected
        '
        Me.colSelected.DataPropertyName = "Selected"
        Me.colSelected.HeaderText = "Merge"
        Me.colSelected.Name = "colSelected"
        Me.colSelected.Width = 50
        '
        'colDocument
        '
        Me.colDocument.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDocument.DataPropertyName = "ShortName"
        Me.colDocument.HeaderText = "Document"
        Me.colDocument.Name = "colDocument"
        Me.colDocument.ReadOnly = True
        '
        'colPages
        '
        Me.colPages.DataPropertyName = "Pages"
        Me.colPages.HeaderText = "Pages"
        Me.colPages.Name = "colPages"
        Me.colPages.ReadOnly = True
        Me.colPages.Width = 50
        '
        'colPrinted
        '
        Me.colPrinted.DataPropertyName = "CreatedDate"
        Me.colPrinted.HeaderText = "Printed"
        Me.colPrinted.Name = "colPrinted"
        Me.colPrinted.ReadOnly = True
        Me.colPrinted.Width = 120
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMoveUp.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMoveUp.ForeColor = System.Drawing.Color.White
        Me.btnMoveUp.Location = New System.Drawing.Point(474, 50)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(90, 24)
        Me.btnMoveUp.Style = DalbeRex.Globals.eStyleType.stOK
        Me.btnMoveUp.TabIndex = 2
        Me.btnMoveUp.Text = "Move up"
        '
        'btnMoveDown
        '
        Me.btnMoveDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMoveDown.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMoveDown.ForeColor = System.Drawing.Color.White
        Me.btnMoveDown.Location = New System.Drawing.Point(474, 80)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(90, 24)
        Me.btnMoveDown.Style = DalbeRex.Globals.eStyleType.stOK
        Me.btnMoveDown.TabIndex = 3
        Me.btnMoveDown.Text = "Move down"
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnRemove.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnRemove.ForeColor = System.Drawing.Color.White
        Me.btnRemove.Location = New System.Drawing.Point(474, 120)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(90, 24)
        Me.btnRemove.Style = DalbeRex.Globals.eStyleType.stOK
        Me.btnRemove.TabIndex = 4
        Me.btnRemove.Text = "Remove"
        '
        'btnMerge
        '
        Me.btnMerge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMerge.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMerge.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMerge.ForeColor = System.Drawing.Color.White
        Me.btnMerge.Location = New System.Drawing.Point(378, 459)
        Me.btnMerge.Name = "btnMerge"
        Me.btnMerge.Size = New System.Drawing.Size(90, 24)
        Me.btnMerge.Style = DalbeRex.Globals.eStyleType.stOK
        Me.btnMerge.TabIndex = 5
        Me.btnMerge.Text = "Merge"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnClose.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(474, 459)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 24)
        Me.btnClose.Style = DalbeRex.Globals.eStyleType.stOK
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        '
        'frmSimpleMerge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(576, 495)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnMerge)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnMoveDown)
        Me.Controls.Add(Me.btnMoveUp)
        Me.Controls.Add(Me.dgFiles)
        Me.Controls.Add(Me.lblInfo)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(450, 300)
        Me.Name = "frmSimpleMerge"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Merge printed documents"
        CType(Me.dgFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents dgFiles As DalbeRex.HPDataGridView
    Friend WithEvents colSelected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colDocument As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPages As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrinted As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnMoveUp As DalbeRex.HoverButton
    Friend WithEvents btnMoveDown As DalbeRex.HoverButton
    Friend WithEvents btnRemove As DalbeRex.HoverButton
    Friend WithEvents btnMerge As DalbeRex.HoverButton
    Friend WithEvents btnClose As DalbeRex.HoverButton
End Class
