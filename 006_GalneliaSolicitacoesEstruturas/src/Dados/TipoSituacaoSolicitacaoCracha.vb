Namespace Dados

    ''' <summary>
    ''' TipoSituacaoSolicitacaoCracha
    ''' </summary>
    Public Enum TipoSituacaoSolicitacaoCracha As Byte

        ''' <summary>
        ''' Aberto.
        ''' </summary>
        Aberto = 0
        ''' <summary>
        ''' Produzindo.
        ''' </summary>
        Produzindo = 1
        ''' <summary>
        ''' Entrega.
        ''' </summary>
        Entrega = 2
        ''' <summary>
        ''' Concluido.
        ''' </summary>
        Concluido = 3

    End Enum
End Namespace
