Imports System.Collections.Concurrent
Imports System.ServiceModel
Imports Sdk_Inner_Rep
Imports RelogioWatchComm = org.cesar.dmplight.watchComm.simulador.Relogio

''' <summary>The agent's WCF channel to the service (net.tcp PortaInstanciaAgente) and the callbacks it receives.</summary>
<CallbackBehavior(ConcurrencyMode:=ConcurrencyMode.Multiple, UseSynchronizationContext:=False)>
Public Class AgenteCallback
    Implements IWcfServicoComunicacaoCallback
    Public ReadOnly Eventos As New BlockingCollection(Of String)

    Public Sub StatusConexaoGateway(evento As ServicoComunicacao.EstadoConexaoSignalR) Implements IWcfServicoComunicacaoCallback.StatusConexaoGateway
        Eventos.Add("Gateway " & evento.ToString())
    End Sub
    Public Sub StatusConexaoEquipamento(equipamentoId As Integer, conectado As Boolean) Implements IWcfServicoComunicacaoCallback.StatusConexaoEquipamento
        Eventos.Add("Equipamento " & equipamentoId & " " & conectado)
    End Sub
    Public Sub InformacoesEquipamento(equipamentoId As Integer, descricao As String, ip As String) Implements IWcfServicoComunicacaoCallback.InformacoesEquipamento
        Eventos.Add("Informacoes " & equipamentoId & " " & descricao & " " & ip)
    End Sub
    Public Sub StatusConexaoHamster(conectado As Boolean, nome As String) Implements IWcfServicoComunicacaoCallback.StatusConexaoHamster
        Eventos.Add("Hamster " & conectado)
    End Sub
    Public Sub AtualizarEventoHub(evento As ServicoComunicacao.EstadoConexaoSignalR) Implements IWcfServicoComunicacaoCallback.AtualizarEventoHub
        Eventos.Add("Hub " & evento.ToString())
    End Sub

    ''' <summary>Waits for the event given, dropping the ones before it.</summary>
    Public Sub Esperar(evento As String, Optional segundos As Integer = 30)
        Dim limite = DateTime.UtcNow.AddSeconds(segundos)
        Dim recebido As String = Nothing
        Do
            Dim resta = limite - DateTime.UtcNow
            Assert.True(resta > TimeSpan.Zero AndAlso Eventos.TryTake(recebido, resta), "no callback " & evento)
        Loop Until recebido = evento
    End Sub
End Class

''' <summary>An agent's WCF channel to the service (net.tcp PortaInstanciaAgente) with its callbacks.</summary>
Public NotInheritable Class CanalAgente
    Implements IDisposable
    Public ReadOnly Agente As New AgenteCallback()
    Public ReadOnly Canal As IWcfServicoComunicacao
    Private ReadOnly m_fabrica As DuplexChannelFactory(Of IWcfServicoComunicacao)

    Public Sub New()
        Dim binding As New NetTcpBinding()
        binding.Security.Mode = SecurityMode.None
        m_fabrica = New DuplexChannelFactory(Of IWcfServicoComunicacao)(Agente, binding, "net.tcp://localhost:18810")
        ' Mono's DuplexChannelFactory.CreateChannel leaves a completed TransactionScope as its thread's ambient
        ' transaction (SqlClient then refuses to open there), so the channel is made on a thread of its own.
        Dim criado As IWcfServicoComunicacao = Nothing
        Dim criacao As New Threading.Thread(Sub() criado = m_fabrica.CreateChannel())
        criacao.Start() : criacao.Join()
        Canal = criado
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DirectCast(m_fabrica, IDisposable).Dispose()
    End Sub
End Class

<Collection("servico")>
Public Class WcfServicoTests
    Private ReadOnly s As Servidores

    Public Sub New(servidores As Servidores)
        s = servidores
    End Sub

    <Fact>
    Public Sub AgenteConectado_RecebeEstadosEComandaOMonitoramento()
        Using conexao As New CanalAgente()
            Dim agente = conexao.Agente, canal = conexao.Canal
            canal.IncluirClienteContexto()
            agente.Esperar("Gateway Conectado")
            agente.Esperar("Informacoes 1 REP Recepcao " & Servidores.IP_REP)

            canal.RemoverEquipamentoMonitoramento(1)
            canal.IncluirEquipamentoMonitoramento(1)
            agente.Esperar("Equipamento 1 True")
            canal.MonitorarLeitorBiometrico(255)
            canal.InformarAlteracaoBanco()

            ' A user change stops the hub and connects it again.
            canal.TrocarUsuario()
            agente.Esperar("Hub Conectado", 60)
        End Using
    End Sub
End Class

''' <summary>The device commands a viewer sends through the hub, on the Inner REP stand-in.</summary>
<Collection("servico")>
Public Class ComandosHubTests
    Private ReadOnly s As Servidores

    Public Sub New(servidores As Servidores)
        s = servidores
        ' When the service or a test (re)starts device 1, its monitor sets the clock and writes back the clock as
        ' it read it. A job pauses the monitor only once that pass is over, so what a test writes next stays.
        Assert.Equal("", s.Comandar("EnviarDataHora", 1))
    End Sub

    Private Shared Sub IncluirNoRelogio(nome As String, pis As String, cartao As String)
        Dim estado = Relogio.Abrir(Servidores.IP_REP)
        estado.Empregados.RemoveAll(Function(e) e.Cartao = cartao)
        estado.Empregados.Add(New Relogio.Empregado With {.Nome = nome, .Pis = pis, .Cartao = cartao})
        estado.Salvar()
    End Sub

    <Fact>
    Public Sub EnviarDataHora_AcertaORelogio()
        Dim estado = Relogio.Abrir(Servidores.IP_REP)
        estado.DiferencaSegundos = -7200
        estado.Salvar()

        Assert.Equal("", s.Comandar("EnviarDataHora", 1))

        Assert.InRange(Relogio.Abrir(Servidores.IP_REP).DiferencaSegundos, -120, 120)
    End Sub

    <Fact>
    Public Sub ReceberPessoas_GravaNoGatewayAsPessoasDoRelogio()
        IncluirNoRelogio("Davi Rocha", "034567890125", "777")

        Assert.Equal("", s.Comandar("ReceberPessoas", 1))

        Assert.Contains(s.Banco()("Pessoas"), Function(p) p.ToString().Contains("34567890125"))
    End Sub

    <Fact>
    Public Sub ListarPessoas_InformaAoGatewayQuemEstaNoRelogio()
        IncluirNoRelogio("Eva Melo", "045678901236", "778")

        Assert.Equal("", s.Comandar("ListarPessoas", 1))

        Assert.Contains(s.Banco()("PessoasEquipamento"), Function(p) p("Pessoa").ToString().Contains("45678901236"))
    End Sub

    <Fact>
    Public Sub ApagarPessoas_TiraDoRelogioOPisDado()
        IncluirNoRelogio("Fabio Reis", "056789012346", "779")

        Assert.Equal("", s.Comandar("ApagarPessoas", 1, New List(Of String) From {"56789012346"}))

        Assert.DoesNotContain(Relogio.Abrir(Servidores.IP_REP).Empregados, Function(e) e.Cartao = "779")
    End Sub

    <Fact>
    Public Sub ReceberStatusEquipamentos_InformaOEstadoDoRelogio()
        Dim antes = DateTime.Now.AddSeconds(-1)

        s.Invocar("ReceberStatusEquipamentos")

        Servidores.Esperar(Function() s.Banco()("StatusEquipamentos")?.Any(Function(x) CInt(x("EquipamentoId")) = 1 AndAlso CDate(x("DataHora")) >= antes AndAlso CBool(x("Conectado"))), 20)
    End Sub

    <Fact>
    Public Sub ReceberDigitais_GravaNoGatewayAsDigitaisDoRelogio()
        Dim estado = Relogio.Abrir(Servidores.IP_REP)
        estado.Digitais("101") = {"FACE-ANA-1", "FACE-ANA-2"}
        estado.Salvar()

        Assert.Equal("", s.Comandar("ReceberDigitais", 1, New List(Of String) From {"12345678900"}))

        Dim digitais = s.Banco()("Biometrias").Where(Function(b) CInt(b("pessoaid")) = 1).Select(Function(b) CStr(b("templatecodigo")) & " " & Text.Encoding.ASCII.GetString(CType(b("template"), Byte())))
        Assert.Contains("101-1 FACE-ANA-1", digitais)
        Assert.Contains("101-2 FACE-ANA-2", digitais)
    End Sub

    <Fact>
    Public Sub CancelarComunicacao_InterrompeATarefaEDesbloquearLiberaOEquipamento()
        IncluirNoRelogio("Gil Prado", "067890123455", "780")
        ' The job before this one resumes the clock (and clears its cancel) after it reports its end.
        Threading.Thread.Sleep(1000)

        ' The cancel reaches the listing under way: the clock stops it at its next step.
        Assert.Contains("cancelada", s.ComandarSeguidoDe("CancelarComunicacao", "ListarPessoas", 1))

        ' A cancel left on an idle clock would stop its next job; unblocking the device clears it.
        s.Invocar("CancelarComunicacao", 1)
        Threading.Thread.Sleep(1000)
        s.Invocar("DesbloquearEquipamento", 1)
        Threading.Thread.Sleep(1000)
        Assert.Equal("", s.Comandar("ListarPessoas", 1))
    End Sub

    <Fact>
    Public Sub CapturarDigital_LeitorDoAgenteEnviaADigitalAoGateway()
        Dim leitor = Path.Combine(s.Pasta, "leitores", "L-0001")
        Directory.CreateDirectory(leitor)
        File.WriteAllText(Path.Combine(leitor, "dedo"), "polegar")
        Using conexao As New CanalAgente()
            conexao.Canal.IncluirClienteContexto()
            conexao.Canal.MonitorarLeitorBiometrico(CByte(TipoBiometria.LC))
            conexao.Agente.Esperar("Hamster True")
            ' The agent reports its reader to the gateway, which then routes captures to it.
            conexao.Canal.EstabelecerConexaoAgente()
            Servidores.Esperar(Function() If(s.Banco()("StatusHamsters")?.Any(Function(x) CBool(x("Conectado"))), False), 20)

            s.Invocar("CapturarDigital", TipoBiometria.LC, New Byte()() {})

            Servidores.Esperar(Function() If(s.Banco()("DigitaisCapturadas")?.Any(Function(x) CInt(x("Biometria")("Tipo")) = TipoBiometria.LC AndAlso CType(x("Biometria")("Template"), Byte()).Length > 0), False), 20)
            conexao.Canal.MonitorarLeitorBiometrico(255)
        End Using
    End Sub
End Class

''' <summary>The rules of the local store and of the gateway token.</summary>
<Collection("servico")>
Public Class RegrasTests
    Public Sub New(servidores As Servidores)
    End Sub

    <Fact>
    Public Sub SalvarUsuario_GuardaSoUmUsuario()
        Dim agente As New ServicoAgente()
        Dim atual = agente.RetornarDadosUsuario()
        agente.SalvarUsuario(New Usuario With {.Nome = "Outro", .Email = "outro@gateway.local", .Senha = "x", .BancoIdentificadorSelecionado = "DEMO", .HamsterSelecionado = 255})
        agente.SalvarUsuario(New Usuario With {.Nome = atual.Nome, .Email = atual.Email, .Senha = atual.Senha, .BancoIdentificadorSelecionado = atual.BancoIdentificadorSelecionado, .HamsterSelecionado = atual.HamsterSelecionado})

        Using contexto As New GatewayClienteContexto()
            Assert.Equal("demo@gateway.local", contexto.Usuarios.Single().Email)
        End Using
    End Sub

    <Fact>
    Public Sub Token_RenovadoTrintaSegundosAntesDeExpirarComORefreshToken()
        Dim requisicao As New RequisicaoHttp()
        Assert.False(requisicao.RequisitarTokenAutenticacao(New Usuario With {.Email = "demo@gateway.local", .Senha = "demo123"}).Erro)
        Dim primeiro = requisicao.Token

        Dim temporizador = CType(GetType(RequisicaoHttp).GetProperty("m_temporizadorRefreshToken", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(requisicao), Timers.Timer)
        Assert.Equal(3600 * 1000 - 30000, temporizador.Interval)
        Assert.True(temporizador.Enabled)

        Assert.False(requisicao.RequisitarTokenAutenticacaoPorRefreshToken().Erro)
        Assert.NotEqual(primeiro, requisicao.Token)
        temporizador.Enabled = False
    End Sub
End Class

''' <summary>The settings, employer and people commands on a Control iD REP (device 6, stubs/RepCid), which the Inner REP driver lacks
''' (settings, employer), the templates of a Control iD REP (device 3), and the additional settings on a Dimep REP (device 7,
''' stubs/WatchComm), which both lack.</summary>
<Collection("servico")>
Public Class ComandosControlIdTests
    Private ReadOnly s As Servidores

    Public Sub New(servidores As Servidores)
        s = servidores
    End Sub

    Private Function NoGateway(colecao As String, campoId As String, campo As String) As String
        Dim item = s.Banco()(colecao).Cast(Of Newtonsoft.Json.Linq.JObject)().Single(Function(x) CInt(x.GetValue(campoId, StringComparison.OrdinalIgnoreCase)) = 6)
        Return CStr(item.GetValue(campo, StringComparison.OrdinalIgnoreCase))
    End Function

    <Fact>
    Public Sub EnviarEReceberConfiguracoes_VeraoDoGatewayAoRelogioESerialDoRelogioAoGateway()
        ' The clock holds a daylight-saving period that the device's settings on the gateway turn off.
        Dim relogio = RepCid.Relogio.Abrir(Servidores.Ip(6))
        relogio.HorarioVerao = {Date.Today.AddDays(30), Date.Today.AddDays(120)}
        relogio.Salvar()

        Assert.Equal("", s.Comandar("EnviarConfiguracoes", 6))
        Assert.Null(RepCid.Relogio.Abrir(Servidores.Ip(6)).HorarioVerao)

        Assert.Equal("", s.Comandar("ReceberConfiguracoes", 6))
        Dim recebida = New ControliDRepConfiguracao().ConverterConfiguracao(NoGateway("Equipamentos", "Id", "Configuracao"), EquipamentoModelo.TipoEquipamento.ControlIdRepIdx)
        Assert.Equal(RepCid.Relogio.Abrir(Servidores.Ip(6)).NumeroSerial, recebida.NumeroSerial)
    End Sub

    <Fact>
    Public Sub ReceberEEnviarEmpregador_DoRelogioAoGatewayEDeVolta()
        Dim relogio = RepCid.Relogio.Abrir(Servidores.Ip(6))
        relogio.Empregador = New RepCid.Relogio.DadosEmpregador With {.Documento = "99888777000166", .TipoDocumento = 1, .Cei = "", .RazaoSocial = "Loja Centro Ltda", .Local = "Centro"}
        relogio.Salvar()

        Assert.Equal("", s.Comandar("ReceberEmpregador", 6))
        Assert.Equal({"99888777000166", "Loja Centro Ltda", "Centro"}, {"Documento", "RazaoSocial", "Local"}.Select(Function(c) NoGateway("Empregadores", "EquipamentoId", c)))

        ' A clock that lost its employer gets the gateway's back.
        relogio = RepCid.Relogio.Abrir(Servidores.Ip(6))
        relogio.Empregador = Nothing
        relogio.Salvar()
        Assert.Equal("", s.Comandar("EnviarEmpregador", 6))
        Dim empregador = RepCid.Relogio.Abrir(Servidores.Ip(6)).Empregador
        Assert.Equal({"99888777000166", "Loja Centro Ltda", "Centro"}, {empregador?.Documento, empregador?.RazaoSocial, empregador?.Local})
    End Sub

    <Fact>
    Public Sub EnviarPessoas_ListaInteiraDoGatewayComUmPisInvalidoNaoGravaNada()
        ' Every person of the gateway goes, Bruno too (PIS 12345678901, check digit wrong): the clock refuses the whole list.
        Assert.Contains("Bruno Lima", s.Comandar("EnviarPessoas", 6, False, False))

        Assert.DoesNotContain(RepCid.Relogio.Abrir(Servidores.Ip(6)).Usuarios, Function(u) u.Pis = "12345678901")
    End Sub

    <Fact>
    Public Sub ReceberDigitais_CadaDigitalSemDedoChegaAoGateway()
        ' The driver sends each template with no finger, told apart by its TemplateCodigo: Ana's two and Bruno's one all reach the gateway.
        Dim relogio = RepCid.Relogio.Abrir(Servidores.Ip(3))
        Dim digitais = {"ANA-1", "ANA-2", "BRUNO-1"}.Select(Function(d) Convert.ToBase64String(Text.Encoding.ASCII.GetBytes(d))).ToList()
        relogio.Usuarios.RemoveAll(Function(u) u.Codigo = 101 OrElse u.Codigo = 102)
        relogio.Usuarios.Add(New RepCid.Relogio.Usuario With {.Pis = "12345678900", .Nome = "Ana Souza", .Codigo = 101, .Senha = "", .Digitais = digitais.Take(2).ToList()})
        relogio.Usuarios.Add(New RepCid.Relogio.Usuario With {.Pis = "12345678901", .Nome = "Bruno Lima", .Codigo = 102, .Senha = "", .Digitais = digitais.Skip(2).ToList()})
        relogio.Salvar()

        Assert.Equal("", s.Comandar("ReceberDigitais", 3, New List(Of String) From {"12345678900", "12345678901"}))

        Dim recebidas = s.Banco()("Biometrias").Where(Function(b) CInt(b("tipo")) = TipoBiometria.ControlId).Select(Function(b) CInt(b("pessoaid")) & " " & Text.Encoding.ASCII.GetString(CType(b("template"), Byte())))
        Assert.Equal({"1 ANA-1", "1 ANA-2", "2 BRUNO-1"}, recebidas.OrderBy(Function(x) x))
    End Sub

    <Fact>
    Public Sub ConfiguracoesAdicionais_StatusDoRepAoGatewayEApagarCredenciaisNoRep()
        Dim relogio = RelogioWatchComm.Abrir(Servidores.Ip(7))
        relogio.Credenciais.Add(New org.cesar.dmplight.watchComm.impl.printpoint.PrintPointCredential With {.Credential = "101", .Pis = "12345678900"})
        relogio.Salvar()
        Dim dados = Function(operacao As Integer) New DadosConfiguracoesAdicionais With {.Operacao = operacao, .Tarefa = TipoTarefa.ReceberConfiguracoes, .Dados = New List(Of KeyValuePair(Of String, String))}

        ' Operation 0 reads the clock's status (Dimep PrintPoint III, device 7) into the gateway.
        Assert.Equal("", s.Comandar("EnviarReceberConfiguracoesAdicionais", 7, dados(0)))
        Dim lista = s.Banco()("ConfiguracoesAdicionais").Single(Function(x) CInt(x("EquipamentoId")) = 7)("Lista").ToObject(Of List(Of KeyValuePair(Of String, String)))()
        Assert.Contains(New KeyValuePair(Of String, String)("Nº de Série do REP", relogio.Status.SerialNumber), lista)
        Assert.Contains(New KeyValuePair(Of String, String)("Ocupação de Credenciais", "1"), lista)

        ' Operation 1 clears the clock's credentials.
        Assert.Equal("", s.Comandar("EnviarReceberConfiguracoesAdicionais", 7, dados(1)))
        Assert.Empty(RelogioWatchComm.Abrir(Servidores.Ip(7)).Credenciais)
        ' A model without additional settings (Control iD REP) answers the viewer with the failure.
        Assert.StartsWith("Houve um erro na comunicação", s.Comandar("EnviarReceberConfiguracoesAdicionais", 6, dados(0)))
    End Sub
End Class
