''' <summary>
''' Pairs a property name with a message; both are set in the constructor and stay writable
''' afterwards.
''' </summary>
Public Class Erro

#Region "Construtor"

    Sub New(propriedade As String, mensagem As String)

        Me.Propriedade = propriedade
        Me.Mensagem = mensagem

    End Sub

#End Region

#Region "Propriedades"

    Public Property Propriedade As String

    Public Property Mensagem As String

#End Region

End Class
