<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatus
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStatus))
        Me.pnlMain = New DalbeRex.TextHeaderPanel()
        Me.mainStatus = New System.Windows.Forms.ProgressBar()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.AutoCollapse = True
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlMain.BorderColorFocused = System.Drawing.Color.White
        Me.pnlMain.BorderWidth = 1
        Me.pnlMain.Controls.Add(Me.lblStatus)
        Me.pnlMain.Controls.Add(Me.mainStatus)
        Me.pnlMain.DisplayBorder = True
        Me.pnlMain.DisplayExtraText = False
        Me.pnlMain.DisplayHeaderImage = False
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.EnableCollapse = True
        Me.pnlMain.ExtraText = ""
        Me.pnlMain.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlMain.ExtraTextPadding = 10
        Me.pnlMain.FilterComboOffset = 50
        Me.pnlMain.ForeColor = System.Drawing.Color.White
        Me.pnlMain.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlMain.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlMain.HeaderHeight = 28
        Me.pnlMain.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlMain.HeaderImagePadding = 5
        Me.pnlMain.IsCollapsed = False
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.MaxPanelHeight = 100
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(487, 181)
        Me.pnlMain.Style = DalbeRex.Globals.eStyleType.TextOnly
        Me.pnlMain.TabIndex = 0
        Me.pnlMain.Text = "Preparing print file please wait..."
        Me.pnlMain.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlMain.TextPadding = 10
        '
        'mainStatus
        '
        Me.mainStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mainStatus.Location = New System.Drawing.Point(15, 152)
        Me.mainStatus.Name = "mainStatus"
        Me.mainStatus.Size = New System.Drawing.Size(460, 17)
        Me.mainStatus.TabIndex = 3
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblStatus.Location = New System.Drawing.Point(12, 40)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(463, 110)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.Text = resources.GetString("lblStatus.Text")
        '
        'frmStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(487, 181)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlMain)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStatus"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As DalbeRex.TextHeaderPanel
    Friend WithEvents lblStatus As Label
    Friend WithEvents mainStatus As ProgressBar
End Class
