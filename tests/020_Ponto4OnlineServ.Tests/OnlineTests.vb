Imports System.ServiceModel
Imports Ponto4Online

''' <summary>The online engine as the service runs it (New, Iniciar, Finalizar) and the service's instance name.</summary>
<Collection("ponto4")>
Public Class OnlineTests
    ''' <summary>
    ''' Shared database fixture. Devices and configs inserted here persist into later tests of the
    ''' collection.
    ''' </summary>
    Private ReadOnly m_ambiente As Ambiente

    Public Sub New(ambiente As Ambiente)
        m_ambiente = ambiente
    End Sub

    <Fact>
    Public Sub Online_ConectaSoOsEquipamentosOnLine_InformaOEstadoAosClientes_EParaAoFinalizar()
        ' Two devices on distinct loopback addresses: only the first is flagged on_line, so only
        ' it should be connected.
        m_ambiente.Executar(InnerRep.Equipamento(20, "Catraca", "127.0.0.51", True))
        m_ambiente.Executar(InnerRep.Equipamento(21, "Refeitorio", "127.0.0.52", False))
        ' Ids are looked up by description, so ids(0) is the online device and ids(1) the offline
        ' one.
        Dim ids = {"Catraca", "Refeitorio"}.Select(Function(d) CInt(m_ambiente.Executar("SELECT id FROM equipamentos WHERE descricao = '" & d & "'"))).ToArray()
        ' The engine is given the test folder as its base. Ambiente has written bc_config.ini one
        ' level above it.
        Dim online As New Online(Ambiente.Pasta)
        online.Iniciar()
        Dim servidor = New ClienteWcfOnline().CriarCanalComunicacaoOnline("127.0.0.1")
        Try
            ' Connecting happens in the background, so the online device's status is polled until
            ' true. The offline device is then checked once and must be false.
            Assert.True(Ambiente.Esperar(Function() servidor.RetornaStatusComunicacao(ids(0))))
            Assert.False(servidor.RetornaStatusComunicacao(ids(1)))
        Finally
            ' Finalizar runs even when an assertion fails, so the engine never outlives the test
            ' and keeps its endpoint busy.
            online.Finalizar()
        End Try
        ' After Finalizar a fresh channel must fail. Any exception counts, whether from creating
        ' the channel or from the call.
        Assert.ThrowsAny(Of Exception)(Function() New ClienteWcfOnline().CriarCanalComunicacaoOnline("127.0.0.1").RetornaStatusComunicacao(ids(0)))
    End Sub

    ''' <summary>
    ''' The service started as mono-service starts it, a Control iD access device (its stand-in in this process) online, and a
    ''' client subscribed: what was made at the device while the service runs reaches the client once, with the person and
    ''' the device; what the device held before does not.
    ''' </summary>
    <Fact>
    Public Sub Servico_EntregaAoClienteOsAcessosFeitosNoEquipamento_NegadoComoNegado()
        ' Binding to port 0 makes the OS pick a free port. The listener is stopped at once so the
        ' device can bind that port.
        Dim livre As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        livre.Start() : Dim porta = CType(livre.LocalEndpoint, Net.IPEndPoint).Port : livre.Stop()
        Dim pasta = Path.Combine(Path.GetTempPath(), "p4cid-" & Guid.NewGuid().ToString("N"))
        ' Set before Ouvir, so the device keeps its state in a folder of its own.
        Environment.SetEnvironmentVariable("CONTROLID_DIR", pasta)
        Dim ouvinte = ControliD.Servidor.Ouvir(porta)
        Dim dispositivo As New ControliD.Dispositivo("127.0.0.1", porta)
        m_ambiente.Executar("INSERT INTO funcionarios (nome, n_identificador, n_pis) VALUES ('Ana', '3', '12345678900');" &
                            "INSERT INTO funcionarios (nome, n_identificador, n_pis) VALUES ('Bia', '1', '12345678901')")
        ' This access happens before the service starts, so it must not reach the client.
        dispositivo.Acesso(1)
        Dim conversor As New Galnelia.Comunicacao.ControliDAcessoConfiguracao()
        ' An empty string yields the default settings object. Its port is set, and it is
        ' serialised back with quotes doubled for the SQL literal.
        Dim configuracao = conversor.ConverterConfiguracao("")
        configuracao.PortaTcp = porta
        ' INSERT and SELECT go in one batch. The INSERT returns no rows, so ExecuteScalar returns
        ' the new device's id.
        Dim id = CInt(m_ambiente.Executar("INSERT INTO equipamentos (codigo, descricao, tipo, ip, config, on_line) VALUES ('30', 'Portaria', 7, '127.0.0.1', '" &
                                          conversor.ConverterConfiguracao(configuracao).Replace("'", "''") & "', 1); SELECT id FROM equipamentos WHERE descricao = 'Portaria'"))
        ' mono-service writes the service's process id to this lock file. The id is read in
        ' Finally to stop it. -d: points at the test folder so the service finds the same
        ' bc_config.ini.
        Dim trava = Path.Combine(Path.GetTempPath(), "p4online-" & Guid.NewGuid().ToString("N") & ".lock")
        Process.Start(New ProcessStartInfo("mono-service", "-l:" & trava & " -d:" & Ambiente.Pasta & " Ponto4OnlineServ.exe") With {.UseShellExecute = False}).WaitForExit()
        Dim acessos As New Concurrent.ConcurrentQueue(Of DadosAcessoOnline)
        Dim cliente As New ClienteWcfOnline()
        AddHandler cliente.AcessoOnlineVisualizador, Sub(acesso) acessos.Enqueue(acesso)
        Try
            Dim servidor As IServidorComunicacao = Nothing
            ' Retries for up to 60 seconds. Exceptions while the service is still starting count
            ' as not ready.
            Assert.True(Ambiente.Esperar(Function()
                                             Try
                                                 servidor = cliente.CriarCanalComunicacaoOnline("127.0.0.1")
                                                 Return servidor.RetornaStatusComunicacao(id)
                                             Catch ex As Exception
                                                 Return False
                                             End Try
                                         End Function, 60))
            ' Subscribes this client, so AcessoOnlineVisualizador is raised for new accesses.
            servidor.AdicionarClienteContexto()

            ' The device logs whole seconds: the next second is surely after the service's start.
            Threading.Thread.Sleep(1000)
            ' Two accesses by the seeded identifiers. The second call's extra argument makes it
            ' arrive denied, with the message "Negado".
            dispositivo.Acesso(3)
            dispositivo.Acesso(1, 6)
            Assert.True(Ambiente.Esperar(Function() acessos.Count >= 2))
            ' Waits a further 3 seconds after the two arrive. A late duplicate or the earlier
            ' access would then show up before the exact-list assertion.
            Threading.Thread.Sleep(3000)

            ' Each access is joined as identifier, PIS, device id, denied flag and message. The
            ' PIS values tie each identifier to the person seeded with it.
            Assert.Equal({"3 12345678900 " & id & " False ", "1 12345678901 " & id & " True Negado"},
                         acessos.Select(Function(a) String.Join(" ", a.NIdentificador, a.PIS, a.EquipamentoId, a.Negado, a.Mensagem)))
            Assert.Equal(Date.Today, acessos.First().Data)
        Finally
            cliente.FecharCanalComunicacaoOnline()
            ' The pid comes from the lock file. TERM is sent, and /proc/<pid> is polled until the
            ' process is gone.
            Dim pid = File.ReadAllText(trava).Trim()
            Process.Start("kill", "-TERM " & pid).WaitForExit()
            Ambiente.Esperar(Function() Not Directory.Exists("/proc/" & pid), 30)
            ouvinte.Stop()
            ' Marks the device offline so later tests' online engines do not try to connect to it.
            m_ambiente.Executar("UPDATE equipamentos SET on_line = 0 WHERE id = " & id)
            File.Delete(trava) : Directory.Delete(pasta, True)
        End Try
    End Sub

    <Fact>
    Public Sub NomeDoServico_LevaAInstanciaDaConfig()
        ' With no NomeInstanciaServicos row the name is plain. With 'B' it gets "_B" appended. The
        ' row remains for later tests.
        Assert.Equal("Ponto4Online", Ponto4OnlineServ.Modulo.RetornarNomeServico())
        m_ambiente.Executar("INSERT INTO configs (nome, valor) VALUES ('NomeInstanciaServicos', 'B')")
        Assert.Equal("Ponto4Online_B", Ponto4OnlineServ.Modulo.RetornarNomeServico())
    End Sub
End Class
