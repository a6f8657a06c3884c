''' <summary>
''' Carries a person's data as plain properties: Pis, Cpf and NumeroIdentificador identifiers, name,
''' a byte Estado, schedule and level ids, an optional numeric Senha and a collection of biometric
''' DTOs. The collection is overridable in derived classes.
''' </summary>
Public Class PessoaComunicacaoDTO

#Region "Propriedades"

    Public Property Id As Integer

    Public Property Pis As String

    Public Property Cpf As String

    Public Property NumeroIdentificador As String

    Public Property Nome As String

    Public Property VerificarBiometria As Boolean

    Public Property Estado As Byte

    Public Property HorarioId As Integer

    Public Property NivelId As Integer

    Public Property Senha As Integer?

    Public Overridable Property Biometrias As ICollection(Of PessoaBiometriaComunicacaoDTO)

    Public Property NumeroProvisorio As String

    Public Property Master As Boolean

#End Region

End Class
