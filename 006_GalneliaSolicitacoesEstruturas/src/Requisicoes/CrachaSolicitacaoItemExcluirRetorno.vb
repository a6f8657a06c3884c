Namespace Requisicoes

    ''' <summary>
    ''' CrachaSolicitacaoItemExcluirRetorno
    ''' </summary>
    Public Enum CrachaSolicitacaoItemExcluirRetorno As Byte

        ''' <summary>
        ''' Sucesso.
        ''' </summary>
        OK = 0
        ''' <summary>
        ''' Erro ao processar solicitação.
        ''' </summary>
        ErroNaRequisicao = 1

    End Enum
End Namespace
