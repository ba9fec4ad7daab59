<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDragDropFailure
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblDragDropErrorInfo = New System.Windows.Forms.Label
        Me.dgFailureList = New DalbeRex.HPDataGridView
        Me.Filename = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ErrorDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnOK = New DalbeRex.HoverButton
        CType(Me.dgFailureList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDragDropErrorInfo
        '
        Me.lblDragDropErrorInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDragDropErrorInfo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDragDropErrorInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblDragDropErrorInfo.Location = New System.Drawing.Point(12, 12)
        Me.lblDragDropErrorInfo.Name = "lblDragDropErrorInfo"
        Me.lblDragDropErrorInfo.Size = New System.Drawing.Size(654, 33)
        Me.lblDragDropErrorInfo.TabIndex = 105
        Me.lblDragDropErrorInfo.Text = "The print driver was unable to accept the following dropped files. Please try aga" & _
            "in once the causes of the errors has been resolved."
        '
        'dgFailureList
        '
        Me.dgFailureList.AllowUserToAddRows = False
        Me.dgFailureList.AllowUserToDeleteRows = False
        Me.dgFailureList.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Snow
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.dgFailureList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgFailureList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgFailureList.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgFailureList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgFailureList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgFailureList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Filename, Me.ErrorDescription})
        Me.dgFailureList.EnableHeadersVisualStyles = False
        Me.dgFailureList.FocusBorderColour = System.Drawing.Color.Black
        Me.dgFailureList.HelpText = ""
        Me.dgFailureList.Location = New System.Drawing.Point(13, 55)
        Me.dgFailureList.MultiSelect = False
        Me.dgFailureList.Name = "dgFailureList"
        Me.dgFailureList.ReadOnly = True
        Me.dgFailureList.RowHeadersVisible = False
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        Me.dgFailureList.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgFailureList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgFailureList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgFailureList.ShowEditingIcon = False
        Me.dgFailureList.Size = New System.Drawing.Size(653, 231)
        Me.dgFailureList.SlidePanel = Nothing
        Me.dgFailureList.TabIndex = 104
        '
        'Filename
        '
        Me.Filename.DataPropertyName = "Filename"
        Me.Filename.HeaderText = "Name of file"
        Me.Filename.Name = "Filename"
        Me.Filename.ReadOnly = True
        Me.Filename.Width = 400
        '
        'ErrorDescription
        '
        Me.ErrorDescription.DataPropertyName = "ErrorDescription"
        Me.ErrorDescription.HeaderText = "Error description"
        Me.ErrorDescription.Name = "ErrorDescription"
        Me.ErrorDescription.ReadOnly = True
        Me.ErrorDescription.Width = 250
        '
        'btnOK
        '
        Me.btnOK.AlwaysSelected = False
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnOK.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnOK.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnOK.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnOK.BorderWidth = 2
        Me.btnOK.DisplayBorder = True
        Me.btnOK.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.HelpText = ""
        Me.btnOK.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnOK.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnOK.HighlightForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(581, 300)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 24)
        Me.btnOK.SlidePanel = Nothing
        Me.btnOK.Style = DalbeRex.Globals.eStyleType.Fixed
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.UnderLineWhenFocused = False
        '
        'frmDragDropFailure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(678, 338)
        Me.Controls.Add(Me.lblDragDropErrorInfo)
        Me.Controls.Add(Me.dgFailureList)
        Me.Controls.Add(Me.btnOK)
        Me.MinimumSize = New System.Drawing.Size(550, 300)
        Me.Name = "frmDragDropFailure"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Drag 'n Drop failures"
        CType(Me.dgFailureList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As DalbeRex.HoverButton
    Friend WithEvents dgFailureList As DalbeRex.HPDataGridView
    Friend WithEvents lblDragDropErrorInfo As System.Windows.Forms.Label
    Friend WithEvents Filename As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ErrorDescription As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
