/*
 * Runs the Inner Rep Plus and Inner Ponto 4 jobs end to end and checks what reaches the clock.
 * Each test builds a DadosEquipamento with its own Id and IP and takes the device instance from
 * GerenciamentoComunicacao. It then runs one or more jobs and reads the clock back through
 * Relogio.Abrir on the same IP. SDK_INNER_REP_DIR, set in the constructor, points the clock state
 * at a temp folder unique to the test, and Dispose stops management before deleting that folder.
 * Messages raised by the instance are formatted and kept in a list so tests can assert on progress
 * text.
 */
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using Sdk_Inner_Rep;
using Xunit;

namespace Galnelia.Comunicacao.Tests
{
    /// <summary>
    /// The Inner Rep Plus / Inner Ponto 4 jobs as the service runs them: GerenciamentoComunicacao gives
    /// InnerRepPlusNativoComunicacao, which drives the Sdk_Inner_Rep stand-in in this process; the clock's state lives
    /// in a folder of this test.
    /// </summary>
    public class InnerRepPlusNativoTests : IDisposable
    {
        /// <summary>
        /// PIS_A and PIS_B are accepted by the send path, unlike the number in
        /// EnviarPessoas_PisInvalidoNaoChegaAoRelogio. CPF is written as the responsible CPF in
        /// every configuration and is expected back on Ponto 4 records and people.
        /// </summary>
        const string PIS_A = "12345678900", PIS_B = "23456789013", CPF = "52998224725";
        /// <summary>
        /// Static, so it keeps counting across the new class instance xUnit makes for each test;
        /// every Dados call gets a higher n and so a different Id and IP.
        /// </summary>
        static int s_proximo;

        /// <summary>
        /// A new Guid per test instance gives each test its own folder; format "N" is 32 hex digits
        /// with no hyphens.
        /// </summary>
        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "innerrepplus-" + Guid.NewGuid().ToString("N"));
        readonly GerenciamentoComunicacao m_gerenciamento = new GerenciamentoComunicacao();
        readonly List<string> m_mensagens = new List<string>();
        DadosEquipamento m_dados;

        public InnerRepPlusNativoTests()
        {
            // Process-wide, so it must be set before any instance touches the clock. The
            // assembly-level CollectionBehavior in InnerRepTests.cs turns off parallel runs, so
            // only one test at a time owns this value.
            Environment.SetEnvironmentVariable("SDK_INNER_REP_DIR", m_pasta);
            // A static property, so once set it stays set for every later test in the process.
            GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = true;
            // The Rep Plus is the default device; the Ponto 4 test replaces m_dados with another
            // call to Dados before it takes an instance.
            m_dados = Dados(EquipamentoModelo.TipoEquipamento.TopdataInnerRepPlus);
        }

        DadosEquipamento Dados(EquipamentoModelo.TipoEquipamento tipo)
        {
            var n = ++s_proximo;
            // Parses a configuration object for the given type and edits its fields. The return
            // converts it back with the overload that takes the object, producing the form stored
            // in DadosEquipamento.Configuracao.
            var configuracao = InnerRepPlusNativoConfiguracao.ConverterConfiguracao("", tipo);
            configuracao.DesativarIcmp = true;
            configuracao.CpfResponsavel = CPF;
            configuracao.TipoBiometria = TipoBiometria.Nitgen;
            configuracao.NivelSegurancaIdentificacao = 6;
            configuracao.NivelSegurancaVerificacao = 5;
            configuracao.TimeoutCaptura = 10;
            // The Ip is also the key Relogio.Abrir uses, so the clock this device talks to differs
            // from every other Dados call.
            return new DadosEquipamento { Id = 200 + n, Ip = "127.0.1." + n, Tipo = tipo, Configuracao = InnerRepPlusNativoConfiguracao.ConverterConfiguracao(configuracao) };
        }

        public void Dispose()
        {
            // Management is stopped first so that any monitor started by IniciarGerenciamento is
            // no longer running when its folder is deleted.
            m_gerenciamento.PararGerenciamento();
            // The existence check is needed because nothing in this class creates the folder
            // itself.
            if (Directory.Exists(m_pasta)) Directory.Delete(m_pasta, true);
        }

        /// <summary>
        /// Reopened on every access, so each read sees what the jobs have written up to that moment
        /// rather than an earlier snapshot.
        /// </summary>
        Relogio Relogio => Relogio.Abrir(m_dados.Ip);

        IEquipamentoRep Equipamento()
        {
            // Uses the current m_dados, so a test that replaces m_dados must call this afterwards.
            var equipamento = m_gerenciamento.BuscarInstanciaEquipamentoRep(m_dados);
            // string.Format runs only when arguments were passed. Without arguments the template
            // is logged as is, which is how "Apagando 1 pessoa(s)..." and similar texts end up in
            // m_mensagens.
            equipamento.Mensagem += (id, mensagem, args) => m_mensagens.Add(args?.Length > 0 ? string.Format(mensagem.Mensagem, args) : mensagem.Mensagem);
            return equipamento;
        }

        /// <summary>
        /// Every person gets the same Senha 1234, which the listings expect back. The biometric
        /// list starts empty so tests can add templates to it.
        /// </summary>
        static DadosPessoa Pessoa(string nome, string pis, string cartao) =>
            new DadosPessoa { Nome = nome, Pis = pis, NumeroIdentificador = cartao, Senha = 1234, Biometrias = new List<DadosPessoaBiometria>() };

        /// <summary>
        /// Carries no employer, unlike the Envio in InnerRepTests.cs.
        /// </summary>
        DadosEnvioPessoas Envio(params DadosPessoa[] pessoas) =>
            new DadosEnvioPessoas { dadosEquipamento = m_dados, listaPessoas = pessoas.ToList(), tarefa = TipoTarefa.EnviarListaPessoas };

        [Fact]
        public void Gerenciamento_AvisaConexaoEBobina()
        {
            // Events can arrive after IniciarGerenciamento returns, so they go into a blocking
            // queue that the test reads with timeouts.
            var estados = new BlockingCollection<string>();
            m_gerenciamento.EstadoConexao += (id, conectado) => estados.Add("conectado " + conectado);
            m_gerenciamento.EstadoBobina += (id, bobina) => estados.Add(bobina);
            // The paper state is set on the clock before management starts, so the first paper
            // report already reflects it.
            Relogio.DefinirPapel(m_dados.Ip, 0, 1);

            m_gerenciamento.IniciarGerenciamento(m_dados);

            // The paper report is taken first, with up to 10 s, and the connection report second,
            // with up to 5 s. Swapping the order of these reports would fail the test.
            Assert.True(estados.TryTake(out var bobina, 10000));
            Assert.Equal("Impressora 1: Sem papel. Impressora 2: Com papel. ", bobina);
            Assert.True(estados.TryTake(out var conexao, 5000));
            Assert.Equal("conectado True", conexao);
        }

        [Fact]
        public void DataHora_EnviadaVoltaDoRelogio()
        {
            // Obtained through BuscarInstanciaEquipamentoRepP, which is the instance type that
            // exposes EnviarDataHora with an explicit date and ReceberDataHora.
            var equipamento = m_gerenciamento.BuscarInstanciaEquipamentoRepP(m_dados);
            // A fixed date far from the current time, so the read-back cannot match the current
            // clock by chance.
            var dataHora = new DateTime(2031, 5, 6, 7, 8, 9);

            equipamento.EnviarDataHora(m_dados, dataHora);

            // The accepted range runs from the value sent to 5 s after it, which leaves room for
            // time passing between the send and the read.
            Assert.InRange(equipamento.ReceberDataHora(m_dados), dataHora, dataHora.AddSeconds(5));
            // Checks the character at index 9 of the newest record that the set left on the clock.
            Assert.Equal('4', Relogio.Registros.Last()[9]);
        }

        [Fact]
        public void EnviarConfiguracoes_GravaSenhasEFormatoEConfereAntes()
        {
            var equipamento = Equipamento();
            // The configuration string is parsed, edited and converted back, because the job reads
            // only m_dados.Configuracao.
            var configuracao = InnerRepPlusNativoConfiguracao.ConverterConfiguracao(m_dados.Configuracao);
            configuracao.UsarDigitosVariaveis = false;
            // With fixed digits and 4 of them, the 16-slot card format expected below has its last
            // four slots set to 13 14 15 16 and every other slot set to 00.
            configuracao.QuantidadeDigitos = 4;
            configuracao.SenhaPendrive = "654321";
            m_dados.Configuracao = InnerRepPlusNativoConfiguracao.ConverterConfiguracao(configuracao);

            equipamento.EnviarConfiguracoes(m_dados);

            Assert.Equal("654321", Relogio.Configuracao.SenhaRelogio);
            Assert.Equal("00 00 00 00 00 00 00 00 00 00 00 00 13 14 15 16", Relogio.Configuracao.FormatoCartao);

            // A two-digit password must be rejected with the exact six-digit message.
            configuracao.SenhaPendrive = "12";
            m_dados.Configuracao = InnerRepPlusNativoConfiguracao.ConverterConfiguracao(configuracao);
            var erro = Assert.Throws<ComunicacaoException>(() => equipamento.EnviarConfiguracoes(m_dados));
            Assert.Equal("O campo Senha do Pendrive deve possuir 6 dígitos.", erro.Message);
        }

        [Fact]
        public void ReceberConfiguracoes_GuardaOSerialDoRelogio()
        {
            // The serial becomes available through BuscarNumeroSerial only after
            // ReceberConfiguracoes has read it from the clock.
            Equipamento().ReceberConfiguracoes(m_dados);

            // A second Equipamento() call on the same m_dados, and the serial it reports must
            // match what the clock holds.
            Assert.Equal(Relogio.NumeroSerial, Equipamento().BuscarNumeroSerial(m_dados));
        }

        [Fact]
        public void Empregador_EnviadoVoltaDoRelogio()
        {
            var equipamento = Equipamento();
            // The document is sent with dots, a slash and a dash; the read-back expects only its
            // 14 digits.
            equipamento.EnviarEmpregador(m_dados, new DadosEmpregador { TipoDeDocumento = DadosEmpregador.TipoDocumento.CNPJ, Documento = "11.222.333/0001-81", Cei = "", RazaoSocial = "Empresa Teste", Local = "Matriz" });

            var empregador = equipamento.ReceberEmpregador(m_dados);

            Assert.Equal("Empresa Teste 11222333000181 CNPJ Matriz", $"{empregador.RazaoSocial} {empregador.Documento} {empregador.TipoDeDocumento} {empregador.Local}");
            // The newest record's character at index 9 is checked after the employer write.
            Assert.Equal('2', Relogio.Registros.Last()[9]);
        }

        [Fact]
        public void Pessoas_EnviadasSaoListadasEApagadasSaemComSuasDigitais()
        {
            var equipamento = Equipamento();
            var bruno = Pessoa("Bruno", PIS_B, "102");
            // Only the second person carries a template, so deleting that person must leave the
            // clock with no templates at all.
            bruno.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.Nitgen, Template = Encoding.ASCII.GetBytes("DIGITAL-BRUNO") });
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101")));
            equipamento.EnviarPessoasHorarios(Envio(bruno));
            ((IEquipamentoBiometrico)equipamento).EnviarDigitais(m_dados, new List<DadosPessoa> { bruno }, TipoTarefa.EnviarListaPessoas);

            // Sorted before comparing, so the test does not depend on the order the clock lists
            // people.
            Assert.Equal(new[] { PIS_A + " 101 Ana 1234", PIS_B + " 102 Bruno 1234" },
                         equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas).Select(x => $"{x.Pis} {x.NumeroIdentificador} {x.Nome} {x.Senha}").OrderBy(x => x));

            // On this device a person is deleted by PIS.
            equipamento.ApagarPessoas(m_dados, new List<string> { PIS_B }, TipoTarefa.ApagarPessoas);

            Assert.Equal(new[] { "Ana" }, Relogio.Empregados.Select(x => x.Nome));
            Assert.Empty(Relogio.Digitais);
            // The progress message is formatted with the count of identifiers passed, which is 1
            // here.
            Assert.Contains("Apagando 1 pessoa(s)...", m_mensagens);
        }

        [Fact]
        public void EnviarPessoas_PisInvalidoNaoChegaAoRelogio()
        {
            // On this device an invalid PIS surfaces as PessoasException, and the message names
            // the rejected person.
            var erro = Assert.Throws<PessoasException>(() => Equipamento().EnviarPessoasHorarios(Envio(Pessoa("Carla", "12345678901", "103"))));

            Assert.Contains("Carla", erro.Message);
            // The clock holds no employee afterwards, so the bad entry is stopped before anything
            // is written.
            Assert.Empty(Relogio.Empregados);
        }

        [Fact]
        public void Digitais_EnviadasVoltamNoRecebimento()
        {
            var ana = Pessoa("Ana", PIS_A, "101");
            ana.Id = 7;
            ana.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.Nitgen, Template = Encoding.ASCII.GetBytes("PRIMEIRA") });
            // Two templates of different reader types are sent. With TipoBiometria set to Nitgen
            // in Dados, only the Nitgen one is expected back, coded as the card number followed by
            // "-1".
            ana.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.LC, Template = Encoding.ASCII.GetBytes("OUTRO-LEITOR") });
            var biometrico = m_gerenciamento.BuscarInstanciaEquipamentoBiometrico(m_dados);

            biometrico.EnviarDigitais(m_dados, new List<DadosPessoa> { ana }, TipoTarefa.EnviarListaPessoas);
            // ReceberDigitais takes the list by ref, so it gets a local variable.
            var pessoas = new List<DadosPessoa> { ana };

            Assert.Equal(new[] { "7 101-1 PRIMEIRA" },
                         biometrico.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais).Select(x => $"{x.PessoaId} {x.TemplateCodigo} {Encoding.ASCII.GetString(x.Template)}"));
        }

        [Fact]
        public void ReceberRegistros_ContinuaDoUltimoNsrEGuardaONsrNaConfiguracao()
        {
            var equipamento = Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101")));
            // Marcar makes the clock record a punch for the card 101, which the job maps back to
            // the PIS sent above.
            Relogio.Marcar(m_dados.Ip, "101");

            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);
            // The list is cleared between the two receives, so the second receive's list shows
            // only what it fetched itself.
            equipamento.LimparListaRegistrosOffline();
            Relogio.Marcar(m_dados.Ip, "101");
            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            var registro = Assert.Single(equipamento.BuscarListaRegistros());
            Assert.Equal(PIS_A, registro.PIS);
            // The new punch's NSR equals the clock's record count, because it is the newest record
            // and the count includes the earlier non-punch records. The same value is expected
            // back as the last NSR received.
            Assert.Equal(Relogio.Registros.Count, registro.Nsr);
            Assert.Equal(Relogio.Registros.Count, equipamento.BuscarUltimoRegistroRecebido(m_dados));
        }

        [Fact]
        public void Ponto4_PessoasERegistrosPeloCpfComFusoHorario()
        {
            // The device is swapped to Ponto 4 before Equipamento() is called, so the instance is
            // taken for that type and a fresh IP.
            m_dados = Dados(EquipamentoModelo.TipoEquipamento.TopdataInnerPonto4);
            var equipamento = Equipamento();
            // No PIS is given; the CPF carries punctuation and is expected back as the 11 bare
            // digits held in CPF.
            var pessoa = Pessoa("Ana", null, "101");
            pessoa.Cpf = "529.982.247-25";
            equipamento.EnviarPessoasHorarios(Envio(pessoa));
            Relogio.Marcar(m_dados.Ip, "101");

            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            var registro = Assert.Single(equipamento.BuscarListaRegistros());
            // Each Ponto 4 punch must carry the bare CPF, RegistroPortaria671 set and
            // FusoHorarioId 35.
            Assert.Equal($"{CPF} True 35", $"{registro.CPF} {registro.RegistroPortaria671} {registro.FusoHorarioId}");
            Assert.Equal(CPF, Assert.Single(equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas)).Cpf);
        }

        [Fact]
        public void Cancelar_NoMeioDaListagemInterrompe()
        {
            var equipamento = Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101"), Pessoa("Bruno", PIS_B, "102")));
            // This handler is added after the logging one and cancels on the very first message.
            // The listing is expected to stop with the cancellation error instead of returning.
            equipamento.Mensagem += (id, mensagem, args) => equipamento.Cancelar();

            var erro = Assert.Throws<ComunicacaoException>(() => equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas));

            Assert.Equal("Comunicação cancelada pelo usuário.", erro.Message);
        }

        [Fact]
        public void EnvioAutomatico_IncluiAPessoaNovaETiraAExcluida()
        {
            var equipamento = Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101")));

            // ChaveAnterior names the person to remove as PIS and card joined by "|". The second
            // entry adds a new person, so only that person must remain on the clock.
            equipamento.ProcessarListaEnvioAutomatico(new DadosEnvioAutomaticoGeral
            {
                dadosEquipamento = m_dados,
                listaEnvios = new List<DadosEnvioAutomatico>
                {
                    new DadosEnvioAutomatico { Tipo = DadosEnvioAutomatico.TipoTarefa.Pessoa, Excluido = true, ChaveAnterior = PIS_A + "|101" },
                    new DadosEnvioAutomatico { Tipo = DadosEnvioAutomatico.TipoTarefa.Pessoa, Pessoa = Pessoa("Bruno", PIS_B, "102") }
                }
            });

            Assert.Equal(new[] { "Bruno" }, Relogio.Empregados.Select(x => x.Nome));
        }
    }
}
