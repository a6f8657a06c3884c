using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using ControliD;
using Newtonsoft.Json.Linq;
using Xunit;

namespace Galnelia.Comunicacao.Tests
{
    /// <summary>
    /// The Control iD REP iDClass / iDClass 671 jobs as the service runs them: GerenciamentoComunicacao gives
    /// ControliDRepComunicacaoNativa, which talks HTTP JSON to the Control iD device stand-in (stubs/ControliD, with its REP
    /// endpoints) listening on 127.0.0.1; the device's state lives in a folder of this test.
    /// </summary>
    public class ControliDRepNativaTests : IDisposable, IClassFixture<ControliDRepNativaTests.Ouvinte>
    {
        /// <summary>The device stand-in for this class's tests, closed when they end.</summary>
        public sealed class Ouvinte : IDisposable
        {
            /// <summary>
            /// Reads s_porta, a static of the outer class, so the fixture listens on the same port
            /// that the configuration and Dispositivo use.
            /// </summary>
            readonly HttpListener m_ouvinte = Servidor.Ouvir(s_porta);
            public void Dispose() => m_ouvinte.Close();
        }

        /// <summary>
        /// PIS_A and PIS_B identify the test people; CPF goes into the configuration, and the 671
        /// test expects a formatted CPF back as these digits.
        /// </summary>
        const string PIS_A = "12345678900", PIS_B = "23456789013", CPF = "52998224725";
        /// <summary>
        /// Picked once per run, from 32000 to 39999 because Next excludes its upper bound.
        /// </summary>
        static readonly int s_porta = new Random().Next(32000, 40000);
        /// <summary>
        /// Counter behind Dados, so each DadosEquipamento built in a run gets an Id no earlier call
        /// used.
        /// </summary>
        static int s_proximo;

        /// <summary>
        /// xUnit builds one instance per test, so each test gets its own GUID and therefore its own
        /// folder.
        /// </summary>
        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "idclass-" + Guid.NewGuid().ToString("N"));
        readonly GerenciamentoComunicacao m_gerenciamento = new GerenciamentoComunicacao();
        readonly ControliDRepConfiguracao m_configuracao;
        DadosEquipamento m_dados;

        public ControliDRepNativaTests()
        {
            Environment.SetEnvironmentVariable("CONTROLID_DIR", m_pasta);
            GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = true;
            // Starts from the iDClass defaults (an empty text to convert), then aims them at the
            // local listener and sets the CPF that the employer and configuration tests rely on.
            m_configuracao = new ControliDRepConfiguracao().ConverterConfiguracao("", EquipamentoModelo.TipoEquipamento.ControlIdIdClass);
            m_configuracao.PortaTcp = s_porta;
            m_configuracao.Cpf = CPF;
            m_dados = Dados(EquipamentoModelo.TipoEquipamento.ControlIdIdClass);
        }

        /// <summary>
        /// The first call in a run gives Id 401, the next 402; Configuracao gets whatever
        /// m_configuracao holds at the moment of the call.
        /// </summary>
        DadosEquipamento Dados(EquipamentoModelo.TipoEquipamento tipo) =>
            new DadosEquipamento { Id = 400 + ++s_proximo, Ip = "127.0.0.1", Tipo = tipo, Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao) };

        public void Dispose()
        {
            // Stops management before the state folder is removed.
            m_gerenciamento.PararGerenciamento();
            if (Directory.Exists(m_pasta)) Directory.Delete(m_pasta, true);
        }

        Dispositivo Dispositivo => new Dispositivo("127.0.0.1", s_porta);

        /// <summary>
        /// Each access asks the device again, so assertions see the state the driver's calls left.
        /// </summary>
        JObject Rep => Dispositivo.Ler("rep");

        IEquipamentoRep Equipamento() => m_gerenciamento.BuscarInstanciaEquipamentoRep(m_dados);

        static DadosPessoa Pessoa(string nome, string pis, string codigo) =>
            new DadosPessoa { Nome = nome, Pis = pis, NumeroIdentificador = codigo, Senha = 12, Biometrias = new List<DadosPessoaBiometria>() };

        DadosEnvioPessoas Envio(params DadosPessoa[] pessoas) =>
            new DadosEnvioPessoas { dadosEquipamento = m_dados, listaPessoas = pessoas.ToList(), tarefa = TipoTarefa.EnviarListaPessoas };

        [Fact]
        public void Login_SenhaErradaChegaAoServico()
        {
            m_configuracao.SenhaUsuario = "errada";
            // Without this conversion m_dados would still carry the password from the constructor.
            m_dados.Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao);

            // The device's login refusal reaches the caller as a ComunicacaoException with this
            // exact text.
            Assert.Equal("Usuário ou Senha incorretos.", Assert.Throws<ComunicacaoException>(() => Equipamento().EnviarDataHora(m_dados)).Message);
        }

        [Fact]
        public void DataHora_EnviadaVoltaDoEquipamento()
        {
            // The RepP instance is the one whose EnviarDataHora takes an explicit time.
            var equipamento = m_gerenciamento.BuscarInstanciaEquipamentoRepP(m_dados);
            var dataHora = new DateTime(2031, 5, 6, 7, 8, 9);

            equipamento.EnviarDataHora(m_dados, dataHora);

            // One second early to five seconds late leaves room for the device clock running
            // between the send and the read.
            Assert.InRange(equipamento.ReceberDataHora(m_dados), dataHora.AddSeconds(-1), dataHora.AddSeconds(5));
            // Setting the clock must also leave a new line at the end of the device's AFD list,
            // checked at its tenth character.
            Assert.Equal('4', ((string)Rep["afd"].Last())[9]);
        }

        [Fact]
        public void Configuracoes_HorarioDeVeraoVaiESerialVolta()
        {
            var equipamento = Equipamento();
            m_configuracao.HabilitarHorarioVerao = true;
            m_configuracao.VeraoInicio = DateTime.Today.AddDays(30);
            m_configuracao.VeraoFim = DateTime.Today.AddDays(120);
            m_dados.Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao);

            equipamento.EnviarConfiguracoes(m_dados);
            equipamento.ReceberConfiguracoes(m_dados);

            // The end date lands on the device as yyyy-MM-dd under configuration.dst.end; the
            // serial the driver reads must match the one in the same system state.
            Assert.Equal(m_configuracao.VeraoFim.ToString("yyyy-MM-dd"), (string)Dispositivo.Ler("sistema")["configuration"]["dst"]["end"]);
            Assert.Equal((string)Dispositivo.Ler("sistema")["serial"], equipamento.BuscarNumeroSerial(m_dados));
        }

        [Fact]
        public void EnviarConfiguracoes_SemCpfNaoChegaAoEquipamento()
        {
            m_configuracao.Cpf = "";
            m_dados.Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao);

            // With the CPF emptied, sending configurations fails with this message instead of
            // completing.
            Assert.Equal("Preencha o CPF corretamente.", Assert.Throws<ComunicacaoException>(() => Equipamento().EnviarConfiguracoes(m_dados)).Message);
        }

        [Fact]
        public void Empregador_EnviadoVoltaDoEquipamento()
        {
            var equipamento = Equipamento();
            // The document goes out with CNPJ punctuation and comes back as digits only.
            equipamento.EnviarEmpregador(m_dados, new DadosEmpregador { TipoDeDocumento = DadosEmpregador.TipoDocumento.CNPJ, Documento = "11.222.333/0001-81", Cei = "", RazaoSocial = "Empresa Teste", Local = "Matriz" });

            var empregador = equipamento.ReceberEmpregador(m_dados);

            Assert.Equal("Empresa Teste 11222333000181 CNPJ Matriz", $"{empregador.RazaoSocial} {empregador.Documento} {empregador.TipoDeDocumento} {empregador.Local}");
            // The employer change also appends an AFD line that ends with the CPF from the
            // configuration.
            Assert.EndsWith(CPF, (string)Rep["afd"].Last());
        }

        [Fact]
        public void Pessoas_EnviadasSaoListadasEApagadasSaem()
        {
            var equipamento = Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101"), Pessoa("Bruno", PIS_B, "102")));

            // Sorted so the assertion does not depend on the device's listing order; each entry
            // joins PIS, code, name and the password 12 set by Pessoa.
            Assert.Equal(new[] { PIS_A + " 101 Ana 12", PIS_B + " 102 Bruno 12" },
                         equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas).Select(x => $"{x.Pis} {x.NumeroIdentificador} {x.Nome} {x.Senha}").OrderBy(x => x));

            // Deletion is keyed by PIS, so only Bruno goes.
            equipamento.ApagarPessoas(m_dados, new List<string> { PIS_B }, TipoTarefa.ApagarPessoas);

            Assert.Equal(new[] { "Ana" }, Rep["users"].Select(x => (string)x["name"]));
        }

        [Fact]
        public void EnviarPessoas_CodigoRepetidoRecusadoPeloEquipamentoChegaAoServico()
        {
            // Both people carry code 101; the device's refusal names the second one, Bruno.
            var erro = Assert.Throws<ComunicacaoException>(() => Equipamento().EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101"), Pessoa("Bruno", PIS_B, "101"))));

            Assert.Equal("Código já cadastrado: Bruno", erro.Message);
        }

        [Fact]
        public void Digitais_EnviadasVoltamEApagadasSomem()
        {
            var ana = Pessoa("Ana", PIS_A, "101");
            // PessoaId in the received fingerprints comes from this Id, matched through the
            // pessoas list passed by ref.
            ana.Id = 9;
            ana.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.ControlId, Template = Encoding.ASCII.GetBytes("T1") });
            Equipamento().EnviarPessoasHorarios(Envio(ana));
            var biometrico = m_gerenciamento.BuscarInstanciaEquipamentoBiometrico(m_dados);
            var pessoas = new List<DadosPessoa> { ana };

            biometrico.EnviarDigitais(m_dados, pessoas, TipoTarefa.EnviarListaPessoas);
            // TemplateCodigo is the PIS plus the template's position, so Ana's only template is
            // PIS_A-0, and its bytes come back as T1.
            Assert.Equal(new[] { $"9 {PIS_A}-0 T1" }, biometrico.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais).Select(x => $"{x.PessoaId} {x.TemplateCodigo} {Encoding.ASCII.GetString(x.Template)}"));

            // Deleting by PIS removes the person's fingerprints, so the next read returns an empty
            // list.
            biometrico.ApagarDigitais(m_dados, new List<string> { PIS_A }, TipoTarefa.ApagarPessoas);
            Assert.Empty(biometrico.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais));
        }

        [Fact]
        public void ReceberRegistros_ContinuaDoUltimoNsrEGuardaONsrNaConfiguracao()
        {
            var equipamento = Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101")));
            // Each Marcar adds a punch for code 101 on the device.
            ControliD.Rep.Marcar(Dispositivo, 101);
            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);
            // Clears the first batch so the list holds only what the second call brings.
            equipamento.LimparListaRegistrosOffline();
            ControliD.Rep.Marcar(Dispositivo, 101);

            // The second call continues after the NSR stored by the first, so only the second
            // punch arrives.
            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            var registro = Assert.Single(equipamento.BuscarListaRegistros());
            Assert.Equal($"{PIS_A} 3", $"{registro.PIS} {registro.Nsr}");
            // The stored value is the NSR of the last record received, 3, not the next NSR to ask
            // for.
            Assert.Equal(3, equipamento.BuscarUltimoRegistroRecebido(m_dados));
        }

        [Fact]
        public void IdClass671_PessoasERegistrosPeloCpfComFusoHorario()
        {
            // A new Id with the 671 model, so the instance built for the iDClass Id is not reused.
            m_dados = Dados(EquipamentoModelo.TipoEquipamento.ControlIdIdClass671);
            var equipamento = Equipamento();
            // No PIS: on the 671 the person goes by CPF, sent here with punctuation.
            var pessoa = Pessoa("Ana", null, "101");
            pessoa.Cpf = "529.982.247-25";
            equipamento.EnviarPessoasHorarios(Envio(pessoa));
            ControliD.Rep.Marcar(Dispositivo, 101);

            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            var registro = Assert.Single(equipamento.BuscarListaRegistros());
            // The punch comes back with the CPF as digits, flagged as a 671 record and carrying
            // time-zone id 35; listing returns the same CPF digits.
            Assert.Equal($"{CPF} True 35", $"{registro.CPF} {registro.RegistroPortaria671} {registro.FusoHorarioId}");
            Assert.Equal(CPF, Assert.Single(equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas)).Cpf);
        }

        [Fact]
        public void Cancelar_InterrompeOEnvioDePessoas()
        {
            var equipamento = Equipamento();
            // The first progress message cancels the instance from inside its own running call.
            equipamento.Mensagem += (id, mensagem, args) => equipamento.Cancelar();

            var erro = Assert.Throws<ComunicacaoException>(() => equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101"))));

            Assert.Equal("Comunicação cancelada pelo usuário.", erro.Message);
            // The users key was never written, so the cancel landed before anyone reached the
            // device.
            Assert.Null(Rep["users"]);
        }

        [Fact]
        public void EnvioAutomatico_TrocaOPisDaPessoa()
        {
            var equipamento = Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101")));

            // ChaveAnterior names the stored person as PIS|code, so this entry changes that
            // person's PIS instead of adding a second user.
            equipamento.ProcessarListaEnvioAutomatico(new DadosEnvioAutomaticoGeral
            {
                dadosEquipamento = m_dados,
                listaEnvios = new List<DadosEnvioAutomatico>
                {
                    new DadosEnvioAutomatico { Tipo = DadosEnvioAutomatico.TipoTarefa.Pessoa, ChaveAnterior = PIS_A + "|101", Pessoa = Pessoa("Ana", PIS_B, "101") }
                }
            });

            Assert.Equal(new[] { PIS_B }, Rep["users"].Select(x => (string)x["pis"]));
        }
    }
}
