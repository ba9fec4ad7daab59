<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreview
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then components.Dispose()
                If oDoc IsNot Nothing Then oDoc.Dispose()
                If pbPage.Image IsNot Nothing Then pbPage.Image.Dispose()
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
        Me.pnlToolbar = New System.Windows.Forms.Panel()
        Me.btnFirst = New DalbeRex.HoverButton()
        Me.btnPrevious = New DalbeRex.HoverButton()
        Me.lblPage = New System.Windows.Forms.Label()
        Me.btnNext = New DalbeRex.HoverButton()
        Me.btnLast = New DalbeRex.HoverButton()
        Me.btnZoomOut = New DalbeRex.HoverButton()
        Me.lblZoom = New System.Windows.Forms.Label()
        Me.btnZoomIn = New DalbeRex.HoverButton()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnSave = New DalbeRex.HoverButton()
        Me.btnClose = New DalbeRex.HoverButton()
        Me.pnlPage = New System.Windows.Forms.Panel()
        Me.pbPage = New System.Windows.Forms.PictureBox()
        Me.pnlToolbar.SuspendLayout()
        Me.pnlPage.SuspendLayout()
        CType(Me.pbPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlToolbar
        '
        Me.pnlToolbar.BackColor = System.Drawing.Color.White
        Me.pnlToolbar.Controls.Add(Me.btnFirst)
        Me.pnlToolbar.Controls.Add(Me.btnPrevious)
        Me.pnlToolbar.Controls.Add(Me.lblPage)
        Me.pnlToolbar.Controls.Add(Me.btnNext)
        Me.pnlToolbar.Controls.Add(Me.btnLast)
        Me.pnlToolbar.Controls.Add(Me.btnZoomOut)
        Me.pnlToolbar.Controls.Add(Me.lblZoom)
        Me.pnlToolbar.Controls.Add(Me.btnZoomIn)
        Me.pnlToolbar.Controls.Add(Me.lblInfo)
        Me.pnlToolbar.Controls.Add(Me.btnSave)
        Me.pnlToolbar.Controls.Add(Me.btnClose)
        Me.pnlToolbar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlToolbar.Location = New System.Drawing.Point(0, 0)
        Me.pnlToolbar.Name = "pnlToolbar"
        Me.pnlToolbar.Size = New System.Drawing.Size(552, 62)
        Me.pnlToolbar.TabIndex = 0
        '
        'btnFirst
        '
        Me.btnFirst.Location = New System.Drawing.Point(6, 6)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(30, 24)
        Me.btnFirst.Style = DalbeRex.Globals.eStyleType.Style01
        Me.btnFirst.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnFirst.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnFirst.ForeColor = System.Drawing.Color.White
        Me.btnFirst.TabIndex = 0
        Me.btnFirst.Text = "|<"
        '
        'btnPrevious
        '
        Me.btnPrevious.Location = New System.Drawing.Point(40, 6)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(30, 24)
        Me.btnPrevious.Style = DalbeRex.Globals.eStyleType.Style01
        Me.btnPrevious.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnPrevious.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnPrevious.ForeColor = System.Drawing.Color.White
        Me.btnPrevious.TabIndex = 1
        Me.btnPrevious.Text = "<"
        '
        'lblPage
        '
        Me.lblPage.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblPage.Location = New System.Drawing.Point(74, 6)
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(90, 24)
        Me.lblPage.TabIndex = 2
        Me.lblPage.Text = "Page 1 of 1"
        Me.lblPage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(168, 6)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(30, 24)
        Me.btnNext.Style = DalbeRex.Globals.eStyleType.Style01
        Me.btnNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnNext.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnNext.ForeColor = System.Drawing.Color.White
        Me.btnNext.TabIndex = 3
        Me.btnNext.Text = ">"
        '
        'btnLast
        '
        Me.btnLast.Location = New System.Drawing.Point(202, 6)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(30, 24)
        Me.btnLast.Style = DalbeRex.Globals.eStyleType.Style01
        Me.btnLast.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnLast.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnLast.ForeColor = System.Drawing.Color.White
        Me.btnLast.TabIndex = 4
        Me.btnLast.Text = ">|"
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Location = New System.Drawing.Point(246, 6)
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(30, 24)
        Me.btnZoomOut.Style = DalbeRex.Globals.eStyleType.Style01
        Me.btnZoomOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnZoomOut.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnZoomOut.ForeColor = System.Drawing.Color.White
        Me.btnZoomOut.TabIndex = 5
        Me.btnZoomOut.Text = "-"
        '
        'lblZoom
        '
        Me.lblZoom.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZoom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblZoom.Location = New System.Drawing.Point(280, 6)
        Me.lblZoom.Name = "lblZoom"
        Me.lblZoom.Size = New System.Drawing.Size(50, 24)
        Me.lblZoom.TabIndex = 6
        Me.lblZoom.Text = "100%"
        Me.lblZoom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Location = New System.Drawing.Point(334, 6)
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(30, 24)
        Me.btnZoomIn.Style = DalbeRex.Globals.eStyleType.Style01
        Me.btnZoomIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnZoomIn.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnZoomIn.ForeColor = System.Drawing.Color.White
        Me.btnZoomIn.TabIndex = 7
        Me.btnZoomIn.Text = "+"
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblInfo.Location = New System.Drawing.Point(8, 36)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(540, 20)
        Me.lblInfo.TabIndex = 8
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(378, 6)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 24)
        Me.btnSave.Style = DalbeRex.Globals.eStyleType.Style01
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnSave.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save a copy"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(474, 6)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(70, 24)
        Me.btnClose.Style = DalbeRex.Globals.eStyleType.Style01
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnClose.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        '
        'pnlPage
        '
        Me.pnlPage.AutoScroll = True
        Me.pnlPage.BackColor = System.Drawing.Color.Gray
        Me.pnlPage.Controls.Add(Me.pbPage)
        Me.pnlPage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPage.Location = New System.Drawing.Point(0, 62)
        Me.pnlPage.Name = "pnlPage"
        Me.pnlPage.Size = New System.Drawing.Size(552, 599)
        Me.pnlPage.TabIndex = 1
        '
        'pbPage
        '
        Me.pbPage.BackColor = System.Drawing.Color.White
        Me.pbPage.Location = New System.Drawing.Point(10, 10)
        Me.pbPage.Name = "pbPage"
        Me.pbPage.Size = New System.Drawing.Size(100, 100)
        Me.pbPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbPage.TabIndex = 0
        Me.pbPage.TabStop = False
        '
        'frmPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(552, 661)
        Me.Controls.Add(Me.pnlPage)
        Me.Controls.Add(Me.pnlToolbar)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(570, 300)
        Me.Name = "frmPreview"
        Me.ShowInTaskbar = False
        Me.Text = "Proof preview"
        Me.pnlToolbar.ResumeLayout(False)
        Me.pnlPage.ResumeLayout(False)
        Me.pnlPage.PerformLayout()
        CType(Me.pbPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlToolbar As System.Windows.Forms.Panel
    Friend WithEvents btnFirst As DalbeRex.HoverButton
    Friend WithEvents btnPrevious As DalbeRex.HoverButton
    Friend WithEvents lblPage As System.Windows.Forms.Label
    Friend WithEvents btnNext As DalbeRex.HoverButton
    Friend WithEvents btnLast As DalbeRex.HoverButton
    Friend WithEvents btnZoomOut As DalbeRex.HoverButton
    Friend WithEvents lblZoom As System.Windows.Forms.Label
    Friend WithEvents btnZoomIn As DalbeRex.HoverButton
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnSave As DalbeRex.HoverButton
    Friend WithEvents btnClose As DalbeRex.HoverButton
    Friend WithEvents pnlPage As System.Windows.Forms.Panel
    Friend WithEvents pbPage As System.Windows.Forms.PictureBox
End Class
