Namespace My
    ''' <summary>
    ''' The program's settings: the addresses of the services that it talks to. LordaNia.exe.config
    ''' holds their values; the README says how to point them at this machine. They are application-
    ''' scoped because Mono reads no user-scoped value from that file.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Public Shared ReadOnly Property [Default] As MySettings = CType(Synchronized(New MySettings()), MySettings)

        ''' <summary>The licence server's base address.</summary>
        <Global.System.Configuration.ApplicationScopedSetting(), Global.System.Configuration.DefaultSettingValue("http://127.0.0.1:8765/")>
        Public Property LicenseServer As String
            Get
                Return CStr(Me("LicenseServer"))
            End Get
            Set(value As String)
                Me("LicenseServer") = value
            End Set
        End Property

        ''' <summary>The host (host:port) whose answer tells that the internet can be reached.</summary>
        <Global.System.Configuration.ApplicationScopedSetting(), Global.System.Configuration.DefaultSettingValue("web.whatsapp.com:443")>
        Public Property ConnectionHost As String
            Get
                Return CStr(Me("ConnectionHost"))
            End Get
            Set(value As String)
                Me("ConnectionHost") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property
    End Module
End Namespace
