Namespace My
    ''' <summary>User settings: notifyiconcount counts the chart hints already shown.</summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property notifyiconcount() As Integer
            Get
                Return CType(Me("notifyiconcount"), Integer)
            End Get
            Set(value As Integer)
                Me("notifyiconcount") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.Liquiter.My.MySettings
            Get
                Return Global.Liquiter.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
