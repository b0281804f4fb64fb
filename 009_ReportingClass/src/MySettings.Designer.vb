Option Strict On
Option Explicit On


Namespace My

<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "14.0.0.0"),  _
 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
Partial Friend NotInheritable Class MySettings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

    Public Shared ReadOnly Property [Default]() As MySettings
        Get
            Return defaultInstance
        End Get
    End Property

    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1,1433;Initial Catalog=OBDAVIO_Software;User ID=sa;Password=fleet;Enlist=false")>  _
    Public ReadOnly Property CS() As String
        Get
            Return CType(Me("CS"),String)
        End Get
    End Property
End Class

<Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
Friend Module MySettingsProperty
    Friend ReadOnly Property Settings() As Global.ReportingClass.My.MySettings
        Get
            Return Global.ReportingClass.My.MySettings.Default
        End Get
    End Property
End Module
End Namespace
