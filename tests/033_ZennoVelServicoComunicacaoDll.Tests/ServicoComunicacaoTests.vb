Imports Sdk_Inner_Rep

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The service's jobs, commanded through the gateway's hub as a viewer does, on the Inner REP stand-in.</summary>
<Collection("servico")>
Public Class ServicoComunicacaoTests
    Private ReadOnly s As Servidores

    Public Sub New(servidores As Servidores)
        s = servidores
    End Sub

    <Fact>
    Public Sub EnviarPessoas_GravaNoRelogioAsPessoasDoGateway()
        Assert.Equal("", s.Comandar("EnviarListaPessoas", 1, New List(Of String) From {"1"}))

        Assert.Contains(Relogio.Abrir(Servidores.IP_REP).Empregados, Function(e) e.Cartao = "101" AndAlso e.Pis.EndsWith("12345678900"))
        Assert.True(s.Banco()("PessoasEnvio").Any(Function(x) CInt(x("pessoaid")) = 1))
    End Sub

    <Fact>
    Public Sub ReceberRegistros_PostaAsMarcacoesDoRelogioNoGateway()
        Dim estado = Relogio.Abrir(Servidores.IP_REP)
        estado.Empregados.RemoveAll(Function(e) e.Cartao = "555")
        estado.Empregados.Add(New Relogio.Empregado With {.Nome = "Caio", .Pis = "023456789013", .Cartao = "555"})
        estado.Salvar()
        Relogio.Marcar(Servidores.IP_REP, "555")

        Assert.Equal("", s.Comandar("ReceberRegistros", 1))

        Dim registros = s.Banco()("Registros")
        Assert.True(registros.Any(Function(r) CStr(r("pis")).EndsWith("23456789013") AndAlso CLng(r("nsr")) = Relogio.Abrir(Servidores.IP_REP).Registros.Count))
    End Sub

    <Fact>
    Public Sub PessoaRecusadaPeloRelogio_ChegaAoHubComoErro()
        Dim mensagem = s.Comandar("EnviarListaPessoas", 1, New List(Of String) From {"2"})

        Assert.NotEqual("", mensagem)
        Assert.DoesNotContain(Relogio.Abrir(Servidores.IP_REP).Empregados, Function(e) e.Cartao = "102")
    End Sub
End Class

''' <summary>
''' The punches of the Control iD REP clocks (stubs/RepCid) as ReceberRegistros takes them: posted to the gateway by NSR
''' and written to the punch file that the device's export settings name.
''' </summary>
<Collection("servico")>
Public Class RegistrosControlIdTests
    Private ReadOnly s As Servidores

    Public Sub New(servidores As Servidores)
        s = servidores
    End Sub

    Private Shared Function RelogioComAna(equipamentoId As Integer) As RepCid.Relogio
        Dim relogio = RepCid.Relogio.Abrir(Servidores.Ip(equipamentoId))
        relogio.Usuarios.RemoveAll(Function(u) u.Codigo = 101)
        relogio.Usuarios.Add(New RepCid.Relogio.Usuario With {.Pis = "12345678900", .Nome = "Ana Souza", .Codigo = 101, .Senha = "", .Digitais = New List(Of String)})
        Return relogio
    End Function

    <Fact>
    Public Sub ReceberRegistros_ArquivoPadraoGravadoPeloAgenteDeDestino()
        RelogioComAna(2).Salvar()
        RepCid.Relogio.Marcar(Servidores.Ip(2), 101)
        Dim marcacao = RepCid.Relogio.Abrir(Servidores.Ip(2)).Registros.Last()

        ' Device 2's file goes through the hub to the agent named in its settings (this one), which writes it.
        Assert.Equal("", s.Comandar("ReceberRegistros", 2))

        Dim arquivo = Path.Combine(s.Pasta, "REP Exportacao.txt")
        Dim linha = File.ReadAllLines(arquivo).Single()
        Dim data = DateTime.ParseExact(marcacao.Substring(10, 12), "ddMMyyyyHHmm", Globalization.CultureInfo.InvariantCulture)
        Assert.Equal(data.ToString("dd/MM/yyyy") & "  " & data.ToString("HH:mm:ss"), linha.Substring(0, 20))
        Assert.Equal({"REP Exportacao", "Ana Souza", "Automática", "Ambos", "", "12345678900", CInt(marcacao.Substring(0, 9)).ToString()},
                     {linha.Substring(25, 52), linha.Substring(77, 102), linha.Substring(179, 31), linha.Substring(210, 10), linha.Substring(220, 22), linha.Substring(242, 22), linha.Substring(264, 12)}.Select(Function(c) c.Trim()))

        ' The next file keeps the line already there, read back as it was written, and adds the new punch (AdicionarAoArquivoExistente).
        RepCid.Relogio.Marcar(Servidores.Ip(2), 101)
        Assert.Equal("", s.Comandar("ReceberRegistros", 2))
        Dim linhas = File.ReadAllLines(arquivo)
        Assert.Equal(2, linhas.Length)
        Assert.Equal(linha, linhas(0))
        Assert.Equal((CInt(marcacao.Substring(0, 9)) + 1).ToString(), linhas(1).Substring(264, 12).Trim())
        ' Each receive's end is reported once, by the agent that wrote the file.
        Assert.Equal(2, s.Banco()("LogComunicacao").Count(Function(l) CStr(l("Evento")) = "InformarTerminoComunicacao" AndAlso l("EquipamentoId").ToString() = "2"))
    End Sub

    <Fact>
    Public Sub ReceberRegistros_MaisDeMilMarcacoesVaoEmLotesPorNsrEAoAfd()
        Dim relogio = RelogioComAna(3)
        For i = 1 To 1200
            relogio.Registrar("3", "012345678900")
        Next
        relogio.Salvar()

        Assert.Equal("", s.Comandar("ReceberRegistros", 3))

        Assert.Equal(Enumerable.Range(1, 1200).Select(Function(n) CLng(n)), s.Banco()("Registros").Where(Function(r) CInt(r("equipamentoid")) = 3).Select(Function(r) CLng(r("nsr"))))
        Dim afd = Path.Combine(s.Pasta, "afd-REP Lotes.txt")
        Assert.Equal(1202, File.ReadAllLines(afd).Length)

        ' A later punch is added after the records the file already holds (AdicionarAoArquivoExistente).
        RepCid.Relogio.Marcar(Servidores.Ip(3), 101)
        Assert.Equal("", s.Comandar("ReceberRegistros", 3))

        Dim linhas = File.ReadAllLines(afd)
        Assert.Equal(1203, linhas.Length)
        Assert.Equal("000001200", linhas(1200).Substring(0, 9))
        Assert.Equal("0000012013", linhas(1201).Substring(0, 10))
        Assert.StartsWith("999999999000000000000001201", linhas(1202))
    End Sub

    <Fact>
    Public Sub ReceberRegistros_ArquivoParaComputadorSemAgenteAindaConcluiATarefa()
        RelogioComAna(6).Salvar()
        RepCid.Relogio.Marcar(Servidores.Ip(6), 101)

        ' Device 6's file is for a computer with no agent on the hub, which refuses it: the end of the task comes from here.
        Assert.Equal("", s.Comandar("ReceberRegistros", 6))
    End Sub
End Class

''' <summary>
''' What the service does on its own, on passes about 60 s apart, to a device whose last communication is a minute old:
''' the automatic send queued for device 4 and the daily schedule of device 5 (both seeded). The intervals are fixed in
''' the code, so these wait for the service's second pass.
''' </summary>
<Collection("servico")>
Public Class TemporizadoresTests
    Private ReadOnly s As Servidores

    Public Sub New(servidores As Servidores)
        s = servidores
    End Sub

    <Fact>
    Public Sub EnvioAutomatico_LevaAPessoaDaFilaAoRelogio()
        Servidores.Esperar(Function() Not s.Banco()("EnviosAutomaticos").Any(), 180)

        Assert.Contains(RepCid.Relogio.Abrir(Servidores.Ip(4)).Usuarios, Function(u) u.Pis = "12345678900" AndAlso u.Codigo = 101)
        Assert.Contains(s.Banco()("PessoasEnvio"), Function(x) CInt(x("equipamentoid")) = 4 AndAlso CInt(x("pessoaid")) = 1)
    End Sub

    <Fact>
    Public Sub Agendamento_ExecutaAsTarefasComoOsComandosDoHub()
        Dim tarefas = {TipoTarefa.EnvioAgendadoDataHora, TipoTarefa.EnvioAgendadoPessoas, TipoTarefa.RecebimentoAgendadoRegistros, TipoTarefa.RecebimentoAgendadoPessoas}
        Servidores.Esperar(Function()
                               Dim banco = s.Banco()
                               Return banco("Agendamentos")(0)("Equipamentos")(0)("UltimaExecucao") IsNot Nothing AndAlso
                                   tarefas.All(Function(t) banco("LogComunicacao").Any(Function(l) CStr(l("Evento")) = "InformarTerminoComunicacao" AndAlso l("EquipamentoId").ToString() = "5" AndAlso l("Tarefa").ToString() = CInt(t).ToString()))
                           End Function, 180)

        Assert.InRange(RepCid.Relogio.Abrir(Servidores.Ip(5)).DiferencaSegundos, -120, 120)
        Assert.Contains(s.Banco()("Registros"), Function(r) CInt(r("equipamentoid")) = 5 AndAlso CStr(r("pis")) = Servidores.PIS_AGENDADO)
        Assert.Contains(s.Banco()("Pessoas"), Function(p) p.ToString().Contains(Servidores.PIS_AGENDADO))
    End Sub
End Class

''' <summary>The AFD that the punch export writes (Portaria 1510 layout): header, one type-3 line per record, trailer.</summary>
Public Class ServicoAFDTests
    <Fact>
    Public Sub MontarArquivoAFD_CabecalhoCorpoERodape()
        Dim registros = New List(Of DadosRegistroOffline) From {
            New DadosRegistroOffline With {.Nsr = 7, .DataHora = New Date(2024, 3, 1, 8, 5, 0), .PIS = "12345678900"},
            New DadosRegistroOffline With {.Nsr = 8, .DataHora = New Date(2024, 3, 2, 17, 30, 0), .Matricula = "42"}}

        Dim linhas = New ServicoAFD().MontarArquivoAFD(New DadosAfd With {.IncluirCabecalhoRodape = True, .ListaRegistros = registros, .NumeroSerial = "123",
            .DadosEmpregador = New DadosEmpregador With {.Documento = "11222333000181", .Cei = "", .RazaoSocial = "Empresa", .TipoDeDocumento = DadosEmpregador.TipoDocumento.CNPJ}})

        Assert.Equal(4, linhas.Count)
        Assert.StartsWith("0000000001" & "1" & "11222333000181" & "000000000000" & "Empresa", linhas(0))
        Assert.Equal("00000000000000123" & "01032024" & "02032024", linhas(0).Substring(187, 33))
        Assert.Equal("000000007" & "3" & "010320240805" & "012345678900", linhas(1))
        Assert.Equal("000000008" & "3" & "020320241730" & "000000000042", linhas(2))
        Assert.Equal("999999999" & "000000000" & "000000002" & "000000000" & "000000000" & "9", linhas(3))
    End Sub
End Class
