' Carries the settings of one communication schedule: frequency, start date, time, repeat
' interval, send and receive flags and target equipment. ListarTiposFrequencia reads no instance
' state and turns the nested enum into id/description pairs.
Imports System.ComponentModel

Public Class AgendamentoComunicacaoDadosDTO

    Public Property Id As Integer

    Public Property Descricao As String

    Public Property Frequencia As TipoFrequencia

    Public Property DataInicio As Date

    Public Property HoraAgendamento As String

    Public Property RepetirMinutos As Integer

    Public Property EnviarDataHora As Boolean

    Public Property EnviarListaPessoas As Boolean

    Public Property NaoEnviarBloqueados As Boolean

    Public Property SomenteVerificarBiometriaDesmarcado As Boolean

    Public Property ReceberRegistros As Boolean

    Public Property ReceberPessoas As Boolean

    Public Property UltimaExecucao As Date?

    Public Property Equipamentos As ICollection(Of DadosAgendamentoEquipamento)

    ''' <summary>
    ''' Builds a new list on each call, with one entry per member in ascending value order. Id is
    ''' the numeric value, so Diariamente gives 0 and Repetidamente gives 3. Descricao is the
    ''' helper's text for that member, passed through the translator.
    ''' </summary>
    Public Function ListarTiposFrequencia() As IEnumerable(Of DadosCombo)

        Dim lista = New List(Of DadosCombo)

        For Each item As TipoFrequencia In [Enum].GetValues(GetType(TipoFrequencia))
            lista.Add(New DadosCombo With {
                .Id = Convert.ToInt32(item),
                .Descricao = Traducao.Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(item))
            })
        Next

        Return lista
    End Function

    Public Enum TipoFrequencia As Byte
        <Description("Diariamente")> Diariamente
        <Description("Semanalmente")> Semanalmente
        <Description("Mensalmente")> Mensalmente
        <Description("Repetidamente")> Repetidamente
    End Enum

End Class
