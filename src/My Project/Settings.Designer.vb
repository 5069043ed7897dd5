Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The application settings: the address of each web service the EAM clients call. A value in
    ''' PriroTra.exe.config takes the place of the default given here.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.brideto.com/soap/eam.asmx")>  _
        Public ReadOnly Property PriroTra_com_brideto_www_EAM() As String
            Get
                Return CType(Me("PriroTra_com_brideto_www_EAM"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://dev2.brideto.com/soap/eam.asmx")>  _
        Public ReadOnly Property PriroTra_com_brideto_dev2_EAM() As String
            Get
                Return CType(Me("PriroTra_com_brideto_dev2_EAM"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www-staging/soap/eam.asmx")>  _
        Public ReadOnly Property PriroTra_WebReference_EAM() As String
            Get
                Return CType(Me("PriroTra_WebReference_EAM"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://sfstvmgbweb01/soap/eam.asmx")>  _
        Public ReadOnly Property PriroTra_sfstvmgbapp01_EAM() As String
            Get
                Return CType(Me("PriroTra_sfstvmgbapp01_EAM"), String)
            End Get
        End Property
    End Class

    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.PriroTra.My.MySettings
            Get
                Return Global.PriroTra.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
