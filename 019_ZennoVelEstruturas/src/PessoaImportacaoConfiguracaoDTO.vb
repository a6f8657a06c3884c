''' <summary>
''' Holds a start and a length for each imported field: identifier, Cpf, name, state, schedule,
''' access level, Pis and Senha. Both values are stored as strings, so this class does no numeric
''' conversion or range check. EstadoPadrao holds a default TipoEstado value.
''' </summary>
Public Class PessoaImportacaoConfiguracaoDTO

#Region "Propriedades"

    Public Property NumeroIdentificadorInicio As String

    Public Property NumeroIdentificadorTamanho As String

    Public Property CpfInicio As String

    Public Property CpfTamanho As String

    Public Property NomeInicio As String

    Public Property NomeTamanho As String

    Public Property EstadoInicio As String

    Public Property EstadoTamanho As String

    Public Property HorarioInicio As String

    Public Property HorarioTamanho As String

    Public Property NivelAcessoInicio As String

    Public Property NivelAcessoTamanho As String

    Public Property NumeroPisInicio As String

    Public Property NumeroPisTamanho As String

    Public Property SenhaInicio As String

    Public Property SenhaTamanho As String

    Public Property EstadoPadrao As PessoaDadosDTO.TipoEstado

#End Region

End Class
