Imports System.ComponentModel.DataAnnotations

''' <summary>
''' The gateway user stored in the local database (table dbo.Usuario), with the database and the
''' fingerprint reader chosen in the agent. At most one row is kept (ServicoAgente.SalvarUsuario).
''' </summary>
Public Class Usuario
    Public Property Id As Integer
    <Required, MaxLength(203)>
    Public Property Nome As String
    Public Property Email As String
    Public Property Senha As String
    Public Property BancoIdentificadorSelecionado As String
    Public Property HamsterSelecionado As Byte
End Class
