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
