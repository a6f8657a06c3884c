' Carries the outcome of one HTTP call: ComConteudo marks success with the deserialized body, and
' ComErro marks failure with a message and, when a response existed, its status code.
Imports System.Net

Public Class RequisicaoHttpResultado(Of T)
    Public Property Erro As Boolean
    Public Property MensagemErro As String
    Public Property Conteudo As T

    ''' <summary>
    ''' Left at 0 by ComConteudo and by the ComErro overload without a status, so 0 means no status
    ''' was recorded.
    ''' </summary>
    Public Property StatusCode As HttpStatusCode

    Public Shared Function ComErro(mensagemErro As String) As RequisicaoHttpResultado(Of T)
        Return New RequisicaoHttpResultado(Of T) With {
            .Erro = True,
            .MensagemErro = mensagemErro
            }
    End Function

    Public Shared Function ComErro(mensagemErro As String, statusCode As HttpStatusCode) As RequisicaoHttpResultado(Of T)
        Return New RequisicaoHttpResultado(Of T) With {
            .Erro = True,
            .MensagemErro = mensagemErro,
            .StatusCode = statusCode
            }
    End Function

    Public Shared Function ComConteudo(conteudo As T) As RequisicaoHttpResultado(Of T)
        Return New RequisicaoHttpResultado(Of T) With {.Conteudo = conteudo}
    End Function
End Class
