Imports System.ServiceModel
Imports Ponto4Online

''' <summary>The online engine as the service runs it (New, Iniciar, Finalizar) and the service's instance name.</summary>
<Collection("ponto4")>
Public Class OnlineTests
    Private ReadOnly m_ambiente As Ambiente

    Public Sub New(ambiente As Ambiente)
        m_ambiente = ambiente
    End Sub

    <Fact>
    Public Sub Online_ConectaSoOsEquipamentosOnLine_InformaOEstadoAosClientes_EParaAoFinalizar()
        m_ambiente.Executar(InnerRep.Equipamento(20, "Catraca", "127.0.0.51", True))
        m_ambiente.Executar(InnerRep.Equipamento(21, "Refeitorio", "127.0.0.52", False))
        Dim ids = {"Catraca", "Refeitorio"}.Select(Function(d) CInt(m_ambiente.Executar("SELECT id FROM equipamentos WHERE descricao = '" & d & "'"))).ToArray()
        Dim online As New Online(Ambiente.Pasta)
        online.Iniciar()
        Dim servidor = New ClienteWcfOnline().CriarCanalComunicacaoOnline("127.0.0.1")
        Try
            Assert.True(Ambiente.Esperar(Function() servidor.RetornaStatusComunicacao(ids(0))))
            Assert.False(servidor.RetornaStatusComunicacao(ids(1)))
        Finally
            online.Finalizar()
        End Try
        Assert.ThrowsAny(Of Exception)(Function() New ClienteWcfOnline().CriarCanalComunicacaoOnline("127.0.0.1").RetornaStatusComunicacao(ids(0)))
    End Sub

    <Fact>
    Public Sub NomeDoServico_LevaAInstanciaDaConfig()
        Assert.Equal("Ponto4Online", Ponto4OnlineServ.Modulo.RetornarNomeServico())
        m_ambiente.Executar("INSERT INTO configs (nome, valor) VALUES ('NomeInstanciaServicos', 'B')")
        Assert.Equal("Ponto4Online_B", Ponto4OnlineServ.Modulo.RetornarNomeServico())
    End Sub
End Class
