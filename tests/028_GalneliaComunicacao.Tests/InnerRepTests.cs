/*
 * Runs each Inner REP job through GerenciamentoComunicacao and checks the clock's resulting state,
 * including records, employees, templates and employer. The assembly attribute turns off parallel
 * test runs for the whole test assembly. Every test class here needs that, because each
 * constructor overwrites the process-wide SDK_INNER_REP_DIR. Each test gets a distinct Id, serial
 * and IP from the static counter and a fresh temp folder, and a message list is fed by the
 * instance's Mensagem event. Most tests go through the manager's instances; one builds
 * InnerRepComunicacao directly, one casts to InnerRepPipe, and one calls a private method by
 * reflection.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using Galnelia.Comunicacao;
using Sdk_Inner_Rep;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace Galnelia.Comunicacao.Tests
{
    /// <summary>
    /// The Inner REP jobs as the service runs them: GerenciamentoComunicacao gives the device's instance (InnerRepPipe),
    /// each call starts 029 from the test folder over a named pipe, and 029 drives the clock stand-in (Sdk_Inner_Rep),
    /// whose state lives in a folder of this test.
    /// </summary>
    public class InnerRepTests : IDisposable
    {
        /// <summary>
        /// Three PIS numbers the clock accepts; PIS_C is used by tests that need a third person.
        /// </summary>
        const string PIS_A = "12345678900", PIS_B = "23456789013", PIS_C = "34567890125";
        /// <summary>
        /// Shared by all instances, so every test gets a new n and with it a new Id, serial and IP.
        /// </summary>
        static int s_proximo;

        /// <summary>
        /// Unique per test, so no test sees another test's clock state; Dispose deletes it.
        /// </summary>
        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "innerrep-" + Guid.NewGuid().ToString("N"));
        readonly GerenciamentoComunicacao m_gerenciamento = new GerenciamentoComunicacao();
        readonly DadosEquipamento m_dados;
        readonly List<string> m_mensagens = new List<string>();

        public InnerRepTests()
        {
            // Must be set before the first call that reaches the clock, and again by each test,
            // since the variable is shared by the whole process.
            Environment.SetEnvironmentVariable("SDK_INNER_REP_DIR", m_pasta);
            GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = true;

            var n = ++s_proximo;
            var conversor = new InnerRepConfiguracao();
            // Starts from the type's default configuration, and only the serial and the ICMP
            // switch are changed before it is stored as text.
            var configuracao = conversor.BuscarConfiguracaoPadrao(EquipamentoModelo.TipoEquipamento.TopdataInnerRep);
            configuracao.NumeroSerial = "0000000000000100" + n;
            configuracao.DesativarICMP = true;
            m_dados = new DadosEquipamento
            {
                Id = n,
                Ip = "127.0.0." + (10 + n),
                Tipo = EquipamentoModelo.TipoEquipamento.TopdataInnerRep,
                Configuracao = conversor.ConverterConfiguracao(configuracao)
            };
        }

        public void Dispose()
        {
            // Stops management started by any test before the clock folder is removed.
            m_gerenciamento.PararGerenciamento();
            // Guarded because this class never creates the folder itself.
            if (Directory.Exists(m_pasta)) Directory.Delete(m_pasta, true);
        }

        /// <summary>
        /// Re-opened on each access; tests that check several things take it into a local once, so
        /// all their asserts read one state.
        /// </summary>
        Relogio Relogio => Relogio.Abrir(m_dados.Ip);

        IEquipamento Equipamento()
        {
            // The manager chooses the instance for m_dados; the logger added below records every
            // formatted message that the instance raises.
            var equipamento = m_gerenciamento.BuscarInstanciaEquipamento(m_dados);
            // Arguments are applied only when present, so texts like "1 de 3" and "Enviando 1
            // pessoa(s)..." reach the list fully formatted.
            equipamento.Mensagem += (id, mensagem, args) => m_mensagens.Add(args?.Length > 0 ? string.Format(mensagem.Mensagem, args) : mensagem.Mensagem);
            return equipamento;
        }

        static DadosPessoa Pessoa(string nome, string pis, string cartao) =>
            new DadosPessoa { Nome = nome, Pis = pis, NumeroIdentificador = cartao, Senha = 1234, Biometrias = new List<DadosPessoaBiometria>() };

        /// <summary>
        /// Unlike the Rep Plus tests, the employer goes along with every send, and the first test
        /// below expects it written to the clock.
        /// </summary>
        DadosEnvioPessoas Envio(params DadosPessoa[] pessoas) => new DadosEnvioPessoas
        {
            dadosEquipamento = m_dados,
            dadosEmpregador = new DadosEmpregador { RazaoSocial = "Empresa Teste", Documento = "11.222.333/0001-81", Cei = "", Local = "Matriz", TipoDeDocumento = DadosEmpregador.TipoDocumento.CNPJ },
            listaPessoas = pessoas.ToList(),
            tarefa = TipoTarefa.EnviarListaPessoas
        };

        [Fact]
        public void EnviarDataHora_AcertaORelogio()
        {
            // Called without a date, so the device takes the current time; the test compares only
            // the day.
            Equipamento().EnviarDataHora(m_dados);

            var registro = Relogio.Registros.Last();
            // The character at index 9 of the newest record is checked, and the 8 characters from
            // index 22 must hold today's date as ddMMyyyy.
            Assert.Equal('4', registro[9]);
            Assert.Equal(DateTime.Now.ToString("ddMMyyyy"), registro.Substring(22, 8));
        }

        [Fact]
        public void EnviarPessoasHorarios_GravaEmpregadorEPessoasEMantemAsQueSoEstaoNoRelogio()
        {
            var equipamento = Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101")));
            // Two separate sends, each with one person. The first person must still be on the
            // clock afterwards, so a send does not remove people that are absent from it.
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Bruno", PIS_B, "102")));

            var relogio = Relogio;
            Assert.Equal("Empresa Teste", relogio.Empregador.RazaoSocial);
            // The document was sent formatted; the clock keeps only its 14 digits.
            Assert.Equal("11222333000181", relogio.Empregador.Documento);
            Assert.Equal(new[] { "Ana", "Bruno" }, relogio.Empregados.Select(x => x.Nome).OrderBy(x => x));
            // Two records have '5' at index 9 and 'I' at index 22, one for each person sent.
            Assert.Equal(2, relogio.Registros.Count(x => x[9] == '5' && x[22] == 'I'));
            Assert.Contains("Enviando 1 pessoa(s)...", m_mensagens);
        }

        [Fact]
        public void EnviarPessoasHorarios_PisInvalidoChegaAoServicoComoErro()
        {
            // The invalid PIS is rejected inside the helper and comes back to the service as
            // ComunicacaoException. Its message lists the rejected names after a fixed prefix.
            var erro = Assert.Throws<ComunicacaoException>(() => Equipamento().EnviarPessoasHorarios(Envio(Pessoa("Carla", "12345678901", "103"))));

            Assert.Contains("Pessoas com PIS inválido ou inexistente:", erro.Message);
            Assert.Contains("Carla", erro.Message);
            Assert.Empty(Relogio.Empregados);
        }

        [Fact]
        public void ListarPessoas_DevolveAsPessoasDoRelogioEAvisaOAndamento()
        {
            var equipamento = Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101"), Pessoa("Bruno", PIS_B, "102")));
            // Cleared so that only the listing's own messages are compared below.
            m_mensagens.Clear();

            var pessoas = equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas);

            Assert.Equal(new[] { PIS_A + " 101 Ana 1234", PIS_B + " 102 Bruno 1234" },
                         pessoas.Select(x => $"{x.Pis} {x.NumeroIdentificador} {x.Nome} {x.Senha}").OrderBy(x => x));
            // The listing reports a header with the count and then "k de n" for k from 0 to n.
            // With 2 people that makes 3 progress lines after the header.
            Assert.Equal(new[] { "Conferindo lista de pessoas (2) ...", "0 de 2", "1 de 2", "2 de 2" }, m_mensagens);
        }

        [Fact]
        public void Cancelar_NoMeioDaListagemInterrompeOAuxiliar()
        {
            var equipamento = Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101"), Pessoa("Bruno", PIS_B, "102"), Pessoa("Caio", PIS_C, "103")));
            // The logging handler was attached first in Equipamento(), and delegates run in the
            // order they were added. So m_mensagens.Last() is already the current message when
            // this handler checks it.
            equipamento.Mensagem += (id, mensagem, args) => { if (m_mensagens.Last() == "1 de 3") equipamento.Cancelar(); };

            var erro = Assert.Throws<ComunicacaoException>(() => equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas));

            Assert.Equal("Comunicação cancelada pelo usuário.", erro.Message);
            // Cancelling at "1 de 3" must stop the helper before it reports the next step.
            Assert.DoesNotContain("2 de 3", m_mensagens);
        }

        [Fact]
        public void ApagarPessoas_TiraAPessoaESuasDigitaisDoRelogio()
        {
            var equipamento = Equipamento();
            var bruno = Pessoa("Bruno", PIS_B, "102");
            bruno.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.Nitgen, Template = Encoding.ASCII.GetBytes("TEMPLATE-BRUNO") });
            var envio = Envio(Pessoa("Ana", PIS_A, "101"), bruno);
            equipamento.EnviarPessoasHorarios(envio);
            // Both people's templates are sent through the biometric instance, but only the second
            // person has one.
            m_gerenciamento.BuscarInstanciaEquipamentoBiometrico(m_dados).EnviarDigitais(m_dados, envio.listaPessoas, TipoTarefa.EnviarListaPessoas);

            // As the service does for a REP: the instance is the pipe host itself.
            ((InnerRepPipe)equipamento).ApagarPessoas(new DadosExclusaoPessoas
            {
                DadosEmpregador = envio.dadosEmpregador,
                DadosEquipamento = m_dados,
                ListaIdentificadores = new List<string> { PIS_B },
                Tarefa = TipoTarefa.ApagarPessoas
            });

            // Taken once, so the three checks below read the same state.
            var relogio = Relogio;
            Assert.Equal(new[] { "Ana" }, relogio.Empregados.Select(x => x.Nome));
            Assert.Empty(relogio.Digitais);
            // The deletion leaves a record with '5' at index 9 and 'E' at index 22. Its 12
            // characters from index 23 hold the PIS with one leading zero.
            Assert.Contains(relogio.Registros, x => x[9] == '5' && x[22] == 'E' && x.Substring(23, 12) == "0" + PIS_B);
        }

        [Fact]
        public void Digitais_EnviadasVoltamNoRecebimentoEApagadasSomem()
        {
            var ana = Pessoa("Ana", PIS_A, "101");
            ana.Id = 7;
            ana.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.Nitgen, Template = Encoding.ASCII.GetBytes("PRIMEIRA") });
            // Two templates of the same type come back coded as the card with "-1" and "-2", in
            // the order they were sent.
            ana.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.Nitgen, Template = Encoding.ASCII.GetBytes("SEGUNDA") });
            // The result is discarded, but the call still attaches the message logger before the
            // biometric instance is taken.
            Equipamento();
            var biometrico = m_gerenciamento.BuscarInstanciaEquipamentoBiometrico(m_dados);

            biometrico.EnviarDigitais(m_dados, new List<DadosPessoa> { ana }, TipoTarefa.EnviarListaPessoas);
            var pessoas = new List<DadosPessoa> { ana };
            var recebidas = biometrico.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais);

            Assert.Equal(new[] { "7 101-1 PRIMEIRA", "7 101-2 SEGUNDA" },
                         recebidas.Select(x => $"{x.PessoaId} {x.TemplateCodigo} {Encoding.ASCII.GetString(x.Template)}"));

            // Templates are deleted by card number, not by PIS.
            biometrico.ApagarDigitais(m_dados, new List<string> { "101" }, TipoTarefa.ApagarPessoas);
            // After the deletion, the same list of people gets no templates back.
            Assert.Empty(biometrico.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais));
        }

        [Fact]
        public void Digitais_SegundoEnvioNaMesmaInstanciaNaoApagaAsDoPrimeiro()
        {
            var ana = Pessoa("Ana", PIS_A, "101");
            ana.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.Nitgen, Template = Encoding.ASCII.GetBytes("DIGITAL-ANA") });
            var bruno = Pessoa("Bruno", PIS_B, "102");
            bruno.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.Nitgen, Template = Encoding.ASCII.GetBytes("DIGITAL-BRUNO") });

            // The helper's own class, one instance for two sends in a row.
            var innerRep = new Galnelia.Comunicacao.InnerRep.InnerRepComunicacao(m_dados);
            // Two sends in a row on one instance. The second must add to the clock's templates
            // rather than replace those of the first.
            innerRep.EnviarDigitais(new List<DadosPessoa> { bruno }, TipoTarefa.EnviarListaPessoas);
            innerRep.EnviarDigitais(new List<DadosPessoa> { ana }, TipoTarefa.EnviarListaPessoas);

            // Relogio.Digitais is keyed by card, so both cards must be present.
            Assert.Equal(new[] { "101", "102" }, Relogio.Digitais.Keys.OrderBy(x => x));
        }

        [Fact]
        public void ReceberDigitais_PessoaSemIdentificadorOuComIdentificadorRepetidoNaoImpedeAsDemais()
        {
            var ana = Pessoa("Ana", PIS_A, "101");
            ana.Id = 7;
            ana.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.Nitgen, Template = Encoding.ASCII.GetBytes("DIGITAL-ANA") });
            var bruno = Pessoa("Bruno", PIS_B, "102");
            bruno.Id = 8;
            bruno.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.Nitgen, Template = Encoding.ASCII.GetBytes("DIGITAL-BRUNO") });
            Equipamento();
            var biometrico = m_gerenciamento.BuscarInstanciaEquipamentoBiometrico(m_dados);
            biometrico.EnviarDigitais(m_dados, new List<DadosPessoa> { ana, bruno }, TipoTarefa.EnviarListaPessoas);

            // The third person has no card. The fourth reuses the second person's card 102, which
            // the test expects to yield only the second person's template.
            var semIdentificador = Pessoa("Caio", PIS_C, null);
            semIdentificador.Id = 9;
            var mesmoCartao = Pessoa("Dora", PIS_C, "102");
            mesmoCartao.Id = 10;
            var pessoas = new List<DadosPessoa> { ana, semIdentificador, bruno, mesmoCartao };
            // The result follows the order of the input list and skips the two problem entries
            // without failing.
            var recebidas = biometrico.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais);

            Assert.Equal(new[] { "7 101-1 DIGITAL-ANA", "8 102-1 DIGITAL-BRUNO" },
                         recebidas.Select(x => $"{x.PessoaId} {x.TemplateCodigo} {Encoding.ASCII.GetString(x.Template)}"));
        }

        [Fact]
        public void ReceberRegistros_TrazAsMarcacoesDesdeOUltimoNsrEGuardaONsrNaConfiguracao()
        {
            // Cast because receiving and the records list belong to IEquipamentoRep.
            var equipamento = (IEquipamentoRep)Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101")));
            Relogio.Marcar(m_dados.Ip, "101");
            Relogio.Marcar(m_dados.Ip, "101");

            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            Assert.Equal(new[] { PIS_A, PIS_A }, equipamento.BuscarListaRegistros().Select(x => x.PIS));
            // The last NSR stored for the device equals the clock's record count, that is, the NSR
            // of the newest record.
            Assert.Equal(Relogio.Registros.Count, equipamento.BuscarUltimoRegistroRecebido(m_dados));

            // Cleared so the next receive lists only what it fetched; it must start after the
            // stored NSR.
            equipamento.LimparListaRegistrosOffline();
            Relogio.Marcar(m_dados.Ip, "101");
            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            var registro = Assert.Single(equipamento.BuscarListaRegistros());
            // Only the third punch comes back, and its NSR is the clock's newest.
            Assert.Equal(Relogio.Registros.Count, registro.Nsr);
        }

        [Fact]
        public void ReceberRegistros_RelogioOcupadoAlemDoLimiteNaoPerdeAMarcacao()
        {
            var equipamento = (IEquipamentoRep)Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101")));
            // A first receive and clear move the stored NSR past the records left by the person
            // send. The busy round then sees only the two punches made below.
            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);
            equipamento.LimparListaRegistrosOffline();
            Relogio.Marcar(m_dados.Ip, "101");
            Relogio.Marcar(m_dados.Ip, "101");
            // Busy for the helper's whole polling of the first punch: 1001 status reads, 100 ms apart.
            Relogio.Ocupar(m_dados.Ip, 1001);

            // The first receive fails while the clock stays busy.
            Assert.Throws<ComunicacaoException>(() => equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros));
            // The retry must fetch both punches. Their NSRs, total-1 and total, show that the
            // failed round neither skipped the first punch nor stored its NSR.
            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            var total = Relogio.Registros.Count;
            Assert.Equal(new long[] { total - 1, total }, equipamento.BuscarListaRegistros().Select(x => (long)x.Nsr));
        }

        [Fact]
        public void StatusBobina_LeOPapelDeCadaImpressora()
        {
            var equipamento = Equipamento();
            // Printer 1 is set without paper and printer 2 with paper, which gives the exact text
            // expected from the private read.
            Relogio.DefinirPapel(m_dados.Ip, 0, 1);

            // The service reads it through the monitor's EstadoBobina every 5 minutes; the call itself is private.
            var status = typeof(InnerRepPipe).GetMethod("ReceberStatusBobina", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(equipamento, new object[] { m_dados });

            // The text ends with a space after each printer's part.
            Assert.Equal("Impressora 1: Sem papel. Impressora 2: Com papel. ", status);
        }

        [Fact]
        public void EnvioAutomatico_IncluiAPessoaNovaETiraAExcluida()
        {
            var equipamento = Equipamento();
            var envio = Envio(Pessoa("Ana", PIS_A, "101"), Pessoa("Bruno", PIS_B, "102"));
            // Both people are on the clock before the automatic list runs.
            equipamento.EnviarPessoasHorarios(envio);

            // One entry deletes the second person, named as PIS and card joined by "|", and the
            // other adds a third person. The first person is not in the list and must stay.
            equipamento.ProcessarListaEnvioAutomatico(new DadosEnvioAutomaticoGeral
            {
                dadosEquipamento = m_dados,
                dadosEmpregador = envio.dadosEmpregador,
                listaEnvios = new List<DadosEnvioAutomatico>
                {
                    new DadosEnvioAutomatico { Tipo = DadosEnvioAutomatico.TipoTarefa.Pessoa, Excluido = true, ChaveAnterior = PIS_B + "|102" },
                    new DadosEnvioAutomatico { Tipo = DadosEnvioAutomatico.TipoTarefa.Pessoa, Pessoa = Pessoa("Caio", PIS_C, "103") }
                }
            });

            Assert.Equal(new[] { "Ana", "Caio" }, Relogio.Empregados.Select(x => x.Nome).OrderBy(x => x));
        }
    }
}
