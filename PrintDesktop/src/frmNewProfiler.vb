Imports Observer
Imports PDFConnect
Imports System.ComponentModel
Imports DalbeRex
Imports ABCpdf


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmNewProfiler
    Inherits System.Windows.Forms.Form
    Implements IAddDocumentHandler(Of ifAddDocument)
    Implements IAddLibraryDocumentHandler(Of ifAddLibraryDocument)
    Implements IAddLibraryInsertHandler(Of ifAddLibraryInsert)
    Implements IAddLibraryReplyEnvelopeHandler(Of ifAddLibraryReplyEnvelope)
    Implements IAddLibraryOuterEnvelopeHandler(Of ifAddLibraryOuterEnvelope)
    Implements IAddressesHandler(Of ifAddresses)
    Implements IDeleteDocumentItemHandler(Of ifDeleteLibraryItem)
    Implements IDocumentsHandler(Of ifDocuments)
    Implements ISyratoHandler(Of ifSyrato)
    Implements IEditAddressesHandler(Of ifEditAddresses)
    Implements IEditDocumentHandler(Of ifEditDocument)
    Implements IEnvelopePreferenceHandler(Of ifEnvelopePreference)
    Implements IExtractAddressesHandler(Of ifExtractAddresses)
    Implements IMailingOptionsHandler(Of ifMailingOptions)
    Implements IPageIDOptionsHandler(Of ifPageIDOptions)
    Implements IPrintAndPostHandler(Of ifPrintAndPost)
    Implements IUploadDocumentHandler(Of ifUploadDocument)
    Implements IAddAddressesHandler(Of ifAddAddresses)
    Implements iObserver

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is always disposed, even when disposing the
        ' component container throws.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects may already be gone, so the container is touched only on an explicit
            ' Dispose. It is Nothing when no components were added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing on unchanged lets the base form pick the same managed or finalizer
            ' path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Handles clauses bind to these WithEvents fields by name, so renaming a field means renaming
    ''' it in every Handles clause too. Assigning another control to a field moves its handlers to
    ''' that control, and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents pnlMailingBar As System.Windows.Forms.Panel
    Friend WithEvents btnMenuBar_MailingOptionsMain As DalbeRex.ImageButtonWithStatus
    Friend WithEvents pbMainLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btnMenuBar_MailingOptionsSub As DalbeRex.HoverButton
    Friend WithEvents btnMenuBar_DocumentsSub As DalbeRex.HoverButton
    Friend WithEvents btnMenuBar_DocumentsMain As DalbeRex.ImageButtonWithStatus
    Friend WithEvents btnMenuBar_AddressesSub As DalbeRex.HoverButton
    Friend WithEvents btnMenuBar_AddressesMain As DalbeRex.ImageButtonWithStatus
    Friend WithEvents btnMenuBar_PrintAndPostSub As DalbeRex.HoverButton
    Friend WithEvents btnMenuBar_PrintAndPostMain As DalbeRex.ImageButtonWithStatus
    Friend WithEvents pnlStatus As DalbeRex.BorderPanel
    Friend WithEvents pnlPreviewMain As DalbeRex.BorderPanel
    Friend WithEvents pnlPreview As System.Windows.Forms.Panel
    Friend WithEvents btnPreviewLast As DalbeRex.HoverButton
    Friend WithEvents btnPreviewNext As DalbeRex.HoverButton
    Friend WithEvents txtCurrentPage As DalbeRex.TextBox
    Friend WithEvents btnPreviewPrevious As DalbeRex.HoverButton
    Friend WithEvents btnPreviewFirst As DalbeRex.HoverButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pnlPageIDPopup As System.Windows.Forms.Panel
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnPageIDPopupDoNotShowAgain As System.Windows.Forms.Button
    Friend WithEvents btnPageIDPopupClose As System.Windows.Forms.Button
    Friend WithEvents pnlAddressPopup As System.Windows.Forms.Panel
    Friend WithEvents txtPopupText4 As System.Windows.Forms.TextBox
    Friend WithEvents txtPopupText3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPopupText2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPopupText1 As System.Windows.Forms.TextBox
    Friend WithEvents btnPopupDoNotShowAgain As System.Windows.Forms.Button
    Friend WithEvents btnPopupClose As System.Windows.Forms.Button
    Friend WithEvents imageBox As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pbErrorNotification As System.Windows.Forms.PictureBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnClearError As DalbeRex.HoverButton
    Friend WithEvents pnlOptions As System.Windows.Forms.Panel
    Friend WithEvents spHelpPanel As DalbeRex.SlidePanel
    Friend WithEvents tbScale As DalbeRex.HPTrackBar
    Friend WithEvents pnlOverlayStatus As DalbeRex.RoundedPanel
    Friend WithEvents lblOverlayPleaseWait As System.Windows.Forms.Label
    Friend WithEvents pnlOpacity As System.Windows.Forms.Panel
    Friend WithEvents MainStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents spErrorPanel As DalbeRex.SlidePanel
    Friend WithEvents pnlOptionsMain As System.Windows.Forms.Panel

    'Forms that errors for this object may be created on
    Private oAddAddresses As frmAddAddresses
    Private oAddDocument As frmAddDocument
    Private oAddLibraryDocument As frmAddLibraryDocument
    Private oAddLibraryInsert As frmAddLibraryInsert
    Private oAddLibraryOuterEnvelope As frmAddLibraryOuterEnvelope
    Private oAddLibraryReplyEnvelope As frmAddLibraryReplyEnvelope
    Private oAddresses As frmAddresses
    Private oDeleteLibraryItem As frmDeleteLibraryItem
    Private oDocuments As frmDocuments
    Private oSyrato As frmSyrato
    Private oEditAddresses As frmEditAddresses
    Private oEditDocument As frmEditDocument
    Private oEnvelopePreference As frmEnvelopePreference
    Private oExtractAddresses As frmExtractAddresses
    Private oMailingOptions As frmMailingOptions
    Private oPageIDOptions As frmPageIDOptions
    Private oPrintAndPost As frmPrintAndPost
    Private oUploadDocument As frmUploadDocument
    Private oCurrentForm As System.Windows.Forms.Form

    'Last error
    Private sLastErrorMessage As String
    Private sLastErrorHeader As String

    'The current profile
    Friend WithEvents oProfile As DrariRia.clsProfile
    Private sCurrentProfileName As String


    'Direct Mail Options
    Private oDefaultMailingOptions As DrariRia.DefaultMailingOptions

    'Bulk mailing addresses
    Private bInvalidPDF As Boolean
    Private iCurrentPage As Integer

    'Library Data
    Private oLibraryInserts As DrariRia.Inserts
    Private oLibraryReplyEnvelopes As DrariRia.ReplyEnvelopes
    Private oLibraryDocuments As DrariRia.Documents
    Private oBackgrounds As DrariRia.Backgrounds
    Private oClosedFaceEnvelopes As DrariRia.ClosedFaceEnvelopes
    Private oSyratoCampaigns As DrariRia.SyratoCampaigns

    'The new profile last click option
    Private bBackgroundsRefreshDone As Boolean
    Private bInsertsRefreshDone As Boolean
    Private bDocumentsRefreshDone As Boolean
    Private bReplyEnvelopesRefreshDone As Boolean

    Private oDocumentToEdit As DrariRia.clsProfile.AddedDocument

    'A blank help class so we can load all the help text that any new form may need
    Public oHelpTextClass As DrariRia.HelpText

    'Slide panel
    Private bOnFirstPage As Boolean

    'UI support
    Private bUIEvents As Boolean
    ''' <summary>
    ''' Until they are set, these flags start False, the integer at zero and the object fields at
    ''' Nothing.
    ''' </summary>
    Private bMouseDown As Boolean
    Private oTmpRect As Rectangle
    Private bAutomationStoppedDueToError As Boolean
    Private PenWidth As Integer
    Private bOverrideRefresh As Boolean

    Private oCurAddress As DrariRia.clsProfile.Address
    Private bShown As Boolean

    'Are we prepared to allow a profile change?
    Private bAllowProfileChange As Boolean
    Private oProfileNameForm As frmProfileName

    'Are we loading data for the drop downs or setting them based on a profile
    Private bSettingDefaults As Boolean

    'Are we currently loading profiles
    Private bPopulatingProfiles As Boolean

    Private sCurrentPDFFile As String
    Private bClosed As Boolean
    Private bHasGeneratedOutput As Boolean
    Private iSelectedCheckAddressRecord As Integer

    'When documents are changed we will need to get the address data again
    Private bRequiresAddressOutput As Boolean

    Private bFinished As Boolean

    'Validated syrato settings?
    Private bSyratoValidated As Boolean

    'Max number of lines in the error box
    Private iMaxErrorLines As Integer

    'Popup notification showing here?
    Private bShowAddressPopup As Boolean
    Private bShowPageIDPopup As Boolean

    'Have we selected the no extraction, blank profile option?
    Private bBlankProfileNoExtractionSelected As Boolean

    'Sub type when we launch the library forms
    Private oSelectedLibraryItemType As DrariRia.clsProfile.eLibraryItemType
    Private sSelectedLibraryItemName As String

    'hold the cloned picture box that shows nothing when showing the popup on the main menu
    Private oMainMenuControlWithFocus As System.Windows.Forms.Control

    Private oLoadedPanel As System.Windows.Forms.Control

    'Are we going to save the current profile without saving output any any other information
    'we have collected?
    Private bProfileValidated As Boolean

    'Tool Tips
    Private oTooltip As System.Windows.Forms.ToolTip

    Private sDefaultFieldName As String

    Private ofrmStatus As frmStatus

    'Maintenance Mode Vars
    Private maintenanceModeMessageDisplayed As Boolean
    Private enableMaintenanceShutdownLogic As Boolean

    ''' <summary>
    ''' Auto-implemented, so it acts as a private field and holds Nothing until it is assigned.
    ''' </summary>
    Private Property sDataFileItemKey As String

    Private oDefaultDocument As DrariRia.clsProfile.AddedDocument

    'Events
    Event Cancel As CancelEventHandler
    ''' <summary>
    ''' Nothing is attached to Cancel or Finished inside this class. RaiseEvent with no subscribers
    ''' does nothing, so the form still runs when whoever creates it does not handle them.
    ''' </summary>
    Event Finished As FinishedEventHandler

    ''' <summary>
    ''' Raster operation code passed to BitBlt as dwRop. 13369376 is 0x00CC0020, the GDI code that
    ''' copies the source rectangle straight onto the destination with no blending.
    ''' </summary>
    Private Const SRCCOPY As Integer = 13369376

    ' Lists to hold the array data for the Library Items. These are used to compare for changes and used to populate combo boxes
    Private oCurrentInsertList As List(Of String)
    Private oCurrentDocumentList As List(Of String)
    Private oCurrentReplyEnvelopeList As List(Of String)

    ''' <summary>
    ''' ReadOnly, so it can be set only here or in a constructor. The reference stays fixed for the
    ''' life of the form, though the cache it points to can still change.
    ''' </summary>
    Private ReadOnly apiCache As DrariRia.WebserviceCache

    ''' <summary>
    ''' BitBlt reports failure by returning False rather than throwing, so callers must check the
    ''' result. Both handles must be device contexts that the caller obtains and releases.
    ''' Coordinates and sizes are in logical units. Auto has no effect here because no strings are
    ''' passed.
    ''' </summary>
    Private Declare Auto Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean

End Class
