<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProofPreviewControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.pnlHighLight = New System.Windows.Forms.Panel()
        Me.pbMain = New System.Windows.Forms.PictureBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlTitle = New System.Windows.Forms.Panel()
        Me.pnlHighLight.SuspendLayout()
        CType(Me.pbMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlHighLight
        '
        Me.pnlHighLight.BackColor = System.Drawing.SystemColors.Control
        Me.pnlHighLight.Controls.Add(Me.pbMain)
        Me.pnlHighLight.Location = New System.Drawing.Point(0, 0)
        Me.pnlHighLight.Name = "pnlHighLight"
        Me.pnlHighLight.Size = New System.Drawing.Size(302, 184)
        Me.pnlHighLight.TabIndex = 0
        '
        'pbMain
        '
        Me.pbMain.BackColor = System.Drawing.Color.White
        Me.pbMain.Image = My.Resources.Resources.blank_canvas
        Me.pbMain.Location = New System.Drawing.Point(1, 1)
        Me.pbMain.MaximumSize = New System.Drawing.Size(300, 182)
        Me.pbMain.MinimumSize = New System.Drawing.Size(300, 182)
        Me.pbMain.Name = "pbMain"
        Me.pbMain.Size = New System.Drawing.Size(300, 182)
        Me.pbMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbMain.TabIndex = 0
        Me.pbMain.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(17, 1)
        Me.lblTitle.MaximumSize = New System.Drawing.Size(265, 100)
        Me.lblTitle.MinimumSize = New System.Drawing.Size(265, 28)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(265, 28)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Title"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlTitle
        '
        Me.pnlTitle.AutoScroll = True
        Me.pnlTitle.AutoSize = True
        Me.pnlTitle.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlTitle.BackColor = System.Drawing.Color.White
        Me.pnlTitle.Controls.Add(Me.lblTitle)
        Me.pnlTitle.Location = New System.Drawing.Point(1, 187)
        Me.pnlTitle.MaximumSize = New System.Drawing.Size(299, 30)
        Me.pnlTitle.MinimumSize = New System.Drawing.Size(299, 30)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(299, 30)
        Me.pnlTitle.TabIndex = 3
        '
        'ProofPreviewControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlTitle)
        Me.Controls.Add(Me.pnlHighLight)
        Me.MaximumSize = New System.Drawing.Size(302, 220)
        Me.MinimumSize = New System.Drawing.Size(302, 220)
        Me.Name = "ProofPreviewControl"
        Me.Size = New System.Drawing.Size(302, 220)
        Me.pnlHighLight.ResumeLayout(False)
        Me.pnlHighLight.PerformLayout()
        CType(Me.pbMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTitle.ResumeLayout(False)
        Me.pnlTitle.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlHighLight As Panel
    Friend WithEvents pbMain As PictureBox
    Friend WithEvents lblTitle As Label
    Friend WithEvents pnlTitle As Panel
End Class
