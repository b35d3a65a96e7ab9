Namespace My

    ''' <summary>
    ''' The connection settings (user-scoped, so that the connection dialog can change and save
    ''' them) and the key of the stored passwords.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")>
        Public Property Server() As String
            Get
                Return CType(Me("Server"), String)
            End Get
            Set(value As String)
                Me("Server") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("dalnovel")>
        Public Property Database() As String
            Get
                Return CType(Me("Database"), String)
            End Get
            Set(value As String)
                Me("Database") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("dalnovel")>
        Public Property DBUser() As String
            Get
                Return CType(Me("DBUser"), String)
            End Get
            Set(value As String)
                Me("DBUser") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("dalnovel")>
        Public Property DBPass() As String
            Get
                Return CType(Me("DBPass"), String)
            End Get
            Set(value As String)
                Me("DBPass") = value
            End Set
        End Property

        ''' <summary>The key of the stored passwords: application-scoped, as changing it would lock out every login.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("DalnovelHO")>
        Public ReadOnly Property KeyLogin() As String
            Get
                Return CType(Me("KeyLogin"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Dalnovel.My.MySettings
            Get
                Return Global.Dalnovel.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
