Option Strict On
Option Explicit On

Namespace My

    'The library's settings: the remote folder that SuperVision drops its files into, the SFTP server's port and host key
    'fingerprint, the main database.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("/outgoing")>
        Public ReadOnly Property InputDirectory() As String
            Get
                Return CType(Me("InputDirectory"), String)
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
         Global.System.Configuration.DefaultSettingValueAttribute("2222")>
        Public ReadOnly Property SftpPort() As Integer
            Get
                Return CType(Me("SftpPort"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property SftpHostKeyFingerprint() As String
            Get
                Return CType(Me("SftpHostKeyFingerprint"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8090/Request/sver/Orders/CreateOrder")>
        Public ReadOnly Property CreateOrderUrl() As String
            Get
                Return CType(Me("CreateOrderUrl"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.SuperVision.My.MySettings
            Get
                Return Global.SuperVision.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
