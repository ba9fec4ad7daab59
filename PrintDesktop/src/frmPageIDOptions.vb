Imports DrariRia

''' <summary>
''' How the printed pages are grouped per recipient: a fixed number of pages each, or the whole
''' document to one address. The addresses are read again from the address box at each change.
''' </summary>
Public Class frmPageIDOptions
    Public Property PanelDataHandler As IPageIDOptionsHandler(Of ifPageIDOptions)
    Private oData As ifPageIDOptions
    'Set until the panel is first filled, and while it is filled again, the controls are filled from the profile, so their change events save nothing
    Private bLoading As Boolean = True
    Public Sub New(ByVal _PanelDataHandler As IPageIDOptionsHandler(Of ifPageIDOptions))
        ' This call is required by the designer.
        InitializeComponent()
        PanelDataHandler = _PanelDataHandler
    End Sub

    Private Sub LoadData()
        oData = PanelDataHandler.Load()
        PanelDataHandler.UpdatePageCount(oData)
        bLoading = True
        cboIdentifierLogic.Items.Clear()
        cboIdentifierLogic.Items.AddRange({"A fixed number of pages", "The whole document"})
        With oData.Profile.PageIDExtraction
            cboIdentifierLogic.SelectedIndex = If(.IdentifierLogic = IdentifierLogic.IdentifierLogicEnum.WholeDocument, 1, 0)
            nudFixedPageCount.Value = Math.Max(1, CInt(Val(.FixedPageCount)))
        End With
        bLoading = False
        ShowCount()
        PanelDataHandler.SetHelpText(cboIdentifierLogic, HelpText.PageContent_PrintDriver, "PageIDOptionsLogic", "Help")
        PanelDataHandler.SetHelpText(nudFixedPageCount, HelpText.PageContent_PrintDriver, "PageIDOptionsPageCount", "Help")
        PanelDataHandler.SetHelpText(btnBack, HelpText.PageContent_PrintDriver, "NavigationDefaultBack", "Help")
        PanelDataHandler.SetHelpText(btnNext, HelpText.PageContent_PrintDriver, "NavigationDefaultNext", "Help")
    End Sub

    Private Sub ShowCount()
        nudFixedPageCount.Enabled = cboIdentifierLogic.SelectedIndex = 0
        lblPageCount.Text = String.Format("The document has {0} pages, which gives {1}.", oData.Profile.PDFPageCount, frmAddresses.AddressCountText(oData.Profile.oAddresses.Count).ToLower)
    End Sub

    Private Sub SaveData()
        With oData.Profile.PageIDExtraction
            .IdentifierLogic = If(cboIdentifierLogic.SelectedIndex = 1, IdentifierLogic.IdentifierLogicEnum.WholeDocument, IdentifierLogic.IdentifierLogicEnum.FixedCount)
            .FixedPageCount = CInt(nudFixedPageCount.Value).ToString
        End With
        PanelDataHandler.Save(oData)
        PanelDataHandler.UpdateAddressButtonText(oData)
        ShowCount()
    End Sub

    Private Sub Options_Changed(sender As Object, e As System.EventArgs) Handles cboIdentifierLogic.SelectedIndexChanged, nudFixedPageCount.ValueChanged
        If Not bLoading Then SaveData()
    End Sub

    Private Sub frmPageIDOptions_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        LoadData()
        PanelDataHandler.FormLoaded(Me)
    End Sub

    Private Sub frmPageIDOptions_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Config.ApplyStyle(pnlPageIDOptions, True)
        DrariRia.Globals.ApplyFont(pnlMain, 0, True)
    End Sub

    Private Sub btnBack_Click(sender As Object, e As System.EventArgs) Handles btnBack.Click, btnBack.KeyDown
        If frmAddresses.IsClick(e) Then PanelDataHandler.PreviousPanel(oData)
    End Sub

    Private Sub btnNext_Click(sender As Object, e As System.EventArgs) Handles btnNext.Click, btnNext.KeyDown
        If frmAddresses.IsClick(e) Then PanelDataHandler.NextPanel(oData)
    End Sub
End Class
