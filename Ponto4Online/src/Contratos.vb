Imports System.Runtime.Serialization
Imports System.ServiceModel

''' <summary>
''' The online server (Online, hosted by the Ponto4Online service) as its clients call it over net.tcp.
''' </summary>
<ServiceContract(CallbackContract:=GetType(IComunicacaoCallback))>
Public Interface IServidorComunicacao

    ''' <summary>True while the device is connected.</summary>
    <OperationContract()>
    Function RetornaStatusComunicacao(equipamentoId As Integer) As Boolean

    ''' <summary>Subscribes the calling client to the callbacks (accesses as they happen).</summary>
    <OperationContract()>
    Sub AdicionarClienteContexto()

    ''' <summary>Releases an access by hand; it reaches the subscribed clients as AcessoOnline.</summary>
    <OperationContract()>
    Sub LiberarAcesso(nIdentificador As String, equipamentoId As Integer)

End Interface

''' <summary>What the server sends to its subscribed clients; one-way, so a slow client does not hold the server.</summary>
Public Interface IComunicacaoCallback

    <OperationContract(IsOneWay:=True)>
    Sub FimComunicacao(Resultado As RespostaComunicacao)

    <OperationContract(IsOneWay:=True)>
    Sub LinhaDadosRetorno(Linha() As DadosCelula)

    <OperationContract(IsOneWay:=True)>
    Sub Progresso(Mensagem As String, Atual As Integer, Total As Integer)

    <OperationContract(IsOneWay:=True)>
    Sub Mensagem(Mensagem As String)

    <OperationContract(IsOneWay:=True)>
    Sub AcessoOnline(dadosAcesso As DadosAcessoOnline)

    <OperationContract(IsOneWay:=True)>
    Sub Sincronizou()

    <OperationContract(IsOneWay:=True)>
    Sub FuncionarioNaoEncontrado(matricula As String)

End Interface

<DataContract()>
Public Class RespostaComunicacao
End Class

<DataContract()>
Public Class DadosCelula
End Class

''' <summary>One access at a device: who (identifier, PIS), where, when, and whether it was denied and why.</summary>
<DataContract()>
Public Class DadosAcessoOnline
    <DataMember()> Public Property NIdentificador As String
    <DataMember()> Public Property PIS As String
    <DataMember()> Public Property EquipamentoId As Integer
    <DataMember()> Public Property Data As Date
    <DataMember()> Public Property Hora As String
    <DataMember()> Public Property Negado As Boolean
    <DataMember()> Public Property Mensagem As String
End Class
