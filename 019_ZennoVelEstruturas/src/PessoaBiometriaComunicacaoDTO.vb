' One person's biometric template in transfer form: raw bytes plus a text code, keyed by Pis and
' NumeroIdentificador.
Imports Galnelia.Comunicacao
Public Class PessoaBiometriaComunicacaoDTO

    Public Property Id As Integer
    Public Property PessoaId As Integer
    Public Property Pis As String
    Public Property NumeroIdentificador As String
    Public Property Template As Byte()
    Public Property TemplateCodigo As String
    Public Property Qualidade As Integer
    Public Property Tipo As TipoBiometria
    ''' <summary>
    ''' Nullable, because a template may have no recorded finger.
    ''' </summary>
    Public Property Dedo As TipoDedo?

End Class
