Option Strict On
Option Explicit On

Namespace My

    'The automation server's settings (app.config); every host they name is on this machine.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1,1433;Initial Catalog=OBDAVIO_Software;User ID=sa;Password=fleet")>
        Public ReadOnly Property ConnectionString() As String
            Get
                Return CType(Me("ConnectionString"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("client@fleetdesk.example")>
        Public ReadOnly Property ClientEmail() As String
            Get
                Return CType(Me("ClientEmail"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1,1433;Initial Catalog=OBDAVIODocumentsDriver;User ID=sa;Password=fleet")>
        Public ReadOnly Property CSDriverDoc() As String
            Get
                Return CType(Me("CSDriverDoc"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("comptech@fleetdesk.example")>
        Public ReadOnly Property CompTechEmail() As String
            Get
                Return CType(Me("CompTechEmail"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("mvr@fleetdesk.example")>
        Public ReadOnly Property MVRNotificationDefaultEmail() As String
            Get
                Return CType(Me("MVRNotificationDefaultEmail"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("local-envoc-key")>
        Public ReadOnly Property EnvocApiKey() As String
            Get
                Return CType(Me("EnvocApiKey"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8091/api/v1/")>
        Public ReadOnly Property EnvocApiUrl() As String
            Get
                Return CType(Me("EnvocApiUrl"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("NO")>
        Public ReadOnly Property GoogleAPISync() As String
            Get
                Return CType(Me("GoogleAPISync"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8093/")>
        Public ReadOnly Property GoogleApiBaseUrl() As String
            Get
                Return CType(Me("GoogleApiBaseUrl"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8093/o/oauth2/v2/auth")>
        Public ReadOnly Property GoogleAuthUrl() As String
            Get
                Return CType(Me("GoogleAuthUrl"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8093/token")>
        Public ReadOnly Property GoogleTokenUrl() As String
            Get
                Return CType(Me("GoogleTokenUrl"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8093/revoke")>
        Public ReadOnly Property GoogleRevokeUrl() As String
            Get
                Return CType(Me("GoogleRevokeUrl"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.AutoSync.My.MySettings
            Get
                Return Global.AutoSync.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
