Imports System.Collections.Generic
Imports System.Linq
Imports Garvedex8x

''' <summary>
''' Comunicacao8x's jobs as 034's screens run them (connect, exchange, disconnect) against the Garvedex 8x clock stand-in
''' (stubs/Garvedex8x, its REP commands included) on 127.0.0.1, its state in a folder of this test.
''' </summary>
Public Class Comunicacao8xTests
    Implements IDisposable

    ''' <summary>
    ''' Random.Next's upper bound is exclusive, so the port is 37000 to 39999. Other tests use the
    ''' next three ports, +1 to +3.
    ''' </summary>
    Private Shared ReadOnly s_porta As Integer = New Random().Next(37000, 40000)
    Private ReadOnly m_pasta As String = Path.Combine(Path.GetTempPath(), "com8x-" & Guid.NewGuid().ToString("N"))

    Shared Sub New()
        Servidor.Ouvir(s_porta)
    End Sub

    Public Sub New()
        Environment.SetEnvironmentVariable("GARVEDEX8X_DIR", m_pasta)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(m_pasta) Then Directory.Delete(m_pasta, True)
    End Sub

    Private ReadOnly Property Terminal As Terminal
        Get
            Return New Terminal("127.0.0.1_" & s_porta)
        End Get
    End Property

    Private Shared Function Conectado() As Comunicacao8x
        ' The connection is asserted as Normal here, so any test that uses this helper fails at
        ' once if it cannot connect.
        Dim comunicacao As New Comunicacao8x With {.Ip = "127.0.0.1", .Porta = s_porta, .DesativarICMP = True, .Modelo = Comunicacao8x.ModeloEquipamento.Prisma}
        Assert.Equal(Comunicacao8x.ResultadoConectar.Normal, comunicacao.Conectar())
        Return comunicacao
    End Function

    <Fact>
    Public Sub Conectar_SemIpSemPortaOuSemEquipamento()
        ' Each missing setting gives its own result: no IP gives SemIP and no port gives SemPorta.
        ' A port where nothing listens gives ErroConexao. Asking for status without Conectar gives
        ' NaoConectado.
        Assert.Equal(Comunicacao8x.ResultadoConectar.SemIP, New Comunicacao8x With {.Porta = s_porta}.Conectar())
        Assert.Equal(Comunicacao8x.ResultadoConectar.SemPorta, New Comunicacao8x With {.Ip = "127.0.0.1"}.Conectar())
        Assert.Equal(Comunicacao8x.ResultadoConectar.ErroConexao, New Comunicacao8x With {.Ip = "127.0.0.1", .Porta = s_porta + 1, .DesativarICMP = True}.Conectar())
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.NaoConectado, New Comunicacao8x().RecebeStatus(Comunicacao8x.TipoStatus.QtdRegistros, Nothing))
    End Sub

    <Fact>
    Public Sub ModoCliente_OEquipamentoLigaParaOPc()
        Dim comunicacao As New Comunicacao8x With {.Porta = s_porta + 2, .ModoComunicacaoTcp = Comunicacao8x.ModoTcp.Cliente_Escravo, .IpServidor = "127.0.0.1"}
        Servidor.Conectar("127.0.0.1", s_porta + 2, "cliente")

        Assert.Equal(Comunicacao8x.ResultadoConectar.Normal, comunicacao.Conectar())
        Dim colaboradores As String = Nothing
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.RecebeStatus(Comunicacao8x.TipoStatus.QtdColaboradores, colaboradores))
        ' The test's folder is new, so the clock holds no employees yet.
        Assert.Equal("0", colaboradores)
        comunicacao.Desconectar()
    End Sub

    <Fact>
    Public Sub CancelarComunicacao_EncerraAEsperaDoEquipamento()
        Dim comunicacao As New Comunicacao8x With {.Porta = s_porta + 3, .ModoComunicacaoTcp = Comunicacao8x.ModoTcp.Cliente_Escravo}
        ' Nothing connects on this port. After 300 ms CancelarComunicacao runs on another thread
        ' and must end the wait inside Conectar with ComunicacaoCancelada.
        Dim cancelar = Task.Delay(300).ContinueWith(Sub(t) comunicacao.CancelarComunicacao())

        Assert.Equal(Comunicacao8x.ResultadoConectar.ComunicacaoCancelada, comunicacao.Conectar())
    End Sub

    <Fact>
    Public Sub Configuracoes_EnviadasVoltamNoRecebimentoComOSerial()
        Dim comunicacao = Conectado()
        Dim enviadas As New Comunicacao8x.sDadosConfigs With {.MensagemDisplay = "BEM+VINDO", .SenhaMenu = "123456", .Volume = 7, .SomAoDigitar = True,
            .LayoutTeclado = TipoLayoutTecladoUSB.USA, .Leitora = TipoLeitora.Abatrack, .Ip = "127.0.0.1", .Mascara = "255.0.0.0", .Porta = s_porta,
            .ModoTcp = Comunicacao8x.ModoTcp.Cliente_Escravo, .IpServidor = "127.0.0.1", .ConexaoSegura = True, .IpConexaoSegura = "127.0.0.9"}
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.EnviaConfiguracoes(enviadas))

        Dim recebidas As New Comunicacao8x.sDadosConfigs
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.RecebeConfiguracoes(recebidas))
        comunicacao.Desconectar()

        ' '+' is the protocol's separator: it goes as a space. Nothing was sent as gateway: the clock keeps none.
        enviadas.MensagemDisplay = "BEM VINDO"
        enviadas.Gateway = ""
        enviadas.DNS = ""
        enviadas.MAC = ""
        ' The clock assigns its own serial, so the expected value is read from the clock's "rep"
        ' state.
        enviadas.SerialREP = Terminal.Valores("rep")("SERIAL")
        ' The whole structure is compared field by field, so every value sent must come back
        ' exactly.
        Assert.Equal(enviadas, recebidas)
    End Sub

    <Fact>
    Public Sub RecebeStatus_ContadoresEmpregadorEPapel()
        ' One mark is made before connecting, so there is one record and one ticket used from the
        ' roll.
        Terminal.Marcar("12345678919")
        Dim comunicacao = Conectado()
        Dim valor As String = Nothing

        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.RecebeStatus(Comunicacao8x.TipoStatus.QtdRegistros, valor))
        Assert.Equal("1", valor)
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.RecebeStatus(Comunicacao8x.TipoStatus.TicketsRestantes, valor))
        Assert.Equal((Rep.CAPACIDADE_BOBINA - 1).ToString(), valor)
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.RecebeStatus(Comunicacao8x.TipoStatus.Autent_SemPapel, valor))
        Assert.Equal("D", valor)
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.RecebeStatus(Comunicacao8x.TipoStatus.SituacaoEmpregador, valor))
        ' No employer has been sent in this folder, and SituacaoEmpregador answers "H".
        Assert.Equal("H", valor)

        ' No employer: its MRP is in error. One ticket printed: the paper is not low.
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.RecebeStatus(Comunicacao8x.TipoStatus.SituacaoMRP, valor))
        Assert.Equal("H", valor)
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.RecebeStatus(Comunicacao8x.TipoStatus.Autent_PouPapel, valor))
        Assert.Equal("D", valor)
        comunicacao.Desconectar()
    End Sub

    <Fact>
    Public Sub Empregador_EnviadoVoltaNoRecebimento()
        Dim comunicacao = Conectado()
        Dim vazio As New Comunicacao8x.sDadosEmpregador
        ' Before any employer is sent, reading it gives ErroDadosInsuficientes.
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.ErroDadosInsuficientes, comunicacao.RecebeEmpregador(vazio))

        Dim empregador As New Comunicacao8x.sDadosEmpregador With {.RazaoSocial = "Padaria São João", .Local = "Rua A", .CNPJ_CPF = "11.222.333/0001-81", .CEI = "111111111119"}
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.EnviaEmpregador(empregador))
        Dim recebido As New Comunicacao8x.sDadosEmpregador
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.RecebeEmpregador(recebido))
        ' The employer comes back with accents removed and the CNPJ's punctuation stripped. Local
        ' and CEI come back unchanged.
        Assert.Equal(New Comunicacao8x.sDadosEmpregador With {.RazaoSocial = "Padaria Sao Joao", .Local = "Rua A", .CNPJ_CPF = "11222333000181", .CEI = "111111111119"}, recebido)

        ' The CEI is checked here; the document's size by the clock.
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.ErroCEI, comunicacao.EnviaEmpregador(New Comunicacao8x.sDadosEmpregador With {.RazaoSocial = "X", .CNPJ_CPF = "11222333000181", .CEI = "123"}))
        ' With UsaCPF a 14-digit document passes this side's checks, but the clock rejects it. The
        ' clock's error code is kept in UltimoErroEquipamento.
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.RespostaInvalida, comunicacao.EnviaEmpregador(New Comunicacao8x.sDadosEmpregador With {.RazaoSocial = "X", .UsaCPF = True, .CNPJ_CPF = "11222333000181"}))
        Assert.Equal("30", comunicacao.UltimoErroEquipamento)
        comunicacao.Desconectar()
    End Sub

    <Fact>
    Public Sub Colaboradores_IncluidosAlteradosListadosEApagados()
        Dim comunicacao = Conectado()
        Dim status As List(Of String) = Nothing
        Dim ana As New Comunicacao8x.sDadosColaborador With {.Pis = "12345678919", .Nome = "Ana", .NIdentificador = "15", .VerificarDigital = True}
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.EnviaColaboradores(New List(Of Comunicacao8x.sDadosColaborador) From {ana}, status))
        ' Status has one entry per employee sent, in order, and "0" for each accepted.
        Assert.Equal({"0"}, status)

        ana.Nome = "Ana Maria"
        Dim bia As New Comunicacao8x.sDadosColaborador With {.Pis = "10000000001", .Nome = "Bia", .NIdentificador = ""}
        ' Ana is sent again under the same PIS with a new name, plus Bia with an empty identifier.
        ' Both are accepted, so resending a PIS updates the employee in place.
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.EnviaColaboradores(New List(Of Comunicacao8x.sDadosColaborador) From {ana, bia}, status))
        Assert.Equal({"0", "0"}, status)

        Dim lidos As List(Of Comunicacao8x.sDadosColaborador) = Nothing
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.RecebeColaboradores(lidos))
        ' The read list holds Ana under her new name, then Bia.
        Assert.Equal({ana, bia}, lidos)

        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.ApagaColaboradores(New List(Of String) From {"12345678919", "99999999999"}, status))
        ' Deleting a PIS the clock does not hold gives "22" in its own status entry, while the
        ' call as a whole is still OK.
        Assert.Equal({"0", "22"}, status)
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.RecebeColaboradores(lidos))
        ' Only Bia is left after the delete.
        Assert.Equal({bia}, lidos)
        comunicacao.Desconectar()
    End Sub

    <Fact>
    Public Sub RecebeRegistros_DoNsrPedidoEmDiante()
        For Each pis In {"12345678919", "10000000001", "12345678919"}
            Terminal.Marcar(pis)
        Next
        Dim comunicacao = Conectado()
        Dim registros As List(Of Comunicacao8x.sDadosRegistro) = Nothing

        ' Asking from NSR 2 returns the second and third of the three marks, not the first.
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.RecebeRegistros(2, registros))
        comunicacao.Desconectar()

        Assert.Equal({2, 3}, registros.Select(Function(x) x.Nsr))
        Assert.Equal({"10000000001", "12345678919"}, registros.Select(Function(x) x.Pis))
        Assert.InRange((registros(0).DataHora - Date.Now).TotalSeconds, -5, 5)
    End Sub

    <Fact>
    Public Sub EnviaDataHora_AcertaORelogioEOHorarioDeVerao()
        Dim comunicacao = Conectado()
        ' The time sent is one hour ahead, with summer time switched on and given start and end
        ' dates.
        Assert.Equal(Comunicacao8x.ResultadoComunicacao.OK, comunicacao.EnviaDataHora(Date.Now.AddHours(1), True, New Date(2026, 10, 18), New Date(2027, 2, 21)))
        comunicacao.Desconectar()

        ' The clock's time should now be one hour, 3600 s, ahead of the PC, with five seconds
        ' either way.
        Assert.InRange((Terminal.Agora - Date.Now).TotalSeconds, 3595, 3605)
        ' The start of summer time is stored as a dd/MM/yy string.
        Assert.Equal("18/10/26", Terminal.Valores("relogio")("VERAO_INICIO"))
    End Sub

End Class
