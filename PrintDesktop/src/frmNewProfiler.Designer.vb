Partial Class frmNewProfiler
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewProfiler))
        Me.pnlMailingBar = New System.Windows.Forms.Panel()
        Me.pnlOpacity = New System.Windows.Forms.Panel()
        Me.pnlOverlayStatus = New DalbeRex.RoundedPanel()
        Me.MainStatus = New System.Windows.Forms.ProgressBar()
        Me.lblOverlayPleaseWait = New System.Windows.Forms.Label()
        Me.btnMenuBar_PrintAndPostSub = New DalbeRex.HoverButton()
        Me.spHelpPanel = New DalbeRex.SlidePanel()
        Me.btnMenuBar_PrintAndPostMain = New DalbeRex.ImageButtonWithStatus()
        Me.btnMenuBar_AddressesSub = New DalbeRex.HoverButton()
        Me.btnMenuBar_AddressesMain = New DalbeRex.ImageButtonWithStatus()
        Me.btnMenuBar_DocumentsSub = New DalbeRex.HoverButton()
        Me.btnMenuBar_DocumentsMain = New DalbeRex.ImageButtonWithStatus()
        Me.btnMenuBar_MailingOptionsSub = New DalbeRex.HoverButton()
        Me.btnMenuBar_MailingOptionsMain = New DalbeRex.ImageButtonWithStatus()
        Me.pbMainLogo = New System.Windows.Forms.PictureBox()
        Me.pnlOptions = New System.Windows.Forms.Panel()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.pnlOptionsMain = New System.Windows.Forms.Panel()
        Me.spErrorPanel = New DalbeRex.SlidePanel()
        Me.pnlStatus = New DalbeRex.BorderPanel()
        Me.pbErrorNotification = New System.Windows.Forms.PictureBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.pnlPreviewMain = New DalbeRex.BorderPanel()
        Me.pnlPreview = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbScale = New DalbeRex.HPTrackBar()
        Me.btnPreviewLast = New DalbeRex.HoverButton()
        Me.btnPreviewNext = New DalbeRex.HoverButton()
        Me.txtCurrentPage = New DalbeRex.TextBox()
        Me.btnPreviewPrevious = New DalbeRex.HoverButton()
        Me.btnPreviewFirst = New DalbeRex.HoverButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pnlPageIDPopup = New System.Windows.Forms.Panel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.btnPageIDPopupDoNotShowAgain = New System.Windows.Forms.Button()
        Me.btnPageIDPopupClose = New System.Windows.Forms.Button()
        Me.pnlAddressPopup = New System.Windows.Forms.Panel()
        Me.txtPopupText4 = New System.Windows.Forms.TextBox()
        Me.txtPopupText3 = New System.Windows.Forms.TextBox()
        Me.txtPopupText2 = New System.Windows.Forms.TextBox()
        Me.txtPopupText1 = New System.Windows.Forms.TextBox()
        Me.btnPopupDoNotShowAgain = New System.Windows.Forms.Button()
        Me.btnPopupClose = New System.Windows.Forms.Button()
        Me.imageBox = New System.Windows.Forms.PictureBox()
        Me.btnClearError = New DalbeRex.HoverButton()
        Me.pnlMailingBar.SuspendLayout()
        Me.pnlOpacity.SuspendLayout()
        Me.pnlOverlayStatus.SuspendLayout()
        CType(Me.pbMainLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.pnlOptionsMain.SuspendLayout()
        Me.pnlStatus.SuspendLayout()
        CType(Me.pbErrorNotification, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPreviewMain.SuspendLayout()
        Me.pnlPreview.SuspendLayout()
        CType(Me.tbScale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.pnlPageIDPopup.SuspendLayout()
        Me.pnlAddressPopup.SuspendLayout()
        CType(Me.imageBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMailingBar
        '
        Me.pnlMailingBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMailingBar.Controls.Add(Me.pnlOpacity)
        Me.pnlMailingBar.Controls.Add(Me.btnMenuBar_PrintAndPostSub)
        Me.pnlMailingBar.Controls.Add(Me.btnMenuBar_PrintAndPostMain)
        Me.pnlMailingBar.Controls.Add(Me.btnMenuBar_AddressesSub)
        Me.pnlMailingBar.Controls.Add(Me.btnMenuBar_AddressesMain)
        Me.pnlMailingBar.Controls.Add(Me.btnMenuBar_DocumentsSub)
        Me.pnlMailingBar.Controls.Add(Me.btnMenuBar_DocumentsMain)
        Me.pnlMailingBar.Controls.Add(Me.btnMenuBar_MailingOptionsSub)
        Me.pnlMailingBar.Controls.Add(Me.btnMenuBar_MailingOptionsMain)
        Me.pnlMailingBar.Controls.Add(Me.pbMainLogo)
        Me.pnlMailingBar.Location = New System.Drawing.Point(0, 0)
        Me.pnlMailingBar.Name = "pnlMailingBar"
        Me.pnlMailingBar.Size = New System.Drawing.Size(1008, 141)
        Me.pnlMailingBar.TabIndex = 0
        '
        'pnlOpacity
        '
        Me.pnlOpacity.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlOpacity.Controls.Add(Me.pnlOverlayStatus)
        Me.pnlOpacity.Location = New System.Drawing.Point(13, 7)
        Me.pnlOpacity.Name = "pnlOpacity"
        Me.pnlOpacity.Size = New System.Drawing.Size(34, 35)
        Me.pnlOpacity.TabIndex = 25
        '
        'pnlOverlayStatus
        '
        Me.pnlOverlayStatus.BorderColor = System.Drawing.Color.Gray
        Me.pnlOverlayStatus.BorderWidth = 1
        Me.pnlOverlayStatus.Controls.Add(Me.MainStatus)
        Me.pnlOverlayStatus.Controls.Add(Me.lblOverlayPleaseWait)
        Me.pnlOverlayStatus.GradientEndColor = System.Drawing.Color.LightGray
        Me.pnlOverlayStatus.GradientStartColor = System.Drawing.Color.White
        Me.pnlOverlayStatus.Image = Nothing
        Me.pnlOverlayStatus.ImageLocation = New System.Drawing.Point(4, 4)
        Me.pnlOverlayStatus.Location = New System.Drawing.Point(15, 15)
        Me.pnlOverlayStatus.Name = "pnlOverlayStatus"
        Me.pnlOverlayStatus.RoundedCornerRadius = 8
        Me.pnlOverlayStatus.ShadowOffset = 5
        Me.pnlOverlayStatus.Size = New System.Drawing.Size(500, 153)
        Me.pnlOverlayStatus.TabIndex = 25
        '
        'MainStatus
        '
        Me.MainStatus.Location = New System.Drawing.Point(17, 124)
        Me.MainStatus.Name = "MainStatus"
        Me.MainStatus.Size = New System.Drawing.Size(460, 17)
        Me.MainStatus.TabIndex = 4
        '
        'lblOverlayPleaseWait
        '
        Me.lblOverlayPleaseWait.BackColor = System.Drawing.Color.Transparent
        Me.lblOverlayPleaseWait.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOverlayPleaseWait.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblOverlayPleaseWait.Location = New System.Drawing.Point(15, 11)
        Me.lblOverlayPleaseWait.Name = "lblOverlayPleaseWait"
        Me.lblOverlayPleaseWait.Size = New System.Drawing.Size(463, 110)
        Me.lblOverlayPleaseWait.TabIndex = 3
        Me.lblOverlayPleaseWait.Text = resources.GetString("lblOverlayPleaseWait.Text")
        '
        'btnMenuBar_PrintAndPostSub
        '
        Me.btnMenuBar_PrintAndPostSub.AlwaysSelected = False
        Me.btnMenuBar_PrintAndPostSub.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMenuBar_PrintAndPostSub.BackColor = System.Drawing.Color.White
        Me.btnMenuBar_PrintAndPostSub.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMenuBar_PrintAndPostSub.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_PrintAndPostSub.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMenuBar_PrintAndPostSub.BorderWidth = 2
        Me.btnMenuBar_PrintAndPostSub.DisplayBorder = True
        Me.btnMenuBar_PrintAndPostSub.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenuBar_PrintAndPostSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_PrintAndPostSub.HelpText = ""
        Me.btnMenuBar_PrintAndPostSub.HighlightBackcolor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_PrintAndPostSub.HighlightBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_PrintAndPostSub.HighlightForeColor = System.Drawing.Color.White
        Me.btnMenuBar_PrintAndPostSub.Location = New System.Drawing.Point(819, 104)
        Me.btnMenuBar_PrintAndPostSub.Name = "btnMenuBar_PrintAndPostSub"
        Me.btnMenuBar_PrintAndPostSub.Size = New System.Drawing.Size(180, 33)
        Me.btnMenuBar_PrintAndPostSub.SlidePanel = Me.spHelpPanel
        Me.btnMenuBar_PrintAndPostSub.Style = DalbeRex.Globals.eStyleType.HoverButton_Link
        Me.btnMenuBar_PrintAndPostSub.TabIndex = 8
        Me.btnMenuBar_PrintAndPostSub.Text = "View proof"
        Me.btnMenuBar_PrintAndPostSub.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnMenuBar_PrintAndPostSub.UnderLineWhenFocused = False
        '
        'spHelpPanel
        '
        Me.spHelpPanel.AutoClosePanel = False
        Me.spHelpPanel.AutoClosePanelTime = 5
        Me.spHelpPanel.BigBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.spHelpPanel.BigBorderShadowColor = System.Drawing.Color.Silver
        Me.spHelpPanel.BigBorderShadowWidth = 1
        Me.spHelpPanel.BigBorderWidth = 2
        Me.spHelpPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.spHelpPanel.BorderWidth = 1
        Me.spHelpPanel.ChildControlsEnabled = True
        Me.spHelpPanel.CloseOnClick = False
        Me.spHelpPanel.DisplayBigBorder = True
        Me.spHelpPanel.DisplayBigBorderShadow = True
        Me.spHelpPanel.DisplayBorder = True
        Me.spHelpPanel.DisplayLogo = False
        Me.spHelpPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.spHelpPanel.IsCollapsed = False
        Me.spHelpPanel.Location = New System.Drawing.Point(403, 0)
        Me.spHelpPanel.Logo = Nothing
        Me.spHelpPanel.LogoPosition = New System.Drawing.Point(10, 10)
        Me.spHelpPanel.MaxPanelSize = 100
        Me.spHelpPanel.Name = "spHelpPanel"
        Me.spHelpPanel.Size = New System.Drawing.Size(200, 563)
        Me.spHelpPanel.SlideDirection = DalbeRex.SlidePanel.eDirection.Right
        Me.spHelpPanel.Speed = DalbeRex.SlidePanel.eSpeed.High
        Me.spHelpPanel.Style = DalbeRex.Globals.eStyleType.HoverButton_Default
        Me.spHelpPanel.TabIndex = 0
        '
        'btnMenuBar_PrintAndPostMain
        '
        Me.btnMenuBar_PrintAndPostMain.AlwaysSelected = False
        Me.btnMenuBar_PrintAndPostMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMenuBar_PrintAndPostMain.AnimatedGif = Nothing
        Me.btnMenuBar_PrintAndPostMain.AnimatedGifLocation = New System.Drawing.Point(0, 0)
        Me.btnMenuBar_PrintAndPostMain.BackColor = System.Drawing.Color.White
        Me.btnMenuBar_PrintAndPostMain.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMenuBar_PrintAndPostMain.BackgroundImg = CType(resources.GetObject("btnMenuBar_PrintAndPostMain.BackgroundImg"), System.Drawing.Image)
        Me.btnMenuBar_PrintAndPostMain.BackgroundImgAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnMenuBar_PrintAndPostMain.BackgroundImgHorizontalPadding = 8
        Me.btnMenuBar_PrintAndPostMain.BackgroundImgVerticalPadding = -3
        Me.btnMenuBar_PrintAndPostMain.BorderColor = System.Drawing.Color.White
        Me.btnMenuBar_PrintAndPostMain.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMenuBar_PrintAndPostMain.BorderWidth = 1
        Me.btnMenuBar_PrintAndPostMain.DisplayAnimationOnStatus = DalbeRex.ImageButtonWithStatus.StatusEnum.None
        Me.btnMenuBar_PrintAndPostMain.DisplayBorder = False
        Me.btnMenuBar_PrintAndPostMain.DisplayOverlayImage = True
        Me.btnMenuBar_PrintAndPostMain.DisplaySecondStatusImage = False
        Me.btnMenuBar_PrintAndPostMain.DisplayStatusImage = True
        Me.btnMenuBar_PrintAndPostMain.EnableHoverLogic = True
        Me.btnMenuBar_PrintAndPostMain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_PrintAndPostMain.HelpText = ""
        Me.btnMenuBar_PrintAndPostMain.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_PrintAndPostMain.HoverBackgroundImg = CType(resources.GetObject("btnMenuBar_PrintAndPostMain.HoverBackgroundImg"), System.Drawing.Image)
        Me.btnMenuBar_PrintAndPostMain.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_PrintAndPostMain.HoverForeColor = System.Drawing.Color.White
        Me.btnMenuBar_PrintAndPostMain.HoverOverlayImage = Nothing
        Me.btnMenuBar_PrintAndPostMain.ID = ""
        Me.btnMenuBar_PrintAndPostMain.ItemGuid = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnMenuBar_PrintAndPostMain.Location = New System.Drawing.Point(819, 7)
        Me.btnMenuBar_PrintAndPostMain.MaxTextLines = 3
        Me.btnMenuBar_PrintAndPostMain.Name = "btnMenuBar_PrintAndPostMain"
        Me.btnMenuBar_PrintAndPostMain.OrderRef = CType(0, Long)
        Me.btnMenuBar_PrintAndPostMain.OverlayImage = Nothing
        Me.btnMenuBar_PrintAndPostMain.OverLayOffset = New System.Drawing.Point(0, 0)
        Me.btnMenuBar_PrintAndPostMain.Product = ""
        Me.btnMenuBar_PrintAndPostMain.SecondStatusImageLocation = New System.Drawing.Point(40, 40)
        Me.btnMenuBar_PrintAndPostMain.SecondStatusImageSize = New System.Drawing.Size(26, 26)
        Me.btnMenuBar_PrintAndPostMain.SecondStatusImageStatus = DalbeRex.ImageButtonWithStatus.StatusEnum.Complete
        Me.btnMenuBar_PrintAndPostMain.Size = New System.Drawing.Size(180, 91)
        Me.btnMenuBar_PrintAndPostMain.SlidePanel = Me.spHelpPanel
        Me.btnMenuBar_PrintAndPostMain.Status = DalbeRex.ImageButtonWithStatus.StatusEnum.Complete
        Me.btnMenuBar_PrintAndPostMain.StatusImageLocation = New System.Drawing.Point(40, 40)
        Me.btnMenuBar_PrintAndPostMain.StatusImages = Global.PrintDesktop.My.Resources.Resources.Badges
        Me.btnMenuBar_PrintAndPostMain.StatusImagesDisabled = Nothing
        Me.btnMenuBar_PrintAndPostMain.StatusImageSize = New System.Drawing.Size(26, 26)
        Me.btnMenuBar_PrintAndPostMain.Style = DalbeRex.Globals.eStyleType.ImageButton_Black
        Me.btnMenuBar_PrintAndPostMain.TabIndex = 7
        Me.btnMenuBar_PrintAndPostMain.Text = "SET OUTPUT OPTIONS"
        Me.btnMenuBar_PrintAndPostMain.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMenuBar_PrintAndPostMain.TextImageRelation = DalbeRex.ImageButton.eTextImageRelation.ImageAboveText
        Me.btnMenuBar_PrintAndPostMain.TextPaddingHorizontal = 0
        Me.btnMenuBar_PrintAndPostMain.TextPaddingVertical = 3
        Me.btnMenuBar_PrintAndPostMain.Tooltip = ""
        Me.btnMenuBar_PrintAndPostMain.ToolTipEnabled = False
        Me.btnMenuBar_PrintAndPostMain.TooltipTitleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        '
        'btnMenuBar_AddressesSub
        '
        Me.btnMenuBar_AddressesSub.AlwaysSelected = False
        Me.btnMenuBar_AddressesSub.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMenuBar_AddressesSub.BackColor = System.Drawing.Color.White
        Me.btnMenuBar_AddressesSub.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMenuBar_AddressesSub.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_AddressesSub.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMenuBar_AddressesSub.BorderWidth = 2
        Me.btnMenuBar_AddressesSub.DisplayBorder = True
        Me.btnMenuBar_AddressesSub.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenuBar_AddressesSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_AddressesSub.HelpText = ""
        Me.btnMenuBar_AddressesSub.HighlightBackcolor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_AddressesSub.HighlightBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_AddressesSub.HighlightForeColor = System.Drawing.Color.White
        Me.btnMenuBar_AddressesSub.Location = New System.Drawing.Point(633, 104)
        Me.btnMenuBar_AddressesSub.Name = "btnMenuBar_AddressesSub"
        Me.btnMenuBar_AddressesSub.Size = New System.Drawing.Size(180, 33)
        Me.btnMenuBar_AddressesSub.SlidePanel = Me.spHelpPanel
        Me.btnMenuBar_AddressesSub.Style = DalbeRex.Globals.eStyleType.HoverButton_Link
        Me.btnMenuBar_AddressesSub.TabIndex = 6
        Me.btnMenuBar_AddressesSub.Text = "Add addresses"
        Me.btnMenuBar_AddressesSub.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnMenuBar_AddressesSub.UnderLineWhenFocused = False
        '
        'btnMenuBar_AddressesMain
        '
        Me.btnMenuBar_AddressesMain.AlwaysSelected = False
        Me.btnMenuBar_AddressesMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMenuBar_AddressesMain.AnimatedGif = Nothing
        Me.btnMenuBar_AddressesMain.AnimatedGifLocation = New System.Drawing.Point(0, 0)
        Me.btnMenuBar_AddressesMain.BackColor = System.Drawing.Color.White
        Me.btnMenuBar_AddressesMain.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMenuBar_AddressesMain.BackgroundImg = CType(resources.GetObject("btnMenuBar_AddressesMain.BackgroundImg"), System.Drawing.Image)
        Me.btnMenuBar_AddressesMain.BackgroundImgAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMenuBar_AddressesMain.BackgroundImgHorizontalPadding = 0
        Me.btnMenuBar_AddressesMain.BackgroundImgVerticalPadding = -3
        Me.btnMenuBar_AddressesMain.BorderColor = System.Drawing.Color.White
        Me.btnMenuBar_AddressesMain.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMenuBar_AddressesMain.BorderWidth = 1
        Me.btnMenuBar_AddressesMain.DisplayAnimationOnStatus = DalbeRex.ImageButtonWithStatus.StatusEnum.None
        Me.btnMenuBar_AddressesMain.DisplayBorder = False
        Me.btnMenuBar_AddressesMain.DisplayOverlayImage = True
        Me.btnMenuBar_AddressesMain.DisplaySecondStatusImage = False
        Me.btnMenuBar_AddressesMain.DisplayStatusImage = True
        Me.btnMenuBar_AddressesMain.EnableHoverLogic = True
        Me.btnMenuBar_AddressesMain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_AddressesMain.HelpText = ""
        Me.btnMenuBar_AddressesMain.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_AddressesMain.HoverBackgroundImg = CType(resources.GetObject("btnMenuBar_AddressesMain.HoverBackgroundImg"), System.Drawing.Image)
        Me.btnMenuBar_AddressesMain.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_AddressesMain.HoverForeColor = System.Drawing.Color.White
        Me.btnMenuBar_AddressesMain.HoverOverlayImage = Nothing
        Me.btnMenuBar_AddressesMain.ID = ""
        Me.btnMenuBar_AddressesMain.ItemGuid = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnMenuBar_AddressesMain.Location = New System.Drawing.Point(633, 7)
        Me.btnMenuBar_AddressesMain.MaxTextLines = 3
        Me.btnMenuBar_AddressesMain.Name = "btnMenuBar_AddressesMain"
        Me.btnMenuBar_AddressesMain.OrderRef = CType(0, Long)
        Me.btnMenuBar_AddressesMain.OverlayImage = Nothing
        Me.btnMenuBar_AddressesMain.OverLayOffset = New System.Drawing.Point(0, 0)
        Me.btnMenuBar_AddressesMain.Product = ""
        Me.btnMenuBar_AddressesMain.SecondStatusImageLocation = New System.Drawing.Point(40, 40)
        Me.btnMenuBar_AddressesMain.SecondStatusImageSize = New System.Drawing.Size(26, 26)
        Me.btnMenuBar_AddressesMain.SecondStatusImageStatus = DalbeRex.ImageButtonWithStatus.StatusEnum.Complete
        Me.btnMenuBar_AddressesMain.Size = New System.Drawing.Size(180, 91)
        Me.btnMenuBar_AddressesMain.SlidePanel = Me.spHelpPanel
        Me.btnMenuBar_AddressesMain.Status = DalbeRex.ImageButtonWithStatus.StatusEnum.Complete
        Me.btnMenuBar_AddressesMain.StatusImageLocation = New System.Drawing.Point(40, 40)
        Me.btnMenuBar_AddressesMain.StatusImages = Global.PrintDesktop.My.Resources.Resources.Badges
        Me.btnMenuBar_AddressesMain.StatusImagesDisabled = Nothing
        Me.btnMenuBar_AddressesMain.StatusImageSize = New System.Drawing.Size(26, 26)
        Me.btnMenuBar_AddressesMain.Style = DalbeRex.Globals.eStyleType.ImageButton_Black
        Me.btnMenuBar_AddressesMain.TabIndex = 5
        Me.btnMenuBar_AddressesMain.Text = "0 ADDRESSES"
        Me.btnMenuBar_AddressesMain.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMenuBar_AddressesMain.TextImageRelation = DalbeRex.ImageButton.eTextImageRelation.ImageAboveText
        Me.btnMenuBar_AddressesMain.TextPaddingHorizontal = 0
        Me.btnMenuBar_AddressesMain.TextPaddingVertical = 3
        Me.btnMenuBar_AddressesMain.Tooltip = ""
        Me.btnMenuBar_AddressesMain.ToolTipEnabled = False
        Me.btnMenuBar_AddressesMain.TooltipTitleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        '
        'btnMenuBar_DocumentsSub
        '
        Me.btnMenuBar_DocumentsSub.AlwaysSelected = False
        Me.btnMenuBar_DocumentsSub.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMenuBar_DocumentsSub.BackColor = System.Drawing.Color.White
        Me.btnMenuBar_DocumentsSub.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMenuBar_DocumentsSub.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_DocumentsSub.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMenuBar_DocumentsSub.BorderWidth = 2
        Me.btnMenuBar_DocumentsSub.DisplayBorder = True
        Me.btnMenuBar_DocumentsSub.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenuBar_DocumentsSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_DocumentsSub.HelpText = ""
        Me.btnMenuBar_DocumentsSub.HighlightBackcolor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_DocumentsSub.HighlightBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_DocumentsSub.HighlightForeColor = System.Drawing.Color.White
        Me.btnMenuBar_DocumentsSub.Location = New System.Drawing.Point(447, 104)
        Me.btnMenuBar_DocumentsSub.Name = "btnMenuBar_DocumentsSub"
        Me.btnMenuBar_DocumentsSub.Size = New System.Drawing.Size(180, 33)
        Me.btnMenuBar_DocumentsSub.SlidePanel = Me.spHelpPanel
        Me.btnMenuBar_DocumentsSub.Style = DalbeRex.Globals.eStyleType.HoverButton_Link
        Me.btnMenuBar_DocumentsSub.TabIndex = 4
        Me.btnMenuBar_DocumentsSub.Text = "Add documents"
        Me.btnMenuBar_DocumentsSub.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnMenuBar_DocumentsSub.UnderLineWhenFocused = False
        '
        'btnMenuBar_DocumentsMain
        '
        Me.btnMenuBar_DocumentsMain.AlwaysSelected = False
        Me.btnMenuBar_DocumentsMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMenuBar_DocumentsMain.AnimatedGif = Nothing
        Me.btnMenuBar_DocumentsMain.AnimatedGifLocation = New System.Drawing.Point(0, 0)
        Me.btnMenuBar_DocumentsMain.BackColor = System.Drawing.Color.White
        Me.btnMenuBar_DocumentsMain.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMenuBar_DocumentsMain.BackgroundImg = CType(resources.GetObject("btnMenuBar_DocumentsMain.BackgroundImg"), System.Drawing.Image)
        Me.btnMenuBar_DocumentsMain.BackgroundImgAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMenuBar_DocumentsMain.BackgroundImgHorizontalPadding = 0
        Me.btnMenuBar_DocumentsMain.BackgroundImgVerticalPadding = -3
        Me.btnMenuBar_DocumentsMain.BorderColor = System.Drawing.Color.White
        Me.btnMenuBar_DocumentsMain.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMenuBar_DocumentsMain.BorderWidth = 1
        Me.btnMenuBar_DocumentsMain.DisplayAnimationOnStatus = DalbeRex.ImageButtonWithStatus.StatusEnum.None
        Me.btnMenuBar_DocumentsMain.DisplayBorder = False
        Me.btnMenuBar_DocumentsMain.DisplayOverlayImage = True
        Me.btnMenuBar_DocumentsMain.DisplaySecondStatusImage = False
        Me.btnMenuBar_DocumentsMain.DisplayStatusImage = True
        Me.btnMenuBar_DocumentsMain.EnableHoverLogic = True
        Me.btnMenuBar_DocumentsMain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_DocumentsMain.HelpText = ""
        Me.btnMenuBar_DocumentsMain.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_DocumentsMain.HoverBackgroundImg = CType(resources.GetObject("btnMenuBar_DocumentsMain.HoverBackgroundImg"), System.Drawing.Image)
        Me.btnMenuBar_DocumentsMain.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_DocumentsMain.HoverForeColor = System.Drawing.Color.White
        Me.btnMenuBar_DocumentsMain.HoverOverlayImage = Nothing
        Me.btnMenuBar_DocumentsMain.ID = ""
        Me.btnMenuBar_DocumentsMain.ItemGuid = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnMenuBar_DocumentsMain.Location = New System.Drawing.Point(447, 7)
        Me.btnMenuBar_DocumentsMain.MaxTextLines = 3
        Me.btnMenuBar_DocumentsMain.Name = "btnMenuBar_DocumentsMain"
        Me.btnMenuBar_DocumentsMain.OrderRef = CType(0, Long)
        Me.btnMenuBar_DocumentsMain.OverlayImage = Nothing
        Me.btnMenuBar_DocumentsMain.OverLayOffset = New System.Drawing.Point(0, 0)
        Me.btnMenuBar_DocumentsMain.Product = ""
        Me.btnMenuBar_DocumentsMain.SecondStatusImageLocation = New System.Drawing.Point(40, 40)
        Me.btnMenuBar_DocumentsMain.SecondStatusImageSize = New System.Drawing.Size(26, 26)
        Me.btnMenuBar_DocumentsMain.SecondStatusImageStatus = DalbeRex.ImageButtonWithStatus.StatusEnum.Complete
        Me.btnMenuBar_DocumentsMain.Size = New System.Drawing.Size(180, 91)
        Me.btnMenuBar_DocumentsMain.SlidePanel = Me.spHelpPanel
        Me.btnMenuBar_DocumentsMain.Status = DalbeRex.ImageButtonWithStatus.StatusEnum.Complete
        Me.btnMenuBar_DocumentsMain.StatusImageLocation = New System.Drawing.Point(40, 40)
        Me.btnMenuBar_DocumentsMain.StatusImages = Global.PrintDesktop.My.Resources.Resources.Badges
        Me.btnMenuBar_DocumentsMain.StatusImagesDisabled = Nothing
        Me.btnMenuBar_DocumentsMain.StatusImageSize = New System.Drawing.Size(26, 26)
        Me.btnMenuBar_DocumentsMain.Style = DalbeRex.Globals.eStyleType.ImageButton_Black
        Me.btnMenuBar_DocumentsMain.TabIndex = 3
        Me.btnMenuBar_DocumentsMain.Text = "0 DOCUMENTS"
        Me.btnMenuBar_DocumentsMain.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMenuBar_DocumentsMain.TextImageRelation = DalbeRex.ImageButton.eTextImageRelation.ImageAboveText
        Me.btnMenuBar_DocumentsMain.TextPaddingHorizontal = 0
        Me.btnMenuBar_DocumentsMain.TextPaddingVertical = 3
        Me.btnMenuBar_DocumentsMain.Tooltip = ""
        Me.btnMenuBar_DocumentsMain.ToolTipEnabled = False
        Me.btnMenuBar_DocumentsMain.TooltipTitleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        '
        'btnMenuBar_MailingOptionsSub
        '
        Me.btnMenuBar_MailingOptionsSub.AlwaysSelected = True
        Me.btnMenuBar_MailingOptionsSub.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMenuBar_MailingOptionsSub.BackColor = System.Drawing.Color.White
        Me.btnMenuBar_MailingOptionsSub.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMenuBar_MailingOptionsSub.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_MailingOptionsSub.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMenuBar_MailingOptionsSub.BorderWidth = 2
        Me.btnMenuBar_MailingOptionsSub.DisplayBorder = True
        Me.btnMenuBar_MailingOptionsSub.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenuBar_MailingOptionsSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_MailingOptionsSub.HelpText = ""
        Me.btnMenuBar_MailingOptionsSub.HighlightBackcolor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_MailingOptionsSub.HighlightBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_MailingOptionsSub.HighlightForeColor = System.Drawing.Color.White
        Me.btnMenuBar_MailingOptionsSub.Location = New System.Drawing.Point(261, 104)
        Me.btnMenuBar_MailingOptionsSub.Name = "btnMenuBar_MailingOptionsSub"
        Me.btnMenuBar_MailingOptionsSub.Size = New System.Drawing.Size(180, 33)
        Me.btnMenuBar_MailingOptionsSub.SlidePanel = Me.spHelpPanel
        Me.btnMenuBar_MailingOptionsSub.Style = DalbeRex.Globals.eStyleType.HoverButton_Link
        Me.btnMenuBar_MailingOptionsSub.TabIndex = 2
        Me.btnMenuBar_MailingOptionsSub.Text = "Mailing options"
        Me.btnMenuBar_MailingOptionsSub.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnMenuBar_MailingOptionsSub.UnderLineWhenFocused = False
        '
        'btnMenuBar_MailingOptionsMain
        '
        Me.btnMenuBar_MailingOptionsMain.AlwaysSelected = False
        Me.btnMenuBar_MailingOptionsMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMenuBar_MailingOptionsMain.AnimatedGif = Nothing
        Me.btnMenuBar_MailingOptionsMain.AnimatedGifLocation = New System.Drawing.Point(0, 0)
        Me.btnMenuBar_MailingOptionsMain.BackColor = System.Drawing.Color.White
        Me.btnMenuBar_MailingOptionsMain.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMenuBar_MailingOptionsMain.BackgroundImg = Global.PrintDesktop.My.Resources.Resources.Transparent
        Me.btnMenuBar_MailingOptionsMain.BackgroundImgAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMenuBar_MailingOptionsMain.BackgroundImgHorizontalPadding = 0
        Me.btnMenuBar_MailingOptionsMain.BackgroundImgVerticalPadding = 9
        Me.btnMenuBar_MailingOptionsMain.BorderColor = System.Drawing.Color.White
        Me.btnMenuBar_MailingOptionsMain.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnMenuBar_MailingOptionsMain.BorderWidth = 1
        Me.btnMenuBar_MailingOptionsMain.DisplayAnimationOnStatus = DalbeRex.ImageButtonWithStatus.StatusEnum.None
        Me.btnMenuBar_MailingOptionsMain.DisplayBorder = False
        Me.btnMenuBar_MailingOptionsMain.DisplayOverlayImage = True
        Me.btnMenuBar_MailingOptionsMain.DisplaySecondStatusImage = False
        Me.btnMenuBar_MailingOptionsMain.DisplayStatusImage = True
        Me.btnMenuBar_MailingOptionsMain.EnableHoverLogic = True
        Me.btnMenuBar_MailingOptionsMain.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenuBar_MailingOptionsMain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_MailingOptionsMain.HelpText = "<h2>Help Test</h2><br>This is just a test"
        Me.btnMenuBar_MailingOptionsMain.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_MailingOptionsMain.HoverBackgroundImg = Global.PrintDesktop.My.Resources.Resources.Transparent_Hover
        Me.btnMenuBar_MailingOptionsMain.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnMenuBar_MailingOptionsMain.HoverForeColor = System.Drawing.Color.White
        Me.btnMenuBar_MailingOptionsMain.HoverOverlayImage = Nothing
        Me.btnMenuBar_MailingOptionsMain.ID = ""
        Me.btnMenuBar_MailingOptionsMain.ItemGuid = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.btnMenuBar_MailingOptionsMain.Location = New System.Drawing.Point(261, 7)
        Me.btnMenuBar_MailingOptionsMain.MaxTextLines = 3
        Me.btnMenuBar_MailingOptionsMain.Name = "btnMenuBar_MailingOptionsMain"
        Me.btnMenuBar_MailingOptionsMain.OrderRef = CType(0, Long)
        Me.btnMenuBar_MailingOptionsMain.OverlayImage = Nothing
        Me.btnMenuBar_MailingOptionsMain.OverLayOffset = New System.Drawing.Point(0, 0)
        Me.btnMenuBar_MailingOptionsMain.Product = ""
        Me.btnMenuBar_MailingOptionsMain.SecondStatusImageLocation = New System.Drawing.Point(40, 40)
        Me.btnMenuBar_MailingOptionsMain.SecondStatusImageSize = New System.Drawing.Size(26, 26)
        Me.btnMenuBar_MailingOptionsMain.SecondStatusImageStatus = DalbeRex.ImageButtonWithStatus.StatusEnum.Complete
        Me.btnMenuBar_MailingOptionsMain.Size = New System.Drawing.Size(180, 91)
        Me.btnMenuBar_MailingOptionsMain.SlidePanel = Me.spHelpPanel
        Me.btnMenuBar_MailingOptionsMain.Status = DalbeRex.ImageButtonWithStatus.StatusEnum.None
        Me.btnMenuBar_MailingOptionsMain.StatusImageLocation = New System.Drawing.Point(40, 40)
        Me.btnMenuBar_MailingOptionsMain.StatusImages = Global.PrintDesktop.My.Resources.Resources.Badges
        Me.btnMenuBar_MailingOptionsMain.StatusImagesDisabled = Nothing
        Me.btnMenuBar_MailingOptionsMain.StatusImageSize = New System.Drawing.Size(26, 26)
        Me.btnMenuBar_MailingOptionsMain.Style = DalbeRex.Globals.eStyleType.ImageButton_Black
        Me.btnMenuBar_MailingOptionsMain.TabIndex = 1
        Me.btnMenuBar_MailingOptionsMain.Text = "FIRST CLASS + SYRATO"
        Me.btnMenuBar_MailingOptionsMain.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMenuBar_MailingOptionsMain.TextImageRelation = DalbeRex.ImageButton.eTextImageRelation.ImageAboveText
        Me.btnMenuBar_MailingOptionsMain.TextPaddingHorizontal = 0
        Me.btnMenuBar_MailingOptionsMain.TextPaddingVertical = 3
        Me.btnMenuBar_MailingOptionsMain.Tooltip = ""
        Me.btnMenuBar_MailingOptionsMain.ToolTipEnabled = False
        Me.btnMenuBar_MailingOptionsMain.TooltipTitleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        '
        'pbMainLogo
        '
        Me.pbMainLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pbMainLogo.Location = New System.Drawing.Point(13, 31)
        Me.pbMainLogo.Name = "pbMainLogo"
        Me.pbMainLogo.Size = New System.Drawing.Size(232, 80)
        Me.pbMainLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbMainLogo.TabIndex = 22
        Me.pbMainLogo.TabStop = False
        '
        'pnlOptions
        '
        Me.pnlOptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlOptions.BackColor = System.Drawing.Color.White
        Me.pnlOptions.Location = New System.Drawing.Point(0, 0)
        Me.pnlOptions.Name = "pnlOptions"
        Me.pnlOptions.Size = New System.Drawing.Size(405, 563)
        Me.pnlOptions.TabIndex = 11
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlOptionsMain)
        Me.pnlMain.Controls.Add(Me.pnlMailingBar)
        Me.pnlMain.Controls.Add(Me.pnlStatus)
        Me.pnlMain.Controls.Add(Me.pnlPreviewMain)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.MinimumSize = New System.Drawing.Size(1008, 733)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(1008, 733)
        Me.pnlMain.TabIndex = 13
        '
        'pnlOptionsMain
        '
        Me.pnlOptionsMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlOptionsMain.AutoScroll = True
        Me.pnlOptionsMain.BackColor = System.Drawing.Color.White
        Me.pnlOptionsMain.Controls.Add(Me.pnlOptions)
        Me.pnlOptionsMain.Controls.Add(Me.spErrorPanel)
        Me.pnlOptionsMain.Location = New System.Drawing.Point(603, 144)
        Me.pnlOptionsMain.Name = "pnlOptionsMain"
        Me.pnlOptionsMain.Size = New System.Drawing.Size(405, 563)
        Me.pnlOptionsMain.TabIndex = 13
        '
        'spErrorPanel
        '
        Me.spErrorPanel.AutoClosePanel = False
        Me.spErrorPanel.AutoClosePanelTime = 5
        Me.spErrorPanel.BackColor = System.Drawing.Color.White
        Me.spErrorPanel.BigBorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.spErrorPanel.BigBorderShadowColor = System.Drawing.Color.Silver
        Me.spErrorPanel.BigBorderShadowWidth = 1
        Me.spErrorPanel.BigBorderWidth = 2
        Me.spErrorPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.spErrorPanel.BorderWidth = 1
        Me.spErrorPanel.ChildControlsEnabled = True
        Me.spErrorPanel.CloseOnClick = False
        Me.spErrorPanel.DisplayBigBorder = True
        Me.spErrorPanel.DisplayBigBorderShadow = True
        Me.spErrorPanel.DisplayBorder = True
        Me.spErrorPanel.DisplayLogo = False
        Me.spErrorPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.spErrorPanel.IsCollapsed = False
        Me.spErrorPanel.Location = New System.Drawing.Point(0, 413)
        Me.spErrorPanel.Logo = Nothing
        Me.spErrorPanel.LogoPosition = New System.Drawing.Point(10, 10)
        Me.spErrorPanel.MaxPanelSize = 100
        Me.spErrorPanel.Name = "spErrorPanel"
        Me.spErrorPanel.Size = New System.Drawing.Size(405, 150)
        Me.spErrorPanel.SlideDirection = DalbeRex.SlidePanel.eDirection.Up
        Me.spErrorPanel.Speed = DalbeRex.SlidePanel.eSpeed.High
        Me.spErrorPanel.Style = DalbeRex.Globals.eStyleType.HoverButton_Default
        Me.spErrorPanel.TabIndex = 12
        '
        'pnlStatus
        '
        Me.pnlStatus.BackColor = System.Drawing.Color.White
        Me.pnlStatus.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlStatus.BorderWidth = 1
        Me.pnlStatus.Controls.Add(Me.pbErrorNotification)
        Me.pnlStatus.Controls.Add(Me.lblStatus)
        Me.pnlStatus.DisplayBorder = True
        Me.pnlStatus.DisplayHandleShadow = True
        Me.pnlStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlStatus.ForeColorHighlighted = System.Drawing.Color.White
        Me.pnlStatus.HandleAlign = DalbeRex.BorderPanel.eHandleAlign.TopLeft
        Me.pnlStatus.HandleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlStatus.HandleShadowColor = System.Drawing.Color.Silver
        Me.pnlStatus.HandleShadowWidth = 2
        Me.pnlStatus.HandleWidth = 10
        Me.pnlStatus.Location = New System.Drawing.Point(0, 707)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(1008, 26)
        Me.pnlStatus.Style = DalbeRex.Globals.eStyleType.BorderCollapsed_Small
        Me.pnlStatus.TabIndex = 4
        '
        'pbErrorNotification
        '
        Me.pbErrorNotification.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbErrorNotification.Image = Global.PrintDesktop.My.Resources.Resources.ErrorNotificationLogo
        Me.pbErrorNotification.Location = New System.Drawing.Point(975, 4)
        Me.pbErrorNotification.Name = "pbErrorNotification"
        Me.pbErrorNotification.Size = New System.Drawing.Size(19, 19)
        Me.pbErrorNotification.TabIndex = 2
        Me.pbErrorNotification.TabStop = False
        '
        'lblStatus
        '
        Me.lblStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblStatus.Location = New System.Drawing.Point(10, 7)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(940, 13)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.Text = "Status update..."
        '
        'pnlPreviewMain
        '
        Me.pnlPreviewMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPreviewMain.BackColor = System.Drawing.Color.White
        Me.pnlPreviewMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlPreviewMain.BorderWidth = 1
        Me.pnlPreviewMain.Controls.Add(Me.spHelpPanel)
        Me.pnlPreviewMain.Controls.Add(Me.pnlPreview)
        Me.pnlPreviewMain.DisplayBorder = True
        Me.pnlPreviewMain.DisplayHandleShadow = False
        Me.pnlPreviewMain.ForeColorHighlighted = System.Drawing.Color.White
        Me.pnlPreviewMain.HandleAlign = DalbeRex.BorderPanel.eHandleAlign.TopLeft
        Me.pnlPreviewMain.HandleColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.pnlPreviewMain.HandleShadowColor = System.Drawing.Color.Silver
        Me.pnlPreviewMain.HandleShadowWidth = 2
        Me.pnlPreviewMain.HandleWidth = 10
        Me.pnlPreviewMain.Location = New System.Drawing.Point(0, 144)
        Me.pnlPreviewMain.Name = "pnlPreviewMain"
        Me.pnlPreviewMain.Size = New System.Drawing.Size(603, 563)
        Me.pnlPreviewMain.Style = DalbeRex.Globals.eStyleType.BorderCollapsed_Small
        Me.pnlPreviewMain.TabIndex = 5
        '
        'pnlPreview
        '
        Me.pnlPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPreview.Controls.Add(Me.Label2)
        Me.pnlPreview.Controls.Add(Me.Label1)
        Me.pnlPreview.Controls.Add(Me.tbScale)
        Me.pnlPreview.Controls.Add(Me.btnPreviewLast)
        Me.pnlPreview.Controls.Add(Me.btnPreviewNext)
        Me.pnlPreview.Controls.Add(Me.txtCurrentPage)
        Me.pnlPreview.Controls.Add(Me.btnPreviewPrevious)
        Me.pnlPreview.Controls.Add(Me.btnPreviewFirst)
        Me.pnlPreview.Controls.Add(Me.Panel2)
        Me.pnlPreview.Location = New System.Drawing.Point(0, 0)
        Me.pnlPreview.Name = "pnlPreview"
        Me.pnlPreview.Size = New System.Drawing.Size(600, 563)
        Me.pnlPreview.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(391, 534)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Zoom:"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(10, 534)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Current page:"
        '
        'tbScale
        '
        Me.tbScale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbScale.HelpText = ""
        Me.tbScale.LargeChange = 20
        Me.tbScale.Location = New System.Drawing.Point(443, 529)
        Me.tbScale.Maximum = 200
        Me.tbScale.Minimum = 40
        Me.tbScale.Name = "tbScale"
        Me.tbScale.Size = New System.Drawing.Size(153, 45)
        Me.tbScale.SlidePanel = Nothing
        Me.tbScale.SmallChange = 10
        Me.tbScale.TabIndex = 14
        Me.tbScale.TickFrequency = 20
        Me.tbScale.Value = 100
        '
        'btnPreviewLast
        '
        Me.btnPreviewLast.AlwaysSelected = False
        Me.btnPreviewLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewLast.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnPreviewLast.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnPreviewLast.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnPreviewLast.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnPreviewLast.BorderWidth = 2
        Me.btnPreviewLast.DisplayBorder = True
        Me.btnPreviewLast.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewLast.ForeColor = System.Drawing.Color.White
        Me.btnPreviewLast.HelpText = ""
        Me.btnPreviewLast.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnPreviewLast.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnPreviewLast.HighlightForeColor = System.Drawing.Color.White
        Me.btnPreviewLast.Location = New System.Drawing.Point(302, 532)
        Me.btnPreviewLast.Name = "btnPreviewLast"
        Me.btnPreviewLast.Size = New System.Drawing.Size(35, 21)
        Me.btnPreviewLast.SlidePanel = Nothing
        Me.btnPreviewLast.Style = DalbeRex.Globals.eStyleType.HoverButton_Default
        Me.btnPreviewLast.TabIndex = 13
        Me.btnPreviewLast.Text = ">>"
        Me.btnPreviewLast.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPreviewLast.UnderLineWhenFocused = False
        '
        'btnPreviewNext
        '
        Me.btnPreviewNext.AlwaysSelected = False
        Me.btnPreviewNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnPreviewNext.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnPreviewNext.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnPreviewNext.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnPreviewNext.BorderWidth = 2
        Me.btnPreviewNext.DisplayBorder = True
        Me.btnPreviewNext.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewNext.ForeColor = System.Drawing.Color.White
        Me.btnPreviewNext.HelpText = ""
        Me.btnPreviewNext.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnPreviewNext.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnPreviewNext.HighlightForeColor = System.Drawing.Color.White
        Me.btnPreviewNext.Location = New System.Drawing.Point(261, 532)
        Me.btnPreviewNext.Name = "btnPreviewNext"
        Me.btnPreviewNext.Size = New System.Drawing.Size(35, 21)
        Me.btnPreviewNext.SlidePanel = Nothing
        Me.btnPreviewNext.Style = DalbeRex.Globals.eStyleType.HoverButton_Default
        Me.btnPreviewNext.TabIndex = 12
        Me.btnPreviewNext.Text = ">"
        Me.btnPreviewNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPreviewNext.UnderLineWhenFocused = False
        '
        'txtCurrentPage
        '
        Me.txtCurrentPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCurrentPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurrentPage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.txtCurrentPage.HelpText = ""
        Me.txtCurrentPage.Location = New System.Drawing.Point(192, 532)
        Me.txtCurrentPage.MaxLength = 100
        Me.txtCurrentPage.Name = "txtCurrentPage"
        Me.txtCurrentPage.Size = New System.Drawing.Size(63, 21)
        Me.txtCurrentPage.SlidePanel = Nothing
        Me.txtCurrentPage.TabIndex = 11
        '
        'btnPreviewPrevious
        '
        Me.btnPreviewPrevious.AlwaysSelected = False
        Me.btnPreviewPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewPrevious.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnPreviewPrevious.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnPreviewPrevious.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnPreviewPrevious.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnPreviewPrevious.BorderWidth = 2
        Me.btnPreviewPrevious.DisplayBorder = True
        Me.btnPreviewPrevious.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewPrevious.ForeColor = System.Drawing.Color.White
        Me.btnPreviewPrevious.HelpText = ""
        Me.btnPreviewPrevious.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnPreviewPrevious.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnPreviewPrevious.HighlightForeColor = System.Drawing.Color.White
        Me.btnPreviewPrevious.Location = New System.Drawing.Point(151, 532)
        Me.btnPreviewPrevious.Name = "btnPreviewPrevious"
        Me.btnPreviewPrevious.Size = New System.Drawing.Size(35, 21)
        Me.btnPreviewPrevious.SlidePanel = Nothing
        Me.btnPreviewPrevious.Style = DalbeRex.Globals.eStyleType.HoverButton_Default
        Me.btnPreviewPrevious.TabIndex = 10
        Me.btnPreviewPrevious.Text = "<"
        Me.btnPreviewPrevious.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPreviewPrevious.UnderLineWhenFocused = False
        '
        'btnPreviewFirst
        '
        Me.btnPreviewFirst.AlwaysSelected = False
        Me.btnPreviewFirst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewFirst.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnPreviewFirst.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnPreviewFirst.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnPreviewFirst.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnPreviewFirst.BorderWidth = 2
        Me.btnPreviewFirst.DisplayBorder = True
        Me.btnPreviewFirst.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewFirst.ForeColor = System.Drawing.Color.White
        Me.btnPreviewFirst.HelpText = "<h1>Help Test</h1><p>This is a sample text.</p>"
        Me.btnPreviewFirst.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnPreviewFirst.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnPreviewFirst.HighlightForeColor = System.Drawing.Color.White
        Me.btnPreviewFirst.Location = New System.Drawing.Point(110, 532)
        Me.btnPreviewFirst.Name = "btnPreviewFirst"
        Me.btnPreviewFirst.Size = New System.Drawing.Size(35, 21)
        Me.btnPreviewFirst.SlidePanel = Nothing
        Me.btnPreviewFirst.Style = DalbeRex.Globals.eStyleType.HoverButton_Default
        Me.btnPreviewFirst.TabIndex = 9
        Me.btnPreviewFirst.Text = "<<"
        Me.btnPreviewFirst.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPreviewFirst.UnderLineWhenFocused = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.pnlPageIDPopup)
        Me.Panel2.Controls.Add(Me.pnlAddressPopup)
        Me.Panel2.Controls.Add(Me.imageBox)
        Me.Panel2.Location = New System.Drawing.Point(10, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(579, 514)
        Me.Panel2.TabIndex = 1
        '
        'pnlPageIDPopup
        '
        Me.pnlPageIDPopup.BackColor = System.Drawing.Color.Transparent
        Me.pnlPageIDPopup.BackgroundImage = Global.PrintDesktop.My.Resources.Resources.popup_right
        Me.pnlPageIDPopup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlPageIDPopup.Controls.Add(Me.TextBox2)
        Me.pnlPageIDPopup.Controls.Add(Me.TextBox1)
        Me.pnlPageIDPopup.Controls.Add(Me.btnPageIDPopupDoNotShowAgain)
        Me.pnlPageIDPopup.Controls.Add(Me.btnPageIDPopupClose)
        Me.pnlPageIDPopup.Location = New System.Drawing.Point(282, 298)
        Me.pnlPageIDPopup.Name = "pnlPageIDPopup"
        Me.pnlPageIDPopup.Size = New System.Drawing.Size(271, 184)
        Me.pnlPageIDPopup.TabIndex = 5
        Me.pnlPageIDPopup.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.TextBox2.Location = New System.Drawing.Point(26, 81)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(186, 44)
        Me.TextBox2.TabIndex = 6
        Me.TextBox2.Text = "This will determine which page logic you select."
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(26, 32)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(186, 44)
        Me.TextBox1.TabIndex = 5
        Me.TextBox1.Text = "Please ensure that you identify how many printed sides each recipient has in thei" & _
    "r letter pack."
        '
        'btnPageIDPopupDoNotShowAgain
        '
        Me.btnPageIDPopupDoNotShowAgain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btnPageIDPopupDoNotShowAgain.Location = New System.Drawing.Point(36, 139)
        Me.btnPageIDPopupDoNotShowAgain.Name = "btnPageIDPopupDoNotShowAgain"
        Me.btnPageIDPopupDoNotShowAgain.Size = New System.Drawing.Size(106, 23)
        Me.btnPageIDPopupDoNotShowAgain.TabIndex = 1
        Me.btnPageIDPopupDoNotShowAgain.Text = "Do not show again"
        Me.btnPageIDPopupDoNotShowAgain.UseVisualStyleBackColor = True
        '
        'btnPageIDPopupClose
        '
        Me.btnPageIDPopupClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btnPageIDPopupClose.Location = New System.Drawing.Point(157, 139)
        Me.btnPageIDPopupClose.Name = "btnPageIDPopupClose"
        Me.btnPageIDPopupClose.Size = New System.Drawing.Size(55, 23)
        Me.btnPageIDPopupClose.TabIndex = 0
        Me.btnPageIDPopupClose.Text = "Close"
        Me.btnPageIDPopupClose.UseVisualStyleBackColor = True
        '
        'pnlAddressPopup
        '
        Me.pnlAddressPopup.BackColor = System.Drawing.Color.Transparent
        Me.pnlAddressPopup.BackgroundImage = Global.PrintDesktop.My.Resources.Resources.popup
        Me.pnlAddressPopup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlAddressPopup.Controls.Add(Me.txtPopupText4)
        Me.pnlAddressPopup.Controls.Add(Me.txtPopupText3)
        Me.pnlAddressPopup.Controls.Add(Me.txtPopupText2)
        Me.pnlAddressPopup.Controls.Add(Me.txtPopupText1)
        Me.pnlAddressPopup.Controls.Add(Me.btnPopupDoNotShowAgain)
        Me.pnlAddressPopup.Controls.Add(Me.btnPopupClose)
        Me.pnlAddressPopup.Location = New System.Drawing.Point(286, 24)
        Me.pnlAddressPopup.Name = "pnlAddressPopup"
        Me.pnlAddressPopup.Size = New System.Drawing.Size(271, 180)
        Me.pnlAddressPopup.TabIndex = 4
        Me.pnlAddressPopup.Visible = False
        '
        'txtPopupText4
        '
        Me.txtPopupText4.BackColor = System.Drawing.Color.White
        Me.txtPopupText4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPopupText4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.txtPopupText4.Location = New System.Drawing.Point(65, 78)
        Me.txtPopupText4.Multiline = True
        Me.txtPopupText4.Name = "txtPopupText4"
        Me.txtPopupText4.ReadOnly = True
        Me.txtPopupText4.Size = New System.Drawing.Size(186, 55)
        Me.txtPopupText4.TabIndex = 5
        Me.txtPopupText4.Text = "(blue box showing on your document) is where application will print the name and " & _
    "address."
        '
        'txtPopupText3
        '
        Me.txtPopupText3.BackColor = System.Drawing.Color.White
        Me.txtPopupText3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPopupText3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.txtPopupText3.Location = New System.Drawing.Point(102, 62)
        Me.txtPopupText3.Multiline = True
        Me.txtPopupText3.Name = "txtPopupText3"
        Me.txtPopupText3.ReadOnly = True
        Me.txtPopupText3.Size = New System.Drawing.Size(149, 19)
        Me.txtPopupText3.TabIndex = 4
        Me.txtPopupText3.Text = "The 'Address Window'"
        '
        'txtPopupText2
        '
        Me.txtPopupText2.BackColor = System.Drawing.Color.White
        Me.txtPopupText2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPopupText2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPopupText2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.txtPopupText2.Location = New System.Drawing.Point(69, 62)
        Me.txtPopupText2.Multiline = True
        Me.txtPopupText2.Name = "txtPopupText2"
        Me.txtPopupText2.ReadOnly = True
        Me.txtPopupText2.Size = New System.Drawing.Size(39, 16)
        Me.txtPopupText2.TabIndex = 3
        Me.txtPopupText2.Text = "Note:"
        '
        'txtPopupText1
        '
        Me.txtPopupText1.BackColor = System.Drawing.Color.White
        Me.txtPopupText1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPopupText1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.txtPopupText1.Location = New System.Drawing.Point(65, 17)
        Me.txtPopupText1.Multiline = True
        Me.txtPopupText1.Name = "txtPopupText1"
        Me.txtPopupText1.ReadOnly = True
        Me.txtPopupText1.Size = New System.Drawing.Size(167, 40)
        Me.txtPopupText1.TabIndex = 2
        Me.txtPopupText1.Text = "Click and drag a box around the name and address area."
        '
        'btnPopupDoNotShowAgain
        '
        Me.btnPopupDoNotShowAgain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btnPopupDoNotShowAgain.Location = New System.Drawing.Point(69, 136)
        Me.btnPopupDoNotShowAgain.Name = "btnPopupDoNotShowAgain"
        Me.btnPopupDoNotShowAgain.Size = New System.Drawing.Size(106, 23)
        Me.btnPopupDoNotShowAgain.TabIndex = 1
        Me.btnPopupDoNotShowAgain.Text = "Do not show again"
        Me.btnPopupDoNotShowAgain.UseVisualStyleBackColor = True
        '
        'btnPopupClose
        '
        Me.btnPopupClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btnPopupClose.Location = New System.Drawing.Point(181, 136)
        Me.btnPopupClose.Name = "btnPopupClose"
        Me.btnPopupClose.Size = New System.Drawing.Size(55, 23)
        Me.btnPopupClose.TabIndex = 0
        Me.btnPopupClose.Text = "Close"
        Me.btnPopupClose.UseVisualStyleBackColor = True
        '
        'imageBox
        '
        Me.imageBox.BackColor = System.Drawing.Color.White
        Me.imageBox.Location = New System.Drawing.Point(0, 0)
        Me.imageBox.Name = "imageBox"
        Me.imageBox.Size = New System.Drawing.Size(50, 50)
        Me.imageBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imageBox.TabIndex = 3
        Me.imageBox.TabStop = False
        '
        'btnClearError
        '
        Me.btnClearError.AlwaysSelected = False
        Me.btnClearError.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearError.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.btnClearError.BackColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnClearError.BorderColor = System.Drawing.Color.White
        Me.btnClearError.BorderColorDisabled = System.Drawing.Color.Gainsboro
        Me.btnClearError.BorderWidth = 1
        Me.btnClearError.DisplayBorder = True
        Me.btnClearError.ForeColor = System.Drawing.Color.White
        Me.btnClearError.HelpText = ""
        Me.btnClearError.HighlightBackcolor = System.Drawing.Color.Black
        Me.btnClearError.HighlightBorderColor = System.Drawing.Color.Black
        Me.btnClearError.HighlightForeColor = System.Drawing.Color.White
        Me.btnClearError.Location = New System.Drawing.Point(349, 122)
        Me.btnClearError.Name = "btnClearError"
        Me.btnClearError.Size = New System.Drawing.Size(44, 20)
        Me.btnClearError.SlidePanel = Nothing
        Me.btnClearError.Style = DalbeRex.Globals.eStyleType.HoverButton_Small
        Me.btnClearError.TabIndex = 1
        Me.btnClearError.Text = "Clear"
        Me.btnClearError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnClearError.UnderLineWhenFocused = False
        '
        'frmNewProfiler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(1008, 733)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1008, 733)
        Me.Controls.Add(Me.pnlMain)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(350, 300)
        Me.Name = "frmNewProfiler"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PrintDesktop"
        Me.pnlMailingBar.ResumeLayout(False)
        Me.pnlMailingBar.PerformLayout()
        Me.pnlOpacity.ResumeLayout(False)
        Me.pnlOverlayStatus.ResumeLayout(False)
        CType(Me.pbMainLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlOptionsMain.ResumeLayout(False)
        Me.pnlStatus.ResumeLayout(False)
        CType(Me.pbErrorNotification, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPreviewMain.ResumeLayout(False)
        Me.pnlPreview.ResumeLayout(False)
        Me.pnlPreview.PerformLayout()
        CType(Me.tbScale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlPageIDPopup.ResumeLayout(False)
        Me.pnlPageIDPopup.PerformLayout()
        Me.pnlAddressPopup.ResumeLayout(False)
        Me.pnlAddressPopup.PerformLayout()
        CType(Me.imageBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
