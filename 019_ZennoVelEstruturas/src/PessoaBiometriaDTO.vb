' Biometric record for display, with nullable date, finger and quality, and text properties
' derived from the enums.
Imports Galnelia.Comunicacao

Public Class PessoaBiometriaDTO

    Public Property Id As Integer
    Public Property Data As Date?
    Public Property Dedo As TipoDedo?
    Public Property Qualidade As Integer?
    Public Property Tipo As TipoBiometria
    Public ReadOnly Property TipoDoDedo As String
        Get
            ' With no finger set, it shows the translated word for unknown in parentheses, like
            ' "(Desconhecido)".
            If Dedo.HasValue Then
                Return RetornarDescricaoValorEnum(Dedo.Value)
            Else
                Return $"({Traducao.Tradutor.Traduzir("Desconhecido")})"
            End If
        End Get
    End Property
    Public ReadOnly Property TipoDeBiometria As String
        Get
            ' Text comes from the TipoBiometria value and is not translated.
            Return RetornarDescricaoValorEnum(Tipo)
        End Get
    End Property

End Class
