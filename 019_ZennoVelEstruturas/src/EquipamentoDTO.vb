' Plain data holder for one equipment record, in which Tipo and TipoDeComunicacao stay raw Integer
' and Byte codes with no typed conversion.
Imports Galnelia.Comunicacao.EquipamentoModelo

Public Class EquipamentoDTO
    Public Property Id As Integer
    Public Property MarcaModelo As String
    Public Property Tipo As Integer
    Public Property Descricao As String
    Public Property Ip As String
    Public Property NomeComputador As String
    Public Property TipoDeComunicacao As Byte
    Public Property DesativarEnvioAutomatico As Boolean
End Class
