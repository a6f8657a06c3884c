''' <summary>
''' Carries current and new Senha strings with a Hash, unvalidated.
''' </summary>
Public Class UsuarioAlterarSenhaDTO

#Region "Public Properties"

    Public Property SenhaAtual As String

    Public Property NovaSenha As String

    Public Property Hash As String

#End Region

End Class
