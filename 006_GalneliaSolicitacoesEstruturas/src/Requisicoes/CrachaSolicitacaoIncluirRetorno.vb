Namespace Requisicoes

    ''' <summary>
    ''' CrachaSolicitacaoIncluirRetorno
    ''' </summary>
    Public Enum CrachaSolicitacaoIncluirRetorno As Byte

        ''' <summary>
        ''' Sucesso.
        ''' </summary>
        OK = 0
        ''' <summary>
        ''' Revenda não encontrada.
        ''' </summary>
        RevendaNaoEncontrada = 1
        ''' <summary>
        ''' Erro ao processar solicitação.
        ''' </summary>
        ErroNaRequisicao = 2

    End Enum
End Namespace
