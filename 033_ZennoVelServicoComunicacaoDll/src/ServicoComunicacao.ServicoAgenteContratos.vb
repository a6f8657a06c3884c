' Stores agent-side state through a data context: one saved user record and the set of monitored
' equipment ids, with each method opening and disposing its own GatewayClienteContexto. Automatic
' sends go through a shared delegate. The WCF duplex contract has service operations that clients
' call and one-way callbacks that let the service push gateway and equipment status back to them.
Imports System.ComponentModel
Imports System.ServiceModel
Imports ZennoVel.Estruturas


Public Class ServicoAgente

    Public Sub SalvarUsuario(usuario As Usuario)

        Using contexto As New GatewayClienteContexto()

            ' The first stored user is removed and the new one is added, and the single
            ' SaveChanges commits both changes, so each save replaces that record.
            Dim userAntigo As Usuario = contexto.Usuarios.FirstOrDefault

            If userAntigo IsNot Nothing Then
                contexto.Usuarios.Remove(userAntigo)
            End If

            contexto.Usuarios.Add(usuario)

            contexto.SaveChanges()

        End Using

    End Sub

    Public Function RetornarDadosUsuario() As Usuario

        Using contexto As New GatewayClienteContexto()

            ' Returns Nothing when no user has been saved yet.
            Return contexto.Usuarios.FirstOrDefault

        End Using

    End Function

    Public Sub SalvarListaEquipamentos(listaEquipamentosId As List(Of Integer))

        ' Existing ids are deleted and committed in a separate context first, so the list passed
        ' in becomes the whole stored set; an empty list leaves no equipment.
        DeletarEquipamentos()

        Using contexto As New GatewayClienteContexto()
            For Each equipamentoId In listaEquipamentosId
                contexto.Equipamentos.Add(New Estruturas.Equipamento() With {.Id = equipamentoId})
            Next

            contexto.SaveChanges()
        End Using
    End Sub

    Public Function RetornarListaEquipamentos() As List(Of Estruturas.Equipamento)

        Using contexto As New GatewayClienteContexto()

            ' ToList loads the rows before End Using disposes the context; returning the query
            ' itself would defer its execution past disposal.
            Return contexto.Equipamentos.ToList()

        End Using

    End Function

    Public Function RetornarListaEquipamentosId() As IList(Of Integer)

        Using contexto As New GatewayClienteContexto()

            Return contexto.Equipamentos.Select(Function(equipamento) equipamento.Id).ToList()

        End Using

    End Function

    ''' <summary>
    ''' The automatic send of the service running in this process (IniciarMonitoramentoEnvioAutomatico sets it).
    ''' </summary>
    Friend Shared ProcessarEnvioAutomatico As Action(Of Integer)

    ''' <summary>
    ''' Precondition: the delegate must already be assigned, because invoking a Nothing delegate
    ''' throws NullReferenceException.
    ''' </summary>
    Public Shared Sub RealizarEnvioAutomatico(equipamentoId As Integer)
        ProcessarEnvioAutomatico(equipamentoId)
    End Sub

    Public Sub DeletarEquipamentos()

        Using contexto As New GatewayClienteContexto()
            contexto.Equipamentos.RemoveRange(contexto.Equipamentos.ToList)
            contexto.SaveChanges()

        End Using
    End Sub

End Class


Partial Public Class ServicoComunicacao
    Implements IWcfServicoComunicacao

    ''' <summary>
    ''' Conectando is 0, so it is the default value of an uninitialized variable of this type.
    ''' </summary>
    Public Enum EstadoConexaoSignalR
        <Description("Conectado")>
        Conectado = 1

        <Description("Conectando")>
        Conectando = 0

        <Description("Reconectando")>
        Reconectando = 2

        <Description("Desconectado")>
        Desconectado = 3
    End Enum

End Class

''' <summary>
''' Declara os serviços WCF
''' </summary>
<ServiceContract(CallbackContract:=GetType(IWcfServicoComunicacaoCallback))>
Public Interface IWcfServicoComunicacao

    ''' <summary>
    ''' One-way, so the client neither waits for completion nor sees service faults, unlike the
    ''' request-reply operations below.
    ''' </summary>
    <OperationContract(IsOneWay:=True)>
    Sub EstabelecerConexaoAgente()

    <OperationContract()>
    Sub IncluirClienteContexto()

    <OperationContract()>
    Sub TrocarUsuario()

    <OperationContract()>
    Sub InformarAlteracaoBanco()

    <OperationContract()>
    Sub IncluirEquipamentoMonitoramento(equipamentoId As Integer)

    <OperationContract()>
    Sub RemoverEquipamentoMonitoramento(equipamentoId As Integer)

    <OperationContract()>
    Sub MonitorarLeitorBiometrico(tipoBiometria As Byte)

End Interface

''' <summary>
''' All operations here are one-way, so the service can notify a client without blocking on its
''' reply.
''' </summary>
Public Interface IWcfServicoComunicacaoCallback

    <OperationContract(IsOneWay:=True)>
    Sub StatusConexaoGateway(evento As ServicoComunicacao.EstadoConexaoSignalR)

    <OperationContract(IsOneWay:=True)>
    Sub StatusConexaoEquipamento(equipamentoId As Integer, conectado As Boolean)

    <OperationContract(IsOneWay:=True)>
    Sub InformacoesEquipamento(equipamentoId As Integer, descricao As String, ip As String)

    <OperationContract(IsOneWay:=True)>
    Sub StatusConexaoHamster(conectado As Boolean, nome As String)

    <OperationContract(IsOneWay:=True)>
    Sub AtualizarEventoHub(evento As ServicoComunicacao.EstadoConexaoSignalR)

End Interface
