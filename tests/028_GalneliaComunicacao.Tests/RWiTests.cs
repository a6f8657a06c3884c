/*
 * Tests run the clock's jobs the way the service does. The constructor builds a configuration
 * aimed at the local listener that Relogio opened once for the class. Iniciar starts management,
 * waits for the connection report, pauses it and returns the job instance. Each test then calls
 * jobs on that instance and checks the clock's side through Relogio queries or files in the
 * RWI_DIR folder. Progress messages gather in m_mensagens, and results a job writes back, such as
 * the last NSR, are read by parsing m_dados.Configuracao again.
 */
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using Xunit;
using Relogio = RWi.Relogio;

namespace Galnelia.Comunicacao.Tests
{
    /// <summary>
    /// The RWi Point Line jobs as the service runs them: managed by GerenciamentoComunicacao, paused, then called on the instance it
    /// gives, against the RW clock stand-in (stubs/RWi) on 127.0.0.1 with the key of the configuration, its state in a folder of this test.
    /// </summary>
    public class RWiTests : IDisposable
    {
        const string CHAVE = "00112233445566778899AABBCCDDEEFF", PIS_A = "12345678900", PIS_B = "23456789013", PIS_C = "34567890125";
        /// <summary>
        /// Random.Next excludes its upper bound, so the port lies in 46000..47999. Being static, it
        /// is drawn once and shared by every test of the class.
        /// </summary>
        static readonly int s_porta = new Random().Next(46000, 48000);

        /// <summary>
        /// The static constructor runs once, before the first instance is built, so a single
        /// listener with this key serves all the tests.
        /// </summary>
        static RWiTests()
        {
            Relogio.Ouvir(s_porta, CHAVE);
        }

        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "rwi-" + Guid.NewGuid().ToString("N"));
        readonly GerenciamentoComunicacao m_gerenciamento = new GerenciamentoComunicacao();
        /// <summary>
        /// Connection and paper reports come from the management side, and this collection lets
        /// Iniciar wait for them with a timeout.
        /// </summary>
        readonly BlockingCollection<string> m_estados = new BlockingCollection<string>();
        /// <summary>
        /// Filled by the Mensagem handler added in Iniciar, with each message already formatted.
        /// Tests read it after the job returns.
        /// </summary>
        readonly List<string> m_mensagens = new List<string>();
        readonly RWiConfiguracao m_configuracao;
        readonly DadosEquipamento m_dados;

        public RWiTests()
        {
            Environment.SetEnvironmentVariable("RWI_DIR", m_pasta);
            // IniciarGerenciamento refuses to start while this static flag is false, as
            // RegrasTests checks, and RegrasTests turns it off for a moment, so each instance
            // turns it on again.
            GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = true;

            // The settings object is kept so tests can change it. A change reaches the jobs only
            // after it is serialized again into m_dados.Configuracao, as done here and later in
            // the tests.
            m_configuracao = new RWiConfiguracao().ConverterConfiguracao("");
            m_configuracao.NumeroSerial = "00014003750000123";
            m_configuracao.PortaTcp = s_porta;
            m_configuracao.Cpf = "52998224725";
            m_configuracao.ChaveComunicacao = CHAVE;
            m_dados = new DadosEquipamento { Id = 40, Ip = "127.0.0.1", Tipo = EquipamentoModelo.TipoEquipamento.RWiPointLine };
            m_dados.Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao);
        }

        public void Dispose()
        {
            m_gerenciamento.PararGerenciamento();
            if (Directory.Exists(m_pasta)) Directory.Delete(m_pasta, true);
        }

        /// <summary>
        /// The key under which Relogio keeps the clock, and also the subfolder of m_pasta that
        /// holds its files, such as relogio.txt.
        /// </summary>
        static string Endereco => "127.0.0.1_" + s_porta;

        /// <summary>
        /// Parsed anew on each read, so assertions see what a job wrote back into
        /// m_dados.Configuracao rather than the values in m_configuracao.
        /// </summary>
        RWiConfiguracao Configuracao => new RWiConfiguracao().ConverterConfiguracao(m_dados.Configuracao);

        /// <summary>As the service does: the clock is managed (it reports connection and paper), then paused while a job runs.</summary>
        IEquipamentoRep Iniciar()
        {
            // Handlers are added before IniciarGerenciamento so that no early report is lost.
            m_gerenciamento.EstadoConexao += (id, conectado) => m_estados.Add("conectado " + conectado);
            m_gerenciamento.EstadoBobina += (id, bobina) => m_estados.Add(bobina);
            m_gerenciamento.IniciarGerenciamento(m_dados);
            // The first event taken is discarded and the second must be the connection report, so
            // Iniciar returns only once the clock is reported connected.
            Assert.True(m_estados.TryTake(out string estado, 10000));
            Assert.True(m_estados.TryTake(out estado, 5000));
            Assert.Equal("conectado True", estado);
            // Pausing keeps management off the clock while the test's job talks to it.
            m_gerenciamento.PausarComunicacao(m_dados.Id);
            var equipamento = m_gerenciamento.BuscarInstanciaEquipamentoRep(m_dados);
            // When args is null or empty the text is kept as it is; otherwise it is formatted, so
            // "{0} de {1}" with 2 and 2 is stored as "2 de 2".
            equipamento.Mensagem += (id, mensagem, args) => m_mensagens.Add(args?.Length > 0 ? string.Format(mensagem.Mensagem, args) : mensagem.Mensagem);
            return equipamento;
        }

        /// <summary>
        /// Each person is free unless told otherwise, has password 1234 and starts with no
        /// biometrics. The PIS is what identifies the person on the clock.
        /// </summary>
        static DadosPessoa Pessoa(string pis, string nome, string cartao, DadosPessoa.EstadoPessoa estado = DadosPessoa.EstadoPessoa.Livre) =>
            new DadosPessoa { Pis = pis, Nome = nome, NumeroIdentificador = cartao, Senha = 1234, Estado = estado, Biometrias = new List<DadosPessoaBiometria>() };

        DadosEnvioPessoas Envio(params DadosPessoa[] pessoas) =>
            new DadosEnvioPessoas { dadosEquipamento = m_dados, listaPessoas = pessoas.ToList(), listaHorarios = new List<DadosHorario>(), listaNiveis = new List<DadosNiveis>(), tarefa = TipoTarefa.EnviarListaPessoas };

        [Fact]
        public void Gerenciamento_AvisaConexaoEPapelDaBobina()
        {
            // Set before Iniciar so that the first paper report already reflects this state.
            Relogio.Papel(Endereco, 20000, 30000);

            Iniciar();

            Assert.Equal("Pouco Papel, Atual: 20m. - 277 tickets restantes", m_gerenciamento.ConsultarStatusBobina(m_dados.Id));
            Assert.True(m_gerenciamento.ConsultarStatus(m_dados.Id));
        }

        [Fact]
        public void EnviarDataHora_AcertaORelogio()
        {
            var relogio = Path.Combine(m_pasta, Endereco, "relogio.txt");
            Directory.CreateDirectory(Path.GetDirectoryName(relogio));
            // A nonzero value is written first, so the check below passes only if sending the date
            // and time rewrote the file.
            File.WriteAllText(relogio, "7200");

            Iniciar().EnviarDataHora(m_dados);

            Assert.InRange(double.Parse(File.ReadAllText(relogio)), -5, 5);
        }

        [Fact]
        public void Configuracoes_HorarioDeVeraoEnviadoVoltaNoRecebimento()
        {
            var equipamento = Iniciar();
            // Sent with daylight saving on, then turned off locally and serialized again, so
            // values read after receiving can only have come from the clock.
            m_configuracao.HabilitarHorarioVerao = true;
            m_configuracao.VeraoInicio = new DateTime(2026, 10, 18);
            m_configuracao.VeraoFim = new DateTime(2027, 2, 21);
            m_dados.Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao);
            equipamento.EnviarConfiguracoes(m_dados);

            m_configuracao.HabilitarHorarioVerao = false;
            m_dados.Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao);
            equipamento.ReceberConfiguracoes(m_dados);

            Assert.True(Configuracao.HabilitarHorarioVerao);
            Assert.Equal(new[] { new DateTime(2026, 10, 18), new DateTime(2027, 2, 21) }, new[] { Configuracao.VeraoInicio, Configuracao.VeraoFim });
        }

        [Fact]
        public void Empregador_EnviadoVoltaNoRecebimentoEAntesDeleORelogioRecusa()
        {
            var equipamento = Iniciar();
            // Asked before any employer was sent, the clock refuses. The exception is kept and
            // checked after the send and the receive.
            var recusa = Assert.Throws<ComunicacaoException>(() => equipamento.ReceberEmpregador(m_dados));

            equipamento.EnviarEmpregador(m_dados, new DadosEmpregador { TipoDeDocumento = DadosEmpregador.TipoDocumento.CNPJ, Documento = "01.222.333/0001-81", Cei = "", RazaoSocial = "Padaria São João", Local = "Centro" });
            var empregador = equipamento.ReceberEmpregador(m_dados);

            Assert.Equal("Documento não encontrado", recusa.Message);
            // Read back, the document is digits only, and the accented letters of the name come
            // back without accents.
            Assert.Equal("01222333000181 CNPJ Padaria Sao Joao Centro", $"{empregador.Documento} {empregador.TipoDeDocumento} {empregador.RazaoSocial} {empregador.Local}");
        }

        [Fact]
        public void EnviarPessoasHorarios_IncluiAtualizaETiraOsBloqueados()
        {
            var equipamento = Iniciar();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa(PIS_A, "Ana", "101"), Pessoa(PIS_B, "Bruno", "102")));

            // In the second list the first person is blocked, the second renamed and the third
            // new, and the clock must end with only the renamed and the new one. One deletion
            // message and the progress "2 de 2" show the blocked person is removed, not sent.
            equipamento.EnviarPessoasHorarios(Envio(Pessoa(PIS_A, "Ana", "101", DadosPessoa.EstadoPessoa.Bloqueado), Pessoa(PIS_B, "Bruno Lima", "102"), Pessoa(PIS_C, "Caio", "103")));

            Assert.Equal(new[] { PIS_B + " Bruno Lima", PIS_C + " Caio" }, Relogio.Pessoas(Endereco).OrderBy(x => x));
            Assert.Contains("Apagando 1 pessoa(s)...", m_mensagens);
            Assert.Contains("2 de 2", m_mensagens);
        }

        [Fact]
        public void EnviarPessoasHorarios_TiraOBloqueadoQueNaoEOPrimeiroDaLista()
        {
            var equipamento = Iniciar();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa(PIS_A, "Ana", "101"), Pessoa(PIS_B, "Bruno", "102")));

            // The blocked person is last in the list here, so removal must not depend on the
            // blocked one coming first.
            equipamento.EnviarPessoasHorarios(Envio(Pessoa(PIS_A, "Ana", "101"), Pessoa(PIS_B, "Bruno", "102", DadosPessoa.EstadoPessoa.Bloqueado)));

            Assert.Equal(new[] { PIS_A + " Ana" }, Relogio.Pessoas(Endereco));
        }

        [Fact]
        public void ListarPessoas_TrazTodosUmPacotePorVez()
        {
            var equipamento = Iniciar();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa(PIS_A, "Ana", "101"), Pessoa(PIS_B, "Bruno", "102"), Pessoa(PIS_C, "Caio", "103")));
            // Clears the messages from the send, so only the listing's progress is compared.
            m_mensagens.Clear();

            var pessoas = equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas);

            Assert.Equal(new[] { PIS_A + " Ana 101 1234", PIS_B + " Bruno 102 1234", PIS_C + " Caio 103 1234" }, pessoas.Select(p => $"{p.Pis} {p.Nome} {p.NumeroIdentificador} {p.Senha}"));
            // One progress message per person read, in order.
            Assert.Equal(new[] { "1 de 3", "2 de 3", "3 de 3" }, m_mensagens);
        }

        [Fact]
        public void ApagarPessoas_TiraDoRelogioEQuemNaoEstaLaChegaComoErro()
        {
            var equipamento = Iniciar();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa(PIS_A, "Ana", "101"), Pessoa(PIS_B, "Bruno", "102")));

            equipamento.ApagarPessoas(m_dados, new List<string> { PIS_A }, TipoTarefa.ApagarPessoas);
            // The clock keeps the first deletion, and a PIS it does not hold makes the call throw
            // with the clock's text.
            var erro = Assert.Throws<ComunicacaoException>(() => equipamento.ApagarPessoas(m_dados, new List<string> { PIS_C }, TipoTarefa.ApagarPessoas));

            Assert.Equal(new[] { PIS_B + " Bruno" }, Relogio.Pessoas(Endereco));
            Assert.Equal("Documento não encontrado", erro.Message);
        }

        [Fact]
        public void ReceberRegistros_TrazEmPaginasAsMarcacoesDepoisDoUltimoNsrEGuardaONsr()
        {
            var equipamento = Iniciar();
            // Eleven marks for one PIS and one for another give NSRs 1..12, and the last one
            // belongs to PIS_B.
            for (int i = 0; i < 11; i++) Relogio.Marcar(Endereco, long.Parse(PIS_A));
            Relogio.Marcar(Endereco, long.Parse(PIS_B));

            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            Assert.Equal(Enumerable.Range(1, 12), equipamento.BuscarListaRegistros().Select(r => (int)r.Nsr));
            Assert.Equal(PIS_B, equipamento.BuscarListaRegistros().Last().PIS);
            // The job stores the last NSR it received in the configuration string.
            Assert.Equal("12", Configuracao.UltimoNsr);

            // Clearing the local list and adding one mark shows the next receive starts after NSR
            // 12: only NSR 13 comes in, and it becomes the stored last NSR.
            equipamento.LimparListaRegistrosOffline();
            Relogio.Marcar(Endereco, long.Parse(PIS_C));
            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            Assert.Equal(PIS_C + " 13", string.Join(",", equipamento.BuscarListaRegistros().Select(r => r.PIS + " " + r.Nsr)));
            Assert.Equal("13", Configuracao.UltimoNsr);
        }

        [Fact]
        public void EnviarDigitais_GravaATemplateDaPessoa()
        {
            var equipamento = Iniciar();
            var ana = Pessoa(PIS_A, "Ana", "101");
            equipamento.EnviarPessoasHorarios(Envio(ana));
            // 803 bytes; i*7 is cut to a byte, so values wrap past 255, for example i = 37 gives
            // 259, stored as 3.
            var template = Enumerable.Range(0, 803).Select(i => (byte)(i * 7)).ToArray();
            ana.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.RWTech, Template = template });

            // Templates go through the biometric instance of the same management and must land
            // under the person's PIS on the clock.
            m_gerenciamento.BuscarInstanciaEquipamentoBiometrico(m_dados).EnviarDigitais(m_dados, new List<DadosPessoa> { ana }, TipoTarefa.EnviarListaPessoas);

            Assert.Equal(template, Relogio.Digital(Endereco, long.Parse(PIS_A)));
            // Messages are compared from the first "Enviando" message on, so progress starts at "0
            // de 1" before the template is sent and ends at "1 de 1".
            Assert.Equal(new[] { "Enviando 1 digitais...", "0 de 1", "1 de 1" }, m_mensagens.Skip(m_mensagens.IndexOf("Enviando 1 digitais...")));
        }

        [Fact]
        public void ReceberDigitais_DevolveATemplateGravada()
        {
            var equipamento = Iniciar();
            var ana = Pessoa(PIS_A, "Ana", "101");
            equipamento.EnviarPessoasHorarios(Envio(ana));
            var template = Enumerable.Range(0, 803).Select(i => (byte)(i * 3)).ToArray();
            ana.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.RWTech, Template = template });
            var biometrico = m_gerenciamento.BuscarInstanciaEquipamentoBiometrico(m_dados);
            biometrico.EnviarDigitais(m_dados, new List<DadosPessoa> { ana }, TipoTarefa.EnviarListaPessoas);

            var pessoas = new List<DadosPessoa> { ana };
            // The list is passed by ref, and the result must hold exactly one biometric whose
            // template equals the one sent.
            Assert.Equal(template, biometrico.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais).Single().Template);
        }

        /// <summary>A clock behind a slow link: its port's queue is full for the first 300 ms, so the connection is made on the retried SYN, a second later.</summary>
        [Fact]
        public void EnviarDataHora_ConexaoQueDemoraUmSegundoSeFaz()
        {
            var equipamento = Iniciar();
            // Port 0 lets the system choose a free port, and a backlog of 1 keeps the queue of
            // pending connections short.
            var lento = new TcpListener(IPAddress.Loopback, 0);
            lento.Start(1);
            var fila = new List<TcpClient>();
            try
            {
                // Clients keep connecting while each one succeeds within 300 ms. The loop ends at
                // the first that does not, leaving the listener's queue full when the job
                // connects. All of them are closed in finally.
                do fila.Add(new TcpClient()); while (fila.Last().ConnectAsync(IPAddress.Loopback, ((IPEndPoint)lento.LocalEndpoint).Port).Wait(300));
                Task.Run(() =>
                {
                    // Accepting starts 300 ms later and frees the queue. Each accepted connection
                    // is joined to a new one on the clock's port and copied both ways without
                    // awaiting, so the loop can accept again.
                    Thread.Sleep(300);
                    while (true)
                    {
                        var entrada = lento.AcceptTcpClient().GetStream();
                        var saida = new TcpClient("127.0.0.1", s_porta).GetStream();
                        entrada.CopyToAsync(saida);
                        saida.CopyToAsync(entrada);
                    }
                });
                // The job's port is switched to the slow listener and serialized again, since the
                // jobs read m_dados.Configuracao.
                m_configuracao.PortaTcp = ((IPEndPoint)lento.LocalEndpoint).Port;
                m_dados.Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao);

                equipamento.EnviarDataHora(m_dados);

                Assert.InRange(double.Parse(File.ReadAllText(Path.Combine(m_pasta, Endereco, "relogio.txt"))), -5, 5);
            }
            finally
            {
                lento.Stop();
                fila.ForEach(x => x.Close());
            }
        }

        [Fact]
        public void Cancelar_NoMeioDoEnvioInterrompe()
        {
            var equipamento = Iniciar();
            // Added after Iniciar's handler, this one cancels when progress reports the first
            // person sent, so the job must stop before sending the second.
            equipamento.Mensagem += (id, mensagem, args) => { if (mensagem.Mensagem == "{0} de {1}" && (int)args[0] == 1) m_gerenciamento.BuscarInstanciaEquipamento(m_dados).Cancelar(); };

            var erro = Assert.Throws<ComunicacaoException>(() => equipamento.EnviarPessoasHorarios(Envio(Pessoa(PIS_A, "Ana", "101"), Pessoa(PIS_B, "Bruno", "102"), Pessoa(PIS_C, "Caio", "103"))));

            Assert.Equal("Comunicação cancelada pelo usuário.", erro.Message);
            // Only the person sent before the cancellation reaches the clock.
            Assert.Equal(new[] { PIS_A + " Ana" }, Relogio.Pessoas(Endereco));
        }

        [Fact]
        public void Pacote_Tem23BytesComInteirosBigEndianBccEFim()
        {
            var pacote = new RWiPackage { Comando = (byte)RWiPackage.Comandos.ENVIAR_DATA_HORA, Parametro = 0x01020304, Tamanho = 5, Flag = (byte)RWiPackage.Flags.SUCESSO }.ToByteArray();

            Assert.Equal(23, pacote.Length);
            // The parameter 0x01020304 appears as 1, 2, 3, 4 and the size 5 as 0, 0, 0, 5, so
            // integers are written big-endian.
            Assert.Equal(new byte[] { 0x0A, 0, 0, 0, 0, 0x91, 1, 2, 3, 4, 0, 0, 0, 5 }, pacote.Take(14));
            // Byte 21 is the XOR of bytes 0..20, folded from 0, and the last byte is fixed at
            // 0x40.
            Assert.Equal(pacote.Take(21).Aggregate((byte)0, (a, b) => (byte)(a ^ b)), pacote[21]);
            Assert.Equal(0x40, pacote[22]);
        }
    }
}
