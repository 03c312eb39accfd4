Namespace My

    '''<summary>
    '''  The program's settings. The seismic-hazard service URL points at this machine, where the
    '''  local stand-in of the service runs (stubs/SeismicService); the .config file beside the
    '''  program may change it.
    '''</summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8015/Service.asmx")> _
        Public ReadOnly Property ParametriSismici_com_dormeto_www_Service() As String
            Get
                Return CType(Me("ParametriSismici_com_dormeto_www_Service"), String)
            End Get
        End Property
    End Class
End Namespace
