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

        ' The mail server SenEmail sends through: the local stand-in (stubs/SmtpServer) on this
        ' machine; the .config file beside the program may point it elsewhere.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")> _
        Public ReadOnly Property SmtpHost() As String
            Get
                Return CType(Me("SmtpHost"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("2525")> _
        Public ReadOnly Property SmtpPort() As Integer
            Get
                Return CType(Me("SmtpPort"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public ReadOnly Property SmtpEnableSsl() As Boolean
            Get
                Return CType(Me("SmtpEnableSsl"), Boolean)
            End Get
        End Property

        ' The account SenEmail signs in with, kept in the .config file beside the program and
        ' not in the code.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("sender@mail.example")> _
        Public ReadOnly Property SmtpUser() As String
            Get
                Return CType(Me("SmtpUser"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("YOUR_SMTP_PASSWORD")> _
        Public ReadOnly Property SmtpPassword() As String
            Get
                Return CType(Me("SmtpPassword"), String)
            End Get
        End Property
    End Class
End Namespace
