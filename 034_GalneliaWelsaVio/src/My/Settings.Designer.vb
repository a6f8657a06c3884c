Namespace My

    ''' <summary>The user settings the screens read and save.</summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>The locator's network, as its combo index.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property RedeSelecionada() As String
            Get
                Return CType(Me("RedeSelecionada"), String)
            End Get
            Set(value As String)
                Me("RedeSelecionada") = value
            End Set
        End Property

        ''' <summary>The model of the employees' files, as its combo index.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property TipoEquipamentoExportacao() As String
            Get
                Return CType(Me("TipoEquipamentoExportacao"), String)
            End Get
            Set(value As String)
                Me("TipoEquipamentoExportacao") = value
            End Set
        End Property

        ''' <summary>True/False: list the clock after a send or delete without asking; empty: ask.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property AutoListarManutencaoColaboradores() As String
            Get
                Return CType(Me("AutoListarManutencaoColaboradores"), String)
            End Get
            Set(value As String)
                Me("AutoListarManutencaoColaboradores") = value
            End Set
        End Property

        ''' <summary>The last AFD file written.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property CaminhoArquivoAfd() As String
            Get
                Return CType(Me("CaminhoArquivoAfd"), String)
            End Get
            Set(value As String)
                Me("CaminhoArquivoAfd") = value
            End Set
        End Property

        ''' <summary>Whether the AFD file gets its header and trailer.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property IncluirCabecalhoRodapeArquivoAfd() As Boolean
            Get
                Return CType(Me("IncluirCabecalhoRodapeArquivoAfd"), Boolean)
            End Get
            Set(value As Boolean)
                Me("IncluirCabecalhoRodapeArquivoAfd") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Galnelia.WelsaVio.My.MySettings
            Get
                Return Global.Galnelia.WelsaVio.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
