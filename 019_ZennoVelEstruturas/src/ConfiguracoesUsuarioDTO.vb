''' <summary>
''' A key and value pair, both strings, for one user setting.
''' </summary>
Public Class ConfiguracoesUsuarioDTO
    Public Property Chave As String
    Public Property Valor As String
End Class
