<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTraceRoute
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
        Me.pnlTraceRoute = New DalbeRex.TextHeaderPanel()
        Me.lblUrl = New System.Windows.Forms.Label()
        Me.txtRoute = New DalbeRex.TextBox()
        Me.txtURL = New DalbeRex.TextBox()
        Me.btnGo = New DalbeRex.HoverButton()
        Me.btnOK = New DalbeRex.HoverButton()
        Me.pnlTraceRoute.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTraceRoute
        '
        Me.pnlTraceRoute.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTraceRoute.AutoCollapse = True
        Me.pnlTraceRoute.BackColor = System.Drawing.Color.White
        Me.pnlTraceRoute.BorderColor = System.Drawing.Color.Silver
        Me.pnlTraceRoute.BorderColorFocused = System.Drawing.Color.White
        Me.pnlTraceRoute.BorderWidth = 1
        Me.pnlTraceRoute.Controls.Add(Me.btnGo)
        Me.pnlTraceRoute.Controls.Add(Me.txtURL)
        Me.pnlTraceRoute.Controls.Add(Me.txtRoute)
        Me.pnlTraceRoute.Controls.Add(Me.lblUrl)
        Me.pnlTraceRoute.DisplayBorder = True
        Me.pnlTraceRoute.DisplayExtraText = False
        Me.pnlTraceRoute.DisplayHeaderImage = False
        Me.pnlTraceRoute.EnableCollapse = True
        Me.pnlTraceRoute.ExtraText = ""
        Me.pnlTraceRoute.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlTraceRoute.ExtraTextPadding = 10
        Me.pnlTraceRoute.FilterComboOffset = 50
        Me.pnlTraceRoute.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlTraceRoute.ForeColor = System.Drawing.Color.White
        Me.pnlTraceRoute.HeaderColor = System.Drawing.Color.Gray
        Me.pnlTraceRoute.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlTraceRoute.HeaderHeight = 28
        Me.pnlTraceRoute.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlTraceRoute.HeaderImagePadding = 5
        Me.pnlTraceRoute.IsCollapsed = False
        Me.pnlTraceRoute.Location = New System.Drawing.Point(12, 12)
        Me.pnlTraceRoute.MaxPanelHeight = 100
        Me.pnlTraceRoute.Name = "pnlTraceRoute"
        Me.pnlTraceRoute.Size = New System.Drawing.Size(522, 307)
        Me.pnlTraceRoute.Style = DalbeRex.Globals.eStyleType.StyleRose
        Me.pnlTraceRoute.TabIndex = 1
        Me.pnlTraceRoute.Text = "TraceRoute"
        Me.pnlTraceRoute.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlTraceRoute.TextPadding = 10
        '
        'lblUrl
        '
        Me.lblUrl.AutoSize = True
        Me.lblUrl.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUrl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblUrl.Location = New System.Drawing.Point(12, 46)
        Me.lblUrl.Name = "lblUrl"
        Me.lblUrl.Size = New System.Drawing.Size(34, 13)
        Me.lblUrl.TabIndex = 24
        Me.lblUrl.Text = "URL:"
        '
        'txtRoute
        '
        Me.txtRoute.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRoute.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRoute.HelpText = ""
        Me.txtRoute.Location = New System.Drawing.Point(15, 70)
        Me.txtRoute.Multiline = True
        Me.txtRoute.Name = "txtRoute"
        Me.txtRoute.ReadOnly = True
        Me.txtRoute.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRoute.Size = New System.Drawing.Size(492, 223)
        Me.txtRoute.SlidePanel = Nothing
        Me.txtRoute.TabIndex = 4
        Me.txtRoute.TabStop = False
        '
        'txtURL
        '
        Me.txtURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtURL.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtURL.HelpText = ""
        Me.txtURL.Location = New System.Drawing.Point(46, 43)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(410, 21)
        Me.txtURL.SlidePanel = Nothing
        Me.txtURL.TabIndex = 2
        '
        'btnGo
        '
        Me.btnGo.AlwaysSelected = False
        Me.btnGo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGo.BackColor = System.Drawing.Color.Silver
        Me.btnGo.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnGo.BorderColor = System.Drawing.Color.Silver
        Me.btnGo.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnGo.BorderWidth = 2
        Me.btnGo.DisplayBorder = True
        Me.btnGo.ForeColor = System.Drawing.Color.White
        Me.btnGo.HelpText = ""
        Me.btnGo.HighlightBackcolor = System.Drawing.Color.DarkGray
        Me.btnGo.HighlightBorderColor = System.Drawing.Color.DarkGray
        Me.btnGo.HighlightForeColor = System.Drawing.Color.White
        Me.btnGo.Location = New System.Drawing.Point(462, 42)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(45, 23)
        Me.btnGo.SlidePanel = Nothing
        Me.btnGo.Style = DalbeRex.Globals.eStyleType.StyleRose
        Me.btnGo.TabIndex = 3
        Me.btnGo.Text = "Go"
        Me.btnGo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnGo.UnderLineWhenFocused = False
        '
        'btnOK
        '
        Me.btnOK.AlwaysSelected = False
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackColor = System.Drawing.Color.Silver
        Me.btnOK.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnOK.BorderColor = System.Drawing.Color.Silver
        Me.btnOK.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnOK.BorderWidth = 2
        Me.btnOK.DisplayBorder = True
        Me.btnOK.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.HelpText = ""
        Me.btnOK.HighlightBackcolor = System.Drawing.Color.DarkGray
        Me.btnOK.HighlightBorderColor = System.Drawing.Color.DarkGray
        Me.btnOK.HighlightForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(444, 328)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.SlidePanel = Nothing
        Me.btnOK.Style = DalbeRex.Globals.eStyleType.StyleRose
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.UnderLineWhenFocused = False
        '
        'frmTraceRoute
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(546, 360)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.pnlTraceRoute)
        Me.MinimumSize = New System.Drawing.Size(562, 398)
        Me.Name = "frmTraceRoute"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmTraceRoute"
        Me.pnlTraceRoute.ResumeLayout(False)
        Me.pnlTraceRoute.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTraceRoute As DalbeRex.TextHeaderPanel
    Friend WithEvents btnOK As DalbeRex.HoverButton
    Friend WithEvents lblUrl As System.Windows.Forms.Label
    Friend WithEvents txtURL As DalbeRex.TextBox
    Friend WithEvents txtRoute As DalbeRex.TextBox
    Friend WithEvents btnGo As DalbeRex.HoverButton
End Class
