Namespace Dominios

    ''' <summary>Layout of the punch file that the export writes; any other value of DadosConfiguracoesExportacaoArquivo.Formato is the AFD.</summary>
    Public Enum FormatoLayoutArquivoExportarBatidas As Byte
        Padrao = DadosConfiguracoesExportacaoArquivo.TipoFormato.Gateway
    End Enum

End Namespace
