<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSystemInfo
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
        Me.pnlMainContainer = New System.Windows.Forms.Panel()
        Me.pnlAPI = New DalbeRex.TextHeaderPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblAPIAvailable = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblAPISchemaAvailable = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblInternetAvailable = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lnkApiUrl = New System.Windows.Forms.LinkLabel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblTandCenabled = New System.Windows.Forms.Label()
        Me.lblPrintDriverVersion = New System.Windows.Forms.Label()
        Me.btnSaveReport = New DalbeRex.HoverButton()
        Me.pnlOS = New DalbeRex.TextHeaderPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblOSVersion = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblProxy = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblOSName = New System.Windows.Forms.Label()
        Me.lblUserIsAdmin = New System.Windows.Forms.Label()
        Me.btnOK = New DalbeRex.HoverButton()
        Me.btnTraceRoute = New DalbeRex.HoverButton()
        Me.pnlRequirementValidation = New DalbeRex.TextHeaderPanel()
        Me.lblDataPathLabel = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblTempFolderReadWrite = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblCanMoveFileFromTempToWatch = New System.Windows.Forms.Label()
        Me.lblCanWriteToWatchFolder = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lnkDataPath = New System.Windows.Forms.LinkLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblRegistryReadAccess = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblUserAppFileExists = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblPaths = New System.Windows.Forms.Label()
        Me.lblVirtualPrinterExists = New System.Windows.Forms.Label()
        Me.lblRegistryWriteAccess = New System.Windows.Forms.Label()
        Me.lblRegistryPdSectionExists = New System.Windows.Forms.Label()
        Me.btnSaveList = New DalbeRex.HoverButton()
        Me.pnlUserDetails = New DalbeRex.TextHeaderPanel()
        Me.lblCanAddCampaigns = New System.Windows.Forms.Label()
        Me.lblNeedsToViewProofs = New System.Windows.Forms.Label()
        Me.lblCorporateUser = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblCanAddCampaignsTitle = New System.Windows.Forms.Label()
        Me.lblAutoSubmitEnabledTitle = New System.Windows.Forms.Label()
        Me.lblCorporateUserTitle = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblAutoSubmitEnabled = New System.Windows.Forms.Label()
        Me.lblSyratoEnabled = New System.Windows.Forms.Label()
        Me.lblSyratoEnabledTitle = New System.Windows.Forms.Label()
        Me.lblUsername = New System.Windows.Forms.Label()
        Me.pnlMainContainer.SuspendLayout()
        Me.pnlAPI.SuspendLayout()
        Me.pnlOS.SuspendLayout()
        Me.pnlRequirementValidation.SuspendLayout()
        Me.pnlUserDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMainContainer
        '
        Me.pnlMainContainer.Controls.Add(Me.pnlAPI)
        Me.pnlMainContainer.Controls.Add(Me.btnSaveReport)
        Me.pnlMainContainer.Controls.Add(Me.pnlOS)
        Me.pnlMainContainer.Controls.Add(Me.btnOK)
        Me.pnlMainContainer.Controls.Add(Me.btnTraceRoute)
        Me.pnlMainContainer.Controls.Add(Me.pnlRequirementValidation)
        Me.pnlMainContainer.Controls.Add(Me.btnSaveList)
        Me.pnlMainContainer.Controls.Add(Me.pnlUserDetails)
        Me.pnlMainContainer.Location = New System.Drawing.Point(3, 3)
        Me.pnlMainContainer.MaximumSize = New System.Drawing.Size(585, 640)
        Me.pnlMainContainer.MinimumSize = New System.Drawing.Size(585, 514)
        Me.pnlMainContainer.Name = "pnlMainContainer"
        Me.pnlMainContainer.Size = New System.Drawing.Size(585, 640)
        Me.pnlMainContainer.TabIndex = 9
        '
        'pnlAPI
        '
        Me.pnlAPI.AutoCollapse = True
        Me.pnlAPI.BackColor = System.Drawing.Color.White
        Me.pnlAPI.BorderColor = System.Drawing.Color.Silver
        Me.pnlAPI.BorderColorFocused = System.Drawing.Color.White
        Me.pnlAPI.BorderWidth = 1
        Me.pnlAPI.Controls.Add(Me.Label4)
        Me.pnlAPI.Controls.Add(Me.Label1)
        Me.pnlAPI.Controls.Add(Me.Label23)
        Me.pnlAPI.Controls.Add(Me.lblAPIAvailable)
        Me.pnlAPI.Controls.Add(Me.lblTandCenabled)
        Me.pnlAPI.Controls.Add(Me.Label2)
        Me.pnlAPI.Controls.Add(Me.lnkApiUrl)
        Me.pnlAPI.Controls.Add(Me.Label5)
        Me.pnlAPI.Controls.Add(Me.lblInternetAvailable)
        Me.pnlAPI.Controls.Add(Me.Label3)
        Me.pnlAPI.Controls.Add(Me.lblAPISchemaAvailable)
        Me.pnlAPI.Controls.Add(Me.lblPrintDriverVersion)
        Me.pnlAPI.DisplayBorder = True
        Me.pnlAPI.DisplayExtraText = False
        Me.pnlAPI.DisplayHeaderImage = False
        Me.pnlAPI.EnableCollapse = True
        Me.pnlAPI.ExtraText = ""
        Me.pnlAPI.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlAPI.ExtraTextPadding = 10
        Me.pnlAPI.FilterComboOffset = 50
        Me.pnlAPI.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlAPI.ForeColor = System.Drawing.Color.White
        Me.pnlAPI.HeaderColor = System.Drawing.Color.Gray
        Me.pnlAPI.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlAPI.HeaderHeight = 28
        Me.pnlAPI.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlAPI.HeaderImagePadding = 5
        Me.pnlAPI.IsCollapsed = False
        Me.pnlAPI.Location = New System.Drawing.Point(3, 3)
        Me.pnlAPI.MaxPanelHeight = 100
        Me.pnlAPI.Name = "pnlAPI"
        Me.pnlAPI.Size = New System.Drawing.Size(577, 121)
        Me.pnlAPI.Style = DalbeRex.Globals.eStyleType.[Default]
        Me.pnlAPI.TabIndex = 0
        Me.pnlAPI.Text = "Print Driver API"
        Me.pnlAPI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlAPI.TextPadding = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(12, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "API available:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(12, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "API URL:"
        '
        'lblAPIAvailable
        '
        Me.lblAPIAvailable.AutoSize = True
        Me.lblAPIAvailable.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPIAvailable.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblAPIAvailable.Location = New System.Drawing.Point(131, 40)
        Me.lblAPIAvailable.Name = "lblAPIAvailable"
        Me.lblAPIAvailable.Size = New System.Drawing.Size(26, 13)
        Me.lblAPIAvailable.TabIndex = 17
        Me.lblAPIAvailable.Text = "Yes"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(404, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "T&&Cs validation:"
        '
        'lblAPISchemaAvailable
        '
        Me.lblAPISchemaAvailable.AutoSize = True
        Me.lblAPISchemaAvailable.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPISchemaAvailable.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblAPISchemaAvailable.Location = New System.Drawing.Point(344, 40)
        Me.lblAPISchemaAvailable.Name = "lblAPISchemaAvailable"
        Me.lblAPISchemaAvailable.Size = New System.Drawing.Size(26, 13)
        Me.lblAPISchemaAvailable.TabIndex = 20
        Me.lblAPISchemaAvailable.Text = "Yes"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Internet available:"
        '
        'lblInternetAvailable
        '
        Me.lblInternetAvailable.AutoSize = True
        Me.lblInternetAvailable.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInternetAvailable.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblInternetAvailable.Location = New System.Drawing.Point(131, 63)
        Me.lblInternetAvailable.Name = "lblInternetAvailable"
        Me.lblInternetAvailable.Size = New System.Drawing.Size(26, 13)
        Me.lblInternetAvailable.TabIndex = 18
        Me.lblInternetAvailable.Text = "Yes"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(201, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(137, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "API Schema available:"
        '
        'lnkApiUrl
        '
        Me.lnkApiUrl.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lnkApiUrl.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkApiUrl.LinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lnkApiUrl.Location = New System.Drawing.Point(70, 86)
        Me.lnkApiUrl.Name = "lnkApiUrl"
        Me.lnkApiUrl.Size = New System.Drawing.Size(502, 31)
        Me.lnkApiUrl.TabIndex = 49
        Me.lnkApiUrl.TabStop = True
        Me.lnkApiUrl.Text = "LinkLabel1"
        Me.lnkApiUrl.VisitedLinkColor = System.Drawing.Color.Plum
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(201, 63)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(124, 13)
        Me.Label23.TabIndex = 50
        Me.Label23.Text = "Print Driver Version:"
        '
        'lblTandCenabled
        '
        Me.lblTandCenabled.AutoSize = True
        Me.lblTandCenabled.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTandCenabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblTandCenabled.Location = New System.Drawing.Point(535, 40)
        Me.lblTandCenabled.Name = "lblTandCenabled"
        Me.lblTandCenabled.Size = New System.Drawing.Size(26, 13)
        Me.lblTandCenabled.TabIndex = 23
        Me.lblTandCenabled.Text = "Yes"
        '
        'lblPrintDriverVersion
        '
        Me.lblPrintDriverVersion.AutoSize = True
        Me.lblPrintDriverVersion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrintDriverVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblPrintDriverVersion.Location = New System.Drawing.Point(344, 63)
        Me.lblPrintDriverVersion.Name = "lblPrintDriverVersion"
        Me.lblPrintDriverVersion.Size = New System.Drawing.Size(28, 13)
        Me.lblPrintDriverVersion.TabIndex = 51
        Me.lblPrintDriverVersion.Text = "N/A"
        '
        'btnSaveReport
        '
        Me.btnSaveReport.AlwaysSelected = False
        Me.btnSaveReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveReport.BackColor = System.Drawing.Color.Silver
        Me.btnSaveReport.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnSaveReport.BorderColor = System.Drawing.Color.Silver
        Me.btnSaveReport.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnSaveReport.BorderWidth = 2
        Me.btnSaveReport.DisplayBorder = True
        Me.btnSaveReport.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveReport.ForeColor = System.Drawing.Color.White
        Me.btnSaveReport.HelpText = ""
        Me.btnSaveReport.HighlightBackcolor = System.Drawing.Color.DarkGray
        Me.btnSaveReport.HighlightBorderColor = System.Drawing.Color.DarkGray
        Me.btnSaveReport.HighlightForeColor = System.Drawing.Color.White
        Me.btnSaveReport.Location = New System.Drawing.Point(315, 612)
        Me.btnSaveReport.Name = "btnSaveReport"
        Me.btnSaveReport.Size = New System.Drawing.Size(150, 23)
        Me.btnSaveReport.SlidePanel = Nothing
        Me.btnSaveReport.Style = DalbeRex.Globals.eStyleType.[Default]
        Me.btnSaveReport.TabIndex = 7
        Me.btnSaveReport.Text = "Save failure report"
        Me.btnSaveReport.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSaveReport.UnderLineWhenFocused = False
        '
        'pnlOS
        '
        Me.pnlOS.AutoCollapse = True
        Me.pnlOS.BackColor = System.Drawing.Color.White
        Me.pnlOS.BorderColor = System.Drawing.Color.Silver
        Me.pnlOS.BorderColorFocused = System.Drawing.Color.White
        Me.pnlOS.BorderWidth = 1
        Me.pnlOS.Controls.Add(Me.Label6)
        Me.pnlOS.Controls.Add(Me.Label8)
        Me.pnlOS.Controls.Add(Me.lblOSVersion)
        Me.pnlOS.Controls.Add(Me.lblProxy)
        Me.pnlOS.Controls.Add(Me.Label7)
        Me.pnlOS.Controls.Add(Me.lblUserIsAdmin)
        Me.pnlOS.Controls.Add(Me.Label9)
        Me.pnlOS.Controls.Add(Me.lblOSName)
        Me.pnlOS.DisplayBorder = True
        Me.pnlOS.DisplayExtraText = False
        Me.pnlOS.DisplayHeaderImage = False
        Me.pnlOS.EnableCollapse = True
        Me.pnlOS.ExtraText = ""
        Me.pnlOS.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlOS.ExtraTextPadding = 10
        Me.pnlOS.FilterComboOffset = 50
        Me.pnlOS.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlOS.ForeColor = System.Drawing.Color.White
        Me.pnlOS.HeaderColor = System.Drawing.Color.Gray
        Me.pnlOS.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlOS.HeaderHeight = 28
        Me.pnlOS.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlOS.HeaderImagePadding = 5
        Me.pnlOS.IsCollapsed = False
        Me.pnlOS.Location = New System.Drawing.Point(3, 130)
        Me.pnlOS.MaxPanelHeight = 100
        Me.pnlOS.Name = "pnlOS"
        Me.pnlOS.Size = New System.Drawing.Size(577, 116)
        Me.pnlOS.Style = DalbeRex.Globals.eStyleType.[Default]
        Me.pnlOS.TabIndex = 2
        Me.pnlOS.Text = "Operating System"
        Me.pnlOS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlOS.TextPadding = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(12, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "OS Name:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(404, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "User is admin:"
        '
        'lblOSVersion
        '
        Me.lblOSVersion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOSVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblOSVersion.Location = New System.Drawing.Point(142, 67)
        Me.lblOSVersion.Name = "lblOSVersion"
        Me.lblOSVersion.Size = New System.Drawing.Size(430, 13)
        Me.lblOSVersion.TabIndex = 22
        Me.lblOSVersion.Text = "Win32NT  6.1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(12, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 13)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Default proxy:"
        '
        'lblProxy
        '
        Me.lblProxy.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProxy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblProxy.Location = New System.Drawing.Point(142, 92)
        Me.lblProxy.Name = "lblProxy"
        Me.lblProxy.Size = New System.Drawing.Size(430, 13)
        Me.lblProxy.TabIndex = 25
        Me.lblProxy.Text = "Unknown"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(12, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(123, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "OS Product/Version:"
        '
        'lblOSName
        '
        Me.lblOSName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOSName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblOSName.Location = New System.Drawing.Point(142, 42)
        Me.lblOSName.Name = "lblOSName"
        Me.lblOSName.Size = New System.Drawing.Size(218, 13)
        Me.lblOSName.TabIndex = 21
        Me.lblOSName.Text = "Windows"
        '
        'lblUserIsAdmin
        '
        Me.lblUserIsAdmin.AutoSize = True
        Me.lblUserIsAdmin.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserIsAdmin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblUserIsAdmin.Location = New System.Drawing.Point(535, 42)
        Me.lblUserIsAdmin.Name = "lblUserIsAdmin"
        Me.lblUserIsAdmin.Size = New System.Drawing.Size(26, 13)
        Me.lblUserIsAdmin.TabIndex = 23
        Me.lblUserIsAdmin.Text = "Yes"
        '
        'btnOK
        '
        Me.btnOK.AlwaysSelected = False
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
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
        Me.btnOK.Location = New System.Drawing.Point(490, 612)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.SlidePanel = Nothing
        Me.btnOK.Style = DalbeRex.Globals.eStyleType.[Default]
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.UnderLineWhenFocused = False
        '
        'btnTraceRoute
        '
        Me.btnTraceRoute.AlwaysSelected = False
        Me.btnTraceRoute.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTraceRoute.BackColor = System.Drawing.Color.Silver
        Me.btnTraceRoute.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnTraceRoute.BorderColor = System.Drawing.Color.Silver
        Me.btnTraceRoute.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnTraceRoute.BorderWidth = 2
        Me.btnTraceRoute.DisplayBorder = True
        Me.btnTraceRoute.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTraceRoute.ForeColor = System.Drawing.Color.White
        Me.btnTraceRoute.HelpText = ""
        Me.btnTraceRoute.HighlightBackcolor = System.Drawing.Color.DarkGray
        Me.btnTraceRoute.HighlightBorderColor = System.Drawing.Color.DarkGray
        Me.btnTraceRoute.HighlightForeColor = System.Drawing.Color.White
        Me.btnTraceRoute.Location = New System.Drawing.Point(3, 612)
        Me.btnTraceRoute.Name = "btnTraceRoute"
        Me.btnTraceRoute.Size = New System.Drawing.Size(150, 23)
        Me.btnTraceRoute.SlidePanel = Nothing
        Me.btnTraceRoute.Style = DalbeRex.Globals.eStyleType.[Default]
        Me.btnTraceRoute.TabIndex = 5
        Me.btnTraceRoute.Text = "Run trace route"
        Me.btnTraceRoute.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnTraceRoute.UnderLineWhenFocused = False
        '
        'pnlRequirementValidation
        '
        Me.pnlRequirementValidation.AutoCollapse = True
        Me.pnlRequirementValidation.BackColor = System.Drawing.Color.White
        Me.pnlRequirementValidation.BorderColor = System.Drawing.Color.Silver
        Me.pnlRequirementValidation.BorderColorFocused = System.Drawing.Color.White
        Me.pnlRequirementValidation.BorderWidth = 1
        Me.pnlRequirementValidation.Controls.Add(Me.Label17)
        Me.pnlRequirementValidation.Controls.Add(Me.Label19)
        Me.pnlRequirementValidation.Controls.Add(Me.lnkDataPath)
        Me.pnlRequirementValidation.Controls.Add(Me.Label16)
        Me.pnlRequirementValidation.Controls.Add(Me.Label14)
        Me.pnlRequirementValidation.Controls.Add(Me.lblRegistryPdSectionExists)
        Me.pnlRequirementValidation.Controls.Add(Me.lblCanMoveFileFromTempToWatch)
        Me.pnlRequirementValidation.Controls.Add(Me.Label20)
        Me.pnlRequirementValidation.Controls.Add(Me.lblDataPathLabel)
        Me.pnlRequirementValidation.Controls.Add(Me.Label22)
        Me.pnlRequirementValidation.Controls.Add(Me.lblRegistryWriteAccess)
        Me.pnlRequirementValidation.Controls.Add(Me.Label21)
        Me.pnlRequirementValidation.Controls.Add(Me.lblCanWriteToWatchFolder)
        Me.pnlRequirementValidation.Controls.Add(Me.lblUserAppFileExists)
        Me.pnlRequirementValidation.Controls.Add(Me.Label18)
        Me.pnlRequirementValidation.Controls.Add(Me.lblPaths)
        Me.pnlRequirementValidation.Controls.Add(Me.Label12)
        Me.pnlRequirementValidation.Controls.Add(Me.lblRegistryReadAccess)
        Me.pnlRequirementValidation.Controls.Add(Me.Label10)
        Me.pnlRequirementValidation.Controls.Add(Me.lblTempFolderReadWrite)
        Me.pnlRequirementValidation.Controls.Add(Me.Label15)
        Me.pnlRequirementValidation.Controls.Add(Me.lblVirtualPrinterExists)
        Me.pnlRequirementValidation.DisplayBorder = True
        Me.pnlRequirementValidation.DisplayExtraText = False
        Me.pnlRequirementValidation.DisplayHeaderImage = False
        Me.pnlRequirementValidation.EnableCollapse = True
        Me.pnlRequirementValidation.ExtraText = ""
        Me.pnlRequirementValidation.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlRequirementValidation.ExtraTextPadding = 10
        Me.pnlRequirementValidation.FilterComboOffset = 50
        Me.pnlRequirementValidation.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlRequirementValidation.ForeColor = System.Drawing.Color.White
        Me.pnlRequirementValidation.HeaderColor = System.Drawing.Color.Gray
        Me.pnlRequirementValidation.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlRequirementValidation.HeaderHeight = 28
        Me.pnlRequirementValidation.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlRequirementValidation.HeaderImagePadding = 5
        Me.pnlRequirementValidation.IsCollapsed = False
        Me.pnlRequirementValidation.Location = New System.Drawing.Point(3, 252)
        Me.pnlRequirementValidation.MaxPanelHeight = 100
        Me.pnlRequirementValidation.Name = "pnlRequirementValidation"
        Me.pnlRequirementValidation.Size = New System.Drawing.Size(577, 223)
        Me.pnlRequirementValidation.Style = DalbeRex.Globals.eStyleType.[Default]
        Me.pnlRequirementValidation.TabIndex = 3
        Me.pnlRequirementValidation.Text = "Requirements"
        Me.pnlRequirementValidation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlRequirementValidation.TextPadding = 10
        '
        'lblDataPathLabel
        '
        Me.lblDataPathLabel.AutoSize = True
        Me.lblDataPathLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataPathLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblDataPathLabel.Location = New System.Drawing.Point(12, 192)
        Me.lblDataPathLabel.Name = "lblDataPathLabel"
        Me.lblDataPathLabel.Size = New System.Drawing.Size(115, 13)
        Me.lblDataPathLabel.TabIndex = 45
        Me.lblDataPathLabel.Text = "Data storage path:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(12, 117)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(99, 13)
        Me.Label17.TabIndex = 42
        Me.Label17.Text = "Virtual printer"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(12, 92)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(118, 13)
        Me.Label18.TabIndex = 23
        Me.Label18.Text = "Read/Write access:"
        '
        'lblTempFolderReadWrite
        '
        Me.lblTempFolderReadWrite.AutoSize = True
        Me.lblTempFolderReadWrite.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempFolderReadWrite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblTempFolderReadWrite.Location = New System.Drawing.Point(535, 67)
        Me.lblTempFolderReadWrite.Name = "lblTempFolderReadWrite"
        Me.lblTempFolderReadWrite.Size = New System.Drawing.Size(22, 13)
        Me.lblTempFolderReadWrite.TabIndex = 38
        Me.lblTempFolderReadWrite.Text = "No"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(12, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 13)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Registry"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(316, 92)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(208, 13)
        Me.Label19.TabIndex = 26
        Me.Label19.Text = "Can move file from temp to watch:"
        '
        'lblCanMoveFileFromTempToWatch
        '
        Me.lblCanMoveFileFromTempToWatch.AutoSize = True
        Me.lblCanMoveFileFromTempToWatch.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCanMoveFileFromTempToWatch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblCanMoveFileFromTempToWatch.Location = New System.Drawing.Point(535, 92)
        Me.lblCanMoveFileFromTempToWatch.Name = "lblCanMoveFileFromTempToWatch"
        Me.lblCanMoveFileFromTempToWatch.Size = New System.Drawing.Size(22, 13)
        Me.lblCanMoveFileFromTempToWatch.TabIndex = 39
        Me.lblCanMoveFileFromTempToWatch.Text = "No"
        '
        'lblCanWriteToWatchFolder
        '
        Me.lblCanWriteToWatchFolder.AutoSize = True
        Me.lblCanWriteToWatchFolder.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCanWriteToWatchFolder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblCanWriteToWatchFolder.Location = New System.Drawing.Point(535, 117)
        Me.lblCanWriteToWatchFolder.Name = "lblCanWriteToWatchFolder"
        Me.lblCanWriteToWatchFolder.Size = New System.Drawing.Size(22, 13)
        Me.lblCanWriteToWatchFolder.TabIndex = 40
        Me.lblCanWriteToWatchFolder.Text = "No"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(316, 142)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(121, 13)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "User app file exists:"
        '
        'lnkDataPath
        '
        Me.lnkDataPath.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lnkDataPath.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDataPath.LinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lnkDataPath.Location = New System.Drawing.Point(127, 192)
        Me.lnkDataPath.Name = "lnkDataPath"
        Me.lnkDataPath.Size = New System.Drawing.Size(445, 28)
        Me.lnkDataPath.TabIndex = 48
        Me.lnkDataPath.TabStop = True
        Me.lnkDataPath.Text = "LinkLabel1"
        Me.lnkDataPath.VisitedLinkColor = System.Drawing.Color.Plum
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(316, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(119, 13)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Folders and Files"
        '
        'lblRegistryReadAccess
        '
        Me.lblRegistryReadAccess.AutoSize = True
        Me.lblRegistryReadAccess.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegistryReadAccess.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblRegistryReadAccess.Location = New System.Drawing.Point(142, 92)
        Me.lblRegistryReadAccess.Name = "lblRegistryReadAccess"
        Me.lblRegistryReadAccess.Size = New System.Drawing.Size(22, 13)
        Me.lblRegistryReadAccess.TabIndex = 37
        Me.lblRegistryReadAccess.Text = "No"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(12, 67)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(109, 13)
        Me.Label21.TabIndex = 19
        Me.Label21.Text = "PD section exists:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(316, 67)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(143, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Temp folder read/write:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(12, 142)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 13)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "Printer exists:"
        '
        'lblUserAppFileExists
        '
        Me.lblUserAppFileExists.AutoSize = True
        Me.lblUserAppFileExists.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserAppFileExists.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblUserAppFileExists.Location = New System.Drawing.Point(535, 142)
        Me.lblUserAppFileExists.Name = "lblUserAppFileExists"
        Me.lblUserAppFileExists.Size = New System.Drawing.Size(22, 13)
        Me.lblUserAppFileExists.TabIndex = 41
        Me.lblUserAppFileExists.Text = "No"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(167, 92)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(12, 13)
        Me.Label22.TabIndex = 49
        Me.Label22.Text = "/"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(316, 117)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(156, 13)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Can write to watch folder:"
        '
        'lblPaths
        '
        Me.lblPaths.AutoSize = True
        Me.lblPaths.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaths.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblPaths.Location = New System.Drawing.Point(12, 167)
        Me.lblPaths.Name = "lblPaths"
        Me.lblPaths.Size = New System.Drawing.Size(43, 13)
        Me.lblPaths.TabIndex = 47
        Me.lblPaths.Text = "Paths"
        '
        'lblVirtualPrinterExists
        '
        Me.lblVirtualPrinterExists.AutoSize = True
        Me.lblVirtualPrinterExists.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVirtualPrinterExists.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblVirtualPrinterExists.Location = New System.Drawing.Point(142, 142)
        Me.lblVirtualPrinterExists.Name = "lblVirtualPrinterExists"
        Me.lblVirtualPrinterExists.Size = New System.Drawing.Size(22, 13)
        Me.lblVirtualPrinterExists.TabIndex = 44
        Me.lblVirtualPrinterExists.Text = "No"
        '
        'lblRegistryWriteAccess
        '
        Me.lblRegistryWriteAccess.AutoSize = True
        Me.lblRegistryWriteAccess.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegistryWriteAccess.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblRegistryWriteAccess.Location = New System.Drawing.Point(182, 92)
        Me.lblRegistryWriteAccess.Name = "lblRegistryWriteAccess"
        Me.lblRegistryWriteAccess.Size = New System.Drawing.Size(22, 13)
        Me.lblRegistryWriteAccess.TabIndex = 50
        Me.lblRegistryWriteAccess.Text = "No"
        '
        'lblRegistryPdSectionExists
        '
        Me.lblRegistryPdSectionExists.AutoSize = True
        Me.lblRegistryPdSectionExists.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegistryPdSectionExists.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblRegistryPdSectionExists.Location = New System.Drawing.Point(142, 67)
        Me.lblRegistryPdSectionExists.Name = "lblRegistryPdSectionExists"
        Me.lblRegistryPdSectionExists.Size = New System.Drawing.Size(22, 13)
        Me.lblRegistryPdSectionExists.TabIndex = 36
        Me.lblRegistryPdSectionExists.Text = "No"
        '
        'btnSaveList
        '
        Me.btnSaveList.AlwaysSelected = False
        Me.btnSaveList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveList.BackColor = System.Drawing.Color.Silver
        Me.btnSaveList.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnSaveList.BorderColor = System.Drawing.Color.Silver
        Me.btnSaveList.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnSaveList.BorderWidth = 2
        Me.btnSaveList.DisplayBorder = True
        Me.btnSaveList.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveList.ForeColor = System.Drawing.Color.White
        Me.btnSaveList.HelpText = ""
        Me.btnSaveList.HighlightBackcolor = System.Drawing.Color.DarkGray
        Me.btnSaveList.HighlightBorderColor = System.Drawing.Color.DarkGray
        Me.btnSaveList.HighlightForeColor = System.Drawing.Color.White
        Me.btnSaveList.Location = New System.Drawing.Point(159, 612)
        Me.btnSaveList.Name = "btnSaveList"
        Me.btnSaveList.Size = New System.Drawing.Size(150, 23)
        Me.btnSaveList.SlidePanel = Nothing
        Me.btnSaveList.Style = DalbeRex.Globals.eStyleType.[Default]
        Me.btnSaveList.TabIndex = 6
        Me.btnSaveList.Text = "Save requirements list"
        Me.btnSaveList.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSaveList.UnderLineWhenFocused = False
        '
        'pnlUserDetails
        '
        Me.pnlUserDetails.AutoCollapse = True
        Me.pnlUserDetails.BackColor = System.Drawing.Color.White
        Me.pnlUserDetails.BorderColor = System.Drawing.Color.Silver
        Me.pnlUserDetails.BorderColorFocused = System.Drawing.Color.White
        Me.pnlUserDetails.BorderWidth = 1
        Me.pnlUserDetails.Controls.Add(Me.lblCorporateUser)
        Me.pnlUserDetails.Controls.Add(Me.Label11)
        Me.pnlUserDetails.Controls.Add(Me.lblSyratoEnabledTitle)
        Me.pnlUserDetails.Controls.Add(Me.lblUsername)
        Me.pnlUserDetails.Controls.Add(Me.lblSyratoEnabled)
        Me.pnlUserDetails.Controls.Add(Me.lblCanAddCampaignsTitle)
        Me.pnlUserDetails.Controls.Add(Me.lblCanAddCampaigns)
        Me.pnlUserDetails.Controls.Add(Me.lblNeedsToViewProofs)
        Me.pnlUserDetails.Controls.Add(Me.lblAutoSubmitEnabled)
        Me.pnlUserDetails.Controls.Add(Me.Label13)
        Me.pnlUserDetails.Controls.Add(Me.lblAutoSubmitEnabledTitle)
        Me.pnlUserDetails.Controls.Add(Me.lblCorporateUserTitle)
        Me.pnlUserDetails.DisplayBorder = True
        Me.pnlUserDetails.DisplayExtraText = False
        Me.pnlUserDetails.DisplayHeaderImage = False
        Me.pnlUserDetails.EnableCollapse = True
        Me.pnlUserDetails.ExtraText = ""
        Me.pnlUserDetails.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlUserDetails.ExtraTextPadding = 10
        Me.pnlUserDetails.FilterComboOffset = 50
        Me.pnlUserDetails.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlUserDetails.ForeColor = System.Drawing.Color.White
        Me.pnlUserDetails.HeaderColor = System.Drawing.Color.Gray
        Me.pnlUserDetails.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlUserDetails.HeaderHeight = 28
        Me.pnlUserDetails.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlUserDetails.HeaderImagePadding = 5
        Me.pnlUserDetails.IsCollapsed = False
        Me.pnlUserDetails.Location = New System.Drawing.Point(3, 481)
        Me.pnlUserDetails.MaxPanelHeight = 100
        Me.pnlUserDetails.Name = "pnlUserDetails"
        Me.pnlUserDetails.Size = New System.Drawing.Size(577, 119)
        Me.pnlUserDetails.Style = DalbeRex.Globals.eStyleType.[Default]
        Me.pnlUserDetails.TabIndex = 4
        Me.pnlUserDetails.Text = "User Details"
        Me.pnlUserDetails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlUserDetails.TextPadding = 10
        '
        'lblCanAddCampaigns
        '
        Me.lblCanAddCampaigns.AutoSize = True
        Me.lblCanAddCampaigns.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCanAddCampaigns.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblCanAddCampaigns.Location = New System.Drawing.Point(535, 92)
        Me.lblCanAddCampaigns.Name = "lblCanAddCampaigns"
        Me.lblCanAddCampaigns.Size = New System.Drawing.Size(26, 13)
        Me.lblCanAddCampaigns.TabIndex = 31
        Me.lblCanAddCampaigns.Text = "Yes"
        '
        'lblNeedsToViewProofs
        '
        Me.lblNeedsToViewProofs.AutoSize = True
        Me.lblNeedsToViewProofs.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNeedsToViewProofs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblNeedsToViewProofs.Location = New System.Drawing.Point(142, 67)
        Me.lblNeedsToViewProofs.Name = "lblNeedsToViewProofs"
        Me.lblNeedsToViewProofs.Size = New System.Drawing.Size(22, 13)
        Me.lblNeedsToViewProofs.TabIndex = 29
        Me.lblNeedsToViewProofs.Text = "No"
        '
        'lblCorporateUser
        '
        Me.lblCorporateUser.AutoSize = True
        Me.lblCorporateUser.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorporateUser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblCorporateUser.Location = New System.Drawing.Point(535, 67)
        Me.lblCorporateUser.Name = "lblCorporateUser"
        Me.lblCorporateUser.Size = New System.Drawing.Size(22, 13)
        Me.lblCorporateUser.TabIndex = 33
        Me.lblCorporateUser.Text = "No"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(12, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 13)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "Name of User:"
        '
        'lblCanAddCampaignsTitle
        '
        Me.lblCanAddCampaignsTitle.AutoSize = True
        Me.lblCanAddCampaignsTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCanAddCampaignsTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblCanAddCampaignsTitle.Location = New System.Drawing.Point(404, 92)
        Me.lblCanAddCampaignsTitle.Name = "lblCanAddCampaignsTitle"
        Me.lblCanAddCampaignsTitle.Size = New System.Drawing.Size(125, 13)
        Me.lblCanAddCampaignsTitle.TabIndex = 26
        Me.lblCanAddCampaignsTitle.Text = "Can add campaigns:"
        '
        'lblAutoSubmitEnabledTitle
        '
        Me.lblAutoSubmitEnabledTitle.AutoSize = True
        Me.lblAutoSubmitEnabledTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoSubmitEnabledTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblAutoSubmitEnabledTitle.Location = New System.Drawing.Point(404, 42)
        Me.lblAutoSubmitEnabledTitle.Name = "lblAutoSubmitEnabledTitle"
        Me.lblAutoSubmitEnabledTitle.Size = New System.Drawing.Size(130, 13)
        Me.lblAutoSubmitEnabledTitle.TabIndex = 34
        Me.lblAutoSubmitEnabledTitle.Text = "Auto-submit enabled:"
        '
        'lblCorporateUserTitle
        '
        Me.lblCorporateUserTitle.AutoSize = True
        Me.lblCorporateUserTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorporateUserTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblCorporateUserTitle.Location = New System.Drawing.Point(404, 67)
        Me.lblCorporateUserTitle.Name = "lblCorporateUserTitle"
        Me.lblCorporateUserTitle.Size = New System.Drawing.Size(99, 13)
        Me.lblCorporateUserTitle.TabIndex = 32
        Me.lblCorporateUserTitle.Text = "Corporate user:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(12, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 13)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Must view proofs:"
        '
        'lblAutoSubmitEnabled
        '
        Me.lblAutoSubmitEnabled.AutoSize = True
        Me.lblAutoSubmitEnabled.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoSubmitEnabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblAutoSubmitEnabled.Location = New System.Drawing.Point(535, 42)
        Me.lblAutoSubmitEnabled.Name = "lblAutoSubmitEnabled"
        Me.lblAutoSubmitEnabled.Size = New System.Drawing.Size(22, 13)
        Me.lblAutoSubmitEnabled.TabIndex = 35
        Me.lblAutoSubmitEnabled.Text = "No"
        '
        'lblSyratoEnabled
        '
        Me.lblSyratoEnabled.AutoSize = True
        Me.lblSyratoEnabled.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyratoEnabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblSyratoEnabled.Location = New System.Drawing.Point(142, 92)
        Me.lblSyratoEnabled.Name = "lblSyratoEnabled"
        Me.lblSyratoEnabled.Size = New System.Drawing.Size(22, 13)
        Me.lblSyratoEnabled.TabIndex = 30
        Me.lblSyratoEnabled.Text = "No"
        '
        'lblSyratoEnabledTitle
        '
        Me.lblSyratoEnabledTitle.AutoSize = True
        Me.lblSyratoEnabledTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyratoEnabledTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblSyratoEnabledTitle.Location = New System.Drawing.Point(12, 92)
        Me.lblSyratoEnabledTitle.Name = "lblSyratoEnabledTitle"
        Me.lblSyratoEnabledTitle.Size = New System.Drawing.Size(105, 13)
        Me.lblSyratoEnabledTitle.TabIndex = 23
        Me.lblSyratoEnabledTitle.Text = "Syrato enabled:"
        '
        'lblUsername
        '
        Me.lblUsername.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsername.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblUsername.Location = New System.Drawing.Point(142, 42)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(211, 13)
        Me.lblUsername.TabIndex = 27
        Me.lblUsername.Text = ">Username<"
        '
        'frmSystemInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(592, 647)
        Me.Controls.Add(Me.pnlMainContainer)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSystemInfo"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmSystemInfo"
        Me.pnlMainContainer.ResumeLayout(False)
        Me.pnlAPI.ResumeLayout(False)
        Me.pnlAPI.PerformLayout()
        Me.pnlOS.ResumeLayout(False)
        Me.pnlOS.PerformLayout()
        Me.pnlRequirementValidation.ResumeLayout(False)
        Me.pnlRequirementValidation.PerformLayout()
        Me.pnlUserDetails.ResumeLayout(False)
        Me.pnlUserDetails.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlAPI As DalbeRex.TextHeaderPanel
    Friend WithEvents pnlOS As DalbeRex.TextHeaderPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblAPIAvailable As System.Windows.Forms.Label
    Friend WithEvents lblInternetAvailable As System.Windows.Forms.Label
    Friend WithEvents lblAPISchemaAvailable As System.Windows.Forms.Label
    Friend WithEvents lblOSName As System.Windows.Forms.Label
    Friend WithEvents lblOSVersion As System.Windows.Forms.Label
    Friend WithEvents lblUserIsAdmin As System.Windows.Forms.Label
    Friend WithEvents pnlUserDetails As DalbeRex.TextHeaderPanel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblSyratoEnabledTitle As System.Windows.Forms.Label
    Friend WithEvents lblCanAddCampaignsTitle As System.Windows.Forms.Label
    Friend WithEvents lblUsername As System.Windows.Forms.Label
    Friend WithEvents lblNeedsToViewProofs As System.Windows.Forms.Label
    Friend WithEvents lblSyratoEnabled As System.Windows.Forms.Label
    Friend WithEvents lblCanAddCampaigns As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblProxy As System.Windows.Forms.Label
    Friend WithEvents lblCorporateUser As System.Windows.Forms.Label
    Friend WithEvents lblCorporateUserTitle As System.Windows.Forms.Label
    Friend WithEvents btnTraceRoute As DalbeRex.HoverButton
    Friend WithEvents btnOK As DalbeRex.HoverButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTandCenabled As System.Windows.Forms.Label
    Friend WithEvents pnlRequirementValidation As DalbeRex.TextHeaderPanel
    Friend WithEvents lblUserAppFileExists As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblCanWriteToWatchFolder As System.Windows.Forms.Label
    Friend WithEvents lblRegistryReadAccess As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblRegistryPdSectionExists As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblCanMoveFileFromTempToWatch As System.Windows.Forms.Label
    Friend WithEvents lblTempFolderReadWrite As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblVirtualPrinterExists As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnSaveList As DalbeRex.HoverButton
    Friend WithEvents btnSaveReport As DalbeRex.HoverButton
    Friend WithEvents lblDataPathLabel As System.Windows.Forms.Label
    Friend WithEvents lblPaths As System.Windows.Forms.Label
    Friend WithEvents lnkDataPath As System.Windows.Forms.LinkLabel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblRegistryWriteAccess As System.Windows.Forms.Label
    Friend WithEvents lnkApiUrl As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlMainContainer As System.Windows.Forms.Panel
    Friend WithEvents lblPrintDriverVersion As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lblAutoSubmitEnabledTitle As System.Windows.Forms.Label
    Friend WithEvents lblAutoSubmitEnabled As System.Windows.Forms.Label
End Class
