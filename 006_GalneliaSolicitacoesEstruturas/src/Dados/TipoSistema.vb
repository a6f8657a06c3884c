Namespace Dados

    ''' <summary>
    ''' TipoSistema
    ''' </summary>
    Public Enum TipoSistema

        ''' <summary>
        ''' Ponto4.
        ''' </summary>
        Ponto4 = 1907
        ''' <summary>
        ''' AcessoNet.
        ''' </summary>
        AcessoNet = 1891
        ''' <summary>
        ''' ClubeNet.
        ''' </summary>
        ClubeNet = 2082
        ''' <summary>
        ''' Academia.
        ''' </summary>
        AcademiaNet = 2158
        ''' <summary>
        ''' MiniFolha Net.
        ''' </summary>
        MiniFolhaNet = 2170

    End Enum
End Namespace
