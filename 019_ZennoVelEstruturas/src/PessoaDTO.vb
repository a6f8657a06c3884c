''' <summary>
''' Carries one person's summary data, with UltimaAlteracao and UltimoEnvio held as strings, a count
''' in QuantidadeBiometrias, and NivelId left Nothing when no level is set.
''' </summary>
Public Class PessoaDTO

    Public Property Id As Integer
    Public Property Pis As String
    Public Property Cpf As String
    Public Property NumeroIdentificador As String
    Public Property Nome As String
    Public Property VerificarBiometria As Boolean
    Public Property UltimaAlteracao As String
    Public Property UltimoEnvio As String

    Public Property QuantidadeBiometrias As Integer
    Public Property NivelId As Integer?
    Public Property NumeroProvisorio As String

End Class
