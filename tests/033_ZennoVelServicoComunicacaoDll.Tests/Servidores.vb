Imports System.Collections.Concurrent
Imports Microsoft.AspNet.SignalR.Client
Imports Newtonsoft.Json.Linq

''' <summary>
''' The communication service in its host (out/app/GatewayServicoComunicacao.exe, copied beside the tests so that it reads
''' GatewayServicoComunicacao.exe.config here) under mono-service, with what it talks to: the SQL Server
''' stand-in (the local store, port 11434), the gateway stand-in (port 18093, seeded here with an Inner REP at 127.0.0.41)
''' and the Inner REP clock stand-in (state in a folder of this run). Ports are those of app.config and
''' GatewayServicoComunicacao.exe.config beside the tests.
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
        Try

        Iniciar(Path.Combine(raiz, "out", "stubs", "SqlServer", "SqlServer.exe"), "listening",
                "--port", "11434", "--data", Path.Combine(Pasta, "sql"), "--schema", Path.Combine(raiz, "schema"))
        File.WriteAllText(Path.Combine(Pasta, "semente.json"), Semente().ToString())
        Iniciar(Path.Combine(raiz, "out", "app", "Gateway.exe"), "Gateway em",
                "--porta", "18093", "--dados", Path.Combine(Pasta, "gateway"), "--semente", Path.Combine(Pasta, "semente.json"))

        ' What the agent does before the service starts: its translation (RequisicaoHttp reads the language), the user and the devices of this computer.
        ZennoVel.ServicoComunicacaoDll.ModuloGeral.CriarObjetoTraducao()
        Dim agente As New ServicoAgente()
        agente.SalvarUsuario(New Usuario With {.Nome = "Usuario Demonstracao", .Email = "demo@gateway.local", .Senha = "demo123", .BancoIdentificadorSelecionado = "DEMO", .HamsterSelecionado = 255})
        agente.SalvarListaEquipamentos(New List(Of Integer) From {1})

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

    Private Shared Function Semente() As JObject
        Dim conversor As New InnerRepConfiguracao()
        Dim configuracao = conversor.BuscarConfiguracaoPadrao(EquipamentoModelo.TipoEquipamento.TopdataInnerRep)
        configuracao.NumeroSerial = "00000000000000041"
        configuracao.DesativarICMP = True
        Return JObject.FromObject(New With {
            .Versao = New With {.VersaoAtual = "1.0.0", .VersaoNaoPermitida = "0.0.1"},
            .Usuarios = {New With {.Nome = "Usuario Demonstracao", .Email = "demo@gateway.local", .Senha = "demo123", .Bancos = {"DEMO"}}},
            .Bancos = {New With {
                .Identificador = "DEMO", .Nome = "Empresa Demonstracao", .Validade = "2099-12-31",
                .Equipamentos = {New With {.Id = 1, .Descricao = "REP Recepcao", .Ip = IP_REP, .Tipo = 9, .TipoDeComunicacao = 1,
                                           .Configuracao = conversor.ConverterConfiguracao(configuracao), .RecebeuConfiguracao = True}},
                .Empregadores = {New With {.EquipamentoId = 1, .RazaoSocial = "Empresa Demonstracao Ltda", .Local = "Matriz", .TipoDeDocumento = 0, .Documento = "11222333000181", .Cei = ""}},
                .Pessoas = {New With {.Id = 1, .Nome = "Ana Souza", .Pis = "12345678900", .Cpf = "", .NumeroIdentificador = "101", .Senha = 1234, .Estado = 1, .Biometrias = New Object() {}},
                            New With {.Id = 2, .Nome = "Bruno Lima", .Pis = "12345678901", .Cpf = "", .NumeroIdentificador = "102", .Senha = 1234, .Estado = 1, .Biometrias = New Object() {}}},
                .Horarios = New Object() {}, .Niveis = New Object() {}, .Agendamentos = New Object() {},
                .ConfiguracoesExportacaoArquivo = New Object() {}, .Registros = New Object() {}}}})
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
        Dim requisicao As New RequisicaoHttp()
        Dim token = requisicao.RequisitarTokenAutenticacao(New Usuario With {.Email = "demo@gateway.local", .Senha = "demo123"}, True)
        Assert.False(token.Erro, token.MensagemErro)
        Dim concluidas As New BlockingCollection(Of String)
        Using conexao As New HubConnection(URL_GATEWAY, "Bearer=" & requisicao.Token & "&TipoCliente=1&BancoIdentificador=DEMO")
            Dim proxy = conexao.CreateHubProxy("ComunicacaoHub")
            proxy.On(Of String)("ComunicacaoConcluida", Sub(m) concluidas.Add(If(m, "")))
            conexao.Start().Wait()
            proxy.Invoke(metodo, args).Wait()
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
