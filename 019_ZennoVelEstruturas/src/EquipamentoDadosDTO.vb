' Carries an equipment's identity, network address and settings, with the equipment type and
' communication kind held as TipoEquipamento and TipoComunicacao values instead of the raw numbers
' EquipamentoDTO uses.
Imports Galnelia.Comunicacao
Imports Galnelia.Comunicacao.EquipamentoModelo

Public Class EquipamentoDadosDTO
    Public Property Id As Integer
    Public Property Descricao As String
    Public Property Tipo As TipoEquipamento
    Public Property TipoDeComunicacao As TipoComunicacao
    Public Property Ip As String
    Public Property Configuracao As String
    Public Property NomeComputador As String
    Public Property RecebeuConfiguracao As Boolean
    Public Property VersaoServicoComunicacao As String
    Public Property IdentificarIPAutomaticamenteRedeLocal As Boolean
    Public Property DesativarEnvioAutomatico As Boolean
End Class
