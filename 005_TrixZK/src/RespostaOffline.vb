''' <summary>
''' Reports whether communication was cancelled or failed, its error message, and the rejected
''' employees, a list that starts empty.
''' </summary>
Public Class RespostaOffline

    Public Property ComunicacaoCancelada() As Boolean

    Public Property ErroComunicacao() As Boolean

    Public Property MensagemErro() As String

    Public Property ListaFuncionariosRejeitados() As New List(Of Funcionario)
End Class
