''' <summary>
''' Represents one manual time punch: who made it, when, where and with what precision, the
''' justification, the acceptance state and the accepting computer's name. The ComClass attribute
''' exposes it to COM under the GUIDs below. The state is held as a TipoEstado enum but published as
''' a Byte through Estado.
''' </summary>
<ComClass(BatidasManuaisDTO.ClassId, BatidasManuaisDTO.InterfaceId, BatidasManuaisDTO.EventsId)>
Public Class BatidasManuaisDTO
    ''' <summary>
    ''' COM clients locate the class and its interfaces by these GUIDs. Changing them breaks
    ''' existing registrations.
    ''' </summary>
    Public Const ClassId As String = "13fed829-3ec3-40c6-9817-3992fb81cec7"
    Public Const InterfaceId As String = "db41d842-915a-4785-be93-289902e4350d"
    Public Const EventsId As String = "35d31abd-bb6a-4c7e-a450-58e9540b6033"

    Private _id As Integer
    Private _numeroFolha As String
    Private _dataHora As DateTime
    Private _localizacao As String
    Private _precisao As String
    Private _justificativa As String
    Private _estado As TipoEstado
    Private _nomeComputadorAceito As String
    Private _nome As String

    ''' <summary>
    ''' Byte-backed, so Estado can convert to and from Byte directly. 0 means pending and 1 means
    ''' accepted.
    ''' </summary>
    Public Enum TipoEstado As Byte
        Pendente = 0
        Aceito = 1
    End Enum

    ''' <summary>
    ''' VB identifiers are case-insensitive, so _Id, _NumeroFolha and the others in these accessors
    ''' are the lower-case fields declared above.
    ''' </summary>
    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal value As Integer)
            _Id = value
        End Set
    End Property
    Public Property NumeroFolha() As String
        Get
            Return _NumeroFolha
        End Get
        Set(ByVal value As String)
            _NumeroFolha = value
        End Set
    End Property
    Public Property DataHora() As DateTime
        Get
            Return _DataHora
        End Get
        Set(ByVal value As DateTime)
            _DataHora = value
        End Set
    End Property
    Public Property Localizacao() As String
        Get
            Return _Localizacao
        End Get
        Set(ByVal value As String)
            _Localizacao = value
        End Set
    End Property
    Public Property Precisao() As String
        Get
            Return _Precisao
        End Get
        Set(ByVal value As String)
            _Precisao = value
        End Set
    End Property
    Public Property Justificativa() As String
        Get
            Return _Justificativa
        End Get
        Set(ByVal value As String)
            _Justificativa = value
        End Set
    End Property
    ''' <summary>
    ''' Estado is published as a Byte and converted with CType in both directions. CType does not
    ''' check that a value belongs to TipoEstado. For example, setting 2 stores an enum value with
    ''' no named member, and the getter returns 2.
    ''' </summary>
    Public Property Estado() As Byte
        Get
            Return CType(Me._estado, Byte)
        End Get
        Set(ByVal value As Byte)
            Me._estado = CType(value, TipoEstado)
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
    Public Property Nome() As String
        Get
            Return _Nome
        End Get
        Set(ByVal value As String)
            _Nome = value
        End Set
    End Property
End Class
