<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessageBox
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
        Me.components = New System.ComponentModel.Container()
        Me.btnHoverCancel = New DalbeRex.HoverButton()
        Me.btnHoverOK = New DalbeRex.HoverButton()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.pbMain = New System.Windows.Forms.PictureBox()
        Me.tmrAutoClose = New System.Windows.Forms.Timer(Me.components)
        CType(Me.pbMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnHoverCancel
        '
        Me.btnHoverCancel.AlwaysSelected = False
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
        Me.btnHoverCancel.Location = New System.Drawing.Point(334, 61)
        Me.btnHoverCancel.Name = "btnHoverCancel"
        Me.btnHoverCancel.Size = New System.Drawing.Size(75, 21)
        Me.btnHoverCancel.SlidePanel = Nothing
        Me.btnHoverCancel.Style = DalbeRex.Globals.eStyleType.Normal
        Me.btnHoverCancel.TabIndex = 3
        Me.btnHoverCancel.Text = "Cancel"
        Me.btnHoverCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnHoverCancel.UnderLineWhenFocused = False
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
        Me.btnHoverOK.Location = New System.Drawing.Point(253, 61)
        Me.btnHoverOK.Name = "btnHoverOK"
        Me.btnHoverOK.Size = New System.Drawing.Size(75, 21)
        Me.btnHoverOK.SlidePanel = Nothing
        Me.btnHoverOK.Style = DalbeRex.Globals.eStyleType.Normal
        Me.btnHoverOK.TabIndex = 2
        Me.btnHoverOK.Text = "OK"
        Me.btnHoverOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnHoverOK.UnderLineWhenFocused = False
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.White
        Me.lblMessage.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMessage.Location = New System.Drawing.Point(56, 10)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(353, 41)
        Me.lblMessage.TabIndex = 1
        Me.lblMessage.Text = "Message"
        '
        'pbMain
        '
        Me.pbMain.Image = My.Resources.Resources.question
        Me.pbMain.Location = New System.Drawing.Point(10, 10)
        Me.pbMain.Name = "pbMain"
        Me.pbMain.Size = New System.Drawing.Size(35, 33)
        Me.pbMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbMain.TabIndex = 8
        Me.pbMain.TabStop = False
        '
        'tmrAutoClose
        '
        Me.tmrAutoClose.Interval = 5000
        '
        'frmMessageBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(420, 92)
        Me.Controls.Add(Me.btnHoverOK)
        Me.Controls.Add(Me.btnHoverCancel)
        Me.Controls.Add(Me.pbMain)
        Me.Controls.Add(Me.lblMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMessageBox"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmMessageBox"
        Me.TopMost = True
        CType(Me.pbMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnHoverCancel As DalbeRex.HoverButton
    Friend WithEvents btnHoverOK As DalbeRex.HoverButton
    Friend WithEvents pbMain As System.Windows.Forms.PictureBox
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents tmrAutoClose As System.Windows.Forms.Timer
End Class
