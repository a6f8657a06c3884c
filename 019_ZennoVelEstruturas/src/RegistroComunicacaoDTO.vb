''' <summary>
''' Describes one communication record from an equipment: its Id, Nsr, timestamp, Pis and Matricula.
''' It also stores a Byte-backed direction (Registro 0, Entrada 1, Saida 2) and an access result,
''' where 0 is Liberado and 1 to 3 are denial kinds.
''' </summary>
Public Class RegistroComunicacaoDTO

    Public Enum TipoAcesso As Byte
        Liberado = 0
        Negado = 1
        NegadoPorBloqueioPessoa = 2
        NegadoPorHorario = 3
    End Enum

    Public Enum TipoSentido As Byte

        Registro = 0
        Entrada = 1
        Saida = 2

    End Enum

    Public Property Id As Integer
    Public Property Nsr As Integer
    Public Property DataHora As DateTime
    Public Property Pis As String
    Public Property Matricula As String
    Public Property Sentido As TipoSentido
    Public Property Tipo As TipoAcesso
    Public Property EquipamentoId As Integer

End Class
