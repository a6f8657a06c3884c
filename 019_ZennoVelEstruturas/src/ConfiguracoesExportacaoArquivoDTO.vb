''' <summary>
''' Holds file export settings for one equipment Id: the path, a Byte-backed format (Gateway 0, AFD
''' 1), footer inclusion, and whether to save, append to an existing file or write to another named
''' computer.
''' </summary>
Public Class ConfiguracoesExportacaoArquivoDTO

    Public Enum TipoFormato As Byte
        Gateway = 0
        AFD = 1
    End Enum

    Public Property EquipamentoId As Integer
    Public Property Caminho As String
    Public Property Formato As TipoFormato
    Public Property IncluirRodape As Boolean
    Public Property SalvarArquivo As Boolean
    Public Property SalvarOutroComputador As Boolean
    Public Property NomeOutroComputador As String
    Public Property AdicionarAoArquivoExistente As Boolean

End Class
