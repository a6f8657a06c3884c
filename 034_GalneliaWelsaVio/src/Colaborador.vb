''' <summary>
''' One employee, keyed by PIS, as the colaboradores table and a clock keep it.
''' </summary>
Public Class Colaborador
    Public Property Pis As String
    Public Property Nome As String
    Public Property NIdentificador As String
    Public Property VerificarDigital As Boolean
End Class
