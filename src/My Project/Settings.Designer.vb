Option Strict On
Option Explicit On

Namespace My

    'The program's settings: user scope kept per user, application scope in K95.exe.config.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1024, 700")> _
        Public Property AppWindowSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("AppWindowSize"), Global.System.Drawing.Size)
            End Get
            Set(ByVal value As Global.System.Drawing.Size)
                Me("AppWindowSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DbPath() As String
            Get
                Return CType(Me("DbPath"), String)
            End Get
            Set(ByVal value As String)
                Me("DbPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("SteelBlue")> _
        Public Property DefColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("DefColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("DefColor") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("online.db")> _
        Public ReadOnly Property OnlineDbPath() As String
            Get
                Return CType(Me("OnlineDbPath"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1:2121")> _
        Public ReadOnly Property FtpServer() As String
            Get
                Return CType(Me("FtpServer"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8095/weather?code={0}")> _
        Public ReadOnly Property WeatherUrl() As String
            Get
                Return CType(Me("WeatherUrl"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("/tmp/k95gps")> _
        Public ReadOnly Property GpsPortName() As String
            Get
                Return CType(Me("GpsPortName"), String)
            End Get
        End Property

    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.K95.My.MySettings
            Get
                Return Global.K95.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
