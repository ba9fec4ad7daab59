Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.pnlViewMailing = New System.Windows.Forms.Panel()
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.pnlMainHeader = New System.Windows.Forms.Panel()
        Me.pnlSSOTokenExpiry = New System.Windows.Forms.Panel()
        Me.pbCredentialsWarningLogo = New System.Windows.Forms.PictureBox()
        Me.lblExpiryTimeInfo = New System.Windows.Forms.Label()
        Me.lblExpiryMessage = New System.Windows.Forms.Label()
        Me.MainLogo = New System.Windows.Forms.PictureBox()
        Me.pnlNotifications = New System.Windows.Forms.Panel()
        Me.lblNotifications = New System.Windows.Forms.Label()
        Me.pnlError = New DalbeRex.SlidePanel()
        Me.btnDeleteMailing = New DalbeRex.HoverButton()
        Me.btnResubmitMailing = New DalbeRex.HoverButton()
        Me.btnSaveProfile = New DalbeRex.HoverButton()
        Me.btnCloseMailingInfo = New DalbeRex.HoverButton()
        Me.btnCancelMailing = New DalbeRex.HoverButton()
        Me.btnApproveAndSubmit = New DalbeRex.HoverButton()
        Me.pnlMailingDetails = New DalbeRex.TextHeaderPanel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblMailingDetailsMailingCreated = New System.Windows.Forms.Label()
        Me.lblMailingDetailsMailingName = New System.Windows.Forms.Label()
        Me.lblMailingDetailsMailingDescription = New System.Windows.Forms.Label()
        Me.pnlMailingDetailsDiscountApplied = New System.Windows.Forms.Panel()
        Me.lblMailingDetailsPreDiscountCostLabel = New System.Windows.Forms.Label()
        Me.btnMailingDetailsRemoveDiscount = New DalbeRex.HoverButton()
        Me.lblMailingDetailsDiscount = New System.Windows.Forms.Label()
        Me.lblMailingDetailsPreDiscountCost = New System.Windows.Forms.Label()
        Me.lblMailingDetailsDiscountLabel = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblMailingDetailsStatus = New System.Windows.Forms.Label()
        Me.pnlMailingDetailsPOReference = New System.Windows.Forms.Panel()
        Me.lblMailingDetailsPOReferenceLabel = New System.Windows.Forms.Label()
        Me.txtMailingDetailsPOReference = New System.Windows.Forms.TextBox()
        Me.lblMailingDetailsPOReference = New System.Windows.Forms.Label()
        Me.pbMailingDetailsStatus = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pnlMailingDetailsCost = New System.Windows.Forms.Panel()
        Me.lblMailingDetailsCostLabel = New System.Windows.Forms.Label()
        Me.lblMailingDetailsTotalCostLabel = New System.Windows.Forms.Label()
        Me.lblMailingDetailsCost = New System.Windows.Forms.Label()
        Me.lblMailingDetailsTotalCost = New System.Windows.Forms.Label()
        Me.lblMailingDetailsVat = New System.Windows.Forms.Label()
        Me.lblMailingDetailsVatRateLabel = New System.Windows.Forms.Label()
        Me.lblMailingDetailsMailingCreatedLabel = New System.Windows.Forms.Label()
        Me.txtMailingDetailsDiscountCode = New System.Windows.Forms.TextBox()
        Me.lblMailingDetailsMailingSubmittedDate = New System.Windows.Forms.Label()
        Me.lblMailingDetailsSubmittedDateLabel = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblMailingDetailsAddressCountLabel = New System.Windows.Forms.Label()
        Me.lblMailingDetailsOrderRef = New System.Windows.Forms.Label()
        Me.lblMailingDetailsMailingAddresses = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblMailingDetailsProduct = New System.Windows.Forms.Label()
        Me.lblMailingDetailsDiscountCode = New System.Windows.Forms.Label()
        Me.btnMailingDetailsApplyDiscount = New DalbeRex.HoverButton()
        Me.lblMailingDetailsDiscountCodeLabel = New System.Windows.Forms.Label()
        Me.pnlMailingProofs = New DalbeRex.TextHeaderPanel()
        Me.lblWarningMessage = New System.Windows.Forms.Label()
        Me.pnlPrintedProofs = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ppPrinted1 = New ProofPreviewControl()
        Me.ppPrinted2 = New ProofPreviewControl()
        Me.lblPrintedHeader = New System.Windows.Forms.Label()
        Me.ppPrinted3 = New ProofPreviewControl()
        Me.lblProofNotes = New System.Windows.Forms.Label()
        Me.pnlSyratoProofs = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblSyratoHeader = New System.Windows.Forms.Label()
        Me.ppSyrato1 = New ProofPreviewControl()
        Me.ppSyrato2 = New ProofPreviewControl()
        Me.ppSyrato3 = New ProofPreviewControl()
        Me.pnlNoProofs = New System.Windows.Forms.Panel()
        Me.lblNoProofs = New System.Windows.Forms.Label()
        Me.pbErrorLogo = New System.Windows.Forms.PictureBox()
        Me.btnCredentialsQuit = New DalbeRex.HoverButton()
        Me.btnCredentialsLogin = New DalbeRex.HoverButton()
        Me.btnClose = New DalbeRex.ImageButton()
        Me.btnAbout = New DalbeRex.ImageButton()
        Me.btnOptions = New DalbeRex.ImageButton()
        Me.btnMailings = New DalbeRex.ImageButton()
        Me.pnlMailings = New DalbeRex.TextHeaderPanel()
        Me.pnlDetails = New System.Windows.Forms.FlowLayoutPanel()
        Me.tabRefresh = New DalbeRex.TabImage()
        Me.lblNoMailings = New System.Windows.Forms.Label()
        Me.pnlOptions = New DalbeRex.BorderPanel()
        Me.pnlOptionsHeader = New DalbeRex.TextHeaderPanel()
        Me.pnlProfile = New System.Windows.Forms.Panel()
        Me.cmbProfiles = New DalbeRex.FlatComboBox()
        Me.cmbProfileMode = New DalbeRex.FlatComboBox()
        Me.btnDeleteProfile = New DalbeRex.HoverButton()
        Me.lblProfile = New System.Windows.Forms.Label()
        Me.lblProfileMode = New System.Windows.Forms.Label()
        Me.chkForceConfirmationTick = New System.Windows.Forms.CheckBox()
        Me.SimpleLine2 = New DalbeRex.SimpleLine()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAutoCloseNotificationsDelayTime = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDefaultPOReference = New DalbeRex.TextBox()
        Me.chkAddressDrawingRedirect = New System.Windows.Forms.CheckBox()
        Me.MergeSeparatorLine = New DalbeRex.SimpleLine()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkDisplayTooltip = New System.Windows.Forms.CheckBox()
        Me.lblAutoCloseNofiticationsDelay = New System.Windows.Forms.Label()
        Me.btnAdvancedOptions = New DalbeRex.HoverButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SimpleLine1 = New DalbeRex.SimpleLine()
        Me.SimpleLine3 = New DalbeRex.SimpleLine()
        Me.chkMergeFileDoNotPrintOnBackOfPreviousDocument = New System.Windows.Forms.CheckBox()
        Me.btnCloseOptions = New DalbeRex.HoverButton()
        Me.pnlOptionsAdvancedOptionsPanel = New DalbeRex.AdvancedOptionsPanel()
        Me.lblTempFolder = New System.Windows.Forms.Label()
        Me.txtActmaskTempFolder = New DalbeRex.TextBox()
        Me.btnChangeTempFolder = New DalbeRex.HoverButton()
        Me.chkEnableOCR = New System.Windows.Forms.CheckBox()
        Me.chkRequiresAllProofsToBeViewed = New System.Windows.Forms.CheckBox()
        Me.chkAutoSubmitMailings = New System.Windows.Forms.CheckBox()
        Me.chkUseInternalViewer = New System.Windows.Forms.CheckBox()
        Me.lblApplicationHeader = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblDefaultPOReference = New System.Windows.Forms.Label()
        Me.btnChangeCredentials = New DalbeRex.HoverButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkEnableMergeMode = New System.Windows.Forms.CheckBox()
        Me.txtRecordsToShow = New System.Windows.Forms.TextBox()
        Me.chkAutoCloseNotifications = New System.Windows.Forms.CheckBox()
        Me.lblUsername = New System.Windows.Forms.Label()
        Me.pnlViewMailing.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.pnlMainHeader.SuspendLayout()
        Me.pnlSSOTokenExpiry.SuspendLayout()
        CType(Me.pbCredentialsWarningLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNotifications.SuspendLayout()
        Me.pnlMailingDetails.SuspendLayout()
        Me.pnlMailingDetailsDiscountApplied.SuspendLayout()
        Me.pnlMailingDetailsPOReference.SuspendLayout()
        CType(Me.pbMailingDetailsStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMailingDetailsCost.SuspendLayout()
        Me.pnlMailingProofs.SuspendLayout()
        Me.pnlPrintedProofs.SuspendLayout()
        Me.pnlSyratoProofs.SuspendLayout()
        Me.pnlNoProofs.SuspendLayout()
        CType(Me.pbErrorLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMailings.SuspendLayout()
        Me.pnlOptions.SuspendLayout()
        Me.pnlOptionsHeader.SuspendLayout()
        Me.pnlProfile.SuspendLayout()
        Me.pnlOptionsAdvancedOptionsPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlViewMailing
        '
        Me.pnlViewMailing.AutoScroll = True
        Me.pnlViewMailing.AutoSize = True
        Me.pnlViewMailing.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlViewMailing.Controls.Add(Me.pnlError)
        Me.pnlViewMailing.Controls.Add(Me.pnlButtons)
        Me.pnlViewMailing.Controls.Add(Me.pnlMailingDetails)
        Me.pnlViewMailing.Controls.Add(Me.pnlMailingProofs)
        Me.pnlViewMailing.Location = New System.Drawing.Point(1450, 100)
        Me.pnlViewMailing.Name = "pnlViewMailing"
        Me.pnlViewMailing.Size = New System.Drawing.Size(991, 893)
        Me.pnlViewMailing.TabIndex = 22
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnDeleteMailing)
        Me.pnlButtons.Controls.Add(Me.btnResubmitMailing)
        Me.pnlButtons.Controls.Add(Me.btnSaveProfile)
        Me.pnlButtons.Controls.Add(Me.btnCloseMailingInfo)
        Me.pnlButtons.Controls.Add(Me.btnCancelMailing)
        Me.pnlButtons.Controls.Add(Me.btnApproveAndSubmit)
        Me.pnlButtons.Location = New System.Drawing.Point(3, 846)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(985, 44)
        Me.pnlButtons.TabIndex = 16
        '
        'pnlMainHeader
        '
        Me.pnlMainHeader.BackColor = System.Drawing.Color.Transparent
        Me.pnlMainHeader.BackgroundImage = My.Resources.Resources.Header
        Me.pnlMainHeader.Controls.Add(Me.pnlSSOTokenExpiry)
        Me.pnlMainHeader.Controls.Add(Me.btnClose)
        Me.pnlMainHeader.Controls.Add(Me.btnAbout)
        Me.pnlMainHeader.Controls.Add(Me.btnOptions)
        Me.pnlMainHeader.Controls.Add(Me.btnMailings)
        Me.pnlMainHeader.Controls.Add(Me.MainLogo)
        Me.pnlMainHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMainHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlMainHeader.Name = "pnlMainHeader"
        Me.pnlMainHeader.Size = New System.Drawing.Size(1008, 86)
        Me.pnlMainHeader.TabIndex = 0
        '
        'pnlSSOTokenExpiry
        '
        Me.pnlSSOTokenExpiry.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSSOTokenExpiry.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.pnlSSOTokenExpiry.Controls.Add(Me.pbCredentialsWarningLogo)
        Me.pnlSSOTokenExpiry.Controls.Add(Me.btnCredentialsQuit)
        Me.pnlSSOTokenExpiry.Controls.Add(Me.btnCredentialsLogin)
        Me.pnlSSOTokenExpiry.Controls.Add(Me.lblExpiryTimeInfo)
        Me.pnlSSOTokenExpiry.Controls.Add(Me.lblExpiryMessage)
        Me.pnlSSOTokenExpiry.Location = New System.Drawing.Point(0, 13)
        Me.pnlSSOTokenExpiry.Name = "pnlSSOTokenExpiry"
        Me.pnlSSOTokenExpiry.Size = New System.Drawing.Size(1008, 60)
        Me.pnlSSOTokenExpiry.TabIndex = 111
        Me.pnlSSOTokenExpiry.Visible = False
        '
        'pbCredentialsWarningLogo
        '
        Me.pbCredentialsWarningLogo.Image = My.Resources.Resources.warning_icon_white
        Me.pbCredentialsWarningLogo.Location = New System.Drawing.Point(19, 9)
        Me.pbCredentialsWarningLogo.Name = "pbCredentialsWarningLogo"
        Me.pbCredentialsWarningLogo.Size = New System.Drawing.Size(42, 42)
        Me.pbCredentialsWarningLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbCredentialsWarningLogo.TabIndex = 219
        Me.pbCredentialsWarningLogo.TabStop = False
        '
        'lblExpiryTimeInfo
        '
        Me.lblExpiryTimeInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExpiryTimeInfo.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiryTimeInfo.ForeColor = System.Drawing.Color.White
        Me.lblExpiryTimeInfo.Location = New System.Drawing.Point(602, 1)
        Me.lblExpiryTimeInfo.MinimumSize = New System.Drawing.Size(151, 58)
        Me.lblExpiryTimeInfo.Name = "lblExpiryTimeInfo"
        Me.lblExpiryTimeInfo.Size = New System.Drawing.Size(165, 58)
        Me.lblExpiryTimeInfo.TabIndex = 1
        Me.lblExpiryTimeInfo.Text = "10:00"
        Me.lblExpiryTimeInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblExpiryMessage
        '
        Me.lblExpiryMessage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExpiryMessage.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiryMessage.ForeColor = System.Drawing.Color.White
        Me.lblExpiryMessage.Location = New System.Drawing.Point(82, 1)
        Me.lblExpiryMessage.Name = "lblExpiryMessage"
        Me.lblExpiryMessage.Size = New System.Drawing.Size(514, 58)
        Me.lblExpiryMessage.TabIndex = 0
        Me.lblExpiryMessage.Text = "Your credentials are about to expire. Please log back in before the timer expires" &
    "."
        Me.lblExpiryMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MainLogo
        '
        Me.MainLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MainLogo.Location = New System.Drawing.Point(10, 10)
        Me.MainLogo.MaximumSize = New System.Drawing.Size(201, 66)
        Me.MainLogo.MinimumSize = New System.Drawing.Size(201, 66)
        Me.MainLogo.Name = "MainLogo"
        Me.MainLogo.Size = New System.Drawing.Size(201, 66)
        Me.MainLogo.TabIndex = 3
        Me.MainLogo.TabStop = False
        '
        'pnlNotifications
        '
        Me.pnlNotifications.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlNotifications.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pnlNotifications.Controls.Add(Me.lblNotifications)
        Me.pnlNotifications.Location = New System.Drawing.Point(5, 690)
        Me.pnlNotifications.Name = "pnlNotifications"
        Me.pnlNotifications.Size = New System.Drawing.Size(997, 34)
        Me.pnlNotifications.TabIndex = 23
        Me.pnlNotifications.Visible = False
        '
        'lblNotifications
        '
        Me.lblNotifications.AutoSize = True
        Me.lblNotifications.BackColor = System.Drawing.Color.Transparent
        Me.lblNotifications.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotifications.ForeColor = System.Drawing.Color.White
        Me.lblNotifications.Location = New System.Drawing.Point(20, 8)
        Me.lblNotifications.Name = "lblNotifications"
        Me.lblNotifications.Size = New System.Drawing.Size(519, 18)
        Me.lblNotifications.TabIndex = 0
        Me.lblNotifications.Text = "A new version of the print driver is available, click for details ..."
        '
        'pnlError
        '
        Me.pnlError.AutoClosePanel = False
        Me.pnlError.AutoClosePanelTime = 5
        Me.pnlError.BigBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlError.BigBorderShadowColor = System.Drawing.Color.Silver
        Me.pnlError.BigBorderShadowWidth = 1
        Me.pnlError.BigBorderWidth = 2
        Me.pnlError.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlError.BorderWidth = 1
        Me.pnlError.ChildControlsEnabled = True
        Me.pnlError.CloseOnClick = False
        Me.pnlError.DisplayBigBorder = True
        Me.pnlError.DisplayBigBorderShadow = True
        Me.pnlError.DisplayBorder = True
        Me.pnlError.DisplayLogo = False
        Me.pnlError.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlError.IsCollapsed = False
        Me.pnlError.Location = New System.Drawing.Point(0, 0)
        Me.pnlError.Logo = Nothing
        Me.pnlError.LogoPosition = New System.Drawing.Point(10, 10)
        Me.pnlError.MaxPanelSize = 100
        Me.pnlError.Name = "pnlError"
        Me.pnlError.Size = New System.Drawing.Size(991, 0)
        Me.pnlError.SlideDirection = DalbeRex.SlidePanel.eDirection.Expanding
        Me.pnlError.Speed = DalbeRex.SlidePanel.eSpeed.Medium
        Me.pnlError.Style = DalbeRex.Globals.eStyleType.Style01
        Me.pnlError.TabIndex = 32
        '
        'btnDeleteMailing
        '
        Me.btnDeleteMailing.AlwaysSelected = False
        Me.btnDeleteMailing.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnDeleteMailing.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnDeleteMailing.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnDeleteMailing.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnDeleteMailing.BorderWidth = 3
        Me.btnDeleteMailing.DisplayBorder = True
        Me.btnDeleteMailing.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteMailing.ForeColor = System.Drawing.Color.White
        Me.btnDeleteMailing.HelpText = ""
        Me.btnDeleteMailing.HighlightBackcolor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnDeleteMailing.HighlightBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnDeleteMailing.HighlightForeColor = System.Drawing.Color.White
        Me.btnDeleteMailing.Location = New System.Drawing.Point(464, 5)
        Me.btnDeleteMailing.Name = "btnDeleteMailing"
        Me.btnDeleteMailing.Size = New System.Drawing.Size(147, 30)
        Me.btnDeleteMailing.SlidePanel = Nothing
        Me.btnDeleteMailing.Style = DalbeRex.Globals.eStyleType.Style01
        Me.btnDeleteMailing.TabIndex = 41
        Me.btnDeleteMailing.Text = "Delete"
        Me.btnDeleteMailing.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDeleteMailing.UnderLineWhenFocused = False
        '
        'btnResubmitMailing
        '
        Me.btnResubmitMailing.AlwaysSelected = False
        Me.btnResubmitMailing.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnResubmitMailing.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnResubmitMailing.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnResubmitMailing.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnResubmitMailing.BorderWidth = 3
        Me.btnResubmitMailing.DisplayBorder = True
        Me.btnResubmitMailing.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResubmitMailing.ForeColor = System.Drawing.Color.White
        Me.btnResubmitMailing.HelpText = ""
        Me.btnResubmitMailing.HighlightBackcolor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnResubmitMailing.HighlightBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnResubmitMailing.HighlightForeColor = System.Drawing.Color.White
        Me.btnResubmitMailing.Location = New System.Drawing.Point(308, 5)
        Me.btnResubmitMailing.Name = "btnResubmitMailing"
        Me.btnResubmitMailing.Size = New System.Drawing.Size(147, 30)
        Me.btnResubmitMailing.SlidePanel = Nothing
        Me.btnResubmitMailing.Style = DalbeRex.Globals.eStyleType.Style01
        Me.btnResubmitMailing.TabIndex = 38
        Me.btnResubmitMailing.Text = "Resubmit mailing"
        Me.btnResubmitMailing.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnResubmitMailing.UnderLineWhenFocused = False
        '
        'btnSaveProfile
        '
        Me.btnSaveProfile.AlwaysSelected = False
        Me.btnSaveProfile.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnSaveProfile.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnSaveProfile.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnSaveProfile.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnSaveProfile.BorderWidth = 3
        Me.btnSaveProfile.DisplayBorder = True
        Me.btnSaveProfile.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveProfile.ForeColor = System.Drawing.Color.White
        Me.btnSaveProfile.HelpText = ""
        Me.btnSaveProfile.HighlightBackcolor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnSaveProfile.HighlightBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnSaveProfile.HighlightForeColor = System.Drawing.Color.White
        Me.btnSaveProfile.Location = New System.Drawing.Point(2, 5)
        Me.btnSaveProfile.Name = "btnSaveProfile"
        Me.btnSaveProfile.Size = New System.Drawing.Size(147, 30)
        Me.btnSaveProfile.SlidePanel = Nothing
        Me.btnSaveProfile.Style = DalbeRex.Globals.eStyleType.Style01
        Me.btnSaveProfile.TabIndex = 36
        Me.btnSaveProfile.Text = "Save profile"
        Me.btnSaveProfile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSaveProfile.UnderLineWhenFocused = False
        '
        'btnCloseMailingInfo
        '
        Me.btnCloseMailingInfo.AlwaysSelected = False
        Me.btnCloseMailingInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnCloseMailingInfo.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnCloseMailingInfo.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnCloseMailingInfo.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnCloseMailingInfo.BorderWidth = 3
        Me.btnCloseMailingInfo.DisplayBorder = True
        Me.btnCloseMailingInfo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseMailingInfo.ForeColor = System.Drawing.Color.White
        Me.btnCloseMailingInfo.HelpText = ""
        Me.btnCloseMailingInfo.HighlightBackcolor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnCloseMailingInfo.HighlightBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnCloseMailingInfo.HighlightForeColor = System.Drawing.Color.White
        Me.btnCloseMailingInfo.Location = New System.Drawing.Point(681, 5)
        Me.btnCloseMailingInfo.Name = "btnCloseMailingInfo"
        Me.btnCloseMailingInfo.Size = New System.Drawing.Size(147, 30)
        Me.btnCloseMailingInfo.SlidePanel = Nothing
        Me.btnCloseMailingInfo.Style = DalbeRex.Globals.eStyleType.Style01
        Me.btnCloseMailingInfo.TabIndex = 39
        Me.btnCloseMailingInfo.Text = "Back"
        Me.btnCloseMailingInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCloseMailingInfo.UnderLineWhenFocused = False
        '
        'btnCancelMailing
        '
        Me.btnCancelMailing.AlwaysSelected = False
        Me.btnCancelMailing.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnCancelMailing.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnCancelMailing.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnCancelMailing.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnCancelMailing.BorderWidth = 3
        Me.btnCancelMailing.DisplayBorder = True
        Me.btnCancelMailing.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelMailing.ForeColor = System.Drawing.Color.White
        Me.btnCancelMailing.HelpText = ""
        Me.btnCancelMailing.HighlightBackcolor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnCancelMailing.HighlightBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnCancelMailing.HighlightForeColor = System.Drawing.Color.White
        Me.btnCancelMailing.Location = New System.Drawing.Point(155, 5)
        Me.btnCancelMailing.Name = "btnCancelMailing"
        Me.btnCancelMailing.Size = New System.Drawing.Size(147, 30)
        Me.btnCancelMailing.SlidePanel = Nothing
        Me.btnCancelMailing.Style = DalbeRex.Globals.eStyleType.Style01
        Me.btnCancelMailing.TabIndex = 37
        Me.btnCancelMailing.Text = "Cancel mailing"
        Me.btnCancelMailing.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancelMailing.UnderLineWhenFocused = False
        '
        'btnApproveAndSubmit
        '
        Me.btnApproveAndSubmit.AlwaysSelected = False
        Me.btnApproveAndSubmit.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnApproveAndSubmit.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnApproveAndSubmit.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnApproveAndSubmit.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnApproveAndSubmit.BorderWidth = 3
        Me.btnApproveAndSubmit.DisplayBorder = True
        Me.btnApproveAndSubmit.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApproveAndSubmit.ForeColor = System.Drawing.Color.White
        Me.btnApproveAndSubmit.HelpText = ""
        Me.btnApproveAndSubmit.HighlightBackcolor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnApproveAndSubmit.HighlightBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnApproveAndSubmit.HighlightForeColor = System.Drawing.Color.White
        Me.btnApproveAndSubmit.Location = New System.Drawing.Point(834, 5)
        Me.btnApproveAndSubmit.Name = "btnApproveAndSubmit"
        Me.btnApproveAndSubmit.Size = New System.Drawing.Size(147, 30)
        Me.btnApproveAndSubmit.SlidePanel = Nothing
        Me.btnApproveAndSubmit.Style = DalbeRex.Globals.eStyleType.Style01
        Me.btnApproveAndSubmit.TabIndex = 40
        Me.btnApproveAndSubmit.Text = "Approve and submit"
        Me.btnApproveAndSubmit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnApproveAndSubmit.UnderLineWhenFocused = False
        '
        'pnlMailingDetails
        '
        Me.pnlMailingDetails.AutoCollapse = True
        Me.pnlMailingDetails.BackColor = System.Drawing.Color.White
        Me.pnlMailingDetails.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlMailingDetails.BorderColorFocused = System.Drawing.Color.White
        Me.pnlMailingDetails.BorderWidth = 1
        Me.pnlMailingDetails.Controls.Add(Me.Label18)
        Me.pnlMailingDetails.Controls.Add(Me.lblMailingDetailsMailingCreated)
        Me.pnlMailingDetails.Controls.Add(Me.lblMailingDetailsMailingName)
        Me.pnlMailingDetails.Controls.Add(Me.lblMailingDetailsMailingDescription)
        Me.pnlMailingDetails.Controls.Add(Me.pnlMailingDetailsDiscountApplied)
        Me.pnlMailingDetails.Controls.Add(Me.Label5)
        Me.pnlMailingDetails.Controls.Add(Me.lblMailingDetailsStatus)
        Me.pnlMailingDetails.Controls.Add(Me.pnlMailingDetailsPOReference)
        Me.pnlMailingDetails.Controls.Add(Me.pbMailingDetailsStatus)
        Me.pnlMailingDetails.Controls.Add(Me.Label16)
        Me.pnlMailingDetails.Controls.Add(Me.pnlMailingDetailsCost)
        Me.pnlMailingDetails.Controls.Add(Me.lblMailingDetailsMailingCreatedLabel)
        Me.pnlMailingDetails.Controls.Add(Me.txtMailingDetailsDiscountCode)
        Me.pnlMailingDetails.Controls.Add(Me.lblMailingDetailsMailingSubmittedDate)
        Me.pnlMailingDetails.Controls.Add(Me.lblMailingDetailsSubmittedDateLabel)
        Me.pnlMailingDetails.Controls.Add(Me.Label17)
        Me.pnlMailingDetails.Controls.Add(Me.lblMailingDetailsAddressCountLabel)
        Me.pnlMailingDetails.Controls.Add(Me.lblMailingDetailsOrderRef)
        Me.pnlMailingDetails.Controls.Add(Me.lblMailingDetailsMailingAddresses)
        Me.pnlMailingDetails.Controls.Add(Me.Label15)
        Me.pnlMailingDetails.Controls.Add(Me.lblMailingDetailsProduct)
        Me.pnlMailingDetails.Controls.Add(Me.lblMailingDetailsDiscountCode)
        Me.pnlMailingDetails.Controls.Add(Me.btnMailingDetailsApplyDiscount)
        Me.pnlMailingDetails.Controls.Add(Me.lblMailingDetailsDiscountCodeLabel)
        Me.pnlMailingDetails.DisplayBorder = True
        Me.pnlMailingDetails.DisplayExtraText = False
        Me.pnlMailingDetails.DisplayHeaderImage = False
        Me.pnlMailingDetails.EnableCollapse = True
        Me.pnlMailingDetails.ExtraText = ""
        Me.pnlMailingDetails.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlMailingDetails.ExtraTextPadding = 10
        Me.pnlMailingDetails.FilterComboOffset = 50
        Me.pnlMailingDetails.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMailingDetails.ForeColor = System.Drawing.Color.White
        Me.pnlMailingDetails.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlMailingDetails.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlMailingDetails.HeaderHeight = 28
        Me.pnlMailingDetails.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlMailingDetails.HeaderImagePadding = 5
        Me.pnlMailingDetails.IsCollapsed = False
        Me.pnlMailingDetails.Location = New System.Drawing.Point(3, 604)
        Me.pnlMailingDetails.MaxPanelHeight = 100
        Me.pnlMailingDetails.Name = "pnlMailingDetails"
        Me.pnlMailingDetails.Size = New System.Drawing.Size(979, 236)
        Me.pnlMailingDetails.Style = DalbeRex.Globals.eStyleType.Style11
        Me.pnlMailingDetails.TabIndex = 31
        Me.pnlMailingDetails.Text = "Mailing details"
        Me.pnlMailingDetails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlMailingDetails.TextPadding = 10
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(523, 140)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 13)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = "Mailing description"
        '
        'lblMailingDetailsMailingCreated
        '
        Me.lblMailingDetailsMailingCreated.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsMailingCreated.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsMailingCreated.Location = New System.Drawing.Point(667, 165)
        Me.lblMailingDetailsMailingCreated.Name = "lblMailingDetailsMailingCreated"
        Me.lblMailingDetailsMailingCreated.Size = New System.Drawing.Size(283, 13)
        Me.lblMailingDetailsMailingCreated.TabIndex = 28
        Me.lblMailingDetailsMailingCreated.Text = "01/01/1999"
        '
        'lblMailingDetailsMailingName
        '
        Me.lblMailingDetailsMailingName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsMailingName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsMailingName.Location = New System.Drawing.Point(666, 115)
        Me.lblMailingDetailsMailingName.Name = "lblMailingDetailsMailingName"
        Me.lblMailingDetailsMailingName.Size = New System.Drawing.Size(283, 14)
        Me.lblMailingDetailsMailingName.TabIndex = 26
        Me.lblMailingDetailsMailingName.Text = "My mailing name"
        '
        'lblMailingDetailsMailingDescription
        '
        Me.lblMailingDetailsMailingDescription.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsMailingDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsMailingDescription.Location = New System.Drawing.Point(666, 140)
        Me.lblMailingDetailsMailingDescription.Name = "lblMailingDetailsMailingDescription"
        Me.lblMailingDetailsMailingDescription.Size = New System.Drawing.Size(283, 14)
        Me.lblMailingDetailsMailingDescription.TabIndex = 27
        Me.lblMailingDetailsMailingDescription.Text = "My mailing description"
        '
        'pnlMailingDetailsDiscountApplied
        '
        Me.pnlMailingDetailsDiscountApplied.Controls.Add(Me.lblMailingDetailsPreDiscountCostLabel)
        Me.pnlMailingDetailsDiscountApplied.Controls.Add(Me.btnMailingDetailsRemoveDiscount)
        Me.pnlMailingDetailsDiscountApplied.Controls.Add(Me.lblMailingDetailsDiscount)
        Me.pnlMailingDetailsDiscountApplied.Controls.Add(Me.lblMailingDetailsPreDiscountCost)
        Me.pnlMailingDetailsDiscountApplied.Controls.Add(Me.lblMailingDetailsDiscountLabel)
        Me.pnlMailingDetailsDiscountApplied.Location = New System.Drawing.Point(9, 66)
        Me.pnlMailingDetailsDiscountApplied.Name = "pnlMailingDetailsDiscountApplied"
        Me.pnlMailingDetailsDiscountApplied.Size = New System.Drawing.Size(462, 48)
        Me.pnlMailingDetailsDiscountApplied.TabIndex = 33
        '
        'lblMailingDetailsPreDiscountCostLabel
        '
        Me.lblMailingDetailsPreDiscountCostLabel.AutoSize = True
        Me.lblMailingDetailsPreDiscountCostLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsPreDiscountCostLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsPreDiscountCostLabel.Location = New System.Drawing.Point(6, 0)
        Me.lblMailingDetailsPreDiscountCostLabel.Name = "lblMailingDetailsPreDiscountCostLabel"
        Me.lblMailingDetailsPreDiscountCostLabel.Size = New System.Drawing.Size(105, 13)
        Me.lblMailingDetailsPreDiscountCostLabel.TabIndex = 1
        Me.lblMailingDetailsPreDiscountCostLabel.Text = "Pre-discount cost"
        '
        'btnMailingDetailsRemoveDiscount
        '
        Me.btnMailingDetailsRemoveDiscount.AlwaysSelected = False
        Me.btnMailingDetailsRemoveDiscount.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMailingDetailsRemoveDiscount.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMailingDetailsRemoveDiscount.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMailingDetailsRemoveDiscount.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMailingDetailsRemoveDiscount.BorderWidth = 1
        Me.btnMailingDetailsRemoveDiscount.DisplayBorder = True
        Me.btnMailingDetailsRemoveDiscount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMailingDetailsRemoveDiscount.ForeColor = System.Drawing.Color.White
        Me.btnMailingDetailsRemoveDiscount.HelpText = ""
        Me.btnMailingDetailsRemoveDiscount.HighlightBackcolor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMailingDetailsRemoveDiscount.HighlightBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMailingDetailsRemoveDiscount.HighlightForeColor = System.Drawing.Color.White
        Me.btnMailingDetailsRemoveDiscount.Location = New System.Drawing.Point(311, 22)
        Me.btnMailingDetailsRemoveDiscount.Name = "btnMailingDetailsRemoveDiscount"
        Me.btnMailingDetailsRemoveDiscount.Size = New System.Drawing.Size(135, 21)
        Me.btnMailingDetailsRemoveDiscount.SlidePanel = Nothing
        Me.btnMailingDetailsRemoveDiscount.Style = DalbeRex.Globals.eStyleType.Style01
        Me.btnMailingDetailsRemoveDiscount.TabIndex = 34
        Me.btnMailingDetailsRemoveDiscount.Text = "Remove discount"
        Me.btnMailingDetailsRemoveDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnMailingDetailsRemoveDiscount.UnderLineWhenFocused = False
        '
        'lblMailingDetailsDiscount
        '
        Me.lblMailingDetailsDiscount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsDiscount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsDiscount.Location = New System.Drawing.Point(196, 26)
        Me.lblMailingDetailsDiscount.Name = "lblMailingDetailsDiscount"
        Me.lblMailingDetailsDiscount.Size = New System.Drawing.Size(105, 13)
        Me.lblMailingDetailsDiscount.TabIndex = 9
        Me.lblMailingDetailsDiscount.Text = "£0.00"
        Me.lblMailingDetailsDiscount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMailingDetailsPreDiscountCost
        '
        Me.lblMailingDetailsPreDiscountCost.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsPreDiscountCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsPreDiscountCost.Location = New System.Drawing.Point(196, 0)
        Me.lblMailingDetailsPreDiscountCost.Name = "lblMailingDetailsPreDiscountCost"
        Me.lblMailingDetailsPreDiscountCost.Size = New System.Drawing.Size(105, 13)
        Me.lblMailingDetailsPreDiscountCost.TabIndex = 8
        Me.lblMailingDetailsPreDiscountCost.Text = "£0.00"
        Me.lblMailingDetailsPreDiscountCost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMailingDetailsDiscountLabel
        '
        Me.lblMailingDetailsDiscountLabel.AutoSize = True
        Me.lblMailingDetailsDiscountLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsDiscountLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsDiscountLabel.Location = New System.Drawing.Point(6, 26)
        Me.lblMailingDetailsDiscountLabel.Name = "lblMailingDetailsDiscountLabel"
        Me.lblMailingDetailsDiscountLabel.Size = New System.Drawing.Size(56, 13)
        Me.lblMailingDetailsDiscountLabel.TabIndex = 2
        Me.lblMailingDetailsDiscountLabel.Text = "Discount"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(523, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "Order ref"
        '
        'lblMailingDetailsStatus
        '
        Me.lblMailingDetailsStatus.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsStatus.Location = New System.Drawing.Point(701, 90)
        Me.lblMailingDetailsStatus.Name = "lblMailingDetailsStatus"
        Me.lblMailingDetailsStatus.Size = New System.Drawing.Size(248, 14)
        Me.lblMailingDetailsStatus.TabIndex = 25
        Me.lblMailingDetailsStatus.Text = "Awaiting approval"
        '
        'pnlMailingDetailsPOReference
        '
        Me.pnlMailingDetailsPOReference.Controls.Add(Me.lblMailingDetailsPOReferenceLabel)
        Me.pnlMailingDetailsPOReference.Controls.Add(Me.txtMailingDetailsPOReference)
        Me.pnlMailingDetailsPOReference.Controls.Add(Me.lblMailingDetailsPOReference)
        Me.pnlMailingDetailsPOReference.Location = New System.Drawing.Point(9, 205)
        Me.pnlMailingDetailsPOReference.Name = "pnlMailingDetailsPOReference"
        Me.pnlMailingDetailsPOReference.Size = New System.Drawing.Size(462, 24)
        Me.pnlMailingDetailsPOReference.TabIndex = 35
        '
        'lblMailingDetailsPOReferenceLabel
        '
        Me.lblMailingDetailsPOReferenceLabel.AutoSize = True
        Me.lblMailingDetailsPOReferenceLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsPOReferenceLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsPOReferenceLabel.Location = New System.Drawing.Point(6, 2)
        Me.lblMailingDetailsPOReferenceLabel.Name = "lblMailingDetailsPOReferenceLabel"
        Me.lblMailingDetailsPOReferenceLabel.Size = New System.Drawing.Size(82, 13)
        Me.lblMailingDetailsPOReferenceLabel.TabIndex = 6
        Me.lblMailingDetailsPOReferenceLabel.Text = "PO reference"
        '
        'txtMailingDetailsPOReference
        '
        Me.txtMailingDetailsPOReference.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMailingDetailsPOReference.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMailingDetailsPOReference.Location = New System.Drawing.Point(148, 0)
        Me.txtMailingDetailsPOReference.MaxLength = 25
        Me.txtMailingDetailsPOReference.Name = "txtMailingDetailsPOReference"
        Me.txtMailingDetailsPOReference.Size = New System.Drawing.Size(154, 21)
        Me.txtMailingDetailsPOReference.TabIndex = 35
        '
        'lblMailingDetailsPOReference
        '
        Me.lblMailingDetailsPOReference.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsPOReference.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsPOReference.Location = New System.Drawing.Point(96, 2)
        Me.lblMailingDetailsPOReference.Name = "lblMailingDetailsPOReference"
        Me.lblMailingDetailsPOReference.Size = New System.Drawing.Size(205, 24)
        Me.lblMailingDetailsPOReference.TabIndex = 31
        Me.lblMailingDetailsPOReference.Text = "PO Ref"
        Me.lblMailingDetailsPOReference.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pbMailingDetailsStatus
        '
        Me.pbMailingDetailsStatus.Location = New System.Drawing.Point(666, 84)
        Me.pbMailingDetailsStatus.Name = "pbMailingDetailsStatus"
        Me.pbMailingDetailsStatus.Size = New System.Drawing.Size(26, 26)
        Me.pbMailingDetailsStatus.TabIndex = 24
        Me.pbMailingDetailsStatus.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(523, 90)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 13)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "Status"
        '
        'pnlMailingDetailsCost
        '
        Me.pnlMailingDetailsCost.Controls.Add(Me.lblMailingDetailsCostLabel)
        Me.pnlMailingDetailsCost.Controls.Add(Me.lblMailingDetailsTotalCostLabel)
        Me.pnlMailingDetailsCost.Controls.Add(Me.lblMailingDetailsCost)
        Me.pnlMailingDetailsCost.Controls.Add(Me.lblMailingDetailsTotalCost)
        Me.pnlMailingDetailsCost.Controls.Add(Me.lblMailingDetailsVat)
        Me.pnlMailingDetailsCost.Controls.Add(Me.lblMailingDetailsVatRateLabel)
        Me.pnlMailingDetailsCost.Location = New System.Drawing.Point(9, 124)
        Me.pnlMailingDetailsCost.Name = "pnlMailingDetailsCost"
        Me.pnlMailingDetailsCost.Size = New System.Drawing.Size(462, 72)
        Me.pnlMailingDetailsCost.TabIndex = 34
        '
        'lblMailingDetailsCostLabel
        '
        Me.lblMailingDetailsCostLabel.AutoSize = True
        Me.lblMailingDetailsCostLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsCostLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsCostLabel.Location = New System.Drawing.Point(6, 0)
        Me.lblMailingDetailsCostLabel.Name = "lblMailingDetailsCostLabel"
        Me.lblMailingDetailsCostLabel.Size = New System.Drawing.Size(33, 13)
        Me.lblMailingDetailsCostLabel.TabIndex = 3
        Me.lblMailingDetailsCostLabel.Text = "Cost"
        '
        'lblMailingDetailsTotalCostLabel
        '
        Me.lblMailingDetailsTotalCostLabel.AutoSize = True
        Me.lblMailingDetailsTotalCostLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsTotalCostLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsTotalCostLabel.Location = New System.Drawing.Point(6, 50)
        Me.lblMailingDetailsTotalCostLabel.Name = "lblMailingDetailsTotalCostLabel"
        Me.lblMailingDetailsTotalCostLabel.Size = New System.Drawing.Size(61, 13)
        Me.lblMailingDetailsTotalCostLabel.TabIndex = 5
        Me.lblMailingDetailsTotalCostLabel.Text = "Total cost"
        '
        'lblMailingDetailsCost
        '
        Me.lblMailingDetailsCost.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsCost.Location = New System.Drawing.Point(196, 0)
        Me.lblMailingDetailsCost.Name = "lblMailingDetailsCost"
        Me.lblMailingDetailsCost.Size = New System.Drawing.Size(105, 13)
        Me.lblMailingDetailsCost.TabIndex = 10
        Me.lblMailingDetailsCost.Text = "£0.00"
        Me.lblMailingDetailsCost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMailingDetailsTotalCost
        '
        Me.lblMailingDetailsTotalCost.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsTotalCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsTotalCost.Location = New System.Drawing.Point(196, 50)
        Me.lblMailingDetailsTotalCost.Name = "lblMailingDetailsTotalCost"
        Me.lblMailingDetailsTotalCost.Size = New System.Drawing.Size(105, 13)
        Me.lblMailingDetailsTotalCost.TabIndex = 12
        Me.lblMailingDetailsTotalCost.Text = "£0.00"
        Me.lblMailingDetailsTotalCost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMailingDetailsVat
        '
        Me.lblMailingDetailsVat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsVat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsVat.Location = New System.Drawing.Point(196, 25)
        Me.lblMailingDetailsVat.Name = "lblMailingDetailsVat"
        Me.lblMailingDetailsVat.Size = New System.Drawing.Size(105, 13)
        Me.lblMailingDetailsVat.TabIndex = 11
        Me.lblMailingDetailsVat.Text = "£0.00"
        Me.lblMailingDetailsVat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMailingDetailsVatRateLabel
        '
        Me.lblMailingDetailsVatRateLabel.AutoSize = True
        Me.lblMailingDetailsVatRateLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsVatRateLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsVatRateLabel.Location = New System.Drawing.Point(6, 25)
        Me.lblMailingDetailsVatRateLabel.Name = "lblMailingDetailsVatRateLabel"
        Me.lblMailingDetailsVatRateLabel.Size = New System.Drawing.Size(69, 13)
        Me.lblMailingDetailsVatRateLabel.TabIndex = 4
        Me.lblMailingDetailsVatRateLabel.Text = "VAT (20%)"
        '
        'lblMailingDetailsMailingCreatedLabel
        '
        Me.lblMailingDetailsMailingCreatedLabel.AutoSize = True
        Me.lblMailingDetailsMailingCreatedLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsMailingCreatedLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsMailingCreatedLabel.Location = New System.Drawing.Point(524, 165)
        Me.lblMailingDetailsMailingCreatedLabel.Name = "lblMailingDetailsMailingCreatedLabel"
        Me.lblMailingDetailsMailingCreatedLabel.Size = New System.Drawing.Size(93, 13)
        Me.lblMailingDetailsMailingCreatedLabel.TabIndex = 20
        Me.lblMailingDetailsMailingCreatedLabel.Text = "Mailing created"
        '
        'txtMailingDetailsDiscountCode
        '
        Me.txtMailingDetailsDiscountCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMailingDetailsDiscountCode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMailingDetailsDiscountCode.Location = New System.Drawing.Point(157, 38)
        Me.txtMailingDetailsDiscountCode.Name = "txtMailingDetailsDiscountCode"
        Me.txtMailingDetailsDiscountCode.Size = New System.Drawing.Size(154, 21)
        Me.txtMailingDetailsDiscountCode.TabIndex = 32
        '
        'lblMailingDetailsMailingSubmittedDate
        '
        Me.lblMailingDetailsMailingSubmittedDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsMailingSubmittedDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsMailingSubmittedDate.Location = New System.Drawing.Point(666, 215)
        Me.lblMailingDetailsMailingSubmittedDate.Name = "lblMailingDetailsMailingSubmittedDate"
        Me.lblMailingDetailsMailingSubmittedDate.Size = New System.Drawing.Size(283, 13)
        Me.lblMailingDetailsMailingSubmittedDate.TabIndex = 30
        Me.lblMailingDetailsMailingSubmittedDate.Text = "N/A"
        '
        'lblMailingDetailsSubmittedDateLabel
        '
        Me.lblMailingDetailsSubmittedDateLabel.AutoSize = True
        Me.lblMailingDetailsSubmittedDateLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsSubmittedDateLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsSubmittedDateLabel.Location = New System.Drawing.Point(523, 215)
        Me.lblMailingDetailsSubmittedDateLabel.Name = "lblMailingDetailsSubmittedDateLabel"
        Me.lblMailingDetailsSubmittedDateLabel.Size = New System.Drawing.Size(94, 13)
        Me.lblMailingDetailsSubmittedDateLabel.TabIndex = 22
        Me.lblMailingDetailsSubmittedDateLabel.Text = "Submitted date"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(523, 115)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(82, 13)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "Mailing name"
        '
        'lblMailingDetailsAddressCountLabel
        '
        Me.lblMailingDetailsAddressCountLabel.AutoSize = True
        Me.lblMailingDetailsAddressCountLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsAddressCountLabel.ForeColor = System.Drawing.Color.Red
        Me.lblMailingDetailsAddressCountLabel.Location = New System.Drawing.Point(523, 190)
        Me.lblMailingDetailsAddressCountLabel.Name = "lblMailingDetailsAddressCountLabel"
        Me.lblMailingDetailsAddressCountLabel.Size = New System.Drawing.Size(100, 13)
        Me.lblMailingDetailsAddressCountLabel.TabIndex = 21
        Me.lblMailingDetailsAddressCountLabel.Text = "Address count"
        '
        'lblMailingDetailsOrderRef
        '
        Me.lblMailingDetailsOrderRef.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsOrderRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsOrderRef.Location = New System.Drawing.Point(667, 40)
        Me.lblMailingDetailsOrderRef.Name = "lblMailingDetailsOrderRef"
        Me.lblMailingDetailsOrderRef.Size = New System.Drawing.Size(283, 13)
        Me.lblMailingDetailsOrderRef.TabIndex = 37
        Me.lblMailingDetailsOrderRef.Text = "N/A"
        '
        'lblMailingDetailsMailingAddresses
        '
        Me.lblMailingDetailsMailingAddresses.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsMailingAddresses.ForeColor = System.Drawing.Color.Red
        Me.lblMailingDetailsMailingAddresses.Location = New System.Drawing.Point(667, 190)
        Me.lblMailingDetailsMailingAddresses.Name = "lblMailingDetailsMailingAddresses"
        Me.lblMailingDetailsMailingAddresses.Size = New System.Drawing.Size(283, 13)
        Me.lblMailingDetailsMailingAddresses.TabIndex = 38
        Me.lblMailingDetailsMailingAddresses.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(523, 65)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 13)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Product"
        '
        'lblMailingDetailsProduct
        '
        Me.lblMailingDetailsProduct.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsProduct.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsProduct.Location = New System.Drawing.Point(666, 65)
        Me.lblMailingDetailsProduct.Name = "lblMailingDetailsProduct"
        Me.lblMailingDetailsProduct.Size = New System.Drawing.Size(283, 14)
        Me.lblMailingDetailsProduct.TabIndex = 23
        Me.lblMailingDetailsProduct.Text = "A4 document"
        '
        'lblMailingDetailsDiscountCode
        '
        Me.lblMailingDetailsDiscountCode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsDiscountCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsDiscountCode.Location = New System.Drawing.Point(157, 40)
        Me.lblMailingDetailsDiscountCode.Name = "lblMailingDetailsDiscountCode"
        Me.lblMailingDetailsDiscountCode.Size = New System.Drawing.Size(154, 14)
        Me.lblMailingDetailsDiscountCode.TabIndex = 31
        Me.lblMailingDetailsDiscountCode.Text = "Discount"
        Me.lblMailingDetailsDiscountCode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnMailingDetailsApplyDiscount
        '
        Me.btnMailingDetailsApplyDiscount.AlwaysSelected = False
        Me.btnMailingDetailsApplyDiscount.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMailingDetailsApplyDiscount.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMailingDetailsApplyDiscount.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMailingDetailsApplyDiscount.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMailingDetailsApplyDiscount.BorderWidth = 1
        Me.btnMailingDetailsApplyDiscount.DisplayBorder = True
        Me.btnMailingDetailsApplyDiscount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMailingDetailsApplyDiscount.ForeColor = System.Drawing.Color.White
        Me.btnMailingDetailsApplyDiscount.HelpText = ""
        Me.btnMailingDetailsApplyDiscount.HighlightBackcolor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMailingDetailsApplyDiscount.HighlightBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMailingDetailsApplyDiscount.HighlightForeColor = System.Drawing.Color.White
        Me.btnMailingDetailsApplyDiscount.Location = New System.Drawing.Point(320, 38)
        Me.btnMailingDetailsApplyDiscount.Name = "btnMailingDetailsApplyDiscount"
        Me.btnMailingDetailsApplyDiscount.Size = New System.Drawing.Size(135, 21)
        Me.btnMailingDetailsApplyDiscount.SlidePanel = Nothing
        Me.btnMailingDetailsApplyDiscount.Style = DalbeRex.Globals.eStyleType.Style01
        Me.btnMailingDetailsApplyDiscount.TabIndex = 33
        Me.btnMailingDetailsApplyDiscount.Text = "Apply discount"
        Me.btnMailingDetailsApplyDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnMailingDetailsApplyDiscount.UnderLineWhenFocused = False
        '
        'lblMailingDetailsDiscountCodeLabel
        '
        Me.lblMailingDetailsDiscountCodeLabel.AutoSize = True
        Me.lblMailingDetailsDiscountCodeLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailingDetailsDiscountCodeLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMailingDetailsDiscountCodeLabel.Location = New System.Drawing.Point(16, 40)
        Me.lblMailingDetailsDiscountCodeLabel.Name = "lblMailingDetailsDiscountCodeLabel"
        Me.lblMailingDetailsDiscountCodeLabel.Size = New System.Drawing.Size(87, 13)
        Me.lblMailingDetailsDiscountCodeLabel.TabIndex = 0
        Me.lblMailingDetailsDiscountCodeLabel.Text = "Discount code"
        '
        'pnlMailingProofs
        '
        Me.pnlMailingProofs.AutoCollapse = True
        Me.pnlMailingProofs.BackColor = System.Drawing.Color.White
        Me.pnlMailingProofs.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlMailingProofs.BorderColorFocused = System.Drawing.Color.White
        Me.pnlMailingProofs.BorderWidth = 1
        Me.pnlMailingProofs.Controls.Add(Me.lblWarningMessage)
        Me.pnlMailingProofs.Controls.Add(Me.pnlPrintedProofs)
        Me.pnlMailingProofs.Controls.Add(Me.lblProofNotes)
        Me.pnlMailingProofs.Controls.Add(Me.pnlSyratoProofs)
        Me.pnlMailingProofs.Controls.Add(Me.pnlNoProofs)
        Me.pnlMailingProofs.Controls.Add(Me.pbErrorLogo)
        Me.pnlMailingProofs.DisplayBorder = True
        Me.pnlMailingProofs.DisplayExtraText = False
        Me.pnlMailingProofs.DisplayHeaderImage = False
        Me.pnlMailingProofs.EnableCollapse = True
        Me.pnlMailingProofs.ExtraText = ""
        Me.pnlMailingProofs.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlMailingProofs.ExtraTextPadding = 10
        Me.pnlMailingProofs.FilterComboOffset = 50
        Me.pnlMailingProofs.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMailingProofs.ForeColor = System.Drawing.Color.White
        Me.pnlMailingProofs.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlMailingProofs.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlMailingProofs.HeaderHeight = 28
        Me.pnlMailingProofs.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlMailingProofs.HeaderImagePadding = 5
        Me.pnlMailingProofs.IsCollapsed = False
        Me.pnlMailingProofs.Location = New System.Drawing.Point(0, 0)
        Me.pnlMailingProofs.MaxPanelHeight = 100
        Me.pnlMailingProofs.Name = "pnlMailingProofs"
        Me.pnlMailingProofs.Size = New System.Drawing.Size(979, 600)
        Me.pnlMailingProofs.Style = DalbeRex.Globals.eStyleType.Style11
        Me.pnlMailingProofs.TabIndex = 3
        Me.pnlMailingProofs.Text = "View proof"
        Me.pnlMailingProofs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlMailingProofs.TextPadding = 10
        '
        'lblWarningMessage
        '
        Me.lblWarningMessage.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarningMessage.ForeColor = System.Drawing.Color.Red
        Me.lblWarningMessage.Location = New System.Drawing.Point(4, 34)
        Me.lblWarningMessage.Name = "lblWarningMessage"
        Me.lblWarningMessage.Size = New System.Drawing.Size(970, 23)
        Me.lblWarningMessage.TabIndex = 29
        Me.lblWarningMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlPrintedProofs
        '
        Me.pnlPrintedProofs.Controls.Add(Me.Label22)
        Me.pnlPrintedProofs.Controls.Add(Me.ppPrinted1)
        Me.pnlPrintedProofs.Controls.Add(Me.ppPrinted2)
        Me.pnlPrintedProofs.Controls.Add(Me.lblPrintedHeader)
        Me.pnlPrintedProofs.Controls.Add(Me.ppPrinted3)
        Me.pnlPrintedProofs.Location = New System.Drawing.Point(9, 62)
        Me.pnlPrintedProofs.Name = "pnlPrintedProofs"
        Me.pnlPrintedProofs.Size = New System.Drawing.Size(949, 248)
        Me.pnlPrintedProofs.TabIndex = 23
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(112, 5)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(174, 13)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "(Click address to view proof)"
        '
        'ppPrinted1
        '
        Me.ppPrinted1.BackColor = System.Drawing.Color.White
        Me.ppPrinted1.ForeColor = System.Drawing.Color.Black
        Me.ppPrinted1.Location = New System.Drawing.Point(15, 23)
        Me.ppPrinted1.MaximumSize = New System.Drawing.Size(302, 220)
        Me.ppPrinted1.MinimumSize = New System.Drawing.Size(302, 220)
        Me.ppPrinted1.Name = "ppPrinted1"
        Me.ppPrinted1.Size = New System.Drawing.Size(302, 220)
        Me.ppPrinted1.TabIndex = 24
        Me.ppPrinted1.TooltipMessage = ""
        Me.ppPrinted1.ToolTipTitle = ""
        '
        'ppPrinted2
        '
        Me.ppPrinted2.BackColor = System.Drawing.Color.White
        Me.ppPrinted2.ForeColor = System.Drawing.Color.Black
        Me.ppPrinted2.Location = New System.Drawing.Point(323, 23)
        Me.ppPrinted2.MaximumSize = New System.Drawing.Size(302, 220)
        Me.ppPrinted2.MinimumSize = New System.Drawing.Size(302, 220)
        Me.ppPrinted2.Name = "ppPrinted2"
        Me.ppPrinted2.Size = New System.Drawing.Size(302, 220)
        Me.ppPrinted2.TabIndex = 25
        Me.ppPrinted2.TooltipMessage = ""
        Me.ppPrinted2.ToolTipTitle = ""
        '
        'lblPrintedHeader
        '
        Me.lblPrintedHeader.AutoSize = True
        Me.lblPrintedHeader.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrintedHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblPrintedHeader.Location = New System.Drawing.Point(12, 4)
        Me.lblPrintedHeader.Name = "lblPrintedHeader"
        Me.lblPrintedHeader.Size = New System.Drawing.Size(89, 14)
        Me.lblPrintedHeader.TabIndex = 9
        Me.lblPrintedHeader.Text = "Printed proof"
        '
        'ppPrinted3
        '
        Me.ppPrinted3.BackColor = System.Drawing.Color.White
        Me.ppPrinted3.ForeColor = System.Drawing.Color.Black
        Me.ppPrinted3.Location = New System.Drawing.Point(631, 23)
        Me.ppPrinted3.MaximumSize = New System.Drawing.Size(302, 220)
        Me.ppPrinted3.MinimumSize = New System.Drawing.Size(302, 220)
        Me.ppPrinted3.Name = "ppPrinted3"
        Me.ppPrinted3.Size = New System.Drawing.Size(302, 220)
        Me.ppPrinted3.TabIndex = 26
        Me.ppPrinted3.TooltipMessage = ""
        Me.ppPrinted3.ToolTipTitle = ""
        '
        'lblProofNotes
        '
        Me.lblProofNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProofNotes.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProofNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblProofNotes.Location = New System.Drawing.Point(21, 567)
        Me.lblProofNotes.Name = "lblProofNotes"
        Me.lblProofNotes.Size = New System.Drawing.Size(938, 34)
        Me.lblProofNotes.TabIndex = 24
        Me.lblProofNotes.Text = resources.GetString("lblProofNotes.Text")
        '
        'pnlSyratoProofs
        '
        Me.pnlSyratoProofs.Controls.Add(Me.Label23)
        Me.pnlSyratoProofs.Controls.Add(Me.lblSyratoHeader)
        Me.pnlSyratoProofs.Controls.Add(Me.ppSyrato1)
        Me.pnlSyratoProofs.Controls.Add(Me.ppSyrato2)
        Me.pnlSyratoProofs.Controls.Add(Me.ppSyrato3)
        Me.pnlSyratoProofs.Location = New System.Drawing.Point(9, 315)
        Me.pnlSyratoProofs.Name = "pnlSyratoProofs"
        Me.pnlSyratoProofs.Size = New System.Drawing.Size(949, 248)
        Me.pnlSyratoProofs.TabIndex = 27
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(115, 5)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(174, 13)
        Me.Label23.TabIndex = 20
        Me.Label23.Text = "(Click address to view proof)"
        '
        'lblSyratoHeader
        '
        Me.lblSyratoHeader.AutoSize = True
        Me.lblSyratoHeader.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyratoHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblSyratoHeader.Location = New System.Drawing.Point(12, 4)
        Me.lblSyratoHeader.Name = "lblSyratoHeader"
        Me.lblSyratoHeader.Size = New System.Drawing.Size(94, 14)
        Me.lblSyratoHeader.TabIndex = 19
        Me.lblSyratoHeader.Text = "Syrato proof"
        '
        'ppSyrato1
        '
        Me.ppSyrato1.BackColor = System.Drawing.Color.White
        Me.ppSyrato1.Location = New System.Drawing.Point(15, 23)
        Me.ppSyrato1.MaximumSize = New System.Drawing.Size(302, 220)
        Me.ppSyrato1.MinimumSize = New System.Drawing.Size(302, 220)
        Me.ppSyrato1.Name = "ppSyrato1"
        Me.ppSyrato1.Size = New System.Drawing.Size(302, 220)
        Me.ppSyrato1.TabIndex = 28
        Me.ppSyrato1.TooltipMessage = ""
        Me.ppSyrato1.ToolTipTitle = ""
        '
        'ppSyrato2
        '
        Me.ppSyrato2.BackColor = System.Drawing.Color.White
        Me.ppSyrato2.Location = New System.Drawing.Point(323, 23)
        Me.ppSyrato2.MaximumSize = New System.Drawing.Size(302, 220)
        Me.ppSyrato2.MinimumSize = New System.Drawing.Size(302, 220)
        Me.ppSyrato2.Name = "ppSyrato2"
        Me.ppSyrato2.Size = New System.Drawing.Size(302, 220)
        Me.ppSyrato2.TabIndex = 29
        Me.ppSyrato2.TooltipMessage = ""
        Me.ppSyrato2.ToolTipTitle = ""
        '
        'ppSyrato3
        '
        Me.ppSyrato3.BackColor = System.Drawing.Color.White
        Me.ppSyrato3.Location = New System.Drawing.Point(631, 23)
        Me.ppSyrato3.MaximumSize = New System.Drawing.Size(302, 220)
        Me.ppSyrato3.MinimumSize = New System.Drawing.Size(302, 220)
        Me.ppSyrato3.Name = "ppSyrato3"
        Me.ppSyrato3.Size = New System.Drawing.Size(302, 220)
        Me.ppSyrato3.TabIndex = 30
        Me.ppSyrato3.TooltipMessage = ""
        Me.ppSyrato3.ToolTipTitle = ""
        '
        'pnlNoProofs
        '
        Me.pnlNoProofs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlNoProofs.AutoScroll = True
        Me.pnlNoProofs.BackColor = System.Drawing.Color.White
        Me.pnlNoProofs.Controls.Add(Me.lblNoProofs)
        Me.pnlNoProofs.Location = New System.Drawing.Point(18, 558)
        Me.pnlNoProofs.Name = "pnlNoProofs"
        Me.pnlNoProofs.Size = New System.Drawing.Size(845, 35)
        Me.pnlNoProofs.TabIndex = 28
        '
        'lblNoProofs
        '
        Me.lblNoProofs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNoProofs.BackColor = System.Drawing.Color.White
        Me.lblNoProofs.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoProofs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblNoProofs.Location = New System.Drawing.Point(3, 11)
        Me.lblNoProofs.MaximumSize = New System.Drawing.Size(845, 200)
        Me.lblNoProofs.MinimumSize = New System.Drawing.Size(845, 35)
        Me.lblNoProofs.Name = "lblNoProofs"
        Me.lblNoProofs.Size = New System.Drawing.Size(845, 35)
        Me.lblNoProofs.TabIndex = 25
        Me.lblNoProofs.Text = "There are no proofs available for this mailing."
        '
        'pbErrorLogo
        '
        Me.pbErrorLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbErrorLogo.Location = New System.Drawing.Point(251, 583)
        Me.pbErrorLogo.Name = "pbErrorLogo"
        Me.pbErrorLogo.Size = New System.Drawing.Size(46, 39)
        Me.pbErrorLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbErrorLogo.TabIndex = 27
        Me.pbErrorLogo.TabStop = False
        '
        'btnCredentialsQuit
        '
        Me.btnCredentialsQuit.AlwaysSelected = False
        Me.btnCredentialsQuit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCredentialsQuit.BackColor = System.Drawing.Color.White
        Me.btnCredentialsQuit.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnCredentialsQuit.BorderColor = System.Drawing.Color.White
        Me.btnCredentialsQuit.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnCredentialsQuit.BorderWidth = 2
        Me.btnCredentialsQuit.DisplayBorder = True
        Me.btnCredentialsQuit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCredentialsQuit.ForeColor = System.Drawing.Color.Black
        Me.btnCredentialsQuit.HelpText = ""
        Me.btnCredentialsQuit.HighlightBackcolor = System.Drawing.Color.LightGray
        Me.btnCredentialsQuit.HighlightBorderColor = System.Drawing.Color.LightGray
        Me.btnCredentialsQuit.HighlightForeColor = System.Drawing.Color.White
        Me.btnCredentialsQuit.Location = New System.Drawing.Point(888, 13)
        Me.btnCredentialsQuit.Name = "btnCredentialsQuit"
        Me.btnCredentialsQuit.Size = New System.Drawing.Size(104, 34)
        Me.btnCredentialsQuit.SlidePanel = Nothing
        Me.btnCredentialsQuit.Style = DalbeRex.Globals.eStyleType.Style07
        Me.btnCredentialsQuit.TabIndex = 218
        Me.btnCredentialsQuit.Text = "Quit"
        Me.btnCredentialsQuit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentialsQuit.UnderLineWhenFocused = False
        '
        'btnCredentialsLogin
        '
        Me.btnCredentialsLogin.AlwaysSelected = False
        Me.btnCredentialsLogin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCredentialsLogin.BackColor = System.Drawing.Color.White
        Me.btnCredentialsLogin.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnCredentialsLogin.BorderColor = System.Drawing.Color.White
        Me.btnCredentialsLogin.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnCredentialsLogin.BorderWidth = 2
        Me.btnCredentialsLogin.DisplayBorder = True
        Me.btnCredentialsLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCredentialsLogin.ForeColor = System.Drawing.Color.Black
        Me.btnCredentialsLogin.HelpText = ""
        Me.btnCredentialsLogin.HighlightBackcolor = System.Drawing.Color.LightGray
        Me.btnCredentialsLogin.HighlightBorderColor = System.Drawing.Color.LightGray
        Me.btnCredentialsLogin.HighlightForeColor = System.Drawing.Color.White
        Me.btnCredentialsLogin.Location = New System.Drawing.Point(773, 13)
        Me.btnCredentialsLogin.Name = "btnCredentialsLogin"
        Me.btnCredentialsLogin.Size = New System.Drawing.Size(104, 34)
        Me.btnCredentialsLogin.SlidePanel = Nothing
        Me.btnCredentialsLogin.Style = DalbeRex.Globals.eStyleType.Style07
        Me.btnCredentialsLogin.TabIndex = 217
        Me.btnCredentialsLogin.Text = "Login"
        Me.btnCredentialsLogin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentialsLogin.UnderLineWhenFocused = False
        '
        'btnClose
        '
        Me.btnClose.AlwaysSelected = False
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnClose.BackgroundImg = Nothing
        Me.btnClose.BackgroundImgAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.BackgroundImgHorizontalPadding = 0
        Me.btnClose.BackgroundImgVerticalPadding = 32
        Me.btnClose.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnClose.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnClose.BorderWidth = 1
        Me.btnClose.DisplayBorder = False
        Me.btnClose.DisplayOverlayImage = True
        Me.btnClose.EnableHoverLogic = True
        Me.btnClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.HelpText = ""
        Me.btnClose.HoverBackColor = System.Drawing.Color.Transparent
        Me.btnClose.HoverBackgroundImg = Nothing
        Me.btnClose.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnClose.HoverForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnClose.HoverOverlayImage = Nothing
        Me.btnClose.ID = ""
        Me.btnClose.ItemGuid = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnClose.Location = New System.Drawing.Point(939, 5)
        Me.btnClose.MaxTextLines = 3
        Me.btnClose.Name = "btnClose"
        Me.btnClose.OrderRef = CType(0, Long)
        Me.btnClose.OverlayImage = Nothing
        Me.btnClose.OverLayOffset = New System.Drawing.Point(0, 0)
        Me.btnClose.Product = ""
        Me.btnClose.Size = New System.Drawing.Size(63, 67)
        Me.btnClose.SlidePanel = Nothing
        Me.btnClose.Style = DalbeRex.Globals.eStyleType.Style06
        Me.btnClose.TabIndex = 108
        Me.btnClose.Text = "Exit"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.TextImageRelation = DalbeRex.ImageButton.eTextImageRelation.ImageAboveText
        Me.btnClose.TextPaddingHorizontal = 0
        Me.btnClose.TextPaddingVertical = 0
        '
        'btnAbout
        '
        Me.btnAbout.AlwaysSelected = False
        Me.btnAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbout.BackColor = System.Drawing.Color.Transparent
        Me.btnAbout.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnAbout.BackgroundImg = Nothing
        Me.btnAbout.BackgroundImgAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAbout.BackgroundImgHorizontalPadding = 0
        Me.btnAbout.BackgroundImgVerticalPadding = 30
        Me.btnAbout.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnAbout.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnAbout.BorderWidth = 1
        Me.btnAbout.DisplayBorder = False
        Me.btnAbout.DisplayOverlayImage = True
        Me.btnAbout.EnableHoverLogic = True
        Me.btnAbout.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbout.ForeColor = System.Drawing.Color.White
        Me.btnAbout.HelpText = ""
        Me.btnAbout.HoverBackColor = System.Drawing.Color.Transparent
        Me.btnAbout.HoverBackgroundImg = Nothing
        Me.btnAbout.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnAbout.HoverForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAbout.HoverOverlayImage = Nothing
        Me.btnAbout.ID = ""
        Me.btnAbout.ItemGuid = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnAbout.Location = New System.Drawing.Point(870, 5)
        Me.btnAbout.MaxTextLines = 3
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.OrderRef = CType(0, Long)
        Me.btnAbout.OverlayImage = Nothing
        Me.btnAbout.OverLayOffset = New System.Drawing.Point(0, 0)
        Me.btnAbout.Product = ""
        Me.btnAbout.Size = New System.Drawing.Size(63, 67)
        Me.btnAbout.SlidePanel = Nothing
        Me.btnAbout.Style = DalbeRex.Globals.eStyleType.Style06
        Me.btnAbout.TabIndex = 107
        Me.btnAbout.Text = "About"
        Me.btnAbout.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAbout.TextImageRelation = DalbeRex.ImageButton.eTextImageRelation.ImageAboveText
        Me.btnAbout.TextPaddingHorizontal = 0
        Me.btnAbout.TextPaddingVertical = 0
        '
        'btnOptions
        '
        Me.btnOptions.AlwaysSelected = False
        Me.btnOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOptions.BackColor = System.Drawing.Color.Transparent
        Me.btnOptions.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnOptions.BackgroundImg = Nothing
        Me.btnOptions.BackgroundImgAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOptions.BackgroundImgHorizontalPadding = 0
        Me.btnOptions.BackgroundImgVerticalPadding = 30
        Me.btnOptions.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnOptions.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnOptions.BorderWidth = 1
        Me.btnOptions.DisplayBorder = False
        Me.btnOptions.DisplayOverlayImage = True
        Me.btnOptions.EnableHoverLogic = True
        Me.btnOptions.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOptions.ForeColor = System.Drawing.Color.White
        Me.btnOptions.HelpText = ""
        Me.btnOptions.HoverBackColor = System.Drawing.Color.Transparent
        Me.btnOptions.HoverBackgroundImg = Nothing
        Me.btnOptions.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnOptions.HoverForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnOptions.HoverOverlayImage = Nothing
        Me.btnOptions.ID = ""
        Me.btnOptions.ItemGuid = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnOptions.Location = New System.Drawing.Point(801, 5)
        Me.btnOptions.MaxTextLines = 3
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.OrderRef = CType(0, Long)
        Me.btnOptions.OverlayImage = Nothing
        Me.btnOptions.OverLayOffset = New System.Drawing.Point(0, 0)
        Me.btnOptions.Product = ""
        Me.btnOptions.Size = New System.Drawing.Size(63, 67)
        Me.btnOptions.SlidePanel = Nothing
        Me.btnOptions.Style = DalbeRex.Globals.eStyleType.Style06
        Me.btnOptions.TabIndex = 106
        Me.btnOptions.Text = "Options"
        Me.btnOptions.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOptions.TextImageRelation = DalbeRex.ImageButton.eTextImageRelation.ImageAboveText
        Me.btnOptions.TextPaddingHorizontal = 0
        Me.btnOptions.TextPaddingVertical = 0
        '
        'btnMailings
        '
        Me.btnMailings.AlwaysSelected = False
        Me.btnMailings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMailings.BackColor = System.Drawing.Color.Transparent
        Me.btnMailings.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMailings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnMailings.BackgroundImg = Nothing
        Me.btnMailings.BackgroundImgAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMailings.BackgroundImgHorizontalPadding = 0
        Me.btnMailings.BackgroundImgVerticalPadding = 32
        Me.btnMailings.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMailings.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMailings.BorderWidth = 1
        Me.btnMailings.DisplayBorder = False
        Me.btnMailings.DisplayOverlayImage = True
        Me.btnMailings.EnableHoverLogic = True
        Me.btnMailings.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMailings.ForeColor = System.Drawing.Color.White
        Me.btnMailings.HelpText = ""
        Me.btnMailings.HoverBackColor = System.Drawing.Color.Transparent
        Me.btnMailings.HoverBackgroundImg = Nothing
        Me.btnMailings.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMailings.HoverForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnMailings.HoverOverlayImage = Nothing
        Me.btnMailings.ID = ""
        Me.btnMailings.ItemGuid = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnMailings.Location = New System.Drawing.Point(732, 5)
        Me.btnMailings.MaxTextLines = 3
        Me.btnMailings.Name = "btnMailings"
        Me.btnMailings.OrderRef = CType(0, Long)
        Me.btnMailings.OverlayImage = Nothing
        Me.btnMailings.OverLayOffset = New System.Drawing.Point(0, 0)
        Me.btnMailings.Product = ""
        Me.btnMailings.Size = New System.Drawing.Size(63, 67)
        Me.btnMailings.SlidePanel = Nothing
        Me.btnMailings.Style = DalbeRex.Globals.eStyleType.Style06
        Me.btnMailings.TabIndex = 105
        Me.btnMailings.Text = "Mailings"
        Me.btnMailings.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMailings.TextImageRelation = DalbeRex.ImageButton.eTextImageRelation.ImageAboveText
        Me.btnMailings.TextPaddingHorizontal = 0
        Me.btnMailings.TextPaddingVertical = 0
        '
        'pnlMailings
        '
        Me.pnlMailings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMailings.AutoCollapse = True
        Me.pnlMailings.BackColor = System.Drawing.Color.Transparent
        Me.pnlMailings.BorderColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.pnlMailings.BorderColorFocused = System.Drawing.Color.White
        Me.pnlMailings.BorderWidth = 1
        Me.pnlMailings.Controls.Add(Me.pnlDetails)
        Me.pnlMailings.Controls.Add(Me.tabRefresh)
        Me.pnlMailings.Controls.Add(Me.lblNoMailings)
        Me.pnlMailings.DisplayBorder = True
        Me.pnlMailings.DisplayExtraText = True
        Me.pnlMailings.DisplayHeaderImage = False
        Me.pnlMailings.EnableCollapse = True
        Me.pnlMailings.ExtraText = "Balance: £0.00"
        Me.pnlMailings.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlMailings.ExtraTextPadding = 250
        Me.pnlMailings.FilterComboOffset = 50
        Me.pnlMailings.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMailings.ForeColor = System.Drawing.Color.White
        Me.pnlMailings.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlMailings.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlMailings.HeaderHeight = 28
        Me.pnlMailings.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlMailings.HeaderImagePadding = 5
        Me.pnlMailings.IsCollapsed = False
        Me.pnlMailings.Location = New System.Drawing.Point(500, 500)
        Me.pnlMailings.MaxPanelHeight = 100
        Me.pnlMailings.Name = "pnlMailings"
        Me.pnlMailings.Size = New System.Drawing.Size(997, 635)
        Me.pnlMailings.Style = DalbeRex.Globals.eStyleType.Style01
        Me.pnlMailings.TabIndex = 5
        Me.pnlMailings.Text = "Mailings"
        Me.pnlMailings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlMailings.TextPadding = 10
        '
        'pnlDetails
        '
        Me.pnlDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDetails.AutoScroll = True
        Me.pnlDetails.Location = New System.Drawing.Point(4, 33)
        Me.pnlDetails.Name = "pnlDetails"
        Me.pnlDetails.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlDetails.Size = New System.Drawing.Size(988, 599)
        Me.pnlDetails.TabIndex = 0
        Me.pnlDetails.TabStop = True
        '
        'tabRefresh
        '
        Me.tabRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabRefresh.BackColor = System.Drawing.Color.Transparent
        Me.tabRefresh.BackgroundImg = My.Resources.Resources.Refresh
        Me.tabRefresh.BackgroundImgCollapsed = My.Resources.Resources.Refresh
        Me.tabRefresh.BorderColor = System.Drawing.Color.Transparent
        Me.tabRefresh.DisplayBorder = True
        Me.tabRefresh.FocusBorderColor = System.Drawing.Color.Black
        Me.tabRefresh.HelpText = ""
        Me.tabRefresh.IsCollapsed = False
        Me.tabRefresh.Location = New System.Drawing.Point(963, 1)
        Me.tabRefresh.Name = "tabRefresh"
        Me.tabRefresh.Size = New System.Drawing.Size(26, 26)
        Me.tabRefresh.SlidePanel = Nothing
        Me.tabRefresh.TabIndex = 7
        Me.tabRefresh.Text = "TabImage1"
        Me.tabRefresh.ToolTip = ""
        '
        'lblNoMailings
        '
        Me.lblNoMailings.AutoSize = True
        Me.lblNoMailings.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoMailings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblNoMailings.Location = New System.Drawing.Point(26, 52)
        Me.lblNoMailings.Name = "lblNoMailings"
        Me.lblNoMailings.Size = New System.Drawing.Size(253, 14)
        Me.lblNoMailings.TabIndex = 1
        Me.lblNoMailings.Text = "There are no mailings available to view"
        '
        'pnlOptions
        '
        Me.pnlOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlOptions.AutoScroll = True
        Me.pnlOptions.BackColor = System.Drawing.Color.White
        Me.pnlOptions.BorderColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.pnlOptions.BorderWidth = 0
        Me.pnlOptions.Controls.Add(Me.pnlOptionsHeader)
        Me.pnlOptions.DisplayBorder = True
        Me.pnlOptions.DisplayHandleShadow = True
        Me.pnlOptions.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlOptions.ForeColorHighlighted = System.Drawing.Color.White
        Me.pnlOptions.HandleAlign = DalbeRex.BorderPanel.eHandleAlign.AlignLeft
        Me.pnlOptions.HandleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlOptions.HandleShadowColor = System.Drawing.Color.Silver
        Me.pnlOptions.HandleShadowWidth = 3
        Me.pnlOptions.HandleWidth = 8
        Me.pnlOptions.Location = New System.Drawing.Point(100, 100)
        Me.pnlOptions.Name = "pnlOptions"
        Me.pnlOptions.Size = New System.Drawing.Size(362, 395)
        Me.pnlOptions.Style = DalbeRex.Globals.eStyleType.Style08
        Me.pnlOptions.TabIndex = 8
        '
        'pnlOptionsHeader
        '
        Me.pnlOptionsHeader.AutoCollapse = True
        Me.pnlOptionsHeader.BackColor = System.Drawing.Color.White
        Me.pnlOptionsHeader.BorderColor = System.Drawing.Color.Red
        Me.pnlOptionsHeader.BorderColorFocused = System.Drawing.Color.White
        Me.pnlOptionsHeader.BorderWidth = 0
        Me.pnlOptionsHeader.Controls.Add(Me.chkForceConfirmationTick)
        Me.pnlOptionsHeader.Controls.Add(Me.Label2)
        Me.pnlOptionsHeader.Controls.Add(Me.Label1)
        Me.pnlOptionsHeader.Controls.Add(Me.chkAddressDrawingRedirect)
        Me.pnlOptionsHeader.Controls.Add(Me.Label6)
        Me.pnlOptionsHeader.Controls.Add(Me.lblAutoCloseNofiticationsDelay)
        Me.pnlOptionsHeader.Controls.Add(Me.Label7)
        Me.pnlOptionsHeader.Controls.Add(Me.SimpleLine3)
        Me.pnlOptionsHeader.Controls.Add(Me.btnCloseOptions)
        Me.pnlOptionsHeader.Controls.Add(Me.Label9)
        Me.pnlOptionsHeader.Controls.Add(Me.btnChangeCredentials)
        Me.pnlOptionsHeader.Controls.Add(Me.chkEnableMergeMode)
        Me.pnlOptionsHeader.Controls.Add(Me.chkAutoCloseNotifications)
        Me.pnlOptionsHeader.Controls.Add(Me.pnlProfile)
        Me.pnlOptionsHeader.Controls.Add(Me.txtAutoCloseNotificationsDelayTime)
        Me.pnlOptionsHeader.Controls.Add(Me.MergeSeparatorLine)
        Me.pnlOptionsHeader.Controls.Add(Me.btnAdvancedOptions)
        Me.pnlOptionsHeader.Controls.Add(Me.chkMergeFileDoNotPrintOnBackOfPreviousDocument)
        Me.pnlOptionsHeader.Controls.Add(Me.lblDefaultPOReference)
        Me.pnlOptionsHeader.Controls.Add(Me.txtRecordsToShow)
        Me.pnlOptionsHeader.Controls.Add(Me.SimpleLine2)
        Me.pnlOptionsHeader.Controls.Add(Me.chkDisplayTooltip)
        Me.pnlOptionsHeader.Controls.Add(Me.pnlOptionsAdvancedOptionsPanel)
        Me.pnlOptionsHeader.Controls.Add(Me.lblUsername)
        Me.pnlOptionsHeader.Controls.Add(Me.SimpleLine1)
        Me.pnlOptionsHeader.Controls.Add(Me.txtDefaultPOReference)
        Me.pnlOptionsHeader.Controls.Add(Me.Label8)
        Me.pnlOptionsHeader.DisplayBorder = True
        Me.pnlOptionsHeader.DisplayExtraText = False
        Me.pnlOptionsHeader.DisplayHeaderImage = False
        Me.pnlOptionsHeader.EnableCollapse = True
        Me.pnlOptionsHeader.ExtraText = ""
        Me.pnlOptionsHeader.ExtraTextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlOptionsHeader.ExtraTextPadding = 10
        Me.pnlOptionsHeader.FilterComboOffset = 50
        Me.pnlOptionsHeader.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlOptionsHeader.ForeColor = System.Drawing.Color.White
        Me.pnlOptionsHeader.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.pnlOptionsHeader.HeaderColorDisabled = System.Drawing.Color.Gray
        Me.pnlOptionsHeader.HeaderHeight = 28
        Me.pnlOptionsHeader.HeaderImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.pnlOptionsHeader.HeaderImagePadding = 5
        Me.pnlOptionsHeader.IsCollapsed = False
        Me.pnlOptionsHeader.Location = New System.Drawing.Point(9, 0)
        Me.pnlOptionsHeader.MaxPanelHeight = 100
        Me.pnlOptionsHeader.Name = "pnlOptionsHeader"
        Me.pnlOptionsHeader.Size = New System.Drawing.Size(331, 640)
        Me.pnlOptionsHeader.Style = DalbeRex.Globals.eStyleType.Style08
        Me.pnlOptionsHeader.TabIndex = 9
        Me.pnlOptionsHeader.Text = "Options"
        Me.pnlOptionsHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlOptionsHeader.TextPadding = 10
        '
        'pnlProfile
        '
        Me.pnlProfile.Controls.Add(Me.cmbProfiles)
        Me.pnlProfile.Controls.Add(Me.cmbProfileMode)
        Me.pnlProfile.Controls.Add(Me.btnDeleteProfile)
        Me.pnlProfile.Controls.Add(Me.lblProfile)
        Me.pnlProfile.Controls.Add(Me.lblProfileMode)
        Me.pnlProfile.Location = New System.Drawing.Point(3, 292)
        Me.pnlProfile.Name = "pnlProfile"
        Me.pnlProfile.Size = New System.Drawing.Size(315, 84)
        Me.pnlProfile.TabIndex = 19
        '
        'cmbProfiles
        '
        Me.cmbProfiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbProfiles.BorderColor = System.Drawing.Color.Black
        Me.cmbProfiles.BorderColor_Disabled = System.Drawing.Color.Gainsboro
        Me.cmbProfiles.BorderColor_Focused = System.Drawing.Color.Gray
        Me.cmbProfiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmbProfiles.BorderWidth = 1
        Me.cmbProfiles.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbProfiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProfiles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbProfiles.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProfiles.FormattingEnabled = True
        Me.cmbProfiles.HelpText = ""
        Me.cmbProfiles.HighlightColor = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.cmbProfiles.HighlightFontColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbProfiles.Location = New System.Drawing.Point(103, 2)
        Me.cmbProfiles.Name = "cmbProfiles"
        Me.cmbProfiles.Size = New System.Drawing.Size(212, 22)
        Me.cmbProfiles.SlidePanel = Nothing
        Me.cmbProfiles.Style = DalbeRex.Globals.eStyleType.Style12
        Me.cmbProfiles.TabIndex = 20
        '
        'cmbProfileMode
        '
        Me.cmbProfileMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbProfileMode.BorderColor = System.Drawing.Color.Black
        Me.cmbProfileMode.BorderColor_Disabled = System.Drawing.Color.Gainsboro
        Me.cmbProfileMode.BorderColor_Focused = System.Drawing.Color.Gray
        Me.cmbProfileMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmbProfileMode.BorderWidth = 1
        Me.cmbProfileMode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbProfileMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProfileMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbProfileMode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProfileMode.FormattingEnabled = True
        Me.cmbProfileMode.HelpText = ""
        Me.cmbProfileMode.HighlightColor = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.cmbProfileMode.HighlightFontColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbProfileMode.Location = New System.Drawing.Point(102, 57)
        Me.cmbProfileMode.Name = "cmbProfileMode"
        Me.cmbProfileMode.Size = New System.Drawing.Size(213, 22)
        Me.cmbProfileMode.SlidePanel = Nothing
        Me.cmbProfileMode.Style = DalbeRex.Globals.eStyleType.Style12
        Me.cmbProfileMode.TabIndex = 22
        '
        'btnDeleteProfile
        '
        Me.btnDeleteProfile.AlwaysSelected = False
        Me.btnDeleteProfile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteProfile.BackColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.btnDeleteProfile.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnDeleteProfile.BorderColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.btnDeleteProfile.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnDeleteProfile.BorderWidth = 2
        Me.btnDeleteProfile.DisplayBorder = True
        Me.btnDeleteProfile.ForeColor = System.Drawing.Color.White
        Me.btnDeleteProfile.HelpText = ""
        Me.btnDeleteProfile.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnDeleteProfile.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnDeleteProfile.HighlightForeColor = System.Drawing.Color.White
        Me.btnDeleteProfile.Location = New System.Drawing.Point(207, 29)
        Me.btnDeleteProfile.Name = "btnDeleteProfile"
        Me.btnDeleteProfile.Size = New System.Drawing.Size(108, 23)
        Me.btnDeleteProfile.SlidePanel = Nothing
        Me.btnDeleteProfile.Style = DalbeRex.Globals.eStyleType.Style08
        Me.btnDeleteProfile.TabIndex = 21
        Me.btnDeleteProfile.Text = "Delete"
        Me.btnDeleteProfile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDeleteProfile.UnderLineWhenFocused = False
        '
        'lblProfile
        '
        Me.lblProfile.AutoSize = True
        Me.lblProfile.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfile.ForeColor = System.Drawing.Color.Black
        Me.lblProfile.Location = New System.Drawing.Point(6, 5)
        Me.lblProfile.Name = "lblProfile"
        Me.lblProfile.Size = New System.Drawing.Size(43, 13)
        Me.lblProfile.TabIndex = 3
        Me.lblProfile.Text = "Profile"
        '
        'lblProfileMode
        '
        Me.lblProfileMode.AutoSize = True
        Me.lblProfileMode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileMode.ForeColor = System.Drawing.Color.Black
        Me.lblProfileMode.Location = New System.Drawing.Point(6, 60)
        Me.lblProfileMode.Name = "lblProfileMode"
        Me.lblProfileMode.Size = New System.Drawing.Size(42, 13)
        Me.lblProfileMode.TabIndex = 2
        Me.lblProfileMode.Text = "Mode:"
        '
        'chkForceConfirmationTick
        '
        Me.chkForceConfirmationTick.AutoSize = True
        Me.chkForceConfirmationTick.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkForceConfirmationTick.ForeColor = System.Drawing.Color.Black
        Me.chkForceConfirmationTick.Location = New System.Drawing.Point(12, 92)
        Me.chkForceConfirmationTick.Name = "chkForceConfirmationTick"
        Me.chkForceConfirmationTick.Size = New System.Drawing.Size(231, 17)
        Me.chkForceConfirmationTick.TabIndex = 12
        Me.chkForceConfirmationTick.Text = "Enable proof confirmation checkbox"
        Me.chkForceConfirmationTick.UseVisualStyleBackColor = True
        '
        'SimpleLine2
        '
        Me.SimpleLine2.BackColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.SimpleLine2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.SimpleLine2.Location = New System.Drawing.Point(12, 269)
        Me.SimpleLine2.Name = "SimpleLine2"
        Me.SimpleLine2.Size = New System.Drawing.Size(305, 1)
        Me.SimpleLine2.Style = DalbeRex.Globals.eStyleType.Style08
        Me.SimpleLine2.TabIndex = 29
        Me.SimpleLine2.TabStop = False
        Me.SimpleLine2.Text = "SimpleLine2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(10, 384)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 14)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Merge Mode"
        '
        'txtAutoCloseNotificationsDelayTime
        '
        Me.txtAutoCloseNotificationsDelayTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAutoCloseNotificationsDelayTime.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAutoCloseNotificationsDelayTime.Location = New System.Drawing.Point(286, 108)
        Me.txtAutoCloseNotificationsDelayTime.MaxLength = 2
        Me.txtAutoCloseNotificationsDelayTime.Name = "txtAutoCloseNotificationsDelayTime"
        Me.txtAutoCloseNotificationsDelayTime.Size = New System.Drawing.Size(31, 21)
        Me.txtAutoCloseNotificationsDelayTime.TabIndex = 15
        Me.txtAutoCloseNotificationsDelayTime.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 209)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Name of user:"
        '
        'txtDefaultPOReference
        '
        Me.txtDefaultPOReference.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefaultPOReference.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefaultPOReference.HelpText = ""
        Me.txtDefaultPOReference.Location = New System.Drawing.Point(142, 157)
        Me.txtDefaultPOReference.MaxLength = 25
        Me.txtDefaultPOReference.Name = "txtDefaultPOReference"
        Me.txtDefaultPOReference.Size = New System.Drawing.Size(175, 21)
        Me.txtDefaultPOReference.SlidePanel = Nothing
        Me.txtDefaultPOReference.TabIndex = 17
        '
        'chkAddressDrawingRedirect
        '
        Me.chkAddressDrawingRedirect.AutoSize = True
        Me.chkAddressDrawingRedirect.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAddressDrawingRedirect.ForeColor = System.Drawing.Color.Black
        Me.chkAddressDrawingRedirect.Location = New System.Drawing.Point(12, 74)
        Me.chkAddressDrawingRedirect.Name = "chkAddressDrawingRedirect"
        Me.chkAddressDrawingRedirect.Size = New System.Drawing.Size(215, 17)
        Me.chkAddressDrawingRedirect.TabIndex = 11
        Me.chkAddressDrawingRedirect.Text = "Enable address selection redirect"
        Me.chkAddressDrawingRedirect.UseVisualStyleBackColor = True
        '
        'MergeSeparatorLine
        '
        Me.MergeSeparatorLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.MergeSeparatorLine.ForeColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.MergeSeparatorLine.Location = New System.Drawing.Point(13, 444)
        Me.MergeSeparatorLine.Name = "MergeSeparatorLine"
        Me.MergeSeparatorLine.Size = New System.Drawing.Size(305, 1)
        Me.MergeSeparatorLine.Style = DalbeRex.Globals.eStyleType.Style08
        Me.MergeSeparatorLine.TabIndex = 40
        Me.MergeSeparatorLine.TabStop = False
        Me.MergeSeparatorLine.Text = "SimpleLine3"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(9, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(177, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Number of mailings to display"
        '
        'chkDisplayTooltip
        '
        Me.chkDisplayTooltip.AutoSize = True
        Me.chkDisplayTooltip.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisplayTooltip.ForeColor = System.Drawing.Color.Black
        Me.chkDisplayTooltip.Location = New System.Drawing.Point(12, 56)
        Me.chkDisplayTooltip.Name = "chkDisplayTooltip"
        Me.chkDisplayTooltip.Size = New System.Drawing.Size(192, 17)
        Me.chkDisplayTooltip.TabIndex = 10
        Me.chkDisplayTooltip.Text = "Enable proof preview tooltips"
        Me.chkDisplayTooltip.UseVisualStyleBackColor = True
        '
        'lblAutoCloseNofiticationsDelay
        '
        Me.lblAutoCloseNofiticationsDelay.AutoSize = True
        Me.lblAutoCloseNofiticationsDelay.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoCloseNofiticationsDelay.ForeColor = System.Drawing.Color.Black
        Me.lblAutoCloseNofiticationsDelay.Location = New System.Drawing.Point(215, 111)
        Me.lblAutoCloseNofiticationsDelay.Name = "lblAutoCloseNofiticationsDelay"
        Me.lblAutoCloseNofiticationsDelay.Size = New System.Drawing.Size(65, 13)
        Me.lblAutoCloseNofiticationsDelay.TabIndex = 17
        Me.lblAutoCloseNofiticationsDelay.Text = "Delay (s):"
        Me.lblAutoCloseNofiticationsDelay.Visible = False
        '
        'btnAdvancedOptions
        '
        Me.btnAdvancedOptions.AlwaysSelected = False
        Me.btnAdvancedOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.btnAdvancedOptions.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnAdvancedOptions.BorderColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.btnAdvancedOptions.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnAdvancedOptions.BorderWidth = 2
        Me.btnAdvancedOptions.DisplayBorder = True
        Me.btnAdvancedOptions.ForeColor = System.Drawing.Color.White
        Me.btnAdvancedOptions.HelpText = ""
        Me.btnAdvancedOptions.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnAdvancedOptions.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnAdvancedOptions.HighlightForeColor = System.Drawing.Color.White
        Me.btnAdvancedOptions.Location = New System.Drawing.Point(12, 446)
        Me.btnAdvancedOptions.Name = "btnAdvancedOptions"
        Me.btnAdvancedOptions.Size = New System.Drawing.Size(140, 23)
        Me.btnAdvancedOptions.SlidePanel = Nothing
        Me.btnAdvancedOptions.Style = DalbeRex.Globals.eStyleType.Style08
        Me.btnAdvancedOptions.TabIndex = 24
        Me.btnAdvancedOptions.Text = "Advanced Options"
        Me.btnAdvancedOptions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnAdvancedOptions.UnderLineWhenFocused = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(9, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 14)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Display"
        '
        'SimpleLine1
        '
        Me.SimpleLine1.BackColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.SimpleLine1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.SimpleLine1.Location = New System.Drawing.Point(13, 378)
        Me.SimpleLine1.Name = "SimpleLine1"
        Me.SimpleLine1.Size = New System.Drawing.Size(305, 1)
        Me.SimpleLine1.Style = DalbeRex.Globals.eStyleType.Style08
        Me.SimpleLine1.TabIndex = 38
        Me.SimpleLine1.TabStop = False
        Me.SimpleLine1.Text = "SimpleLine3"
        '
        'SimpleLine3
        '
        Me.SimpleLine3.BackColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.SimpleLine3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.SimpleLine3.Location = New System.Drawing.Point(13, 183)
        Me.SimpleLine3.Name = "SimpleLine3"
        Me.SimpleLine3.Size = New System.Drawing.Size(305, 1)
        Me.SimpleLine3.Style = DalbeRex.Globals.eStyleType.Style08
        Me.SimpleLine3.TabIndex = 34
        Me.SimpleLine3.TabStop = False
        Me.SimpleLine3.Text = "SimpleLine3"
        '
        'chkMergeFileDoNotPrintOnBackOfPreviousDocument
        '
        Me.chkMergeFileDoNotPrintOnBackOfPreviousDocument.AutoCheck = False
        Me.chkMergeFileDoNotPrintOnBackOfPreviousDocument.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkMergeFileDoNotPrintOnBackOfPreviousDocument.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMergeFileDoNotPrintOnBackOfPreviousDocument.ForeColor = System.Drawing.Color.Black
        Me.chkMergeFileDoNotPrintOnBackOfPreviousDocument.Location = New System.Drawing.Point(159, 405)
        Me.chkMergeFileDoNotPrintOnBackOfPreviousDocument.Name = "chkMergeFileDoNotPrintOnBackOfPreviousDocument"
        Me.chkMergeFileDoNotPrintOnBackOfPreviousDocument.Size = New System.Drawing.Size(157, 33)
        Me.chkMergeFileDoNotPrintOnBackOfPreviousDocument.TabIndex = 41
        Me.chkMergeFileDoNotPrintOnBackOfPreviousDocument.Text = "Do not print on back of previous document"
        Me.chkMergeFileDoNotPrintOnBackOfPreviousDocument.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkMergeFileDoNotPrintOnBackOfPreviousDocument.UseVisualStyleBackColor = True
        '
        'btnCloseOptions
        '
        Me.btnCloseOptions.AlwaysSelected = False
        Me.btnCloseOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.btnCloseOptions.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnCloseOptions.BorderColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.btnCloseOptions.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnCloseOptions.BorderWidth = 2
        Me.btnCloseOptions.DisplayBorder = True
        Me.btnCloseOptions.ForeColor = System.Drawing.Color.White
        Me.btnCloseOptions.HelpText = ""
        Me.btnCloseOptions.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnCloseOptions.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnCloseOptions.HighlightForeColor = System.Drawing.Color.White
        Me.btnCloseOptions.Location = New System.Drawing.Point(210, 608)
        Me.btnCloseOptions.Name = "btnCloseOptions"
        Me.btnCloseOptions.Size = New System.Drawing.Size(106, 23)
        Me.btnCloseOptions.SlidePanel = Nothing
        Me.btnCloseOptions.Style = DalbeRex.Globals.eStyleType.Style08
        Me.btnCloseOptions.TabIndex = 32
        Me.btnCloseOptions.Text = "Close"
        Me.btnCloseOptions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCloseOptions.UnderLineWhenFocused = False
        '
        'pnlOptionsAdvancedOptionsPanel
        '
        Me.pnlOptionsAdvancedOptionsPanel.BackColor = System.Drawing.Color.White
        Me.pnlOptionsAdvancedOptionsPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.pnlOptionsAdvancedOptionsPanel.BorderWidth = 1
        Me.pnlOptionsAdvancedOptionsPanel.BoxAlignment = DalbeRex.AdvancedOptionsPanel.eBoxAlignment.Center
        Me.pnlOptionsAdvancedOptionsPanel.BoxColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.pnlOptionsAdvancedOptionsPanel.BoxFocusColor = System.Drawing.Color.Black
        Me.pnlOptionsAdvancedOptionsPanel.BoxHeight = 22
        Me.pnlOptionsAdvancedOptionsPanel.BoxHighlightColor = System.Drawing.Color.Black
        Me.pnlOptionsAdvancedOptionsPanel.BoxImage = My.Resources.Resources.UpArrow
        Me.pnlOptionsAdvancedOptionsPanel.BoxWidth = 40
        Me.pnlOptionsAdvancedOptionsPanel.Controls.Add(Me.lblTempFolder)
        Me.pnlOptionsAdvancedOptionsPanel.Controls.Add(Me.txtActmaskTempFolder)
        Me.pnlOptionsAdvancedOptionsPanel.Controls.Add(Me.btnChangeTempFolder)
        Me.pnlOptionsAdvancedOptionsPanel.Controls.Add(Me.chkEnableOCR)
        Me.pnlOptionsAdvancedOptionsPanel.Controls.Add(Me.chkRequiresAllProofsToBeViewed)
        Me.pnlOptionsAdvancedOptionsPanel.Controls.Add(Me.chkAutoSubmitMailings)
        Me.pnlOptionsAdvancedOptionsPanel.Controls.Add(Me.chkUseInternalViewer)
        Me.pnlOptionsAdvancedOptionsPanel.Controls.Add(Me.lblApplicationHeader)
        Me.pnlOptionsAdvancedOptionsPanel.DisplayBottomBorder = True
        Me.pnlOptionsAdvancedOptionsPanel.ForeColor = System.Drawing.Color.White
        Me.pnlOptionsAdvancedOptionsPanel.HelpText = ""
        Me.pnlOptionsAdvancedOptionsPanel.Location = New System.Drawing.Point(12, 445)
        Me.pnlOptionsAdvancedOptionsPanel.Name = "pnlOptionsAdvancedOptionsPanel"
        Me.pnlOptionsAdvancedOptionsPanel.Size = New System.Drawing.Size(306, 154)
        Me.pnlOptionsAdvancedOptionsPanel.SlidePanel = Nothing
        Me.pnlOptionsAdvancedOptionsPanel.Style = DalbeRex.Globals.eStyleType.Style08
        Me.pnlOptionsAdvancedOptionsPanel.TabIndex = 25
        Me.pnlOptionsAdvancedOptionsPanel.Text = "▲"
        Me.pnlOptionsAdvancedOptionsPanel.Tooltip = "Close advanced options panel"
        '
        'lblTempFolder
        '
        Me.lblTempFolder.AutoSize = True
        Me.lblTempFolder.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempFolder.ForeColor = System.Drawing.Color.Black
        Me.lblTempFolder.Location = New System.Drawing.Point(-2, 34)
        Me.lblTempFolder.Name = "lblTempFolder"
        Me.lblTempFolder.Size = New System.Drawing.Size(75, 13)
        Me.lblTempFolder.TabIndex = 32
        Me.lblTempFolder.Text = "Temp folder"
        '
        'txtActmaskTempFolder
        '
        Me.txtActmaskTempFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActmaskTempFolder.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActmaskTempFolder.HelpText = ""
        Me.txtActmaskTempFolder.Location = New System.Drawing.Point(79, 32)
        Me.txtActmaskTempFolder.MaxLength = 25
        Me.txtActmaskTempFolder.Name = "txtActmaskTempFolder"
        Me.txtActmaskTempFolder.ReadOnly = True
        Me.txtActmaskTempFolder.Size = New System.Drawing.Size(226, 21)
        Me.txtActmaskTempFolder.SlidePanel = Nothing
        Me.txtActmaskTempFolder.TabIndex = 26
        Me.txtActmaskTempFolder.TabStop = False
        '
        'btnChangeTempFolder
        '
        Me.btnChangeTempFolder.AlwaysSelected = False
        Me.btnChangeTempFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChangeTempFolder.BackColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.btnChangeTempFolder.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnChangeTempFolder.BorderColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.btnChangeTempFolder.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnChangeTempFolder.BorderWidth = 2
        Me.btnChangeTempFolder.DisplayBorder = True
        Me.btnChangeTempFolder.ForeColor = System.Drawing.Color.White
        Me.btnChangeTempFolder.HelpText = ""
        Me.btnChangeTempFolder.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnChangeTempFolder.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnChangeTempFolder.HighlightForeColor = System.Drawing.Color.White
        Me.btnChangeTempFolder.Location = New System.Drawing.Point(199, 58)
        Me.btnChangeTempFolder.Name = "btnChangeTempFolder"
        Me.btnChangeTempFolder.Size = New System.Drawing.Size(107, 23)
        Me.btnChangeTempFolder.SlidePanel = Nothing
        Me.btnChangeTempFolder.Style = DalbeRex.Globals.eStyleType.Style08
        Me.btnChangeTempFolder.TabIndex = 27
        Me.btnChangeTempFolder.Text = "Change"
        Me.btnChangeTempFolder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnChangeTempFolder.UnderLineWhenFocused = False
        '
        'chkEnableOCR
        '
        Me.chkEnableOCR.AutoCheck = False
        Me.chkEnableOCR.AutoSize = True
        Me.chkEnableOCR.CausesValidation = False
        Me.chkEnableOCR.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnableOCR.ForeColor = System.Drawing.Color.Black
        Me.chkEnableOCR.Location = New System.Drawing.Point(0, 78)
        Me.chkEnableOCR.Name = "chkEnableOCR"
        Me.chkEnableOCR.Size = New System.Drawing.Size(94, 17)
        Me.chkEnableOCR.TabIndex = 28
        Me.chkEnableOCR.Text = "Enable OCR"
        Me.chkEnableOCR.UseVisualStyleBackColor = True
        Me.chkEnableOCR.Visible = False
        '
        'chkRequiresAllProofsToBeViewed
        '
        Me.chkRequiresAllProofsToBeViewed.AutoCheck = False
        Me.chkRequiresAllProofsToBeViewed.AutoSize = True
        Me.chkRequiresAllProofsToBeViewed.CausesValidation = False
        Me.chkRequiresAllProofsToBeViewed.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRequiresAllProofsToBeViewed.ForeColor = System.Drawing.Color.Black
        Me.chkRequiresAllProofsToBeViewed.Location = New System.Drawing.Point(0, 112)
        Me.chkRequiresAllProofsToBeViewed.Name = "chkRequiresAllProofsToBeViewed"
        Me.chkRequiresAllProofsToBeViewed.Size = New System.Drawing.Size(179, 17)
        Me.chkRequiresAllProofsToBeViewed.TabIndex = 30
        Me.chkRequiresAllProofsToBeViewed.Text = "Required to view all proofs"
        Me.chkRequiresAllProofsToBeViewed.UseVisualStyleBackColor = True
        '
        'chkAutoSubmitMailings
        '
        Me.chkAutoSubmitMailings.AutoCheck = False
        Me.chkAutoSubmitMailings.AutoSize = True
        Me.chkAutoSubmitMailings.CausesValidation = False
        Me.chkAutoSubmitMailings.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoSubmitMailings.ForeColor = System.Drawing.Color.Black
        Me.chkAutoSubmitMailings.Location = New System.Drawing.Point(0, 95)
        Me.chkAutoSubmitMailings.Name = "chkAutoSubmitMailings"
        Me.chkAutoSubmitMailings.Size = New System.Drawing.Size(221, 17)
        Me.chkAutoSubmitMailings.TabIndex = 29
        Me.chkAutoSubmitMailings.Text = "Auto approve and submit mailings"
        Me.chkAutoSubmitMailings.UseVisualStyleBackColor = True
        '
        'chkUseInternalViewer
        '
        Me.chkUseInternalViewer.AutoCheck = False
        Me.chkUseInternalViewer.AutoSize = True
        Me.chkUseInternalViewer.CausesValidation = False
        Me.chkUseInternalViewer.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseInternalViewer.ForeColor = System.Drawing.Color.Black
        Me.chkUseInternalViewer.Location = New System.Drawing.Point(0, 129)
        Me.chkUseInternalViewer.Name = "chkUseInternalViewer"
        Me.chkUseInternalViewer.Size = New System.Drawing.Size(162, 17)
        Me.chkUseInternalViewer.TabIndex = 31
        Me.chkUseInternalViewer.Text = "Use internal PDF viewer"
        Me.chkUseInternalViewer.UseVisualStyleBackColor = True
        Me.chkUseInternalViewer.Visible = False
        '
        'lblApplicationHeader
        '
        Me.lblApplicationHeader.AutoSize = True
        Me.lblApplicationHeader.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicationHeader.ForeColor = System.Drawing.Color.Black
        Me.lblApplicationHeader.Location = New System.Drawing.Point(-3, 9)
        Me.lblApplicationHeader.Name = "lblApplicationHeader"
        Me.lblApplicationHeader.Size = New System.Drawing.Size(131, 14)
        Me.lblApplicationHeader.TabIndex = 24
        Me.lblApplicationHeader.Text = "Processing options"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(9, 275)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 14)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Default Profile"
        '
        'lblDefaultPOReference
        '
        Me.lblDefaultPOReference.AutoSize = True
        Me.lblDefaultPOReference.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefaultPOReference.ForeColor = System.Drawing.Color.Black
        Me.lblDefaultPOReference.Location = New System.Drawing.Point(9, 159)
        Me.lblDefaultPOReference.Name = "lblDefaultPOReference"
        Me.lblDefaultPOReference.Size = New System.Drawing.Size(127, 13)
        Me.lblDefaultPOReference.TabIndex = 26
        Me.lblDefaultPOReference.Text = "Default PO reference"
        '
        'btnChangeCredentials
        '
        Me.btnChangeCredentials.AlwaysSelected = False
        Me.btnChangeCredentials.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChangeCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.btnChangeCredentials.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnChangeCredentials.BorderColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.btnChangeCredentials.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnChangeCredentials.BorderWidth = 2
        Me.btnChangeCredentials.DisplayBorder = True
        Me.btnChangeCredentials.ForeColor = System.Drawing.Color.White
        Me.btnChangeCredentials.HelpText = ""
        Me.btnChangeCredentials.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnChangeCredentials.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnChangeCredentials.HighlightForeColor = System.Drawing.Color.White
        Me.btnChangeCredentials.Location = New System.Drawing.Point(210, 242)
        Me.btnChangeCredentials.Name = "btnChangeCredentials"
        Me.btnChangeCredentials.Size = New System.Drawing.Size(108, 23)
        Me.btnChangeCredentials.SlidePanel = Nothing
        Me.btnChangeCredentials.Style = DalbeRex.Globals.eStyleType.Style08
        Me.btnChangeCredentials.TabIndex = 18
        Me.btnChangeCredentials.Text = "Change"
        Me.btnChangeCredentials.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnChangeCredentials.UnderLineWhenFocused = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(9, 189)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(122, 14)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Login Credentials"
        '
        'chkEnableMergeMode
        '
        Me.chkEnableMergeMode.AutoCheck = False
        Me.chkEnableMergeMode.AutoSize = True
        Me.chkEnableMergeMode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnableMergeMode.ForeColor = System.Drawing.Color.Black
        Me.chkEnableMergeMode.Location = New System.Drawing.Point(12, 405)
        Me.chkEnableMergeMode.Name = "chkEnableMergeMode"
        Me.chkEnableMergeMode.Size = New System.Drawing.Size(141, 17)
        Me.chkEnableMergeMode.TabIndex = 23
        Me.chkEnableMergeMode.Text = "Enable merge mode"
        Me.chkEnableMergeMode.UseVisualStyleBackColor = True
        '
        'txtRecordsToShow
        '
        Me.txtRecordsToShow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRecordsToShow.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecordsToShow.Location = New System.Drawing.Point(286, 133)
        Me.txtRecordsToShow.MaxLength = 2
        Me.txtRecordsToShow.Name = "txtRecordsToShow"
        Me.txtRecordsToShow.Size = New System.Drawing.Size(31, 21)
        Me.txtRecordsToShow.TabIndex = 16
        '
        'chkAutoCloseNotifications
        '
        Me.chkAutoCloseNotifications.AutoSize = True
        Me.chkAutoCloseNotifications.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoCloseNotifications.ForeColor = System.Drawing.Color.Black
        Me.chkAutoCloseNotifications.Location = New System.Drawing.Point(12, 110)
        Me.chkAutoCloseNotifications.Name = "chkAutoCloseNotifications"
        Me.chkAutoCloseNotifications.Size = New System.Drawing.Size(157, 17)
        Me.chkAutoCloseNotifications.TabIndex = 14
        Me.chkAutoCloseNotifications.Text = "Auto close notifications"
        Me.chkAutoCloseNotifications.UseVisualStyleBackColor = True
        '
        'lblUsername
        '
        Me.lblUsername.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsername.ForeColor = System.Drawing.Color.Black
        Me.lblUsername.Location = New System.Drawing.Point(97, 209)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(219, 29)
        Me.lblUsername.TabIndex = 37
        Me.lblUsername.Text = "Name of user:"
        '
        'FrmMain
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.pnlNotifications)
        Me.Controls.Add(Me.pnlViewMailing)
        Me.Controls.Add(Me.pnlMainHeader)
        Me.Controls.Add(Me.pnlMailings)
        Me.Controls.Add(Me.pnlOptions)
        Me.MinimumSize = New System.Drawing.Size(512, 380)
        Me.Name = "FrmMain"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Print Driver - Main"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.pnlViewMailing.ResumeLayout(False)
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlMainHeader.ResumeLayout(False)
        Me.pnlSSOTokenExpiry.ResumeLayout(False)
        CType(Me.pbCredentialsWarningLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNotifications.ResumeLayout(False)
        Me.pnlNotifications.PerformLayout()
        Me.pnlMailingDetails.ResumeLayout(False)
        Me.pnlMailingDetails.PerformLayout()
        Me.pnlMailingDetailsDiscountApplied.ResumeLayout(False)
        Me.pnlMailingDetailsDiscountApplied.PerformLayout()
        Me.pnlMailingDetailsPOReference.ResumeLayout(False)
        Me.pnlMailingDetailsPOReference.PerformLayout()
        CType(Me.pbMailingDetailsStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMailingDetailsCost.ResumeLayout(False)
        Me.pnlMailingDetailsCost.PerformLayout()
        Me.pnlMailingProofs.ResumeLayout(False)
        Me.pnlMailingProofs.PerformLayout()
        Me.pnlPrintedProofs.ResumeLayout(False)
        Me.pnlPrintedProofs.PerformLayout()
        Me.pnlSyratoProofs.ResumeLayout(False)
        Me.pnlSyratoProofs.PerformLayout()
        Me.pnlNoProofs.ResumeLayout(False)
        CType(Me.pbErrorLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMailings.ResumeLayout(False)
        Me.pnlMailings.PerformLayout()
        Me.pnlOptions.ResumeLayout(False)
        Me.pnlOptionsHeader.ResumeLayout(False)
        Me.pnlOptionsHeader.PerformLayout()
        Me.pnlProfile.ResumeLayout(False)
        Me.pnlProfile.PerformLayout()
        Me.pnlOptionsAdvancedOptionsPanel.ResumeLayout(False)
        Me.pnlOptionsAdvancedOptionsPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
