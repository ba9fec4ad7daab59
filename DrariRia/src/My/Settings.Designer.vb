Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "11.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                   If Not addedHandler Then
                        SyncLock addedHandlerLockObject
                            If Not addedHandler Then
                                AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                                addedHandler = True
                            End If
                        End SyncLock
                    End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Default")> _
        Public Property DefaultLoginMethod() As Global.DrariRia.DrariRiaEnums.LoginMethod
            Get
                Return CType(Me("DefaultLoginMethod"), Global.DrariRia.DrariRiaEnums.LoginMethod)
            End Get
            Set
                Me("DefaultLoginMethod") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Docmail")> _
        Public ReadOnly Property CompanyName() As String
            Get
                Return CType(Me("CompanyName"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("PrintDesktop")> _
        Public ReadOnly Property ApplicationName() As String
            Get
                Return CType(Me("ApplicationName"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Live")> _
        Public ReadOnly Property Environment() As String
            Get
                Return CType(Me("Environment"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8766/Api/DMWS.asmx")> _
        Public ReadOnly Property ApiURL() As String
            Get
                Return CType(Me("ApiURL"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8766/Terms")> _
        Public ReadOnly Property TosWebPage() As String
            Get
                Return CType(Me("TosWebPage"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8766/sso/jwks.json")> _
        Public ReadOnly Property JwkPathOrUrl() As String
            Get
                Return CType(Me("JwkPathOrUrl"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public ReadOnly Property SingleSignOn() As Integer
            Get
                Return CType(Me("SingleSignOn"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public ReadOnly Property ApplyKeyExchange() As Boolean
            Get
                Return CType(Me("ApplyKeyExchange"), Boolean)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("50")> _
        Public ReadOnly Property ExpiryMinutesPercent() As Integer
            Get
                Return CType(Me("ExpiryMinutesPercent"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("PrintDesktopProfile")> _
        Public ReadOnly Property ProfileDataSetName() As String
            Get
                Return CType(Me("ProfileDataSetName"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("LocalApplicationData")> _
        Public ReadOnly Property SpecialFolderName() As String
            Get
                Return CType(Me("SpecialFolderName"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("PrintDesktop")> _
        Public ReadOnly Property RootFolderName() As String
            Get
                Return CType(Me("RootFolderName"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("5")> _
        Public ReadOnly Property WatchFilesSeconds() As Integer
            Get
                Return CType(Me("WatchFilesSeconds"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public ReadOnly Property AllowNoCSVFile() As Boolean
            Get
                Return CType(Me("AllowNoCSVFile"), Boolean)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public ReadOnly Property IgnoreHiddenFiles() As Boolean
            Get
                Return CType(Me("IgnoreHiddenFiles"), Boolean)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public ReadOnly Property IgnoreTempFiles() As Boolean
            Get
                Return CType(Me("IgnoreTempFiles"), Boolean)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute(".pdf")> _
        Public ReadOnly Property SupportedDocFileTypes() As String
            Get
                Return CType(Me("SupportedDocFileTypes"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute(".csv,.txt,.xls,.xlsx")> _
        Public ReadOnly Property SupportedAddressFileTypes() As String
            Get
                Return CType(Me("SupportedAddressFileTypes"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("500")> _
        Public ReadOnly Property MaximumLibraryItems() As Integer
            Get
                Return CType(Me("MaximumLibraryItems"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public ReadOnly Property LogMonitorCalls() As Boolean
            Get
                Return CType(Me("LogMonitorCalls"), Boolean)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 189, 221")> _
        Public ReadOnly Property LoginButtonColour() As Global.System.Drawing.Color
            Get
                Return CType(Me("LoginButtonColour"), Global.System.Drawing.Color)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 189, 221")> _
        Public ReadOnly Property LoginButtonBorderColour() As Global.System.Drawing.Color
            Get
                Return CType(Me("LoginButtonBorderColour"), Global.System.Drawing.Color)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("White")> _
        Public ReadOnly Property LoginButtonForeColour() As Global.System.Drawing.Color
            Get
                Return CType(Me("LoginButtonForeColour"), Global.System.Drawing.Color)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Gray")> _
        Public ReadOnly Property LoginButtonHoverColour() As Global.System.Drawing.Color
            Get
                Return CType(Me("LoginButtonHoverColour"), Global.System.Drawing.Color)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Gray")> _
        Public ReadOnly Property LoginButtonHoverBorderColour() As Global.System.Drawing.Color
            Get
                Return CType(Me("LoginButtonHoverBorderColour"), Global.System.Drawing.Color)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 189, 221")> _
        Public ReadOnly Property DefaultPanelHeaderColour() As Global.System.Drawing.Color
            Get
                Return CType(Me("DefaultPanelHeaderColour"), Global.System.Drawing.Color)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("115, 189, 221")> _
        Public ReadOnly Property CorpPanelHeaderColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CorpPanelHeaderColor"), Global.System.Drawing.Color)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.DrariRia.My.MySettings
            Get
                Return Global.DrariRia.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
