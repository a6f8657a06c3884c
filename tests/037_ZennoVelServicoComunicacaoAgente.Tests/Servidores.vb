Imports Newtonsoft.Json.Linq

''' <summary>
''' What the agent talks to: the SQL Server stand-in (the local store, port 11437), the gateway stand-in (port 18097,
''' seeded here) and the service-manager stand-in (its state in a folder of this run). Ports are those of app.config
''' and GatewayServicoComunicacao.exe.config beside the tests.
''' </summary>
Public NotInheritable Class Servidores
    Implements IDisposable

    ''' <summary>
    ''' A new folder in the temp directory for each fixture, so the store, the gateway data and the
    ''' service-manager state never carry over between runs.
    ''' </summary>
    Public ReadOnly Pasta As String = Path.Combine(Path.GetTempPath(), "agente037-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly m_raiz As String
    ''' <summary>
    ''' Processes started once for the fixture's lifetime; the gateway is held apart because it is
    ''' restarted.
    ''' </summary>
    Private ReadOnly m_processos As New List(Of Process)
    Private m_gateway As Process
    ''' <summary>
    ''' Data folder of the gateway now running, which Banco reads from.
    ''' </summary>
    Private m_dadosGateway As String

    Public Sub New()
        m_raiz = AppDomain.CurrentDomain.BaseDirectory
        ' Climbs up from the test output folder until the one holding out/stubs is found, and uses
        ' that as the root for every executable and the schema.
        Do Until File.Exists(Path.Combine(m_raiz, "out", "stubs", "SqlServer", "SqlServer.exe"))
            m_raiz = Path.GetDirectoryName(m_raiz.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Directory.CreateDirectory(Pasta)
        ' Set before any process starts, so the processes launched from here inherit the folder
        ' where the service manager keeps its state.
        Environment.SetEnvironmentVariable("SERVICE_MANAGER_DIR", Path.Combine(Pasta, "scm"))
        ' If a start fails, Dispose stops whatever did start and deletes the folder before the
        ' error propagates.
        Try
            m_processos.Add(Iniciar(Path.Combine(m_raiz, "out", "stubs", "SqlServer", "SqlServer.exe"), "listening",
                                    "--port", "11437", "--data", Path.Combine(Pasta, "sql"), "--schema", Path.Combine(m_raiz, "schema")))
            IniciarGateway("1.0.0", "0.9.0")
        Catch
            Dispose()
            Throw
        End Try
    End Sub

    ''' <summary>A fresh gateway whose answer to "versao" is the one given (the agent is 1.0.0).</summary>
    Public Sub IniciarGateway(versaoAtual As String, versaoNaoPermitida As String)
        ' The old gateway is killed and waited for, so its port is free for the new one.
        PararGateway()
        ' Each gateway gets a new data folder, so nothing written by the previous one is seen.
        Dim dados = Path.Combine(Pasta, "gateway-" & Guid.NewGuid().ToString("N"))
        m_dadosGateway = dados
        Dim semente = JObject.FromObject(New With {
            .Versao = New With {.VersaoAtual = versaoAtual, .VersaoNaoPermitida = versaoNaoPermitida},
            .Usuarios = {New With {.Nome = "Usuario Demonstracao", .Email = "demo@gateway.local", .Senha = "demo123", .Bancos = {"DEMO", "OUTRO", "VENCIDO"}},
                         New With {.Nome = "Usuario Vencido", .Email = "vencido@gateway.local", .Senha = "vencido123", .Bancos = {"VENCIDO"}}},
            .Bancos = {New With {.Identificador = "DEMO", .Nome = "Empresa Demonstracao", .Validade = "2099-12-31",
                                 .Equipamentos = {New With {.Id = 1, .Descricao = "REP Recepcao", .Ip = "127.0.0.61", .Tipo = 9, .TipoDeComunicacao = 1},
                                                  New With {.Id = 2, .Descricao = "Catraca Portaria", .Ip = "127.0.0.62", .Tipo = 0, .TipoDeComunicacao = 1},
                                                  New With {.Id = 3, .Descricao = "iDClass Nuvem", .Ip = "", .Tipo = 6, .TipoDeComunicacao = 7}}},
                       New With {.Identificador = "OUTRO", .Nome = "Empresa Filial", .Validade = "2099-12-31", .Equipamentos = New Object() {}},
                       New With {.Identificador = "VENCIDO", .Nome = "Empresa Vencida", .Validade = "2000-01-01", .Equipamentos = New Object() {}}}})
        Directory.CreateDirectory(dados)
        File.WriteAllText(Path.Combine(dados, "semente.json"), semente.ToString())
        m_gateway = Iniciar(Path.Combine(m_raiz, "out", "app", "Gateway.exe"), "Gateway em",
                            "--porta", "18097", "--dados", dados, "--semente", Path.Combine(dados, "semente.json"))
    End Sub

    Private Sub PararGateway()
        If m_gateway Is Nothing Then Return
        If Not m_gateway.HasExited Then m_gateway.Kill()
        m_gateway.WaitForExit()
    End Sub

    ''' <summary>
    ''' Starts the executable under mono with every argument quoted, then blocks until a line of its
    ''' output contains the ready text. End of output before that means the process exited, and an
    ''' exception is thrown.
    ''' </summary>
    Private Shared Function Iniciar(exe As String, pronto As String, ParamArray args() As String) As Process
        Dim p = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & String.Join(" ", args.Select(Function(a) """" & a & """"))) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Do
            Dim linha = p.StandardOutput.ReadLine()
            If linha Is Nothing Then Throw New InvalidOperationException(exe & " ended before it was ready")
            If linha.Contains(pronto) Then Exit Do
        Loop
        ' The rest of the output is drained in the background so the child never blocks on a full
        ' pipe.
        Threading.Tasks.Task.Run(Sub() p.StandardOutput.ReadToEnd())
        Return p
    End Function

    ''' <summary>The gateway's stored state of the database DEMO.</summary>
    Public Function Banco() As JObject
        ' The gateway may be writing the file at that moment, so an I/O or JSON error is retried
        ' up to 20 times, 100 ms apart (about 2 s), before giving up.
        For tentativa = 1 To 20
            Try
                Return JObject.Parse(File.ReadAllText(Path.Combine(m_dadosGateway, "bancos", "DEMO.json")))
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is Newtonsoft.Json.JsonException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Throw New IOException("bancos/DEMO.json unreadable")
    End Function

    ''' <summary>The local store as the agent left it after a login: the demo user on DEMO and the given devices.</summary>
    Public Sub GuardarUsuario(ParamArray equipamentos() As Integer)
        Dim agente As New ServicoAgente()
        agente.SalvarUsuario(New Usuario With {.Nome = "Usuario Demonstracao", .Email = "demo@gateway.local", .Senha = "demo123", .BancoIdentificadorSelecionado = "DEMO", .HamsterSelecionado = 255})
        ' The user is saved first, then the device list, which is empty when no ids are given.
        agente.SalvarListaEquipamentos(equipamentos.ToList())
    End Sub

    Public Sub EsvaziarLocal()
        Using contexto As New GatewayClienteContexto()
            ' Both tables are loaded and removed in one SaveChanges.
            contexto.Usuarios.RemoveRange(contexto.Usuarios.ToList())
            contexto.Equipamentos.RemoveRange(contexto.Equipamentos.ToList())
            contexto.SaveChanges()
        End Using
    End Sub

    Public Shared Sub Esperar(condicao As Func(Of Boolean), segundos As Integer, oQue As String)
        Dim limite = DateTime.UtcNow.AddSeconds(segundos)
        ' The condition is checked before the deadline, so one already true returns at once.
        ' Otherwise it polls every 200 ms; with 30 s that is about 150 checks before the
        ' TimeoutException.
        Do Until condicao()
            If DateTime.UtcNow > limite Then Throw New TimeoutException(oQue & ": not within " & segundos & " s")
            Threading.Thread.Sleep(200)
        Loop
    End Sub

    ''' <summary>The service host that the service-manager stand-in runs under mono-service, if a test left it running.</summary>
    Public Sub PararServico()
        Dim trava = Path.Combine(Pasta, "scm", "ZennoVel.lock")
        Dim pid As Integer
        ' The lock file holds the host's process id, and it is killed only when that id is still
        ' alive under /proc.
        If File.Exists(trava) AndAlso Integer.TryParse(File.ReadAllText(trava).Trim(), pid) AndAlso Directory.Exists("/proc/" & pid) Then
            Process.GetProcessById(pid).Kill()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        PararServico()
        PararGateway()
        ' Pooled SqlClient connections are dropped before the SQL server process is killed.
        Data.SqlClient.SqlConnection.ClearAllPools()
        For Each p In m_processos
            If Not p.HasExited Then p.Kill()
            p.WaitForExit()
        Next
        ' Deleted recursively last, after every process that could hold files in it has exited.
        Directory.Delete(Pasta, True)
    End Sub
End Class

''' <summary>
''' xUnit creates a single Servidores for all tests in the "agente" collection and disposes it after
''' the last one.
''' </summary>
<CollectionDefinition("agente")>
Public Class ColecaoAgente
    Implements ICollectionFixture(Of Servidores)
End Class
