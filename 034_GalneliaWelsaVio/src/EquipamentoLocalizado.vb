''' <summary>
''' Carries two independently settable string values, Ip and Modelo, with no validation or other
''' behavior.
''' </summary>
Public Class EquipamentoLocalizado
    Public Property Ip As String
    Public Property Modelo As String
End Class
