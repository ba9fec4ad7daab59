<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnterMergeName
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
        Me.pbMain = New System.Windows.Forms.PictureBox()
        Me.lblText = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFilename = New DalbeRex.TextBox()
        Me.btnCancel = New DalbeRex.HoverButton()
        Me.btnOK = New DalbeRex.HoverButton()
        CType(Me.pbMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbMain
        '
        Me.pbMain.Image = My.Resources.Resources.question
        Me.pbMain.Location = New System.Drawing.Point(14, 12)
        Me.pbMain.Name = "pbMain"
        Me.pbMain.Size = New System.Drawing.Size(41, 33)
        Me.pbMain.TabIndex = 11
        Me.pbMain.TabStop = False
        '
        'lblText
        '
        Me.lblText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblText.Location = New System.Drawing.Point(76, 12)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(428, 33)
        Me.lblText.TabIndex = 0
        Me.lblText.Text = "Please specify the name of the merged document."
        Me.lblText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(10, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Name of document"
        '
        'txtFilename
        '
        Me.txtFilename.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilename.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilename.HelpText = ""
        Me.txtFilename.Location = New System.Drawing.Point(131, 56)
        Me.txtFilename.MaxLength = 30
        Me.txtFilename.Name = "txtFilename"
        Me.txtFilename.Size = New System.Drawing.Size(370, 21)
        Me.txtFilename.SlidePanel = Nothing
        Me.txtFilename.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.AlwaysSelected = False
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnCancel.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnCancel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnCancel.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnCancel.BorderWidth = 2
        Me.btnCancel.DisplayBorder = True
        Me.btnCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.HelpText = ""
        Me.btnCancel.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnCancel.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnCancel.HighlightForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(322, 88)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 24)
        Me.btnCancel.SlidePanel = Nothing
        Me.btnCancel.Style = DalbeRex.Globals.eStyleType.ThemeButton
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.UnderLineWhenFocused = False
        '
        'btnOK
        '
        Me.btnOK.AlwaysSelected = False
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.btnOK.Location = New System.Drawing.Point(416, 88)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 24)
        Me.btnOK.SlidePanel = Nothing
        Me.btnOK.Style = DalbeRex.Globals.eStyleType.ThemeButton
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.UnderLineWhenFocused = False
        '
        'frmEnterMergeName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(514, 122)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFilename)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.pbMain)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(530, 161)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(400, 161)
        Me.Name = "frmEnterMergeName"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select name of merged document"
        CType(Me.pbMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnCancel As DalbeRex.HoverButton
    Friend WithEvents btnOK As DalbeRex.HoverButton
    Friend WithEvents pbMain As System.Windows.Forms.PictureBox
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents txtFilename As DalbeRex.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
