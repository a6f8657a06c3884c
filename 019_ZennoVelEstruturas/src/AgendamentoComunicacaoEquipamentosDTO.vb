Imports Galnelia.Comunicacao

Public Class AgendamentoComunicacaoEquipamentosDTO

    Public Property Id As Integer

    Public Property Descricao As String

    ''' <summary>
    ''' Uses the TipoFrequencia enum from Galnelia.Comunicacao, not the one nested in
    ''' AgendamentoComunicacaoDadosDTO; the two are separate types.
    ''' </summary>
    Public Property Frequencia As DadosAgendamentoComunicacao.TipoFrequencia

    Public Property DataInicio As Date

    Public Property HoraAgendamento As String

    Public Property RepetirMinutos As Integer

    Public Property EnviarDataHora As Boolean

    Public Property EnviarListaPessoas As Boolean

    Public Property NaoEnviarBloqueados As Boolean

    Public Property SomenteVerificarBiometriaDesmarcado As Boolean

    Public Property ReceberRegistros As Boolean

    Public Property ReceberPessoas As Boolean

    Public Property Equipamentos As ICollection(Of DadosAgendamentoEquipamento)

End Class
