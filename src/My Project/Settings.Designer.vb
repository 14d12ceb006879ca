Option Strict On
Option Explicit On

Namespace My

    ' The program's settings (Settings.settings): the update check stores its findings here, and
    ' Help > About shows them.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property update() As Boolean
            Get
                Return CType(Me("update"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("update") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property critical() As Boolean
            Get
                Return CType(Me("critical"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("critical") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property updateinfo() As String
            Get
                Return CType(Me("updateinfo"), String)
            End Get
            Set(ByVal value As String)
                Me("updateinfo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property supportURI() As String
            Get
                Return CType(Me("supportURI"), String)
            End Get
            Set(ByVal value As String)
                Me("supportURI") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("2.3")>
        Public ReadOnly Property version() As String
            Get
                Return CType(Me("version"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.ETX.My.MySettings
            Get
                Return Global.ETX.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
