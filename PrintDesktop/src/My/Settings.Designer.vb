Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "11.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")> _
        Public ReadOnly Property CorpImagebuttonForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CorpImagebuttonForeColor"), Global.System.Drawing.Color)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("243, 146, 0")> _
        Public ReadOnly Property CorpImagebuttonHoverForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CorpImagebuttonHoverForeColor"), Global.System.Drawing.Color)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("White")> _
        Public ReadOnly Property CorpImagebuttonHoverBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CorpImagebuttonHoverBackColor"), Global.System.Drawing.Color)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("White")> _
        Public ReadOnly Property CorpImagebuttonBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CorpImagebuttonBackColor"), Global.System.Drawing.Color)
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

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public ReadOnly Property FontOverrideFont() As String
            Get
                Return CType(Me("FontOverrideFont"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("PrintDesktop")> _
        Public ReadOnly Property ProductName() As String
            Get
                Return CType(Me("ProductName"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8766/")> _
        Public ReadOnly Property WebsiteURL() As String
            Get
                Return CType(Me("WebsiteURL"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.PrintDesktop.My.MySettings
            Get
                Return Global.PrintDesktop.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
