/*
 * Runs the device jobs through GerenciamentoComunicacao the way the service does, with clock state
 * kept under a per-test folder named by WATCHCOMM_DIR and reached through the Relogio helper. Each
 * test instance takes the next number from a static counter, which gives it a distinct Id and
 * loopback IP, and it installs a clock at that IP before any job runs. The configuration always
 * carries a CPF and a biometric type, with each test's own changes applied on top. Messages raised
 * by the device instance are formatted and collected, so tests can check progress and result text.
 * Most person jobs need an employer sent to the clock first.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Threading;
using Galnelia.Comunicacao.Classes.Equipamentos.WatchComm;
using org.cesar.dmplight.watchComm.business;
using org.cesar.dmplight.watchComm.simulador;
using Xunit;

namespace Galnelia.Comunicacao.Tests
{
    /// <summary>
    /// The WatchComm jobs as the service runs them: GerenciamentoComunicacao gives the device's instance (WatchCommPipe),
    /// each call starts 032 from the test folder over a named pipe, and 032 drives the SDK stand-in (WatchComm), whose
    /// clocks live in a folder of this test. The model is a PrintPoint III, a REP Inmetro (CPF sent with each change).
    /// </summary>
    public class WatchCommTests : IDisposable
    {
        const string PIS_A = "12345678900", PIS_B = "23456789013";
        /// <summary>
        /// The static counter is shared by every instance in the process; incrementing it gives
        /// each test Id 300 plus n and IP 127.0.1.n, so clocks left by earlier tests are not
        /// reused.
        /// </summary>
        static int s_proximo;

        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "watchcomm-" + Guid.NewGuid().ToString("N"));
        readonly GerenciamentoComunicacao m_gerenciamento = new GerenciamentoComunicacao();
        readonly DadosEquipamento m_dados;
        /// <summary>
        /// Collects each message as final text, with its arguments already filled in, for Contains
        /// and exact-order assertions.
        /// </summary>
        readonly List<string> m_mensagens = new List<string>();

        public WatchCommTests()
        {
            // Only the variable is set here; the folder is not created in this class, which is why
            // Dispose checks that it exists before deleting it.
            Environment.SetEnvironmentVariable("WATCHCOMM_DIR", m_pasta);
            GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = true;

            var n = ++s_proximo;
            m_dados = new DadosEquipamento { Id = 300 + n, Ip = "127.0.1." + n, Tipo = EquipamentoModelo.TipoEquipamento.DimepPrintPointIII };
            // An empty change gives the default configuration with the CPF and biometric type
            // filled in.
            m_dados.Configuracao = Configuracao(c => { });
            // Creates the clock for this IP and port before any job connects; the absent-clock
            // test switches to an IP that this test never installed.
            Relogio.Instalar(m_dados.Ip, 3000);
        }

        public void Dispose()
        {
            m_gerenciamento.PararGerenciamento();
            if (Directory.Exists(m_pasta)) Directory.Delete(m_pasta, true);
        }

        /// <summary>
        /// Opens the stored clock again on each access, so each read shows the state after the
        /// latest job; edits made through it need Salvar to take effect.
        /// </summary>
        Relogio Relogio => Relogio.Abrir(m_dados.Ip, 3000);

        /// <summary>
        /// Starts from the converter's defaults for this device type (the null input), sets the CPF
        /// and biometric type every test needs, then applies the caller's changes last so they can
        /// override those two, and serializes the result.
        /// </summary>
        string Configuracao(Action<WatchCommConfiguracao> alterar)
        {
            var conversor = new WatchCommConfiguracao();
            var configuracao = conversor.ConverterConfiguracao(null, m_dados.Tipo);
            configuracao.Cpf = "52998224725";
            configuracao.TipoBiometria = TipoBiometria.Digitalpersona;
            alterar(configuracao);
            return conversor.ConverterConfiguracao(configuracao);
        }

        IEquipamento Equipamento()
        {
            var equipamento = m_gerenciamento.BuscarInstanciaEquipamento(m_dados);
            // Formats only when there are arguments, so a message without placeholders is stored
            // unchanged; each call adds another handler to the returned instance.
            equipamento.Mensagem += (id, mensagem, args) => m_mensagens.Add(args?.Length > 0 ? string.Format(mensagem.Mensagem, args) : mensagem.Mensagem);
            return equipamento;
        }

        /// <summary>
        /// The same instance seen as a REP, for the employer and record jobs that only that
        /// interface offers.
        /// </summary>
        IEquipamentoRep Rep() => (IEquipamentoRep)Equipamento();

        static DadosEmpregador Empregador() => new DadosEmpregador
        {
            RazaoSocial = "Empresa Teste", Documento = "11.222.333/0001-81", Cei = "", Local = "Matriz", TipoDeDocumento = DadosEmpregador.TipoDocumento.CNPJ
        };

        /// <summary>
        /// Every person gets Senha 1234 and an empty biometric list, so a test can add templates to
        /// it afterwards.
        /// </summary>
        static DadosPessoa Pessoa(string nome, string pis, string cartao, bool master = false) =>
            new DadosPessoa { Nome = nome, Pis = pis, NumeroIdentificador = cartao, Senha = 1234, Master = master, Biometrias = new List<DadosPessoaBiometria>() };

        /// <summary>
        /// Each send carries the employer and an empty level list along with the people.
        /// </summary>
        DadosEnvioPessoas Envio(params DadosPessoa[] pessoas) => new DadosEnvioPessoas
        {
            dadosEquipamento = m_dados,
            dadosEmpregador = Empregador(),
            listaPessoas = pessoas.ToList(),
            listaNiveis = new List<DadosNiveis>(),
            tarefa = TipoTarefa.EnviarListaPessoas
        };

        [Fact]
        public void EnviarDataHora_AcertaORelogio()
        {
            // After the time is set, the last record written by the clock must have type '4', and
            // the clock must be within 5 seconds either way.
            Equipamento().EnviarDataHora(m_dados);

            var registro = Relogio.Registros.Last();
            Assert.Equal('4', registro.Tipo);
            Assert.InRange(Relogio.DiferencaSegundos, -5, 5);
        }

        [Fact]
        public void RelogioAusente_ChegaAoServicoComoFalhaDeConexao()
        {
            // No clock is installed at this IP, so the connection fails, and it must reach the
            // caller as a ComunicacaoException with the connection message.
            m_dados.Ip = "127.0.1.250";

            var erro = Assert.Throws<ComunicacaoException>(() => Equipamento().EnviarDataHora(m_dados));

            Assert.Equal("Não foi possível conectar com o equipamento", erro.Message);
        }

        [Fact]
        public void Empregador_EnviadoVoltaNoRecebimentoEORepetidoEhRecusado()
        {
            var rep = Rep();
            rep.EnviarEmpregador(m_dados, Empregador());

            var recebido = rep.ReceberEmpregador(m_dados);

            // The received employer also carries the device Id taken from m_dados, and the
            // document comes back as digits only.
            Assert.Equal("CNPJ 11222333000181 Empresa Teste Matriz " + m_dados.Id,
                         $"{recebido.TipoDeDocumento} {recebido.Documento} {recebido.RazaoSocial} {recebido.Local} {recebido.EquipamentoId}");
            // Sending the same employer a second time is refused with its own message.
            Assert.Equal("Empregador já foi enviado.", Assert.Throws<ComunicacaoException>(() => rep.EnviarEmpregador(m_dados, Empregador())).Message);
        }

        [Fact]
        public void Configuracoes_CompletasEParciaisChegamAoRelogioEVoltam()
        {
            var equipamento = Equipamento();
            // The first send changes several fields at once, including enabled daylight saving
            // with its start and end dates.
            m_dados.Configuracao = Configuracao(c =>
            {
                c.TecladoAutenticacao = WatchCommConfiguracao.TipoAutenticacao.ApenasSenha;
                c.HabilitarBiometria1N = true;
                c.AutenticacaoBiometria1N = WatchCommConfiguracao.TipoAutenticacaoBio1N.ApenasSenha;
                c.HabilitarHorarioVerao = true;
                c.VeraoInicio = new DateTime(2030, 11, 3);
                c.VeraoFim = new DateTime(2031, 2, 16);
            });
            equipamento.EnviarConfiguracoes(m_dados);

            // Only the print advance changes: the partial send.
            m_dados.Configuracao = Configuracao(c =>
            {
                c.TecladoAutenticacao = WatchCommConfiguracao.TipoAutenticacao.ApenasSenha;
                c.HabilitarBiometria1N = true;
                c.AutenticacaoBiometria1N = WatchCommConfiguracao.TipoAutenticacaoBio1N.ApenasSenha;
                c.Avanco = WatchCommConfiguracao.TipoAvanco.Longo;
            });
            equipamento.EnviarConfiguracoes(m_dados);

            // A fresh object holding the default configuration does the receive, so every asserted
            // value has to come from the clock.
            var recebido = new DadosEquipamento { Id = m_dados.Id, Ip = m_dados.Ip, Tipo = m_dados.Tipo, Configuracao = Configuracao(c => { }) };
            equipamento.ReceberConfiguracoes(recebido);
            var configuracao = new WatchCommConfiguracao().ConverterConfiguracao(recebido.Configuracao, recebido.Tipo);

            Assert.Equal(WatchCommConfiguracao.TipoAutenticacao.ApenasSenha, configuracao.TecladoAutenticacao);
            Assert.True(configuracao.HabilitarBiometria1N);
            Assert.Equal(WatchCommConfiguracao.TipoAutenticacaoBio1N.ApenasSenha, configuracao.AutenticacaoBiometria1N);
            Assert.Equal(WatchCommConfiguracao.TipoAvanco.Longo, configuracao.Avanco);
            // Expected off, because the second configuration left daylight saving at its default.
            Assert.False(configuracao.HabilitarHorarioVerao);
            // The serial comes from the clock's status, not from anything the test sent.
            Assert.Equal(Relogio.Status.SerialNumber, configuracao.NumeroSerial);
        }

        [Fact]
        public void Pessoas_EnviadasComCredencialEMasterSaoListadasEApagadas()
        {
            var equipamento = Equipamento();
            ((IEquipamentoRep)equipamento).EnviarEmpregador(m_dados, Empregador());
            // The first person is sent as master.
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101", master: true), Pessoa("Bruno", PIS_B, "102")));

            // Both lists are sorted before comparing, so the order in which the clock lists people
            // does not matter.
            Assert.Equal(new[] { PIS_A + " 101 Ana 1234", PIS_B + " 102 Bruno 1234" },
                         equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas).Select(x => $"{x.Pis} {x.NumeroIdentificador} {x.Nome} {x.Senha}").OrderBy(x => x));
            // Only the master person must appear among the clock's supervisors.
            Assert.Equal(PIS_A, Assert.Single(Relogio.Supervisores).Pis);
            Assert.Contains("2 pessoas enviadas.", m_mensagens);

            equipamento.ApagarPessoas(m_dados, new List<string> { PIS_A }, TipoTarefa.ApagarPessoas);

            // The deletion is checked against the clock's own employee list rather than through
            // ListarPessoas.
            Assert.Equal(new[] { "Bruno" }, Relogio.Funcionarios.Select(x => x.Nome));
        }

        [Fact]
        public void EnviarPessoas_SemEmpregadorOuComPisInvalidoChegaComoErro()
        {
            var equipamento = Equipamento();
            // Without an employer on the clock, the send is refused with this message before any
            // person is written.
            Assert.Equal("Não é possível enviar funcionários pois não há empregador cadastrado no equipamento.",
                         Assert.Throws<ComunicacaoException>(() => equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101")))).Message);

            ((IEquipamentoRep)equipamento).EnviarEmpregador(m_dados, Empregador());
            // This PIS differs from PIS_A only in its last digit and must be rejected, with
            // nothing written to the clock.
            var erro = Assert.Throws<ComunicacaoException>(() => equipamento.EnviarPessoasHorarios(Envio(Pessoa("Carla", "12345678901", "103"))));

            Assert.Contains("Pessoas com PIS inválido ou inexistente:", erro.Message);
            Assert.Empty(Relogio.Funcionarios);
        }

        [Fact]
        public void Digitais_EnviadasVoltamComOsDedosEApagadasSomem()
        {
            var ana = Pessoa("Ana", PIS_A, "101");
            ana.Id = 7;
            // TemplateCodigo joins the PIS with the integer codes of two fingers, and the clock
            // must store them as right thumb and left little finger.
            ana.Biometrias.Add(new DadosPessoaBiometria
            {
                Tipo = TipoBiometria.Digitalpersona, TemplateCodigo = $"{PIS_A}-{(int)TipoDedo.PolegarDireito}-{(int)TipoDedo.MinimoEsquerdo}", Template = Encoding.ASCII.GetBytes("TEMPLATE-ANA")
            });
            // Called only for its effect on the manager and the message list; its result is not
            // used.
            Equipamento();
            var biometrico = m_gerenciamento.BuscarInstanciaEquipamentoBiometrico(m_dados);

            biometrico.EnviarDigitais(m_dados, new List<DadosPessoa> { ana }, TipoTarefa.EnviarListaPessoas);
            var pessoas = new List<DadosPessoa> { ana };
            // Exactly one template must come back for the one person sent.
            var recebida = Assert.Single(biometrico.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais));

            // The returned template carries Id 7, taken from the matching person in the passed
            // list, along with the same code and the same bytes.
            Assert.Equal($"7 {ana.Biometrias[0].TemplateCodigo} TEMPLATE-ANA", $"{recebida.PessoaId} {recebida.TemplateCodigo} {Encoding.ASCII.GetString(recebida.Template)}");
            Assert.Equal(EFingerPrintType.RightThumb, Relogio.Digitais[0].FingerprintTypeOne);
            Assert.Equal(EFingerPrintType.LeftLittle, Relogio.Digitais[0].FingerprintTypeTwo);

            biometrico.ApagarDigitais(m_dados, new List<string> { PIS_A }, TipoTarefa.ApagarPessoas);
            // After the deletion, receiving returns nothing for the same list.
            Assert.Empty(biometrico.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais));
        }

        [Fact]
        public void Registros_RecebidosUmaVezEVoltamDepoisDeReposicionarPeloNsr()
        {
            var rep = Rep();
            rep.EnviarEmpregador(m_dados, Empregador());
            rep.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101")));
            // One mark is made by card and one by PIS, and both must show up as type '3' records
            // for the same person.
            Relogio.Marcar(m_dados.Ip, 3000, "101");
            Relogio.Marcar(m_dados.Ip, 3000, PIS_A);
            var marcacoes = Relogio.Registros.Where(x => x.Tipo == '3').Select(x => x.Nsr).ToList();

            rep.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);
            // Both marks are attributed to PIS_A, in NSR order.
            Assert.Equal(marcacoes.Select(x => $"{x} {PIS_A}"), rep.BuscarListaRegistros().Select(x => $"{x.Nsr} {x.PIS}"));

            rep.LimparListaRegistrosOffline();
            // A second pass after clearing the list finds nothing new and reports that in a
            // message.
            rep.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);
            Assert.Empty(rep.BuscarListaRegistros());
            Assert.Contains("Não há registros para receber.", m_mensagens);

            // Operation 2 repositions the memory: nsrMrp is set one below the second mark's NSR,
            // so the next receive starts right at that mark.
            rep.EnviarReceberConfiguracoesAdicionais(m_dados, new DadosConfiguracoesAdicionais
            {
                Operacao = 2,
                Dados = new List<KeyValuePair<string, string>> { new KeyValuePair<string, string>("tipoReposicionamentoMemoria", "2"), new KeyValuePair<string, string>("nsrMrp", (marcacoes[1] - 1).ToString()) }
            });
            rep.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);
            // Only the second mark comes back after repositioning.
            Assert.Equal(marcacoes[1], Assert.Single(rep.BuscarListaRegistros()).Nsr);
        }

        [Fact]
        public void ConfiguracoesAdicionais_DaoOStatusEApagamAsCredenciais()
        {
            var equipamento = Equipamento();
            ((IEquipamentoRep)equipamento).EnviarEmpregador(m_dados, Empregador());
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101")));

            // Operation 0 returns the status as key and value pairs.
            var status = equipamento.EnviarReceberConfiguracoesAdicionais(m_dados, new DadosConfiguracoesAdicionais { Operacao = 0 });

            Assert.Contains(new KeyValuePair<string, string>("Nº de Série do REP", Relogio.Status.SerialNumber), status);
            // One credential is occupied by the one person sent.
            Assert.Contains(new KeyValuePair<string, string>("Ocupação de Credenciais", "1"), status);
            Assert.Contains(new KeyValuePair<string, string>("Estado da MRP", "Operação normal"), status);

            // Operation 1 removes every credential from the clock.
            equipamento.EnviarReceberConfiguracoesAdicionais(m_dados, new DadosConfiguracoesAdicionais { Operacao = 1 });
            Assert.Empty(Relogio.Credenciais);
        }

        [Fact]
        public void EnvioAutomatico_IncluiAPessoaNovaETiraAExcluida()
        {
            var equipamento = Equipamento();
            ((IEquipamentoRep)equipamento).EnviarEmpregador(m_dados, Empregador());
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Bruno", PIS_B, "102")));
            // Cleared so that the final assertion sees only messages from the automatic send.
            m_mensagens.Clear();

            // ChaveAnterior holds the PIS and card joined by '|', and an empty key marks a new
            // person; the deletion entry is listed first.
            equipamento.ProcessarListaEnvioAutomatico(new DadosEnvioAutomaticoGeral
            {
                dadosEquipamento = m_dados,
                listaNiveis = new List<DadosNiveis>(),
                listaEnvios = new List<DadosEnvioAutomatico>
                {
                    new DadosEnvioAutomatico { Id = 1, Tipo = DadosEnvioAutomatico.TipoTarefa.Pessoa, Excluido = true, ChaveAnterior = PIS_B + "|102" },
                    new DadosEnvioAutomatico { Id = 2, Tipo = DadosEnvioAutomatico.TipoTarefa.Pessoa, ChaveAnterior = "", Pessoa = Pessoa("Ana", PIS_A, "101") }
                }
            });

            Assert.Equal(new[] { "Ana" }, Relogio.Funcionarios.Select(x => x.Nome));
            // Both the exact text and the order of the messages are checked: the deletion is
            // reported first.
            Assert.Equal(new[] { "1 pessoa(s) apagada(s).", "1 pessoa(s) enviada(s)." }, m_mensagens);
        }

        [Fact]
        public void EnvioAutomatico_CartaoTrocadoApagaOCartaoAnterior()
        {
            var equipamento = Equipamento();
            ((IEquipamentoRep)equipamento).EnviarEmpregador(m_dados, Empregador());
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101")));

            // The previous key still holds the old card, while the new data holds card 201.
            equipamento.ProcessarListaEnvioAutomatico(new DadosEnvioAutomaticoGeral
            {
                dadosEquipamento = m_dados,
                listaNiveis = new List<DadosNiveis>(),
                listaEnvios = new List<DadosEnvioAutomatico>
                {
                    new DadosEnvioAutomatico { Id = 1, Tipo = DadosEnvioAutomatico.TipoTarefa.Pessoa, ChaveAnterior = PIS_A + "|101", Pessoa = Pessoa("Ana", PIS_A, "201") }
                }
            });

            // Only the new card remains, so the old credential was deleted and not kept alongside
            // the new one.
            Assert.Equal(new[] { "201" }, Relogio.Credenciais.Select(x => x.Credential));
        }

        [Fact]
        public void Cancelar_NoMeioDaListagemInterrompeOAuxiliar()
        {
            var equipamento = Equipamento();
            ((IEquipamentoRep)equipamento).EnviarEmpregador(m_dados, Empregador());
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101")));
            // Cancels from inside the message handler as soon as a message starting with
            // "Conferindo" arrives, which happens while the listing is under way.
            equipamento.Mensagem += (id, mensagem, args) => { if (mensagem.Mensagem.StartsWith("Conferindo")) equipamento.Cancelar(); };

            var erro = Assert.Throws<ComunicacaoException>(() => equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas));

            Assert.Equal("Comunicação cancelada pelo usuário.", erro.Message);
        }

        [Fact]
        public void Gerenciamento_InformaAConexaoEOPapelDoRelogio()
        {
            var relogio = Relogio;
            // The change is saved to the clock so that the manager reads a bobbin without paper.
            relogio.Status.BobbinState = BobbinStateType.BobbinStateTypeWithoutPaper;
            relogio.Salvar();
            var conectado = new ManualResetEventSlim();
            // The event is set only on a connect, so a disconnect event does not end the wait.
            m_gerenciamento.EstadoConexao += (id, estado) => { if (estado) conectado.Set(); };

            m_gerenciamento.IniciarGerenciamento(m_dados);

            Assert.True(conectado.Wait(TimeSpan.FromSeconds(60)));
            Assert.True(m_gerenciamento.ConsultarStatus(m_dados.Id));
            // The bobbin status text reflects the paper state saved above.
            Assert.Equal("Sem papel", m_gerenciamento.ConsultarStatusBobina(m_dados.Id));
        }
    }
}
