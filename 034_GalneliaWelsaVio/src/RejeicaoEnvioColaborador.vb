''' <summary>
''' Plain data holder of four string properties with no validation, each starting as Nothing.
''' </summary>
Public Class RejeicaoEnvioColaborador
    Public Property NIdentificador As String
    Public Property Nome As String
    Public Property Pis As String
    Public Property Motivo As String
End Class
