using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Threading;
using Garvedex8x;
using Xunit;

namespace Galnelia.Comunicacao.Tests
{
    /// <summary>
    /// The Garvedex Primme Acesso jobs as the service runs them: managed by GerenciamentoComunicacao, paused, then called on the
    /// instance it gives, against the Garvedex 8x terminal stand-in (stubs/Garvedex8x) on 127.0.0.1, its state in a folder of this test.
    /// </summary>
    public class GarvedexPrimmeAcessoTests : IDisposable
    {
        /// <summary>
        /// From 44000 to 45999; the client-mode test also uses the port just above this one.
        /// </summary>
        static readonly int s_porta = new Random().Next(44000, 46000);

        static GarvedexPrimmeAcessoTests()
        {
            // Runs once for the class, before the first instance is built, so the terminal is
            // listening before any test connects.
            Servidor.Ouvir(s_porta);
        }

        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "garvedex8x-" + Guid.NewGuid().ToString("N"));
        readonly GerenciamentoComunicacao m_gerenciamento = new GerenciamentoComunicacao();
        /// <summary>
        /// Filled by the handler Iniciar attaches, each message already formatted with its
        /// arguments.
        /// </summary>
        readonly List<string> m_mensagens = new List<string>();
        readonly GarvedexPrimmeAcessoConfiguracao m_configuracao;
        readonly DadosEquipamento m_dados;

        public GarvedexPrimmeAcessoTests()
        {
            Environment.SetEnvironmentVariable("GARVEDEX8X_DIR", m_pasta);
            GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = true;

            m_configuracao = new GarvedexPrimmeAcessoConfiguracao().ConverterConfiguracao("");
            m_configuracao.PortaTcp = s_porta;
            m_configuracao.DesativarICMP = true;
            // The fingerprint tests send Suprema templates, matching the module set here.
            m_configuracao.ModuloBiometrico.Ativado = true;
            m_configuracao.ModuloBiometrico.TipoBiometria = TipoBiometria.Suprema;
            m_dados = new DadosEquipamento { Id = 30, Ip = "127.0.0.1", Tipo = EquipamentoModelo.TipoEquipamento.GarvedexPrimmeAcesso };
            m_dados.Configuracao = Configuracao();
        }

        public void Dispose()
        {
            m_gerenciamento.PararGerenciamento();
            if (Directory.Exists(m_pasta)) Directory.Delete(m_pasta, true);
        }

        /// <summary>
        /// Converts the current m_configuracao; tests assign the result to m_dados.Configuracao
        /// after each change the driver must see.
        /// </summary>
        string Configuracao() => new GarvedexPrimmeAcessoConfiguracao().ConverterConfiguracao(m_configuracao);

        Terminal Terminal => new Terminal("127.0.0.1_" + s_porta);

        /// <summary>As the service does: the device is managed, then paused while a job runs on its instance.</summary>
        IEquipamento Iniciar()
        {
            var conectado = new ManualResetEventSlim();
            // Set only on a connected report, so a disconnect does not release the wait.
            m_gerenciamento.EstadoConexao += (id, estado) => { if (estado) conectado.Set(); };
            m_gerenciamento.IniciarGerenciamento(m_dados);
            // Fails the test if no connection is seen within 10 seconds, before anything is
            // paused.
            Assert.True(conectado.Wait(10000));
            m_gerenciamento.PausarComunicacao(m_dados.Id);
            var equipamento = m_gerenciamento.BuscarInstanciaEquipamento(m_dados);
            // Messages without arguments are kept as they are; with arguments, their placeholders
            // are filled, so {0} de {1} with 0 and 51 is kept as 0 de 51.
            equipamento.Mensagem += (id, mensagem, args) => m_mensagens.Add(args?.Length > 0 ? string.Format(mensagem.Mensagem, args) : mensagem.Mensagem);
            return equipamento;
        }

        /// <summary>
        /// Defaults to Livre with no schedule; password 4321 matches the one Cadastrar writes into
        /// its card rows.
        /// </summary>
        static DadosPessoa Pessoa(string numero, string nome, DadosPessoa.EstadoPessoa estado = DadosPessoa.EstadoPessoa.Livre, int? horario = null) =>
            new DadosPessoa { NumeroIdentificador = numero, Nome = nome, Estado = estado, HorarioId = horario, Senha = 4321, Biometrias = new List<DadosPessoaBiometria>() };

        /// <summary>
        /// Weekdays from 08:00 to 18:00 under service Id 5; the terminal stores it as schedule 1
        /// with the day string 23456.
        /// </summary>
        static readonly DadosHorario Comercial = new DadosHorario
        {
            Id = 5,
            Descricao = "Comercial",
            Itens = new List<DadosHorarioItem> { new DadosHorarioItem { Seg = true, Ter = true, Qua = true, Qui = true, Sex = true, HoraInicio = "08:00", HoraFim = "18:00" } }
        };

        DadosEnvioPessoas Envio(params DadosPessoa[] pessoas) => new DadosEnvioPessoas
        {
            dadosEquipamento = m_dados,
            listaPessoas = pessoas.ToList(),
            listaHorarios = new List<DadosHorario> { Comercial },
            listaNiveis = new List<DadosNiveis>(),
            tarefa = TipoTarefa.EnviarListaPessoas
        };

        /// <summary>The terminal already holds this person: a user record and its card, as the driver writes them.</summary>
        void Cadastrar(string numero, string nome, string estado = "1", string horario = "")
        {
            var terminal = Terminal;
            // A user row: number, name, an empty field, 1, and the number again.
            terminal.Gravar("usuarios", terminal.Lista("usuarios").Concat(new[] { new[] { numero, nome, "", "1", numero } }));
            // A 17-field card row; tests read index 1 as the number, 4 as the state (1 lists as
            // Livre, 2 as PorHorario), 7 as the password and 13 as the schedule, with index 12 set
            // to 1 only when a schedule is given.
            terminal.Gravar("cartoes", terminal.Lista("cartoes").Concat(new[] { new[] { numero, numero, "", "", estado, "01", "0", "4321", "", "", "", "0", horario == "" ? "0" : "1", horario, "0", "", "0" } }));
        }

        /// <summary>
        /// 383 ASCII characters cycling through the 20 characters from letra upward, so A and a
        /// give different templates.
        /// </summary>
        static byte[] Template(char letra) => Encoding.ASCII.GetBytes(string.Concat(Enumerable.Range(0, 383).Select(i => (char)(letra + i % 20))));

        [Fact]
        public void Gerenciamento_ConectaAvisaEParaOTerminal()
        {
            Iniciar();
            Assert.True(m_gerenciamento.ConsultarStatus(m_dados.Id));

            // Stopping this one device leaves it disconnected and out of the managed list.
            m_gerenciamento.PararGerenciamento(m_dados.Id);

            Assert.False(m_gerenciamento.ConsultarStatus(m_dados.Id));
            Assert.Empty(m_gerenciamento.ListaEquipamentosGerenciados);
        }

        [Fact]
        public void ModoCliente_OTerminalLigaParaOPcQueEscuta()
        {
            m_configuracao.ModoTcp = Garvedex8xConfiguracaoBase.TipoModoTcp.Cliente;
            m_configuracao.PortaTcp = s_porta + 1;
            m_dados.Configuracao = Configuracao();
            Servidor.Conectar("127.0.0.1", s_porta + 1, "cliente");

            Iniciar().EnviarDataHora(m_dados);

            // The clock of the terminal that dialed in must be within five seconds of now.
            Assert.InRange((new Terminal("cliente").Agora - DateTime.Now).TotalSeconds, -5, 5);
        }

        [Fact]
        public void EnviarDataHora_AcertaORelogioDoTerminal()
        {
            // Offsets the terminal's clock before the send, so the check below only passes if the
            // driver set the time.
            Terminal.Gravar("relogio", new Dictionary<string, string> { ["AJUSTE"] = "7200" });

            Iniciar().EnviarDataHora(m_dados);

            Assert.InRange((Terminal.Agora - DateTime.Now).TotalSeconds, -5, 5);
        }

        [Fact]
        public void Configuracoes_EnviadasVoltamNoRecebimento()
        {
            var equipamento = Iniciar();
            m_configuracao.Volume = 3;
            m_configuracao.MensagemDisplay = "BEM VINDO";
            m_dados.Configuracao = Configuracao();
            equipamento.EnviarConfiguracoes(m_dados);

            // The local values change so that the receive must overwrite them from the terminal.
            m_configuracao.Volume = 9;
            m_configuracao.MensagemDisplay = "OUTRA";
            m_dados.Configuracao = Configuracao();
            equipamento.ReceberConfiguracoes(m_dados);

            // ReceberConfiguracoes wrote the terminal's values into m_dados.Configuracao: 3 and
            // BEM VINDO, not 9 and OUTRA.
            var recebida = new GarvedexPrimmeAcessoConfiguracao().ConverterConfiguracao(m_dados.Configuracao);
            Assert.Equal(3, recebida.Volume);
            Assert.Equal("BEM VINDO", recebida.MensagemDisplay);
            Assert.False(recebida.HabilitarHorarioVerao);
        }

        [Fact]
        public void EnviarPessoasHorarios_GravaPessoasCartoesEHorariosETiraQuemSaiuDaLista()
        {
            Cadastrar("101", "Ana");
            Cadastrar("102", "Bruno");

            // Ana is on the terminal but not in the list, so the send removes her; Bruno goes by
            // service schedule 5.
            Iniciar().EnviarPessoasHorarios(Envio(Pessoa("102", "Bruno", DadosPessoa.EstadoPessoa.PorHorario, 5)));

            var terminal = Terminal;
            Assert.Equal(new[] { "102[Bruno[[1[102" }, terminal.Lista("usuarios").Select(r => string.Join("[", r)));
            var cartao = Assert.Single(terminal.Lista("cartoes"));
            // Card fields: number 102, state 2 for PorHorario, password 4321, and terminal
            // schedule 1.
            Assert.Equal(new[] { "102", "2", "4321", "1" }, new[] { cartao[1], cartao[4], cartao[7], cartao[13] });
            // Service schedule 5 becomes terminal schedule 1; its period gains seconds, and Monday
            // to Friday become 23456.
            Assert.Equal(new[] { "1[Comercial[1[1" }, terminal.Lista("horarios").Select(r => string.Join("[", r)));
            Assert.Equal(new[] { "1[08:00:00[18:00:00[23456" }, terminal.Lista("periodos").Select(r => string.Join("[", r)));
            Assert.Contains("Enviando 1 pessoa(s)...", m_mensagens);
        }

        [Fact]
        public void EnviarPessoasHorarios_PessoaSemNivelVaiComOsNiveisDosOutros()
        {
            var envio = Envio(Pessoa("101", "Ana"));
            // A level for this equipment exists, but Ana has none; she is still written to the
            // terminal.
            envio.listaNiveis.Add(new DadosNiveis { Id = 1, Descricao = "Portaria", Itens = new List<DadosNivelItem> { new DadosNivelItem { EquipamentoId = m_dados.Id, Liberacao = TipoLiberacao.Livre } } });

            Iniciar().EnviarPessoasHorarios(envio);

            Assert.Equal(new[] { "101 Ana" }, Terminal.Lista("usuarios").Select(r => r[0] + " " + r[1]));
        }

        [Fact]
        public void ListarPessoas_JuntaPessoasCartoesEHorarios()
        {
            Cadastrar("101", "Ana");
            // Bruno's card has state 2 and schedule 1.
            Cadastrar("102", "Bruno", "2", "1");
            Terminal.Gravar("horarios", new[] { new[] { "1", "Comercial", "1", "1" } });
            Terminal.Gravar("periodos", new[] { new[] { "1", "08:00:00", "18:00:00", "23456" } });
            var equipamento = Iniciar();

            var pessoas = equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas);

            // Ana has no schedule, so her description is empty; Bruno's schedule 1 resolves to
            // Comercial through the horarios list.
            Assert.Equal(new[] { "101 Ana Livre 4321 ", "102 Bruno PorHorario 4321 Comercial" },
                         pessoas.Select(p => $"{p.NumeroIdentificador} {p.Nome} {p.Estado} {p.Senha} {p.HorarioDescricao}"));
            Assert.Contains("Listando 2 pessoa(s)...", m_mensagens);
            // The schedule read back covers Monday but not Saturday, as 23456 says.
            Assert.Equal(1, equipamento.ReceberDadosHorarios().Count(h => h.Descricao == "Comercial" && h.Itens.Single().Seg && !h.Itens.Single().Sab));
        }

        [Fact]
        public void ListarPessoas_PessoaSemCartaoNaoDerrubaALista()
        {
            Cadastrar("101", "Ana");
            var terminal = Terminal;
            // Bruno gets a user row but no card.
            terminal.Gravar("usuarios", terminal.Lista("usuarios").Concat(new[] { new[] { "102", "Bruno", "", "1", "102" } }));

            var pessoas = Iniciar().ListarPessoas(m_dados, TipoTarefa.ListarPessoas);

            // A user without a card is listed as Bloqueado instead of failing the whole listing.
            Assert.Equal(new[] { "101 Ana Livre", "102 Bruno Bloqueado" }, pessoas.Select(p => $"{p.NumeroIdentificador} {p.Nome} {p.Estado}"));
        }

        [Fact]
        public void ApagarPessoas_TiraPessoaCartaoEDigitais()
        {
            Cadastrar("101", "Ana");
            Cadastrar("102", "Bruno");
            // One fingerprint row for 101 at template index 0, stored as Base64.
            Terminal.Gravar("digitais", new[] { new[] { "101", "0", Convert.ToBase64String(Template('A')) } });

            Iniciar().ApagarPessoas(m_dados, new List<string> { "101" }, TipoTarefa.ApagarPessoas);

            var terminal = Terminal;
            Assert.Equal(new[] { "102" }, terminal.Lista("usuarios").Select(r => r[0]));
            // Cards are matched through field 1, the person's number.
            Assert.Equal(new[] { "102" }, terminal.Lista("cartoes").Select(r => r[1]));
            Assert.Empty(terminal.Lista("digitais"));
        }

        [Fact]
        public void Digitais_EnviadasVoltamNoRecebimentoEApagadasSomem()
        {
            Cadastrar("101", "Ana");
            // Connects and pauses management; the instance used below is the biometric one, not
            // the one Iniciar returns.
            Iniciar();
            var ana = Pessoa("101", "Ana");
            ana.Id = 7;
            ana.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.Suprema, Template = Template('A') });
            ana.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.Suprema, Template = Template('a') });
            var biometrico = m_gerenciamento.BuscarInstanciaEquipamentoBiometrico(m_dados);

            biometrico.EnviarDigitais(m_dados, new List<DadosPessoa> { ana }, TipoTarefa.EnviarListaPessoas);
            var pessoas = new List<DadosPessoa> { ana };
            var recebidas = biometrico.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais);

            // Codes are the person's number plus template position, 101-0 and 101-1, in the order
            // the templates were added; PessoaId 7 comes from ana.Id.
            Assert.Equal(new[] { "7 101-0 " + Encoding.ASCII.GetString(Template('A')), "7 101-1 " + Encoding.ASCII.GetString(Template('a')) },
                         recebidas.Select(d => $"{d.PessoaId} {d.TemplateCodigo} {Encoding.ASCII.GetString(d.Template)}"));

            biometrico.ApagarDigitais(m_dados, new List<string> { "101" }, TipoTarefa.ApagarPessoas);
            Assert.Empty(biometrico.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais));
        }

        [Fact]
        public void ReceberRegistros_TrazOsEventosNaoColetadosEmLotesDeCinquentaEGuardaOIndiceNaConfiguracao()
        {
            var equipamento = (IEquipamentoAcesso)Iniciar();
            var terminal = Terminal;
            for (int i = 0; i < 50; i++) terminal.Marcar("101");
            // A 51st event, for 102, with extra arguments that make it read back as Saida.
            terminal.Marcar("102", 1, 2);

            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            // All 51 events arrive, though they are fetched in batches of fifty.
            Assert.Equal(51, equipamento.BuscarListaRegistros().Count);
            // Nsr % 50 == 1 picks the first record of each batch, NSRs 1 and 51.
            Assert.Equal(new[] { "1 101 Entrada", "51 102 Saida" }, equipamento.BuscarListaRegistros().Where(r => r.Nsr % 50 == 1).Select(r => $"{r.Nsr} {r.Matricula} {r.Sentido}"));
            // Progress is reported before the first batch (0), after it (50) and after the second
            // (51).
            Assert.Equal(new[] { "Listando 51 evento(s)...", "0 de 51", "50 de 51", "51 de 51", "51 registros recebido(s)." }, m_mensagens);
            // The stored index is one past the last collected NSR: 51 + 1 = 52.
            Assert.Equal(52, equipamento.BuscarUltimoRegistroRecebido(m_dados));

            equipamento.LimparListaRegistrosOffline();
            terminal.Marcar("101");
            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            // The next call starts at index 52, so only the new event, NSR 52, arrives, and the
            // index moves to 53.
            Assert.Equal(52, Assert.Single(equipamento.BuscarListaRegistros()).Nsr);
            Assert.Equal(53, equipamento.BuscarUltimoRegistroRecebido(m_dados));
        }

        [Fact]
        public void ConfiguracoesAdicionais_StatusEMensagensPadrao()
        {
            Cadastrar("101", "Ana");
            // One user, one card and one uncollected event are on the terminal before the status
            // is read.
            Terminal.Marcar("101");
            var equipamento = Iniciar();
            m_configuracao.MensagemEntradaLinha1Personalizada = "ENTRE";
            m_dados.Configuracao = Configuracao();

            var status = equipamento.EnviarReceberConfiguracoesAdicionais(m_dados, new DadosConfiguracoesAdicionais { Operacao = DadosConfiguracoesAdicionais.OperacaoAdicional.ReceberStatusEquipamento });
            equipamento.EnviarReceberConfiguracoesAdicionais(m_dados, new DadosConfiguracoesAdicionais { Operacao = DadosConfiguracoesAdicionais.OperacaoAdicional.EnviarMensagensPadrao });
            // The local value is emptied so that the receive below must bring ENTRE back from the
            // terminal.
            m_configuracao.MensagemEntradaLinha1Personalizada = "";
            m_dados.Configuracao = Configuracao();
            var mensagens = equipamento.EnviarReceberConfiguracoesAdicionais(m_dados, new DadosConfiguracoesAdicionais { Operacao = DadosConfiguracoesAdicionais.OperacaoAdicional.ReceberMensagensPadrao });

            // Counts follow the setup: no fingerprints, one user, one card, and one event that is
            // still uncollected.
            Assert.Equal(new[] { "Quantidade de Digitais=0", "Quantidade de Usuários=1", "Quantidade de Registros=1", "Registros não coletados=1", "Quantidade de Cartões=1" },
                         status.Select(s => s.Key + "=" + s.Value));
            Assert.Contains(new KeyValuePair<string, string>("MensagemEntradaLinha1Personalizada", "ENTRE"), mensagens);
            // Receiving the default messages also writes them into m_dados.Configuracao.
            Assert.Equal("ENTRE", new GarvedexPrimmeAcessoConfiguracao().ConverterConfiguracao(m_dados.Configuracao).MensagemEntradaLinha1Personalizada);
        }

        [Fact]
        public void EnvioAutomatico_IncluiAPessoaNovaETiraAExcluida()
        {
            Cadastrar("101", "Ana");
            Cadastrar("102", "Bruno");

            Iniciar().ProcessarListaEnvioAutomatico(new DadosEnvioAutomaticoGeral
            {
                dadosEquipamento = m_dados,
                listaHorarios = new List<DadosHorario>(),
                listaNiveis = new List<DadosNiveis>(),
                listaEnvios = new List<DadosEnvioAutomatico>
                {
                    new DadosEnvioAutomatico { Tipo = DadosEnvioAutomatico.TipoTarefa.Pessoa, Excluido = true, ChaveAnterior = "0|102" },
                    new DadosEnvioAutomatico { Tipo = DadosEnvioAutomatico.TipoTarefa.Pessoa, Pessoa = Pessoa("103", "Caio") }
                }
            });

            // Ana, absent from the list, stays; this automatic send does not remove absent people
            // the way EnviarPessoasHorarios does.
            Assert.Equal(new[] { "101 Ana", "103 Caio" }, Terminal.Lista("usuarios").Select(r => r[0] + " " + r[1]).OrderBy(x => x));
            Assert.Equal(new[] { "101", "103" }, Terminal.Lista("cartoes").Select(r => r[1]).OrderBy(x => x));
        }

        [Fact]
        public void EnvioAutomatico_HorarioNovoNaoTomaOLugarDoRenomeado()
        {
            // The terminal already holds schedule 1 named COMERCIAL.
            Terminal.Gravar("horarios", new[] { new[] { "1", "COMERCIAL", "1", "1" } });
            Terminal.Gravar("periodos", new[] { new[] { "1", "08:00:00", "18:00:00", "23456" } });
            var diurno = new DadosHorario { Id = 5, Descricao = "DIURNO", Itens = Comercial.Itens };
            var noturno = new DadosHorario { Id = 6, Descricao = "NOTURNO", Itens = new List<DadosHorarioItem> { new DadosHorarioItem { Seg = true, HoraInicio = "22:00", HoraFim = "23:00" } } };

            Iniciar().ProcessarListaEnvioAutomatico(new DadosEnvioAutomaticoGeral
            {
                dadosEquipamento = m_dados,
                listaHorarios = new List<DadosHorario> { diurno, noturno },
                listaNiveis = new List<DadosNiveis>(),
                listaEnvios = new List<DadosEnvioAutomatico> { new DadosEnvioAutomatico { Tipo = DadosEnvioAutomatico.TipoTarefa.Horario, Horario = diurno, ChaveAnterior = "COMERCIAL" } }
            });

            // DIURNO keeps slot 1 of the renamed schedule, and NOTURNO takes the free slot 2.
            Assert.Equal(new[] { "1 DIURNO", "2 NOTURNO" }, Terminal.Lista("horarios").Select(r => r[0] + " " + r[1]).OrderBy(x => x));
        }

        [Fact]
        public void Cancelar_NoMeioDaListagemInterrompe()
        {
            Cadastrar("101", "Ana");
            Cadastrar("102", "Bruno");
            var equipamento = Iniciar();
            // Cancels on the first progress message, 0 de 2, through the instance management gives
            // for the same equipment.
            equipamento.Mensagem += (id, mensagem, args) => { if (mensagem.Mensagem == "{0} de {1}" && (int)args[0] == 0) m_gerenciamento.BuscarInstanciaEquipamento(m_dados).Cancelar(); };

            // The retry that follows the cancel reconnects, and that wait reports the cancel as a failed connection.
            Assert.Throws<ComunicacaoException>(() => equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas));
            // The listing never reaches its last progress step.
            Assert.DoesNotContain("2 de 2", m_mensagens);
        }

        [Fact]
        public void Recusas_DoTerminalChegamAoChamadorComoErro()
        {
            var equipamento = Iniciar();
            var desconhecido = Pessoa("999", "Zeca");
            desconhecido.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.Suprema, Template = Template('Z') });

            // Per record (the status list of EU) and for the whole command (the error field of the reply).
            var pessoas = Assert.Throws<PessoasException>(() => equipamento.ApagarPessoas(m_dados, new List<string> { "999" }, TipoTarefa.ApagarPessoas));
            var comando = Assert.Throws<ComunicacaoException>(() => ((IEquipamentoBiometrico)equipamento).EnviarDigitais(m_dados, new List<DadosPessoa> { desconhecido }, TipoTarefa.EnviarListaPessoas));

            // A record refused in the person list surfaces as PessoasException listing 999; a
            // refused command surfaces as ComunicacaoException carrying the terminal's text.
            Assert.Equal("Falha ao processar pessoas: 999", pessoas.Message);
            Assert.Equal("Usuário não cadastrado", comando.Message);
        }

        /// <summary>Reaches the frame helpers of the 8x base the drivers share.</summary>
        class Quadros : Garvedex8xComunicacaoBase
        {
            /// <summary>
            /// CriarFimBuffer completes the list in place into a full frame, which is then returned
            /// as bytes.
            /// </summary>
            public byte[] Montar(string texto) { var lista = Encoding.ASCII.GetBytes(texto).ToList(); CriarFimBuffer(lista); return lista.ToArray(); }
            public string Limpar(string resposta) => Encoding.ASCII.GetString(LimparBufferResposta(Encoding.ASCII.GetBytes(resposta)));
        }

        [Fact]
        public void Quadro_TemInicioTamanhoXorEFimERespostaPerdeOCabecalho()
        {
            var quadros = new Quadros();
            var payload = Encoding.ASCII.GetBytes("66+RQ+00+R");
            // The checksum starts from the two length bytes, 10 and 0, and XORs in every payload
            // byte.
            byte xor = payload.Aggregate((byte)(10 ^ 0), (a, b) => (byte)(a ^ b));

            // Frame layout: 0x02, the length as two bytes (10 then 0), the payload, the checksum,
            // then 0x03.
            Assert.Equal(new byte[] { 0x02, 10, 0 }.Concat(payload).Concat(new byte[] { xor, 0x03 }), quadros.Montar("66+RQ+00+R"));
            // The first three plus-separated fields are dropped, leaving only the data.
            Assert.Equal("1+101[Ana", quadros.Limpar("66+RU+00+1+101[Ana"));
            // A reply with nothing after its header leaves an empty string.
            Assert.Equal("", quadros.Limpar("66+RU+026"));
        }
    }
}
