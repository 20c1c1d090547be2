Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' Application settings, read from pay.exe.config (applicationSettings/pay.My.MySettings) when
    ''' it holds them, else the defaults below.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>The licence service (WCF, basicHttp) that LicenseMgmt talks to.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://203.0.113.10/4POSLicense/Licensing.svc")>
        Public ReadOnly Property LicenseServiceUrl() As String
            Get
                Return CType(Me("LicenseServiceUrl"), String)
            End Get
        End Property

        ''' <summary>The update server (the licence service's host) that Help, Download Latest 4PAY Upgrade downloads from.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:1435/")>
        Public ReadOnly Property UpdateServerUrl() As String
            Get
                Return CType(Me("UpdateServerUrl"), String)
            End Get
        End Property

        ''' <summary>The SMTP server that e-mails pay slips and IRP5 forms.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")>
        Public ReadOnly Property SmtpHost() As String
            Get
                Return CType(Me("SmtpHost"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("25")>
        Public ReadOnly Property SmtpPort() As Integer
            Get
                Return CType(Me("SmtpPort"), Integer)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.pay.My.MySettings
            Get
                Return Global.pay.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
