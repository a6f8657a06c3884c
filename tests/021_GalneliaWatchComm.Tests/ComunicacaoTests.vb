Imports Galnelia.WatchComm
Imports org.cesar.dmplight.watchComm.business
Imports org.cesar.dmplight.watchComm.impl.printpoint
Imports org.cesar.dmplight.watchComm.simulador

' The jobs of Comunicacao as a caller runs them: the files it reads and writes live in a folder of this test, with the
' device's NNNNNN.cfg, and the clock is the SDK stand-in's, kept in that same folder.
Public Class ComunicacaoTests
    Implements IDisposable

    ''' <summary>
    ''' The two PIS values used by every employee line in these tests.
    ''' </summary>
    Const PIS_A As String = "12345678900", PIS_B As String = "23456789013"
    Private Shared s_proximo As Integer

    ''' <summary>
    ''' Ends with "/" because file names are concatenated straight onto the folder.
    ''' </summary>
    Private ReadOnly m_pasta As String = Path.Combine(Path.GetTempPath(), "w021-" & Guid.NewGuid().ToString("N")) & "/"
    Private ReadOnly m_ip As String

    Public Sub New()
        Directory.CreateDirectory(m_pasta)
        ' Clock state lives under the test folder, so Dispose removes it along with the files.
        Environment.SetEnvironmentVariable("WATCHCOMM_DIR", m_pasta & "relogios")
        s_proximo += 1
        m_ip = "127.0.2." & s_proximo
        Relogio.Instalar(m_ip, 3000)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(m_pasta, True)
    End Sub

    ''' <summary>
    ''' Each read reopens the clock from its stored state, so it reflects what Comunicacao has
    ''' written. Changes made through it must be saved with Salvar.
    ''' </summary>
    Private ReadOnly Property Relogio As Relogio
        Get
            Return Relogio.Abrir(m_ip, 3000)
        End Get
    End Property

    Private Function Comunicacao() As Comunicacao
        ' Device number 1, which matches the names UltimoNSR000001.cfg and 000001.cfg read and
        ' written by Comunicacao.
        Return New Comunicacao(1, m_pasta, m_ip)
    End Function

    Private Sub GravarEmpresa()
        ' Fixed-width employer record: a one-character type, CNPJ (14), 56 spaces, address (100),
        ' 100 spaces, a blank 12-character field, 3 spaces and the name (150). The blank field
        ' comes back as a CEI of twelve zeros.
        File.WriteAllText(m_pasta & "emp_sai.txt", "0" & "11222333000181" & Space(56) & "Matriz Centro".PadRight(100) & Space(100) & "".PadRight(12) & Space(3) & "Empresa Teste".PadRight(150) & vbCrLf)
    End Sub

    Private Shared Function Funcionario(id As String, nome As String, pis As String, master As String, situacao As String, senha As String) As String
        ' Employee line: id padded to 20, 4 spaces, name padded to 50, PIS padded to 20, then a
        ' one-character master flag, a one-character situation and the password.
        Return id.PadRight(20) & Space(4) & nome.PadRight(50) & pis.PadRight(20) & master & situacao & senha
    End Function

    Private Sub GravarFuncionarios(ParamArray linhas As String())
        File.WriteAllLines(m_pasta & "fun_sai.txt", linhas)
    End Sub

    Private Sub EnviarEmpresaEFuncionarios()
        GravarEmpresa()
        ' Employees can only be sent once the employer exists on the clock, so the order here is
        ' required.
        Assert.False(Comunicacao().EnviarEmpresa().Erro)
        GravarFuncionarios(Funcionario("101", "Ana", PIS_A, "S", "I", "001234"), Funcionario("102", "Bruno", PIS_B, "N", "I", "000000"))
        Assert.False(Comunicacao().EnviarFuncionarios().Erro)
    End Sub

    <Fact>
    Public Sub EnviarDataHora_AcertaORelogio()
        Dim retorno = Comunicacao().EnviarDataHora()

        Assert.False(retorno.Erro, retorno.MensagemErro)
        ' Setting the clock leaves a record of type "4" as its latest record.
        Assert.Equal("4"c, Relogio.Registros.Last().Tipo)
        ' The clock must end within 5 seconds of the test machine's time.
        Assert.InRange(Relogio.DiferencaSegundos, -5, 5)
    End Sub

    <Fact>
    Public Sub EnviarEmpresa_LeOArquivoDeLarguraFixaEOReenvioTrazOErroDoRelogio()
        GravarEmpresa()

        Dim retorno = Comunicacao().EnviarEmpresa()

        Assert.False(retorno.Erro, retorno.MensagemErro)
        Dim empregador = Relogio.Empregador
        Assert.Equal("CNPJ 11222333000181 000000000000 Empresa Teste Matriz Centro", $"{empregador.EmployerType} {empregador.CPF_CNPJ} {empregador.CEI} {empregador.Name} {empregador.Address}")
        ' The clock is already activated, so a second send fails. The clock's reason is appended
        ' at the end of MensagemErro.
        retorno = Comunicacao().EnviarEmpresa()
        Assert.True(retorno.Erro)
        Assert.EndsWith("Mensagem: EquipmentAlreadyActivated", retorno.MensagemErro)
    End Sub

    <Fact>
    Public Sub EnviarFuncionarios_IncluiComCredencialEMasterGravaEnvioOkEExclui()
        GravarEmpresa()
        Comunicacao().EnviarEmpresa()
        GravarFuncionarios(Funcionario("101", "Ana", PIS_A, "S", "I", "001234"), Funcionario("102", "Bruno", PIS_B, "N", "I", "000000"))

        Dim retorno = Comunicacao().EnviarFuncionarios()

        Assert.False(retorno.Erro, retorno.MensagemErro)
        Assert.Equal({PIS_A & " Ana 001234", PIS_B & " Bruno 000000"}, Relogio.Funcionarios.Select(Function(f) $"{f.Pis} {f.Nome} {f.Senha}"))
        Assert.Equal({"101 " & PIS_A, "102 " & PIS_B}, Relogio.Credenciais.Select(Function(c) $"{c.Credential} {c.Pis}"))
        ' Only the line flagged "S" becomes a supervisor.
        Assert.Equal(PIS_A, Relogio.Supervisores.Single().Pis)
        ' envio_ok.txt lists the PIS of each employee sent, in file order.
        Assert.Equal({PIS_A, PIS_B}, File.ReadAllLines(m_pasta & "envio_ok.txt"))

        ' A line with situation "E" deletes that employee and credential. Employees not listed are
        ' left as they are, so the file is not a full replacement.
        GravarFuncionarios(Funcionario("102", "Bruno", PIS_B, "N", "E", "000000"))
        Assert.False(Comunicacao().EnviarFuncionarios().Erro)
        Assert.Equal({"Ana"}, Relogio.Funcionarios.Select(Function(f) f.Nome))
        Assert.Equal({"101"}, Relogio.Credenciais.Select(Function(c) c.Credential))
    End Sub

    <Fact>
    Public Sub EnviarFuncionarios_SemEmpregadorOuComIdentificadorZeradoNaoEnvia()
        GravarFuncionarios(Funcionario("101", "Ana", PIS_A, "N", "I", "000000"))
        Dim retorno = Comunicacao().EnviarFuncionarios()
        ' Without an employer the send is refused before anything reaches the clock.
        Assert.Equal("Não é possível enviar funcionários pois não há empregador cadastrado no equipamento.", retorno.MensagemErro)

        GravarEmpresa()
        Comunicacao().EnviarEmpresa()
        ' Identifier "000" is rejected. Nothing reaches the clock and envio_ok.txt is not written.
        GravarFuncionarios(Funcionario("000", "Ana", PIS_A, "N", "I", "000000"))
        retorno = Comunicacao().EnviarFuncionarios()

        Assert.True(retorno.Erro)
        Assert.Contains("Não é possível incluir funcionários com número identificador inválido.", retorno.MensagemErro)
        Assert.Empty(Relogio.Funcionarios)
        Assert.False(File.Exists(m_pasta & "envio_ok.txt"))
    End Sub

    <Fact>
    Public Sub ReceberRegistros_GuardaOUltimoNsrERecebeDeNovoAposReposicionar()
        EnviarEmpresaEFuncionarios()
        ' One mark by credential and one by PIS: both produce records of type "3".
        Relogio.Marcar(m_ip, 3000, "101")
        Relogio.Marcar(m_ip, 3000, PIS_B)
        Dim nsrs = Relogio.Registros.Where(Function(r) r.Tipo = "3"c).Select(Function(r) r.Nsr).ToList()

        Dim batidas As New List(Of Comunicacao.Batida)
        Assert.False(Comunicacao().ReceberRegistros(batidas).Erro)

        ' Nsr comes back padded to 9 digits and PIS with a leading "0". For example, NSR 7 becomes
        ' "000000007".
        Assert.Equal({nsrs(0).ToString("D9") & " 0" & PIS_A, nsrs(1).ToString("D9") & " 0" & PIS_B}, batidas.Select(Function(b) $"{b.Nsr} {b.Pis}"))
        ' The last NSR is saved unpadded. The next receive starts after it and so returns nothing.
        Assert.Equal(nsrs(1).ToString(), File.ReadAllLines(m_pasta & "UltimoNSR000001.cfg").Single())

        Dim novas As New List(Of Comunicacao.Batida)
        Comunicacao().ReceberRegistros(novas)
        Assert.Empty(novas)

        ' Repositioning to the last NSR makes the next receive include that record again.
        Assert.False(Comunicacao().ReposicionarPonteiroMRP(nsrs(1).ToString()).Erro)
        Comunicacao().ReceberRegistros(novas)
        Assert.Equal(nsrs(1).ToString("D9"), novas.Single().Nsr)
    End Sub

    <Fact>
    Public Sub Configuracoes_CompletasEParciaisChegamAoRelogioEVoltam()
        Dim enviada As New Comunicacao.Configuracoes With {
            .VeraoInicio = New Date(2030, 11, 3), .VeraoFim = New Date(2031, 2, 16), .Avanco = EPrintPointAdvanceSizeType.Long, .Corte = EPrintPointCutType.PartialCut,
            .TecladoHabilitado = True, .TecladoCodUsado = EPrintPointAccessType.Credenciais, .TecladoAutenticacao = EPrintPointAuthenticationType.ApenasSenha,
            .CrachaHabilitado = False, .BiometriaAutenticacao = EPrintPointBiometricAuthenticationType.PartialTime,
            .Habilitar1N = True, .Autenticacao1N = EPrintPointAuthenticationTypeIdentification.ApenasSenha}
        ' A full send first, then a partial send that sets only Avanco.
        Assert.False(Comunicacao().EnviarConfiguracoes(enviada).Erro)
        Assert.False(Comunicacao().EnviarConfiguracoesParciais(New Comunicacao.Configuracoes With {.Avanco = EPrintPointAdvanceSizeType.Short}).Erro)

        Dim recebida As New Comunicacao.Configuracoes
        Assert.False(Comunicacao().ReceberConfiguracoes(recebida).Erro)

        ' Only Avanco changes after the partial send; the other fields keep what the full send
        ' set. VeraoInicio reads back as Date.MinValue even though a date was sent.
        Assert.Equal(EPrintPointAdvanceSizeType.Short, recebida.Avanco)
        Assert.Equal(EPrintPointCutType.PartialCut, recebida.Corte)
        Assert.Equal(Date.MinValue, recebida.VeraoInicio)
        Assert.Equal(EPrintPointAuthenticationType.ApenasSenha, recebida.TecladoAutenticacao)
        Assert.False(recebida.CrachaHabilitado)
        Assert.Equal(EPrintPointBiometricAuthenticationType.PartialTime, recebida.BiometriaAutenticacao)
        Assert.Equal(EPrintPointAuthenticationTypeIdentification.ApenasSenha, recebida.Autenticacao1N)
        ' The firmware version is filled from the clock.
        Assert.Equal("01.00.000", recebida.VersaoFirmware)
    End Sub

    <Fact>
    Public Sub ObterStatus_BobinaEManutencaoVemDoRelogio()
        GravarEmpresa()
        Comunicacao().EnviarEmpresa()
        Dim com = Comunicacao()
        ' The bobbin state's text comes back in MensagemErro, not as an error.
        Assert.Equal("Normal", com.ObterStatusBobina().MensagemErro)
        Assert.False(com.VerificarEquipamentoEmModoManutencao())

        Dim r = Relogio
        r.Status.BobbinState = BobbinStateType.BobbinNoPaper
        r.Status.REPState = REPStateType.Maintenance
        ' Salvar stores the changed status so the next Comunicacao call reads it.
        r.Salvar()
        Dim status As New Comunicacao.EstruturaStatus
        Assert.False(com.ObterStatus(status).Erro)
        Dim statusLi As New Comunicacao.EstruturaStatusLi
        Assert.False(com.ObterStatus(statusLi).Erro)

        Assert.Equal("Sem Papel", com.ObterStatusBobina().MensagemErro)
        Assert.True(com.VerificarEquipamentoEmModoManutencao())
        ' UltimoNsr is zero-padded. With only the employer sent, it trims to "1".
        Assert.Equal($"Sem Papel Em manutenção Operação normal {r.Status.SerialNumber} 1", $"{status.StatusBobina} {status.EstadoRep} {status.EstadoMrp} {status.NumeroSerieRep} {status.UltimoNsr.TrimStart("0"c)}")
        ' Capacity is 5000, and there are 0 users because no employees were sent.
        Assert.Equal("5000 0", $"{statusLi.CapacidadeUsuario} {statusLi.QuantidadeUsuarios}")
    End Sub

    <Fact>
    Public Sub Credenciais_ObtidasEApagadasComOsFuncionarios()
        EnviarEmpresaEFuncionarios()

        Dim credenciais As New List(Of Comunicacao.Credencial)
        Assert.False(Comunicacao().ObterCredenciais(credenciais).Erro)
        Assert.Equal({"101 " & PIS_A, "102 " & PIS_B}, credenciais.Select(Function(c) $"{c.Identificador} {c.Pis}"))

        ' Clearing employees also removes their credentials from the clock.
        Assert.False(Comunicacao().ApagarCadastroDeFuncionarios().Erro)
        Assert.Empty(Relogio.Funcionarios)
        Assert.Empty(Relogio.Credenciais)
    End Sub

    <Fact>
    Public Sub Digitais_EnviadasSaoListadasComOsDedosEApagadas()
        Dim com = Comunicacao()
        Dim andamento As New List(Of String)
        AddHandler com.AtualizarStatusComunicacao, Sub(s) andamento.Add(s)
        ' Template code is "MD-PIS-finger1-finger2-sensor" with the enum values as integers.
        ' ListarBiometrias turns the two fingers back into names.
        Dim codigo = $"MD-{PIS_A}-{CInt(EFingerPrintType.RightThumb)}-{CInt(EFingerPrintType.LeftLittle)}-{CInt(EfingerPrintSensor.EfingerPrintSensorDigitalPersona)}"

        Assert.False(com.EnviarDigitais(New List(Of Comunicacao.Biometria) From {New Comunicacao.Biometria With {.TemplateCodigo = codigo, .Template = "TEMPLATE-ANA"}}).Erro)
        Dim biometrias As New List(Of Comunicacao.Biometria)
        Assert.False(com.ListarBiometrias(biometrias).Erro)

        Dim b = biometrias.Single()
        Assert.Equal($"{PIS_A} Polegar direito Mínimo esquerdo {codigo} TEMPLATE-ANA", $"{b.Pis} {b.Dedo1} {b.Dedo2} {b.TemplateCodigo} {b.Template}")
        ' One progress event per template, as "Enviando biometrias i/n".
        Assert.Equal({"Enviando biometrias 1/1"}, andamento)

        Assert.False(com.ApagarDigitais({codigo}).Erro)
        Assert.Empty(Relogio.Digitais)
    End Sub

    <Fact>
    Public Sub CancelarComunicacao_ParaSoAOperacaoEmCurso()
        EnviarEmpresaEFuncionarios()
        Relogio.Marcar(m_ip, 3000, "101")
        Dim com = Comunicacao()
        ' Cancel is requested on the first progress event, so EnviarDigitais stops with "Processo
        ' cancelado".
        AddHandler com.AtualizarStatusComunicacao, Sub(s) com.CancelarComunicacao()
        Dim codigo = $"MD-{PIS_A}-{CInt(EFingerPrintType.RightThumb)}-{CInt(EFingerPrintType.LeftLittle)}-{CInt(EfingerPrintSensor.EfingerPrintSensorDigitalPersona)}"
        Assert.Equal("Processo cancelado", com.EnviarDigitais(New List(Of Comunicacao.Biometria) From {New Comunicacao.Biometria With {.TemplateCodigo = codigo, .Template = "TEMPLATE-ANA"}}).MensagemErro)

        Dim batidas As New List(Of Comunicacao.Batida)
        ' The same object is used after cancelling. Receiving still works, so the cancel ended
        ' only the send in progress.
        Dim retorno = com.ReceberRegistros(batidas)

        Assert.False(retorno.Erro, retorno.MensagemErro)
        ' The single mark is received, and its NSR is saved unpadded as the last one.
        Assert.Equal(batidas.Single().Nsr.TrimStart("0"c), File.ReadAllLines(m_pasta & "UltimoNSR000001.cfg").Single())
    End Sub

    <Fact>
    Public Sub SemIp_UsaOCfgDoEquipamentoEPortaEAusenciaDeRelogioChegaComoErro()
        ' A second clock on port 3001 shows that the port is taken from the cfg file.
        Relogio.Instalar(m_ip, 3001)
        Dim linhas = Enumerable.Repeat("", 25).ToArray()
        linhas(0) = m_ip
        linhas(22) = "3001"
        File.WriteAllLines(m_pasta & "000001.cfg", linhas)

        ' An empty IP makes device 1 read its address and port from 000001.cfg.
        Assert.False(New Comunicacao(1, m_pasta, "").EnviarDataHora().Erro)
        Assert.Equal("4"c, Relogio.Abrir(m_ip, 3001).Registros.Single().Tipo)

        ' Device 2 has no cfg file, so an empty IP gives this message. An address with no clock
        ' installed fails at connection.
        Assert.Equal("Preencha o IP corretamente", New Comunicacao(2, m_pasta, "").EnviarDataHora().MensagemErro)
        Assert.Equal("Não foi possível conectar ao equipamento", New Comunicacao(2, m_pasta, "127.0.2.250").EnviarDataHora().MensagemErro)
    End Sub

End Class
