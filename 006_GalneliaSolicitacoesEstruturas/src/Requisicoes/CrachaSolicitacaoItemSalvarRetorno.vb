Namespace Requisicoes

    ''' <summary>
    ''' CrachaSolicitacaoItemSalvarRetorno
    ''' </summary>
    Public Enum CrachaSolicitacaoItemSalvarRetorno As Byte

        ''' <summary>
        ''' Sucesso.
        ''' </summary>
        OK = 0
        ''' <summary>
        ''' Foto muito grande.
        ''' </summary>
        FotoMuitoGrande = 1
        ''' <summary>
        ''' Erro ao processar solicitação.
        ''' </summary>
        ErroNaRequisicao = 2

    End Enum
End Namespace
