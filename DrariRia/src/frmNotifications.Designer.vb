<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotifications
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
        Me.pnlMain = New DalbeRex.TextHeaderPanel()
        Me.lnkMessage = New System.Windows.Forms.LinkLabel()
        Me.pbMain = New System.Windows.Forms.PictureBox()
        Me.btnHoverOK = New DalbeRex.HoverButton()
        Me.pnlMain.SuspendLayout()
        CType(Me.pbMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.AutoCollapse = False
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlMain.BorderColorFocused = System.Drawing.Color.White
        Me.pnlMain.BorderWidth = 1
        Me.pnlMain.Controls.Add(Me.pbMain)
        Me.pnlMain.Controls.Add(Me.lnkMessage)
        Me.pnlMain.DisplayBorder = True
        Me.pnlMain.DisplayExtraText = False
        Me.pnlMain.DisplayHeaderImage = False
        Me.pnlMain.EnableCollapse = False
        Me.pnlMain.ExtraText = ""
        Me.pnlMain.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlMain.ExtraTextPadding = 10
        Me.pnlMain.FilterComboOffset = 50
        Me.pnlMain.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMain.ForeColor = System.Drawing.Color.White
        Me.pnlMain.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlMain.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlMain.HeaderHeight = 28
        Me.pnlMain.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlMain.HeaderImagePadding = 5
        Me.pnlMain.IsCollapsed = False
        Me.pnlMain.Location = New System.Drawing.Point(12, 12)
        Me.pnlMain.MaxPanelHeight = 100
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(440, 150)
        Me.pnlMain.Style = DalbeRex.Globals.eStyleType.Popup
        Me.pnlMain.TabIndex = 1
        Me.pnlMain.Text = "Notification"
        Me.pnlMain.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlMain.TextPadding = 10
        '
        'lnkMessage
        '
        Me.lnkMessage.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lnkMessage.LinkColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.lnkMessage.Location = New System.Drawing.Point(60, 42)
        Me.lnkMessage.Name = "lnkMessage"
        Me.lnkMessage.Size = New System.Drawing.Size(366, 93)
        Me.lnkMessage.TabIndex = 1
        Me.lnkMessage.TabStop = True
        Me.lnkMessage.Text = "Message"
        '
        'pbMain
        '
        Me.pbMain.Location = New System.Drawing.Point(14, 42)
        Me.pbMain.Name = "pbMain"
        Me.pbMain.Size = New System.Drawing.Size(35, 33)
        Me.pbMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbMain.TabIndex = 5
        Me.pbMain.TabStop = False
        '
        'btnHoverOK
        '
        Me.btnHoverOK.AlwaysSelected = False
        Me.btnHoverOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnHoverOK.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnHoverOK.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnHoverOK.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnHoverOK.BorderWidth = 2
        Me.btnHoverOK.DisplayBorder = True
        Me.btnHoverOK.ForeColor = System.Drawing.Color.White
        Me.btnHoverOK.HelpText = ""
        Me.btnHoverOK.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnHoverOK.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnHoverOK.HighlightForeColor = System.Drawing.Color.White
        Me.btnHoverOK.Location = New System.Drawing.Point(377, 174)
        Me.btnHoverOK.Name = "btnHoverOK"
        Me.btnHoverOK.Size = New System.Drawing.Size(75, 21)
        Me.btnHoverOK.SlidePanel = Nothing
        Me.btnHoverOK.Style = DalbeRex.Globals.eStyleType.Popup
        Me.btnHoverOK.TabIndex = 2
        Me.btnHoverOK.Text = "OK"
        Me.btnHoverOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnHoverOK.UnderLineWhenFocused = False
        '
        'frmNotifications
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(464, 206)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.btnHoverOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNotifications"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print driver notification"
        Me.TopMost = True
        Me.pnlMain.ResumeLayout(False)
        CType(Me.pbMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As DalbeRex.TextHeaderPanel
    Friend WithEvents lnkMessage As System.Windows.Forms.LinkLabel
    Friend WithEvents pbMain As System.Windows.Forms.PictureBox
    Friend WithEvents btnHoverOK As DalbeRex.HoverButton
End Class
