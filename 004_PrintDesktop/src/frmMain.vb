Imports DrariRia
Imports DrariRia.DataFile
Imports DrariRia.DataFile.FilterOptions
Imports DrariRia.CreateMailing
Imports DalbeRex
Imports System.Timers
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports System.Web
Imports ABCpdf
Imports Bytescout

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlOptionsAdvancedOptionsPanel As DalbeRex.AdvancedOptionsPanel
    Friend WithEvents lblTempFolder As Label
    Friend WithEvents txtActmaskTempFolder As DalbeRex.TextBox
    Friend WithEvents btnChangeTempFolder As DalbeRex.HoverButton
    Friend WithEvents lblApplicationHeader As Label
    Friend WithEvents lblWarningMessage As Label
    Friend WithEvents pnlNotifications As Panel
    Friend WithEvents lblNotifications As Label
    Friend WithEvents chkRequiresAllProofsToBeViewed As CheckBox
    Friend WithEvents chkAutoSubmitMailings As CheckBox
    Friend WithEvents chkUseInternalViewer As CheckBox
    Friend WithEvents chkEnableOCR As CheckBox
    Friend WithEvents cmbProfileMode As DalbeRex.FlatComboBox
    Friend WithEvents cmbProfiles As DalbeRex.FlatComboBox
    Friend WithEvents pnlProfile As Panel
    Friend WithEvents pnlSSOTokenExpiry As Panel
    Friend WithEvents pbCredentialsWarningLogo As PictureBox
    Friend WithEvents btnCredentialsQuit As DalbeRex.HoverButton
    Friend WithEvents btnCredentialsLogin As DalbeRex.HoverButton
    Friend WithEvents lblExpiryTimeInfo As Label
    Friend WithEvents lblExpiryMessage As Label
    Friend WithEvents chkMergeFileDoNotPrintOnBackOfPreviousDocument As CheckBox
    ''' <summary>
    ''' For these WithEvents fields, Handles clauses bind to whichever instance the field currently
    ''' holds. Assigning a new instance moves the handlers to it, and assigning Nothing detaches
    ''' them.
    ''' </summary>
    Friend WithEvents Watcher As DrariRia.DirWatcher
    Friend WithEvents OWS As DrariRia.WebService
    Friend WithEvents OProofItems As DrariRia.ProofItems
    Friend WithEvents OImagebutton As DalbeRex.AdvancedImageButtonWithStatus
    Friend WithEvents OProfileNameForm As frmProfileName

#Region "Ext Data"

    Private UpdatingOptions As Boolean
    Private SettingFilterDefaults As Boolean
    Private SettingProfileModeDefaults As Boolean
    Private UpdatingMergeMode As Boolean
    Private UpdatingMergeFileDoNotPrintOnBackOfPreviousDocument As Boolean
    Private CurrentMailing As Item
    Private CurrentMailingGuid As Guid
    Private CurrentMailingFilter As FilterOptions
    Private ExtData As ExtendedData
    ''' <summary>
    ''' System.Timers.Timer raises Elapsed on a thread-pool thread unless SynchronizingObject is
    ''' set. Handlers for this timer and for the merge, startup and memory release timers must
    ''' therefore marshal to the UI thread (Invoke or BeginInvoke) before touching any control. With
    ''' AutoReset left on, a handler that runs longer than Interval can overlap the next Elapsed.
    ''' </summary>
    Private WithEvents DefaultTimer As Timers.Timer
    Private WithEvents MergeTimer As Timers.Timer
    Private WithEvents StartupTimer As Timers.Timer
    ''' <summary>
    ''' Unlike the timers around it, this is a Windows Forms timer. Tick runs on the UI thread
    ''' through the message loop, so it needs no marshalling, but it does not fire while that thread
    ''' is blocked.
    ''' </summary>
    Private WithEvents CredentialsTimer As Windows.Forms.Timer
    Private WithEvents MemoryReleaseTimer As Timers.Timer
    Private ProfilerForm As frmNewProfiler
    Private SimpleMergeForm As frmSimpleMerge
    Private WithEvents HelpTextClass As HelpText
    Private PageContentHasLoaded As Boolean
    Private UsingProfiler As Boolean
    Private UsingMergeTool As Boolean
    Private NeedToRefreshMailingList As Boolean
    Private IsExpiryPanelVisible
    Private MainTooltip As Windows.Forms.ToolTip
    Private FilterComboTooltip As Windows.Forms.ToolTip
    Private ExpiredForm As frmCredentialsExired
    Private WithEvents ProofingMessageUpdate As ProofingMessages
    Private bNeedsToViewProofs As Boolean
    Public LoginOrSignOnRequest As LoginOrSignOn
    Private bCanCloseForm As Boolean
    Private _firstShow As Boolean
    Private bAllowVisible As Boolean
    Private bAllowClose As Boolean
    Private bLoadFired As Boolean
    ''' <summary>
    ''' The tray icon stays on screen until Visible is set to False or the NotifyIcon is disposed.
    ''' Closing the form alone does not remove it.
    ''' </summary>
    Private WithEvents MainNotifyIcon As NotifyIcon
    ''' <summary>
    ''' ContextMenu and MenuItem are the older Windows Forms menu classes, not ContextMenuStrip and
    ''' ToolStripMenuItem. Handlers written for one family do not fit the other.
    ''' </summary>
    Private WithEvents MainContextMenu As ContextMenu
    Private WithEvents MenuItemCredentials As MenuItem
    Private WithEvents MenuItemExit As MenuItem
    Private CurrentlyloggingIn As Boolean
    Private defaultActmaskOutputFolderId As String
    Private maxOutputFolderDisplayChars As Integer
    ''' <summary>
    ''' ReadOnly means this field can only be assigned in its declaration or in a constructor of
    ''' this class. The reference is fixed after that, but the cache object it points to can still
    ''' change state.
    ''' </summary>
    Private ReadOnly apiCache As WebserviceCache
#End Region

End Class
