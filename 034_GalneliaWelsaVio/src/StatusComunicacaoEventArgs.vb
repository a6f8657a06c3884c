''' <summary>
''' Event arguments carrying a message and two integers; the constructor sets all three, and the
''' properties stay publicly writable afterward.
''' </summary>
Public Class StatusComunicacaoEventArgs
    Inherits EventArgs

    Public Property [Mensagem] As String
    Public Property [Passo] As Integer
    Public Property [Total] As Integer

    Public Sub New(ByVal mensagem As String, ByVal passo As Integer, ByVal total As Integer)
        Me.Mensagem = mensagem
        Me.Passo = passo
        Me.Total = total

    End Sub

End Class
