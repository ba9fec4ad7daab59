<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessageboxYesNoCancel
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
        Me.btnHoverCancel = New DalbeRex.HoverButton()
        Me.btnHoverYes = New DalbeRex.HoverButton()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.pbMain = New System.Windows.Forms.PictureBox()
        Me.btnHoverNo = New DalbeRex.HoverButton()
        CType(Me.pbMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnHoverCancel
        '
        Me.btnHoverCancel.AlwaysSelected = False
        Me.btnHoverCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHoverCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnHoverCancel.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnHoverCancel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnHoverCancel.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnHoverCancel.BorderWidth = 2
        Me.btnHoverCancel.DisplayBorder = True
        Me.btnHoverCancel.ForeColor = System.Drawing.Color.White
        Me.btnHoverCancel.HelpText = ""
        Me.btnHoverCancel.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnHoverCancel.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnHoverCancel.HighlightForeColor = System.Drawing.Color.White
        Me.btnHoverCancel.Location = New System.Drawing.Point(415, 61)
        Me.btnHoverCancel.Name = "btnHoverCancel"
        Me.btnHoverCancel.Size = New System.Drawing.Size(75, 21)
        Me.btnHoverCancel.SlidePanel = Nothing
        Me.btnHoverCancel.Style = DalbeRex.Globals.eStyleType.Normal
        Me.btnHoverCancel.TabIndex = 4
        Me.btnHoverCancel.Text = "Cancel"
        Me.btnHoverCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnHoverCancel.UnderLineWhenFocused = False
        '
        'btnHoverYes
        '
        Me.btnHoverYes.AlwaysSelected = False
        Me.btnHoverYes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHoverYes.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnHoverYes.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnHoverYes.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnHoverYes.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnHoverYes.BorderWidth = 2
        Me.btnHoverYes.DisplayBorder = True
        Me.btnHoverYes.ForeColor = System.Drawing.Color.White
        Me.btnHoverYes.HelpText = ""
        Me.btnHoverYes.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnHoverYes.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnHoverYes.HighlightForeColor = System.Drawing.Color.White
        Me.btnHoverYes.Location = New System.Drawing.Point(253, 61)
        Me.btnHoverYes.Name = "btnHoverYes"
        Me.btnHoverYes.Size = New System.Drawing.Size(75, 21)
        Me.btnHoverYes.SlidePanel = Nothing
        Me.btnHoverYes.Style = DalbeRex.Globals.eStyleType.Normal
        Me.btnHoverYes.TabIndex = 2
        Me.btnHoverYes.Text = "Yes"
        Me.btnHoverYes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnHoverYes.UnderLineWhenFocused = False
        '
        'txtMessage
        '
        Me.txtMessage.BackColor = System.Drawing.Color.White
        Me.txtMessage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.txtMessage.Location = New System.Drawing.Point(56, 10)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ReadOnly = True
        Me.txtMessage.Size = New System.Drawing.Size(434, 41)
        Me.txtMessage.TabIndex = 1
        Me.txtMessage.Text = "Do you want to completely cancel this mailing?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'pbMain
        '
        Me.pbMain.Image = My.Resources.Resources.question
        Me.pbMain.Location = New System.Drawing.Point(10, 10)
        Me.pbMain.Name = "pbMain"
        Me.pbMain.Size = New System.Drawing.Size(35, 33)
        Me.pbMain.TabIndex = 8
        Me.pbMain.TabStop = False
        '
        'btnHoverNo
        '
        Me.btnHoverNo.AlwaysSelected = False
        Me.btnHoverNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHoverNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnHoverNo.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnHoverNo.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnHoverNo.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnHoverNo.BorderWidth = 2
        Me.btnHoverNo.DisplayBorder = True
        Me.btnHoverNo.ForeColor = System.Drawing.Color.White
        Me.btnHoverNo.HelpText = ""
        Me.btnHoverNo.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnHoverNo.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnHoverNo.HighlightForeColor = System.Drawing.Color.White
        Me.btnHoverNo.Location = New System.Drawing.Point(334, 61)
        Me.btnHoverNo.Name = "btnHoverNo"
        Me.btnHoverNo.Size = New System.Drawing.Size(75, 21)
        Me.btnHoverNo.SlidePanel = Nothing
        Me.btnHoverNo.Style = DalbeRex.Globals.eStyleType.Normal
        Me.btnHoverNo.TabIndex = 3
        Me.btnHoverNo.Text = "No"
        Me.btnHoverNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnHoverNo.UnderLineWhenFocused = False
        '
        'frmMessageboxYesNoCancel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(501, 92)
        Me.Controls.Add(Me.btnHoverNo)
        Me.Controls.Add(Me.btnHoverCancel)
        Me.Controls.Add(Me.btnHoverYes)
        Me.Controls.Add(Me.pbMain)
        Me.Controls.Add(Me.txtMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(517, 130)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(517, 130)
        Me.Name = "frmMessageboxYesNoCancel"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmMessagebox2"
        Me.TopMost = True
        CType(Me.pbMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnHoverCancel As DalbeRex.HoverButton
    Friend WithEvents btnHoverYes As DalbeRex.HoverButton
    Friend WithEvents pbMain As System.Windows.Forms.PictureBox
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents btnHoverNo As DalbeRex.HoverButton
End Class
