Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=")> _
        Public ReadOnly Property ConnStrSourceA() As String
            Get
                Return CType(Me("ConnStrSourceA"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("\passrem.mdb;Jet OLEDB:Database Password=")> _
        Public ReadOnly Property ConnStrSourceB() As String
            Get
                Return CType(Me("ConnStrSourceB"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.passrem.My.MySettings
            Get
                Return Global.passrem.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
