''' <summary>
''' One employee's data: identifier, name, PIS, password, privilege, state, PIN, group, schedules,
''' card and a list of Digital templates, plus a rejection reason. Senha starts empty, Privilegio
''' starts as CommomUser and ListaDigitais starts as an empty list, so none of them begins as
''' Nothing.
''' </summary>
Public Class Funcionario

    Public Property NumeroIdentificador() As String

    Public Property Nome() As String

    Public Property Pis() As String

    Public Property MotivoRejeicao() As String

    Public Property Senha() As String = String.Empty

    Public Property Privilegio() As TipoPrivilegio = TipoPrivilegio.CommomUser

    Public Property Estado() As TipoEstadoFuncionario

    Public Property ListaDigitais() As New List(Of Digital)

    Public Property NumeroProvisorio() As String

    Public Property Pin() As String

    Public Property Grupo() As Byte

    Public Property Horarios() As String

    Public Property Cartao() As Integer

End Class
