Namespace Requisicoes

    ''' <summary>
    ''' CrachaSolicitacaoAlterarRetorno
    ''' </summary>
    Public Enum CrachaSolicitacaoAlterarRetorno As Byte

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
