Namespace My
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Host=127.0.0.1;Port=5432;Database=dpm;Username=dpm;Password=dpm")>
        Public ReadOnly Property DPMConnectionString() As String
            Get
                Return CType(Me("DPMConnectionString"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Archiv")>
        Public ReadOnly Property DocArchivPath() As String
            Get
                Return CType(Me("DocArchivPath"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.DPM2016.My.MySettings
            Get
                Return Global.DPM2016.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
