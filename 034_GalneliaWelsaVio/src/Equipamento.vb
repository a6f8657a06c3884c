Imports System.ComponentModel
Imports Galnelia.Com8x

''' <summary>
''' One clock as the equipamentos table keeps it. Id Integer.MinValue marks one never saved.
''' </summary>
Public Class Equipamento
    Implements INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private _ip As String

    Public Property Id As Integer = Integer.MinValue
    Public Property Nome As String
    Public Property Modelo As Comunicacao8x.ModeloEquipamento
    Public Property TipoComunicacao As Comunicacao8x.TipoComunicacao = Comunicacao8x.TipoComunicacao.Ethernet
    ''' <summary>
    ''' Raises PropertyChanged, as the locator's address is set after the form is bound.
    ''' </summary>
    Public Property Ip As String
        Get
            Return _ip
        End Get
        Set(value As String)
            _ip = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Ip"))
        End Set
    End Property
    ''' <summary>
    ''' The clock's port in server mode, this computer's in client mode; 3000 is the 8x clocks' own.
    ''' </summary>
    Public Property Porta As Integer = 3000
    Public Property HabilitarHorarioDeVerao As Boolean
    Public Property DataVeraoInicio As Date
    Public Property DataVeraoFim As Date
    Public Property Configuracao As New EquipamentoConfiguracao("")

    Public ReadOnly Property EhPrisma As Boolean
        Get
            Return Modelo = Comunicacao8x.ModeloEquipamento.Prisma
        End Get
    End Property

    Public ReadOnly Property EhPrimme As Boolean
        Get
            Return Modelo = Comunicacao8x.ModeloEquipamento.Primme
        End Get
    End Property

    Public ReadOnly Property EhPrimmeSF As Boolean
        Get
            Return Modelo = Comunicacao8x.ModeloEquipamento.PrimmeSuperFacil
        End Get
    End Property

    Public ReadOnly Property EhSuperFacil As Boolean
        Get
            Return Modelo = Comunicacao8x.ModeloEquipamento.PrismaSuperFacil OrElse Modelo = Comunicacao8x.ModeloEquipamento.PrismaSuperFacilAdv
        End Get
    End Property

    Public ReadOnly Property EhHexa As Boolean
        Get
            Return Modelo = Comunicacao8x.ModeloEquipamento.Hexa OrElse Modelo = Comunicacao8x.ModeloEquipamento.HexaAdvanced
        End Get
    End Property

    ''' <summary>
    ''' A connection object for this clock, with its address and the communication settings of its configuration.
    ''' </summary>
    Public Function CriarObjetoComunicacao() As Comunicacao8x
        Return New Comunicacao8x With {
            .Ip = Ip,
            .Porta = Porta,
            .Modelo = Modelo,
            .ModoComunicacaoTcp = Configuracao.ModoTcp,
            .IpServidor = Configuracao.IpServidor,
            .Usuario = Configuracao.Usuario,
            .SenhaUsuario = Configuracao.SenhaUsuario,
            .DesativarICMP = Configuracao.DesativarICMP,
            .GravarLogComunicacao = Configuracao.GravarLogComunicacao}
    End Function

End Class
