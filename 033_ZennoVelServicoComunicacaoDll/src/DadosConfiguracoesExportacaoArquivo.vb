''' <summary>
''' Holds file-export settings tied to one Equipamento through EquipamentoId: the target path, the
''' Gateway or AFD format stored as a byte, the footer and append flags, and another computer's
''' name.
''' </summary>
Public Class DadosConfiguracoesExportacaoArquivo

    Public Enum TipoFormato As Byte
        Gateway = 0
        AFD = 1
    End Enum

    Public Property EquipamentoId As Integer
    Public Overridable Property Equipamento As Equipamento
    Public Property Caminho As String
    Public Property Formato As TipoFormato
    Public Property IncluirRodape As Boolean
    Public Property NomeOutroComputador As String
    Public Property AdicionarAoArquivoExistente As Boolean

End Class
