Namespace My

    ''' <summary>The viewer's user settings: the chosen filters ("(id)" each), clearing and maximising on access.</summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Equipamentos() As String
            Get
                Return CType(Me("Equipamentos"), String)
            End Get
            Set(value As String)
                Me("Equipamentos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Departamentos() As String
            Get
                Return CType(Me("Departamentos"), String)
            End Get
            Set(value As String)
                Me("Departamentos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property NaoLimparDados() As Boolean
            Get
                Return CType(Me("NaoLimparDados"), Boolean)
            End Get
            Set(value As Boolean)
                Me("NaoLimparDados") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property MaximizarEmAcessos() As Boolean
            Get
                Return CType(Me("MaximizarEmAcessos"), Boolean)
            End Get
            Set(value As Boolean)
                Me("MaximizarEmAcessos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property TempoLimparTela() As String
            Get
                Return CType(Me("TempoLimparTela"), String)
            End Get
            Set(value As String)
                Me("TempoLimparTela") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.VisuPonto4.My.MySettings
            Get
                Return Global.VisuPonto4.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
