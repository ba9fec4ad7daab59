<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Me.lblMain = New System.Windows.Forms.Label()
        Me.lnkMain = New System.Windows.Forms.LinkLabel()
        Me.btnInfo = New DalbeRex.HoverButton()
        Me.btnClose = New DalbeRex.HoverButton()
        Me.TextHeaderPanel1 = New DalbeRex.TextHeaderPanel()
        Me.pbWaitingForApproval = New System.Windows.Forms.PictureBox()
        Me.pbApproved = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pbError = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pbRefresh = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pbCancelled = New System.Windows.Forms.PictureBox()
        Me.pbProfiler = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextHeaderPanel1.SuspendLayout()
        CType(Me.pbWaitingForApproval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbApproved, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCancelled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbProfiler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMain
        '
        Me.lblMain.AutoSize = True
        Me.lblMain.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMain.ForeColor = System.Drawing.Color.Black
        Me.lblMain.Location = New System.Drawing.Point(15, 22)
        Me.lblMain.Name = "lblMain"
        Me.lblMain.Size = New System.Drawing.Size(50, 13)
        Me.lblMain.TabIndex = 1
        Me.lblMain.Text = "© 2023"
        '
        'lnkMain
        '
        Me.lnkMain.AutoSize = True
        Me.lnkMain.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkMain.Location = New System.Drawing.Point(85, 22)
        Me.lnkMain.Name = "lnkMain"
        Me.lnkMain.Size = New System.Drawing.Size(223, 13)
        Me.lnkMain.TabIndex = 2
        Me.lnkMain.TabStop = True
        Me.lnkMain.Text = "https://www.companyname.com/live/"
        '
        'btnInfo
        '
        Me.btnInfo.AlwaysSelected = False
        Me.btnInfo.BackColor = System.Drawing.Color.Silver
        Me.btnInfo.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnInfo.BorderColor = System.Drawing.Color.Silver
        Me.btnInfo.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnInfo.BorderWidth = 2
        Me.btnInfo.DisplayBorder = True
        Me.btnInfo.ForeColor = System.Drawing.Color.White
        Me.btnInfo.HelpText = ""
        Me.btnInfo.HighlightBackcolor = System.Drawing.Color.Gray
        Me.btnInfo.HighlightBorderColor = System.Drawing.Color.Gray
        Me.btnInfo.HighlightForeColor = System.Drawing.Color.White
        Me.btnInfo.Location = New System.Drawing.Point(18, 311)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(75, 23)
        Me.btnInfo.SlidePanel = Nothing
        Me.btnInfo.Style = DalbeRex.Globals.eStyleType.Button
        Me.btnInfo.TabIndex = 16
        Me.btnInfo.Text = "Info"
        Me.btnInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnInfo.UnderLineWhenFocused = False
        '
        'btnClose
        '
        Me.btnClose.AlwaysSelected = False
        Me.btnClose.BackColor = System.Drawing.Color.Silver
        Me.btnClose.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnClose.BorderColor = System.Drawing.Color.Silver
        Me.btnClose.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnClose.BorderWidth = 2
        Me.btnClose.DisplayBorder = True
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.HelpText = ""
        Me.btnClose.HighlightBackcolor = System.Drawing.Color.Gray
        Me.btnClose.HighlightBorderColor = System.Drawing.Color.Gray
        Me.btnClose.HighlightForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(404, 311)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.SlidePanel = Nothing
        Me.btnClose.Style = DalbeRex.Globals.eStyleType.Button
        Me.btnClose.TabIndex = 14
        Me.btnClose.Text = "OK"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnClose.UnderLineWhenFocused = False
        '
        'TextHeaderPanel1
        '
        Me.TextHeaderPanel1.AutoCollapse = True
        Me.TextHeaderPanel1.BackColor = System.Drawing.Color.White
        Me.TextHeaderPanel1.BorderColor = System.Drawing.Color.Silver
        Me.TextHeaderPanel1.BorderColorFocused = System.Drawing.Color.White
        Me.TextHeaderPanel1.BorderWidth = 1
        Me.TextHeaderPanel1.Controls.Add(Me.pbProfiler)
        Me.TextHeaderPanel1.Controls.Add(Me.pbWaitingForApproval)
        Me.TextHeaderPanel1.Controls.Add(Me.Label3)
        Me.TextHeaderPanel1.Controls.Add(Me.Label4)
        Me.TextHeaderPanel1.Controls.Add(Me.Label5)
        Me.TextHeaderPanel1.Controls.Add(Me.Label2)
        Me.TextHeaderPanel1.Controls.Add(Me.Label6)
        Me.TextHeaderPanel1.Controls.Add(Me.pbApproved)
        Me.TextHeaderPanel1.Controls.Add(Me.Label1)
        Me.TextHeaderPanel1.Controls.Add(Me.pbRefresh)
        Me.TextHeaderPanel1.Controls.Add(Me.pbCancelled)
        Me.TextHeaderPanel1.Controls.Add(Me.pbError)
        Me.TextHeaderPanel1.DisplayBorder = True
        Me.TextHeaderPanel1.DisplayExtraText = False
        Me.TextHeaderPanel1.DisplayHeaderImage = False
        Me.TextHeaderPanel1.EnableCollapse = True
        Me.TextHeaderPanel1.ExtraText = ""
        Me.TextHeaderPanel1.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TextHeaderPanel1.ExtraTextPadding = 10
        Me.TextHeaderPanel1.FilterComboOffset = 50
        Me.TextHeaderPanel1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextHeaderPanel1.ForeColor = System.Drawing.Color.White
        Me.TextHeaderPanel1.HeaderColor = System.Drawing.Color.Gray
        Me.TextHeaderPanel1.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.TextHeaderPanel1.HeaderHeight = 28
        Me.TextHeaderPanel1.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TextHeaderPanel1.HeaderImagePadding = 5
        Me.TextHeaderPanel1.IsCollapsed = False
        Me.TextHeaderPanel1.Location = New System.Drawing.Point(18, 55)
        Me.TextHeaderPanel1.MaxPanelHeight = 100
        Me.TextHeaderPanel1.Name = "TextHeaderPanel1"
        Me.TextHeaderPanel1.Size = New System.Drawing.Size(461, 246)
        Me.TextHeaderPanel1.Style = DalbeRex.Globals.eStyleType.Button
        Me.TextHeaderPanel1.TabIndex = 13
        Me.TextHeaderPanel1.Text = "Mailing Status Guide"
        Me.TextHeaderPanel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TextHeaderPanel1.TextPadding = 10
        '
        'pbWaitingForApproval
        '
        Me.pbWaitingForApproval.Location = New System.Drawing.Point(17, 166)
        Me.pbWaitingForApproval.Name = "pbWaitingForApproval"
        Me.pbWaitingForApproval.Size = New System.Drawing.Size(26, 26)
        Me.pbWaitingForApproval.TabIndex = 10
        Me.pbWaitingForApproval.TabStop = False
        '
        'pbApproved
        '
        Me.pbApproved.Location = New System.Drawing.Point(17, 38)
        Me.pbApproved.Name = "pbApproved"
        Me.pbApproved.Size = New System.Drawing.Size(26, 26)
        Me.pbApproved.TabIndex = 0
        Me.pbApproved.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(61, 216)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(343, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Clicking on this item will refresh the current list of mailings"
        '
        'pbError
        '
        Me.pbError.Location = New System.Drawing.Point(17, 134)
        Me.pbError.Name = "pbError"
        Me.pbError.Size = New System.Drawing.Size(26, 26)
        Me.pbError.TabIndex = 6
        Me.pbError.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(61, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Mailing Approved/Complete"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(61, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(186, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "The mailing has been cancelled"
        '
        'pbRefresh
        '
        Me.pbRefresh.Location = New System.Drawing.Point(17, 209)
        Me.pbRefresh.Name = "pbRefresh"
        Me.pbRefresh.Size = New System.Drawing.Size(26, 26)
        Me.pbRefresh.TabIndex = 8
        Me.pbRefresh.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(61, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(239, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Mailing is being edited in the Print Driver"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(61, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(221, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "The mailing is waiting to be approved"
        '
        'pbCancelled
        '
        Me.pbCancelled.Location = New System.Drawing.Point(17, 102)
        Me.pbCancelled.Name = "pbCancelled"
        Me.pbCancelled.Size = New System.Drawing.Size(26, 26)
        Me.pbCancelled.TabIndex = 4
        Me.pbCancelled.TabStop = False
        '
        'pbProfiler
        '
        Me.pbProfiler.Location = New System.Drawing.Point(17, 70)
        Me.pbProfiler.Name = "pbProfiler"
        Me.pbProfiler.Size = New System.Drawing.Size(26, 26)
        Me.pbProfiler.TabIndex = 2
        Me.pbProfiler.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(61, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(229, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "An error has occurred with this mailing"
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(497, 349)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnInfo)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.TextHeaderPanel1)
        Me.Controls.Add(Me.lblMain)
        Me.Controls.Add(Me.lnkMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About"
        Me.TopMost = True
        Me.TextHeaderPanel1.ResumeLayout(False)
        Me.TextHeaderPanel1.PerformLayout()
        CType(Me.pbWaitingForApproval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbApproved, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCancelled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbProfiler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMain As Label
    Friend WithEvents lnkMain As LinkLabel
    Friend WithEvents btnClose As DalbeRex.HoverButton
    Friend WithEvents TextHeaderPanel1 As DalbeRex.TextHeaderPanel
    Friend WithEvents pbProfiler As PictureBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents pbError As PictureBox
    Friend WithEvents pbRefresh As PictureBox
    Friend WithEvents Label5 As Label
    Friend WithEvents pbApproved As PictureBox
    Friend WithEvents pbCancelled As PictureBox
    Friend WithEvents pbWaitingForApproval As PictureBox
    Friend WithEvents Label6 As Label
    Friend WithEvents btnInfo As DalbeRex.HoverButton
End Class
