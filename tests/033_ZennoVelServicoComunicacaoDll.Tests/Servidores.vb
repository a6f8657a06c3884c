Imports System.Collections.Concurrent
Imports Microsoft.AspNet.SignalR.Client
Imports Newtonsoft.Json.Linq

''' <summary>
''' The communication service in its host (out/app/GatewayServicoComunicacao.exe, copied beside the tests so that it reads
''' GatewayServicoComunicacao.exe.config here) under mono-service, with what it talks to: the SQL Server
''' stand-in (the local store, port 11434), the gateway stand-in (port 18093, seeded here with an Inner REP, device 1, and
''' five Control iD REP iDX, devices 2 to 6, and a Dimep PrintPoint III, device 7; device N at 127.0.0.4N), the clock
''' stand-ins (Inner REP, RepCid, WatchComm) and the LC finger reader stand-in, their state in a folder of this run.
''' Ports are those of app.config and GatewayServicoComunicacao.exe.config beside the tests. Device 2 sends its punch file
''' to an agent (this one), device 3 keeps an AFD of its punches, device 4 has an automatic send queued, device 5 a daily
''' schedule, device 6 sends its punch file to a computer with no agent on the hub and device 7 nothing else.
''' </summary>
Public NotInheritable Class Servidores
    Implements IDisposable

    Public Const IP_REP As String = "127.0.0.41"
    Public Const URL_GATEWAY As String = "http://127.0.0.1:18093"
    Public ReadOnly Pasta As String = Path.Combine(Path.GetTempPath(), "servico033-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly m_trava As String
    Private ReadOnly m_processos As New List(Of Process)

    Public Sub New()
        Dim raiz = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(raiz, "out", "stubs", "SqlServer", "SqlServer.exe"))
            raiz = Path.GetDirectoryName(raiz.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Directory.CreateDirectory(Pasta)
        Environment.SetEnvironmentVariable("SDK_INNER_REP_DIR", Path.Combine(Pasta, "relogios"))
        Environment.SetEnvironmentVariable("REPCID_DIR", Path.Combine(Pasta, "repcid"))
        Environment.SetEnvironmentVariable("LCBIO_DIR", Path.Combine(Pasta, "leitores"))
        Environment.SetEnvironmentVariable("WATCHCOMM_DIR", Path.Combine(Pasta, "watchcomm"))
        Try

        ' What device 5's schedule finds on its clock: a person, a punch, and a clock an hour late.
        Dim relogio5 = RepCid.Relogio.Abrir(Ip(5))
        relogio5.DiferencaSegundos = -3600
        relogio5.Usuarios.Add(New RepCid.Relogio.Usuario With {.Pis = PIS_AGENDADO, .Nome = "Gil Prado", .Codigo = 505, .Senha = "", .Digitais = New List(Of String)})
        relogio5.Registrar("3", PIS_AGENDADO.PadLeft(12, "0"c))
        relogio5.Salvar()
        org.cesar.dmplight.watchComm.simulador.Relogio.Instalar(Ip(7))

        Iniciar(Path.Combine(raiz, "out", "stubs", "SqlServer", "SqlServer.exe"), "listening",
                "--port", "11434", "--data", Path.Combine(Pasta, "sql"), "--schema", Path.Combine(raiz, "schema"))
        File.WriteAllText(Path.Combine(Pasta, "semente.json"), Semente().ToString())
        Iniciar(Path.Combine(raiz, "out", "app", "Gateway.exe"), "Gateway em",
                "--porta", "18093", "--dados", Path.Combine(Pasta, "gateway"), "--semente", Path.Combine(Pasta, "semente.json"))

        ' What the agent does before the service starts: its translation (RequisicaoHttp reads the language), the user and the devices of this computer.
        ZennoVel.ServicoComunicacaoDll.ModuloGeral.CriarObjetoTraducao()
        Dim agente As New ServicoAgente()
        agente.SalvarUsuario(New Usuario With {.Nome = "Usuario Demonstracao", .Email = "demo@gateway.local", .Senha = "demo123", .BancoIdentificadorSelecionado = "DEMO", .HamsterSelecionado = 255})
        agente.SalvarListaEquipamentos(New List(Of Integer) From {1, 2, 3, 4, 5, 6, 7})

        Dim pastaTestes = AppDomain.CurrentDomain.BaseDirectory
        File.Copy(Path.Combine(raiz, "out", "app", "GatewayServicoComunicacao.exe"), Path.Combine(pastaTestes, "GatewayServicoComunicacao.exe"), True)
        m_trava = Path.Combine(Pasta, "servico.lock")
        Using p = Process.Start(New ProcessStartInfo("mono-service", "-l:" & m_trava & " -d:" & pastaTestes & " GatewayServicoComunicacao.exe") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
        Esperar(Function() If(Banco()("Agentes")?.Any(), False), 60)
        Catch
            Dispose()
            Throw
        End Try
    End Sub

    Public Const PIS_AGENDADO As String = "55566677788"

    ''' <summary>The address of device N (1 to 7).</summary>
    Public Shared Function Ip(equipamentoId As Integer) As String
        Return "127.0.0.4" & equipamentoId
    End Function

    Private Function Semente() As JObject
        Dim conversor As New InnerRepConfiguracao()
        Dim configuracao = conversor.BuscarConfiguracaoPadrao(EquipamentoModelo.TipoEquipamento.TopdataInnerRep)
        configuracao.NumeroSerial = "00000000000000041"
        configuracao.DesativarICMP = True
        Dim cid As New ControliDRepConfiguracao()
        Dim configuracaoCid = cid.ConverterConfiguracao(cid.ConverterConfiguracao("", EquipamentoModelo.TipoEquipamento.ControlIdRepIdx))
        Dim watchComm As New WatchCommConfiguracao()
        Dim configuracaoWatchComm = watchComm.ConverterConfiguracao(Nothing, EquipamentoModelo.TipoEquipamento.DimepPrintPointIII)
        configuracaoWatchComm.Cpf = "52998224725"
        Dim ana = New With {.Id = 1, .Nome = "Ana Souza", .Pis = "12345678900", .Cpf = "", .NumeroIdentificador = "101", .Senha = 1234, .Estado = 1, .Biometrias = New Object() {}}
        Dim controlId = Function(id As Integer, descricao As String) New With {.Id = id, .Descricao = descricao, .Ip = Ip(id), .Tipo = 5, .TipoDeComunicacao = 1, .Configuracao = configuracaoCid, .RecebeuConfiguracao = True}
        Return JObject.FromObject(New With {
            .Versao = New With {.VersaoAtual = "1.0.0", .VersaoNaoPermitida = "0.0.1"},
            .Usuarios = {New With {.Nome = "Usuario Demonstracao", .Email = "demo@gateway.local", .Senha = "demo123", .Bancos = {"DEMO"}}},
            .Bancos = {New With {
                .Identificador = "DEMO", .Nome = "Empresa Demonstracao", .Validade = "2099-12-31",
                .Equipamentos = New Object() {New With {.Id = 1, .Descricao = "REP Recepcao", .Ip = IP_REP, .Tipo = 9, .TipoDeComunicacao = 1,
                                           .Configuracao = conversor.ConverterConfiguracao(configuracao), .RecebeuConfiguracao = True},
                                  controlId(2, "REP Exportacao"), controlId(3, "REP Lotes"), controlId(4, "REP Envio"), controlId(5, "REP Agendado"), controlId(6, "REP Configuracao"),
                                  New With {.Id = 7, .Descricao = "REP Dimep", .Ip = Ip(7), .Tipo = 19, .TipoDeComunicacao = 1,
                                            .Configuracao = watchComm.ConverterConfiguracao(configuracaoWatchComm), .RecebeuConfiguracao = True}},
                .Empregadores = {New With {.EquipamentoId = 1, .RazaoSocial = "Empresa Demonstracao Ltda", .Local = "Matriz", .TipoDeDocumento = 0, .Documento = "11222333000181", .Cei = ""},
                                 New With {.EquipamentoId = 3, .RazaoSocial = "Empresa Demonstracao Ltda", .Local = "Matriz", .TipoDeDocumento = 0, .Documento = "11222333000181", .Cei = ""}},
                .Pessoas = {ana, New With {.Id = 2, .Nome = "Bruno Lima", .Pis = "12345678901", .Cpf = "", .NumeroIdentificador = "102", .Senha = 1234, .Estado = 1, .Biometrias = New Object() {}}},
                .Horarios = New Object() {}, .Niveis = New Object() {},
                .Agendamentos = {New With {.Id = 1, .Descricao = "Diario", .Frequencia = 0, .DataInicio = Date.Today.ToString("yyyy-MM-dd"), .HoraAgendamento = "00:00",
                                           .RepetirMinutos = 0, .EnviarDataHora = True, .EnviarListaPessoas = True, .NaoEnviarBloqueados = False,
                                           .SomenteVerificarBiometriaDesmarcado = False, .ReceberRegistros = True, .ReceberPessoas = True, .Equipamentos = {New With {.Id = 5}}}},
                .EnviosAutomaticos = {New With {.Id = 1, .EquipamentoId = 4, .Tipo = 0, .Excluido = False, .Pessoa = ana}},
                .ConfiguracoesExportacaoArquivo = New Object() {
                    New With {.EquipamentoId = 2, .Caminho = Path.Combine(Pasta, "{nomeEquipamento}.txt"), .Formato = 0, .IncluirRodape = False,
                              .NomeOutroComputador = Environment.MachineName, .AdicionarAoArquivoExistente = True},
                    New With {.EquipamentoId = 3, .Caminho = Path.Combine(Pasta, "afd-{nomeEquipamento}.txt"), .Formato = 1, .IncluirRodape = True,
                              .NomeOutroComputador = "", .AdicionarAoArquivoExistente = True},
                    New With {.EquipamentoId = 6, .Caminho = Path.Combine(Pasta, "{nomeEquipamento}.txt"), .Formato = 0, .IncluirRodape = False,
                              .NomeOutroComputador = "OUTRO-COMPUTADOR", .AdicionarAoArquivoExistente = False}},
                .Registros = New Object() {}}}})
    End Function

    Private Sub Iniciar(exe As String, pronto As String, ParamArray args() As String)
        Dim p = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & String.Join(" ", args.Select(Function(a) """" & a & """"))) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        m_processos.Add(p)
        Do
            Dim linha = p.StandardOutput.ReadLine()
            If linha Is Nothing Then Throw New InvalidOperationException(exe & " ended before it was ready")
            If linha.Contains(pronto) Then Exit Do
        Loop
        ' Its later output is read and dropped, so that a full pipe never blocks it.
        Task.Run(Sub() p.StandardOutput.ReadToEnd())
    End Sub

    ''' <summary>The gateway's stored state of the database DEMO (bancos/DEMO.json).</summary>
    Public Function Banco() As JObject
        For tentativa = 1 To 20
            Try
                Return JObject.Parse(File.ReadAllText(Path.Combine(Pasta, "gateway", "bancos", "DEMO.json")))
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is Newtonsoft.Json.JsonException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Throw New IOException("bancos/DEMO.json unreadable")
    End Function

    Public Shared Sub Esperar(condicao As Func(Of Boolean), segundos As Integer)
        Dim limite = DateTime.UtcNow.AddSeconds(segundos)
        Do Until condicao()
            If DateTime.UtcNow > limite Then Throw New TimeoutException("condition not met in " & segundos & " s")
            Threading.Thread.Sleep(200)
        Loop
    End Sub

    ''' <summary>A viewer on the gateway's hub (TipoCliente 1): it sends a device command and gets the agent's ComunicacaoConcluida message.</summary>
    Public Function Comandar(metodo As String, ParamArray args() As Object) As String
        Return ComandarSeguidoDe(Nothing, metodo, args)
    End Function

    ''' <summary>Comandar, with a second command for the same device sent right after the first (Nothing: none).</summary>
    Public Function ComandarSeguidoDe(seguinte As String, metodo As String, ParamArray args() As Object) As String
        Dim requisicao As New RequisicaoHttp()
        Dim token = requisicao.RequisitarTokenAutenticacao(New Usuario With {.Email = "demo@gateway.local", .Senha = "demo123"}, True)
        Assert.False(token.Erro, token.MensagemErro)
        Dim concluidas As New BlockingCollection(Of String)
        Using conexao As New HubConnection(URL_GATEWAY, "Bearer=" & requisicao.Token & "&TipoCliente=1&BancoIdentificador=DEMO")
            Dim proxy = conexao.CreateHubProxy("ComunicacaoHub")
            proxy.On(Of String)("ComunicacaoConcluida", Sub(m) concluidas.Add(If(m, "")))
            conexao.Start().Wait()
            proxy.Invoke(metodo, args).Wait()
            If seguinte IsNot Nothing Then proxy.Invoke(seguinte, args(0)).Wait()
            Dim mensagem As String = Nothing
            Assert.True(concluidas.TryTake(mensagem, TimeSpan.FromSeconds(90)), metodo & ": no ComunicacaoConcluida")
            Return mensagem
        End Using
    End Function

    ''' <summary>A viewer's hub call that no ComunicacaoConcluida answers.</summary>
    Public Sub Invocar(metodo As String, ParamArray args() As Object)
        Dim requisicao As New RequisicaoHttp()
        Assert.False(requisicao.RequisitarTokenAutenticacao(New Usuario With {.Email = "demo@gateway.local", .Senha = "demo123"}, True).Erro)
        Using conexao As New HubConnection(URL_GATEWAY, "Bearer=" & requisicao.Token & "&TipoCliente=1&BancoIdentificador=DEMO")
            Dim proxy = conexao.CreateHubProxy("ComunicacaoHub")
            conexao.Start().Wait()
            proxy.Invoke(metodo, args).Wait()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If m_trava IsNot Nothing AndAlso File.Exists(m_trava) Then
            Process.Start("kill", "-TERM " & File.ReadAllText(m_trava).Trim()).WaitForExit()
            Esperar(Function() Not File.Exists(m_trava), 30)
        End If
        Data.SqlClient.SqlConnection.ClearAllPools()
        For Each p In m_processos
            If Not p.HasExited Then p.Kill()
            p.WaitForExit()
        Next
        Directory.Delete(Pasta, True)
    End Sub
End Class

<CollectionDefinition("servico")>
Public Class ColecaoServico
    Implements ICollectionFixture(Of Servidores)
End Class
