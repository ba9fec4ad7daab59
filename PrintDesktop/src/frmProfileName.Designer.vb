<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfileName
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
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtProfileName = New System.Windows.Forms.TextBox()
        Me.lblProfileNameLabel = New System.Windows.Forms.Label()
        Me.lblProfileName = New System.Windows.Forms.Label()
        Me.lblProfileDateLabel = New System.Windows.Forms.Label()
        Me.lblProfileDate = New System.Windows.Forms.Label()
        Me.btnProfileNameOK = New DalbeRex.HoverButton()
        Me.btnProfileNameCancel = New DalbeRex.HoverButton()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblName.Location = New System.Drawing.Point(12, 109)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(140, 13)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Enter new profile name"
        '
        'txtProfileName
        '
        Me.txtProfileName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtProfileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProfileName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.txtProfileName.Location = New System.Drawing.Point(13, 131)
        Me.txtProfileName.MaxLength = 50
        Me.txtProfileName.Name = "txtProfileName"
        Me.txtProfileName.Size = New System.Drawing.Size(266, 20)
        Me.txtProfileName.TabIndex = 1
        '
        'lblProfileNameLabel
        '
        Me.lblProfileNameLabel.AutoSize = True
        Me.lblProfileNameLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileNameLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblProfileNameLabel.Location = New System.Drawing.Point(12, 12)
        Me.lblProfileNameLabel.Name = "lblProfileNameLabel"
        Me.lblProfileNameLabel.Size = New System.Drawing.Size(151, 13)
        Me.lblProfileNameLabel.TabIndex = 6
        Me.lblProfileNameLabel.Text = "Based on original profile:"
        '
        'lblProfileName
        '
        Me.lblProfileName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblProfileName.Location = New System.Drawing.Point(12, 30)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Size = New System.Drawing.Size(267, 13)
        Me.lblProfileName.TabIndex = 7
        '
        'lblProfileDateLabel
        '
        Me.lblProfileDateLabel.AutoSize = True
        Me.lblProfileDateLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileDateLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblProfileDateLabel.Location = New System.Drawing.Point(12, 53)
        Me.lblProfileDateLabel.Name = "lblProfileDateLabel"
        Me.lblProfileDateLabel.Size = New System.Drawing.Size(178, 13)
        Me.lblProfileDateLabel.TabIndex = 8
        Me.lblProfileDateLabel.Text = "Original profile modified date:"
        '
        'lblProfileDate
        '
        Me.lblProfileDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblProfileDate.Location = New System.Drawing.Point(12, 71)
        Me.lblProfileDate.Name = "lblProfileDate"
        Me.lblProfileDate.Size = New System.Drawing.Size(267, 13)
        Me.lblProfileDate.TabIndex = 9
        '
        'btnProfileNameOK
        '
        Me.btnProfileNameOK.AlwaysSelected = False
        Me.btnProfileNameOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProfileNameOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnProfileNameOK.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnProfileNameOK.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnProfileNameOK.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnProfileNameOK.BorderWidth = 2
        Me.btnProfileNameOK.DisplayBorder = True
        Me.btnProfileNameOK.ForeColor = System.Drawing.Color.White
        Me.btnProfileNameOK.HelpText = ""
        Me.btnProfileNameOK.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnProfileNameOK.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnProfileNameOK.HighlightForeColor = System.Drawing.Color.White
        Me.btnProfileNameOK.Location = New System.Drawing.Point(123, 165)
        Me.btnProfileNameOK.Name = "btnProfileNameOK"
        Me.btnProfileNameOK.Size = New System.Drawing.Size(75, 23)
        Me.btnProfileNameOK.SlidePanel = Nothing
        Me.btnProfileNameOK.Style = DalbeRex.Globals.eStyleType.stOK
        Me.btnProfileNameOK.TabIndex = 5
        Me.btnProfileNameOK.Text = "OK"
        '
        'btnProfileNameCancel
        '
        Me.btnProfileNameCancel.AlwaysSelected = False
        Me.btnProfileNameCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProfileNameCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnProfileNameCancel.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnProfileNameCancel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnProfileNameCancel.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnProfileNameCancel.BorderWidth = 2
        Me.btnProfileNameCancel.DisplayBorder = True
        Me.btnProfileNameCancel.ForeColor = System.Drawing.Color.White
        Me.btnProfileNameCancel.HelpText = ""
        Me.btnProfileNameCancel.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnProfileNameCancel.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnProfileNameCancel.HighlightForeColor = System.Drawing.Color.White
        Me.btnProfileNameCancel.Location = New System.Drawing.Point(204, 165)
        Me.btnProfileNameCancel.Name = "btnProfileNameCancel"
        Me.btnProfileNameCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnProfileNameCancel.SlidePanel = Nothing
        Me.btnProfileNameCancel.Style = DalbeRex.Globals.eStyleType.stOK
        Me.btnProfileNameCancel.TabIndex = 4
        Me.btnProfileNameCancel.Text = "Cancel"
        '
        'frmProfileName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(293, 203)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblProfileDate)
        Me.Controls.Add(Me.lblProfileDateLabel)
        Me.Controls.Add(Me.lblProfileName)
        Me.Controls.Add(Me.lblProfileNameLabel)
        Me.Controls.Add(Me.btnProfileNameOK)
        Me.Controls.Add(Me.btnProfileNameCancel)
        Me.Controls.Add(Me.txtProfileName)
        Me.Controls.Add(Me.lblName)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProfileName"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Profile Name"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents btnProfileNameCancel As DalbeRex.HoverButton
    Friend WithEvents btnProfileNameOK As DalbeRex.HoverButton
    Friend WithEvents lblProfileNameLabel As System.Windows.Forms.Label
    Friend WithEvents lblProfileName As System.Windows.Forms.Label
    Friend WithEvents lblProfileDateLabel As System.Windows.Forms.Label
    Friend WithEvents lblProfileDate As System.Windows.Forms.Label
End Class
