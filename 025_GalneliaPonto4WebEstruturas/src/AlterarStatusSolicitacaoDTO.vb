''' <summary>
''' Carries a status change for one web request, identified by payroll number and date. It holds the
''' new status, a reason and the computer name. Every property is a read/write pass-through with no
''' validation or normalization.
''' </summary>
Public Class AlterarStatusSolicitacaoDTO
    ''' <summary>
    ''' Unlike AlterarDadosFuncionarioDTO, the payroll number is stored as given. Empty strings are
    ''' not passed through Strings.NuloSeVazio.
    ''' </summary>
    Private _NumeroFolha As String
    ''' <summary>
    ''' An unset date reads back as the Date default, because Date cannot be Nothing.
    ''' </summary>
    Private _Data As Date
    Private _StatusSolicitacao As SolicitacoesWebDTO.TipoStatus
    ''' <summary>
    ''' The reason text is accepted as is: Nothing, empty or any length.
    ''' </summary>
    Private _Motivo As String
    Private _NomeComputador As String

    Public Property NumeroFolha() As String
        Get
            Return _NumeroFolha
        End Get
        Set(ByVal value As String)
            _NumeroFolha = value
        End Set
    End Property

    Public Property Data() As Date
        Get
            Return _Data
        End Get
        Set(ByVal value As Date)
            _Data = value
        End Set
    End Property

    Public Property StatusSolicitacao() As SolicitacoesWebDTO.TipoStatus
        Get
            Return _StatusSolicitacao
        End Get
        Set(ByVal value As SolicitacoesWebDTO.TipoStatus)
            _StatusSolicitacao = value
        End Set
    End Property

    Public Property Motivo() As String
        Get
            Return _Motivo
        End Get
        Set(ByVal value As String)
            _Motivo = value
        End Set
    End Property

    Public Property NomeComputador() As String
        Get
            Return _NomeComputador
        End Get
        Set(ByVal value As String)
            _NomeComputador = value
        End Set
    End Property
End Class
