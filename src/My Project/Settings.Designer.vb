
Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "11.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Conn() As String
            Get
                Return CType(Me("Conn"), String)
            End Get
            Set(ByVal value As String)
                Me("Conn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property SQLAuth() As Integer
            Get
                Return CType(Me("SQLAuth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SQLAuth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SQLServerName() As String
            Get
                Return CType(Me("SQLServerName"), String)
            End Get
            Set(ByVal value As String)
                Me("SQLServerName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SQLUserID() As String
            Get
                Return CType(Me("SQLUserID"), String)
            End Get
            Set(ByVal value As String)
                Me("SQLUserID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SQLUserPassword() As String
            Get
                Return CType(Me("SQLUserPassword"), String)
            End Get
            Set(ByVal value As String)
                Me("SQLUserPassword") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Theme() As String
            Get
                Return CType(Me("Theme"), String)
            End Get
            Set(ByVal value As String)
                Me("Theme") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property firstrun() As Boolean
            Get
                Return CType(Me("firstrun"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("firstrun") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DefaultSalesPanel() As String
            Get
                Return CType(Me("DefaultSalesPanel"), String)
            End Get
            Set(ByVal value As String)
                Me("DefaultSalesPanel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property TopUpPrint() As Boolean
            Get
                Return CType(Me("TopUpPrint"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("TopUpPrint") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyCardReader() As String
            Get
                Return CType(Me("MyCardReader"), String)
            End Get
            Set(ByVal value As String)
                Me("MyCardReader") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ItemWidth() As Integer
            Get
                Return CType(Me("ItemWidth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ItemWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ShowStudentOnly() As Boolean
            Get
                Return CType(Me("ShowStudentOnly"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ShowStudentOnly") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property moOOS() As Boolean
            Get
                Return CType(Me("moOOS"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("moOOS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property moGartaNia() As Boolean
            Get
                Return CType(Me("moGartaNia"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("moGartaNia") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property moZenbetor() As Boolean
            Get
                Return CType(Me("moZenbetor"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("moZenbetor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property moTorraNo() As Boolean
            Get
                Return CType(Me("moTorraNo"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("moTorraNo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property moSmartEllevex() As Boolean
            Get
                Return CType(Me("moSmartEllevex"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("moSmartEllevex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property moOBBETOR() As Boolean
            Get
                Return CType(Me("moOBBETOR"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("moOBBETOR") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property moTalreBex() As Boolean
            Get
                Return CType(Me("moTalreBex"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("moTalreBex") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("RESET123")> _
        Public ReadOnly Property ResetPassword() As String
            Get
                Return CType(Me("ResetPassword"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("YOUR_SMTP_PASSWORD")> _
        Public ReadOnly Property ReportSenderPassword() As String
            Get
                Return CType(Me("ReportSenderPassword"), String)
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
        Friend ReadOnly Property Settings() As Global.SYVARO.My.MySettings
            Get
                Return Global.SYVARO.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
