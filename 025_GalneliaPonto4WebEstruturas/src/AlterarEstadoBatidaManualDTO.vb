''' <summary>
''' Carries a state change for one manual punch: which record (Id), the computer name recorded on
''' acceptance, and the target state. All three are plain read/write properties with no checks.
''' </summary>
Public Class AlterarEstadoBatidaManualDTO
    Private _Id As Integer
    Private _NomeComputadorAceito As String
    ''' <summary>
    ''' This is typed as the enum, while BatidasManuaisDTO.Estado exposes a Byte. Moving a state
    ''' between the two classes needs a conversion.
    ''' </summary>
    Private _Estado As BatidasManuaisDTO.TipoEstado

    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal value As Integer)
            _Id = value
        End Set
    End Property

    Public Property NomeComputadorAceito() As String
        Get
            Return _NomeComputadorAceito
        End Get
        Set(ByVal value As String)
            _NomeComputadorAceito = value
        End Set
    End Property

    Public Property Estado() As BatidasManuaisDTO.TipoEstado
        Get
            Return _Estado
        End Get
        Set(ByVal value As BatidasManuaisDTO.TipoEstado)
            _Estado = value
        End Set
    End Property
End Class
