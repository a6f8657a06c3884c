/*
 * Runs the REP jobs of GerenciamentoComunicacao against a terminal server that the static
 * constructor starts once on a random local port, so every test in the class shares one listener.
 * Each test instance points GARVEDEX8X_DIR at a new temp folder for the terminal state, then stops
 * management and deletes that folder in Dispose. Dados builds equipment records: it converts a
 * configuration to an object, overrides the port, ICMP and biometric settings, then converts it
 * back to the stored form. Configuracao reverses that conversion to read what a job saved,
 * Terminal reads and drives the server side, and Equipamento returns the instance under test.
 */
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Garvedex8x;
using Xunit;
using T = Galnelia.Comunicacao.EquipamentoModelo.TipoEquipamento;

namespace Galnelia.Comunicacao.Tests
{
    /// <summary>
    /// The Garvedex REP jobs as the service runs them (GerenciamentoComunicacao gives GarvedexRepComunicacao, created
    /// paused), against the Garvedex 8x terminal stand-in with its REP commands (stubs/Garvedex8x) on 127.0.0.1, its
    /// state in a folder of this test.
    /// </summary>
    public class GarvedexRepTests : IDisposable
    {
        const string PIS_A = "12345678900", PIS_B = "23456789013", CPF = "52998224725";
        /// <summary>
        /// Picked once for the whole run from 36000 to 39999, since the upper bound of Random.Next
        /// is exclusive; every instance, Dados and the Terminal key use this same port.
        /// </summary>
        static readonly int s_porta = new Random().Next(36000, 40000);

        static GarvedexRepTests()
        {
            // Runs once, before the first instance is built, so isolation between tests comes only
            // from the folder set in each constructor.
            Servidor.Ouvir(s_porta);
        }

        /// <summary>
        /// A new GUID per instance keeps one test from seeing terminal state left by another.
        /// </summary>
        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "garvedexrep-" + Guid.NewGuid().ToString("N"));
        readonly GerenciamentoComunicacao m_gerenciamento = new GerenciamentoComunicacao();
        readonly DadosEquipamento m_dados;

        public GarvedexRepTests()
        {
            // The variable is process-wide, so it must be set before any job runs; this relies on
            // xUnit running the tests of one class one at a time.
            Environment.SetEnvironmentVariable("GARVEDEX8X_DIR", m_pasta);
            GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = true;
            m_dados = Dados(1, T.GarvedexPrisma);
        }

        public void Dispose()
        {
            // Stops any monitor that IniciarGerenciamento started before the folder it uses is
            // removed.
            m_gerenciamento.PararGerenciamento();
            if (Directory.Exists(m_pasta)) Directory.Delete(m_pasta, true);
        }

        static DadosEquipamento Dados(int id, T tipo, Action<GarvedexRepConfiguracao> ajustar = null)
        {
            // Starts from the configuration that ConverterConfiguracao gives for the type, then
            // applies the shared port, ICMP off and the biometric module on.
            var configuracao = new GarvedexRepConfiguracao().ConverterConfiguracao("", tipo);
            configuracao.PortaTcp = s_porta;
            configuracao.DesativarICMP = true;
            configuracao.ModuloBiometrico.Ativado = true;
            // The optional callback runs after those fixed overrides, so it can replace them; the
            // other ConverterConfiguracao overload then turns the object back into the stored
            // form.
            ajustar?.Invoke(configuracao);
            return new DadosEquipamento { Id = id, Ip = "127.0.0.1", Tipo = tipo, Configuracao = configuracao.ConverterConfiguracao(configuracao) };
        }

        /// <summary>
        /// After ReceberConfiguracoes or ReceberRegistros, this shows what the job wrote into
        /// dados.Configuracao, such as NumeroSerial or UltimoNSRColetado.
        /// </summary>
        static GarvedexRepConfiguracao Configuracao(DadosEquipamento dados) => new GarvedexRepConfiguracao().ConverterConfiguracao(dados.Configuracao, dados.Tipo);

        Terminal Terminal => new Terminal("127.0.0.1_" + s_porta);

        IEquipamentoRep Equipamento() => m_gerenciamento.BuscarInstanciaEquipamentoRep(m_dados);

        /// <summary>
        /// Id is the card's length, so the three-digit cards used here all give 3; the assertions
        /// tell people apart by PIS, name and card.
        /// </summary>
        static DadosPessoa Pessoa(string nome, string pis, string cartao, DadosPessoa.EstadoPessoa estado = DadosPessoa.EstadoPessoa.Livre) =>
            new DadosPessoa { Id = cartao.Length, Nome = nome, Pis = pis, NumeroIdentificador = cartao, Estado = estado, Biometrias = new List<DadosPessoaBiometria>() };

        DadosEnvioPessoas Envio(params DadosPessoa[] pessoas) =>
            new DadosEnvioPessoas { dadosEquipamento = m_dados, listaPessoas = pessoas.ToList(), tarefa = TipoTarefa.EnviarListaPessoas };

        [Fact]
        public void Gerenciamento_AvisaConexaoEBobina()
        {
            // Sets this terminal's model before the monitor first reads the printer status.
            Servidor.Main(new[] { "modelo", "127.0.0.1_" + s_porta, "0" });   // a plain Prisma: "tickets[metres[metres"
            Terminal.Marcar(PIS_A);
            // The events fire on the monitor's thread, so a blocking collection lets the test wait
            // for each one with a timeout.
            var estados = new BlockingCollection<string>();
            m_gerenciamento.EstadoConexao += (id, conectado) => estados.Add("conectado " + conectado);
            m_gerenciamento.EstadoBobina += (id, bobina) => estados.Add(bobina);

            m_gerenciamento.IniciarGerenciamento(m_dados);

            // The connection event must come first, within ten seconds.
            Assert.True(estados.TryTake(out string estado, 10000));
            Assert.Equal("conectado True", estado);
            // Only waits for the printer-status event to arrive; the assertion after it checks the
            // count that ConsultarStatusBobina reports.
            Assert.True(estados.TryTake(out estado, 5000));
            Assert.Equal("2999 tickets restantes", m_gerenciamento.ConsultarStatusBobina(m_dados.Id));
        }

        [Fact]
        public void Modelo671_AcertaELeORelogioERecebeRegistrosPorCpf()
        {
            var dados = Dados(2, T.GarvedexHexaAdvanced671);
            // Uses the separate lookup for the 671 model, with its own record (Id 2) rather than
            // m_dados.
            var equipamento = m_gerenciamento.BuscarInstanciaEquipamentoRepP(dados);
            var hora = new DateTime(2029, 1, 2, 3, 4, 5);

            equipamento.EnviarDataHora(dados, hora);

            // The window allows for the clock running on between the write and the read.
            Assert.InRange((equipamento.ReceberDataHora(dados) - hora).TotalSeconds, -2, 5);
            Assert.Equal(35, equipamento.BuscarFusoHorarioId(dados.Configuracao));

            Terminal.Marcar(CPF);
            equipamento.ReceberRegistros(dados, TipoTarefa.ReceberRegistros);
            var registro = Assert.Single(equipamento.BuscarListaRegistros());
            // The punch carries the CPF, the 671 flag, the same time zone id as above, and the
            // year the clock was set to.
            Assert.Equal(CPF + " True 35 2029", $"{registro.CPF} {registro.RegistroPortaria671} {registro.FusoHorarioId} {registro.DataHora.Year}");
        }

        [Fact]
        public void EnviarDataHora_AcertaORelogioComHorarioDeVerao()
        {
            // The callback turns on daylight saving and sets its start and end on top of the fixed
            // overrides.
            var dados = Dados(1, T.GarvedexPrisma, c => { c.HabilitarHorarioVerao = true; c.VeraoInicio = new DateTime(2026, 10, 18); c.VeraoFim = new DateTime(2027, 2, 21); });

            // With no time argument the job sends the computer's current time, which is what the
            // assertion on Terminal.Agora compares against.
            m_gerenciamento.BuscarInstanciaEquipamento(dados).EnviarDataHora(dados);

            // The terminal keeps the daylight-saving bounds as two-digit day, month and year,
            // separated by slashes.
            Assert.Equal("18/10/26 21/02/27", $"{Terminal.Valores("relogio")["VERAO_INICIO"]} {Terminal.Valores("relogio")["VERAO_FIM"]}");
            Assert.InRange((Terminal.Agora - DateTime.Now).TotalSeconds, -5, 5);
        }

        [Fact]
        public void Configuracoes_EnviadasVoltamComSerialDoTerminal()
        {
            // The values sent differ from m_dados, and m_dados is what receives them back.
            var enviada = Dados(1, T.GarvedexPrisma, c => { c.Volume = 3; c.MensagemDisplay = "REP+TESTE"; c.Bio1N = true; });
            var equipamento = Equipamento();

            equipamento.EnviarConfiguracoes(enviada);
            // Overwrites m_dados.Configuracao with what the terminal holds, which Configuracao
            // then parses.
            equipamento.ReceberConfiguracoes(m_dados);

            var recebida = Configuracao(m_dados);
            // The "+" in the display message comes back as a space.
            Assert.Equal("3 REP TESTE True", $"{recebida.Volume} {recebida.MensagemDisplay} {recebida.Bio1N}");
            Assert.Equal(("127.0.0.1_" + s_porta).Replace(".", "").Replace("_", "").PadLeft(17, '0'), recebida.NumeroSerial);
            Assert.Equal(recebida.NumeroSerial, equipamento.BuscarNumeroSerial(m_dados));
        }

        [Fact]
        public void Empregador_EnviadoVoltaDoTerminal()
        {
            var equipamento = Equipamento();
            // A terminal with no employer stored makes the read fail with this message instead of
            // returning an empty record.
            Assert.Equal("Não há empregador cadastrado no equipamento.", Assert.Throws<ComunicacaoException>(() => equipamento.ReceberEmpregador(m_dados)).Message);

            equipamento.EnviarEmpregador(m_dados, new DadosEmpregador { TipoDeDocumento = DadosEmpregador.TipoDocumento.CNPJ, Documento = "11.222.333/0001-81", Cei = "", RazaoSocial = "Padaria São João", Local = "Centro" });
            var empregador = equipamento.ReceberEmpregador(m_dados);

            // The document returns as digits only, and the corporate name returns without accents.
            Assert.Equal("11222333000181 CNPJ Padaria Sao Joao Centro", $"{empregador.Documento} {empregador.TipoDeDocumento} {empregador.RazaoSocial} {empregador.Local}");
        }

        /// <summary>The document is checked here only when NaoValidar is cleared; the terminal refuses one of the wrong length itself.</summary>
        [Theory]
        [InlineData(DadosEmpregador.TipoDocumento.CNPJ, "11.222.333/0001-81", false, null)]
        [InlineData(DadosEmpregador.TipoDocumento.CNPJ, "11.222.333/0001-82", false, "Documento do empregador é inválido")]
        [InlineData(DadosEmpregador.TipoDocumento.CNPJ, "11.222.333/0001-82", true, null)]
        [InlineData(DadosEmpregador.TipoDocumento.CNPJ, "11.222.333/0001", true, "Documento do empregador é inválido")]
        [InlineData(DadosEmpregador.TipoDocumento.CPF, "529.982.247-25", false, null)]
        [InlineData(DadosEmpregador.TipoDocumento.CPF, "111.111.111-11", false, "Documento do empregador é inválido")]
        public void Empregador_DocumentoConferido(DadosEmpregador.TipoDocumento tipo, string documento, bool naoValidar, string erro)
        {
            var empregador = new DadosEmpregador { TipoDeDocumento = tipo, Documento = documento, RazaoSocial = "Empresa", NaoValidar = naoValidar };

            // Record.Exception returns null when nothing is thrown, so a null erro means the send
            // must succeed.
            var excecao = Record.Exception(() => Equipamento().EnviarEmpregador(m_dados, empregador));

            Assert.Equal(erro, excecao?.Message);
            // The terminal's employer list holds one entry exactly when the send succeeded.
            Assert.Equal(erro == null, Terminal.Lista("empregador").Count == 1);
        }

        [Fact]
        public void Pessoas_EnviadasSaoListadasBloqueadasEApagadasSaem()
        {
            var equipamento = Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101"), Pessoa("Bruno", PIS_B, "102")));
            Assert.Equal(new[] { PIS_A + " Ana 101", PIS_B + " Bruno 102" }, equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas).Select(x => $"{x.Pis} {x.Nome} {x.NumeroIdentificador}"));

            // Resending updates Ana's name on the terminal, and sending Bruno as Bloqueado removes
            // him from the listing.
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana Maria", PIS_A, "101"), Pessoa("Bruno", PIS_B, "102", DadosPessoa.EstadoPessoa.Bloqueado)));
            Assert.Equal(new[] { "Ana Maria" }, equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas).Select(x => x.Nome));

            // Deletion is by PIS and leaves the terminal empty.
            equipamento.ApagarPessoas(m_dados, new List<string> { PIS_A }, TipoTarefa.ApagarPessoas);
            Assert.Empty(equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas));
        }

        [Fact]
        public void EnviarPessoas_PisInvalidoNaoSaiDoComputador()
        {
            // One bad PIS rejects the whole batch before anything is sent, so the valid Ana does
            // not reach the terminal either.
            var erro = Assert.Throws<PessoasException>(() => Equipamento().EnviarPessoasHorarios(Envio(Pessoa("Carla", "12345678901", "103"), Pessoa("Ana", PIS_A, "101"))));

            Assert.Contains("Pessoas com PIS inválido ou inexistente:", erro.Message);
            Assert.Contains("Carla", erro.Message);
            Assert.Empty(Terminal.Lista("usuarios"));
        }

        [Fact]
        public void Digitais_EnviadasVoltamIguaisEApagadasSomem()
        {
            var ana = Pessoa("Ana", PIS_A, "101");
            // The first template holds assorted byte values; the second is 384 bytes counting 0 to
            // 255 and then 0 to 127, so the round trip must keep every byte value.
            var templates = new[] { new byte[] { 1, 0x5D, 0x7B, 0x2B, 200, 255 }, Enumerable.Range(0, 384).Select(i => (byte)i).ToArray() };
            ana.Biometrias.AddRange(templates.Select(t => new DadosPessoaBiometria { Tipo = TipoBiometria.Suprema, Template = t }));
            // The person is sent first, so the fingerprints have someone to attach to.
            Equipamento().EnviarPessoasHorarios(Envio(ana));
            var biometrico = m_gerenciamento.BuscarInstanciaEquipamentoBiometrico(m_dados);

            biometrico.EnviarDigitais(m_dados, new List<DadosPessoa> { ana }, TipoTarefa.EnviarListaPessoas);
            var pessoas = new List<DadosPessoa> { ana };
            var recebidas = biometrico.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais);

            Assert.Equal(templates, recebidas.Select(x => x.Template));
            // Each template gets a code made of the PIS and its position, starting at 0.
            Assert.Equal(new[] { PIS_A + "-0", PIS_A + "-1" }, recebidas.Select(x => x.TemplateCodigo));

            // Deleting by PIS removes every template, so a second read returns none.
            biometrico.ApagarDigitais(m_dados, new List<string> { PIS_A }, TipoTarefa.ApagarPessoas);
            Assert.Empty(biometrico.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais));
        }

        [Fact]
        public void ReceberRegistros_ContinuaDoUltimoNsrDaConfiguracao()
        {
            var equipamento = Equipamento();
            Terminal.Marcar(PIS_A);
            Terminal.Marcar(PIS_B);

            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);
            // The first collection starts at NSR 1 and returns both punches in order.
            Assert.Equal(new[] { "1 " + PIS_A, "2 " + PIS_B }, equipamento.BuscarListaRegistros().Select(x => $"{x.Nsr} {x.PIS}"));
            Assert.Equal(2, equipamento.BuscarUltimoRegistroRecebido(m_dados));

            Terminal.Marcar(PIS_A);
            // Clears the list held in memory, so the next assertion sees only what the second
            // collection brings.
            equipamento.LimparListaRegistrosOffline();
            // Resumes after the last NSR stored in the configuration, so only NSR 3 is fetched.
            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            Assert.Equal(3, Assert.Single(equipamento.BuscarListaRegistros()).Nsr);
            // The newest NSR is written back into m_dados.Configuracao, which is where the next
            // collection would start from.
            Assert.Equal(3, Configuracao(m_dados).UltimoNSRColetado);
        }

        [Fact]
        public void Cancelar_InterrompeAListagem()
        {
            var equipamento = Equipamento();
            // Cancelling before a job makes that job fail with the cancellation message rather
            // than run.
            equipamento.Cancelar();

            Assert.Equal("Comunicação cancelada pelo usuário.", Assert.Throws<ComunicacaoException>(() => equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas)).Message);
        }
    }
}
