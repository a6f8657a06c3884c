''' <summary>
''' Groups a toolbar's name, photo, email, a string-keyed ListaBancos dictionary and a nullable
''' DiasRestantesValidadeBanco.
''' </summary>
Public Class ToolbarDTO
    Public Property Nome As String
    Public Property Foto As String
    Public Property Email As String
    Public Property ListaBancos As Dictionary(Of String, String)
    Public Property DiasRestantesValidadeBanco As Integer?
End Class
