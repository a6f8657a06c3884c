/*
 * Runs the Brarerix REP jobs through the communication manager against a clock stub listening on
 * loopback. Results are checked both through the service's API and in the files the stub writes.
 * The stub is started once per class on a random port, and each test points it at a new folder
 * through BRARERIX_CLOCK_DIR, where it keeps files under the serial number. The constructor builds
 * the equipment data from a default configuration, fills in serial and CPF, and stores it back in
 * serialized form. Equipamento asks the manager for the REP instance of that data each time one is
 * needed.
 */
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using Xunit;

namespace Galnelia.Comunicacao.Tests
{
    /// <summary>
    /// The Brarerix REP jobs as the service runs them (GerenciamentoComunicacao gives BrarerixRepComunicacao), against the
    /// Brarerix clock stand-in (stubs/BrarerixClock) listening on 127.0.0.1, its state in a folder of this test.
    /// </summary>
    public class BrarerixRepTests : IDisposable
    {
        /// <summary>
        /// SERIAL also names the stub's folder for this device, as Arquivo shows.
        /// </summary>
        const string SERIAL = "00008003900000041", PIS_A = "12345678900", PIS_B = "23456789013";
        /// <summary>
        /// Random.Next's upper bound is exclusive, so ports run from 20000 to 31999.
        /// </summary>
        static readonly int s_porta = new Random().Next(20000, 32000);

        static BrarerixRepTests()
        {
            // A static constructor runs once for the class, so the listener starts only once
            // however many tests run.
            BrarerixClock.Relogio.Ouvir(s_porta);
        }

        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "brarerixrep-" + Guid.NewGuid().ToString("N"));
        readonly GerenciamentoComunicacao m_gerenciamento = new GerenciamentoComunicacao();
        readonly BrarerixRepConfiguracao m_configuracao;
        readonly DadosEquipamento m_dados;

        public BrarerixRepTests()
        {
            // Set for each test so the clock state starts empty.
            Environment.SetEnvironmentVariable("BRARERIX_CLOCK_DIR", m_pasta);
            GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = true;

            // Here the port goes into the Ip string, in host:port form.
            m_dados = new DadosEquipamento { Id = 14, Ip = "127.0.0.1:" + s_porta, Tipo = EquipamentoModelo.TipoEquipamento.BrarerixBrinorixRep3 };
            // An empty string yields the default configuration for this model. After serial and
            // CPF are set, the object is serialized into m_dados, so later edits to m_configuracao
            // don't reach m_dados until it is converted again.
            m_configuracao = new BrarerixRepConfiguracao().ConverterConfiguracao("", m_dados.Tipo);
            m_configuracao.NumeroSerial = SERIAL;
            m_configuracao.CPF = "52998224725";
            m_dados.Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao);
        }

        public void Dispose()
        {
            // Stops any management a test started before its folder is deleted.
            m_gerenciamento.PararGerenciamento();
            if (Directory.Exists(m_pasta)) Directory.Delete(m_pasta, true);
        }

        string Arquivo(string nome) => Path.Combine(m_pasta, SERIAL, nome);

        IEquipamentoRep Equipamento() => m_gerenciamento.BuscarInstanciaEquipamentoRep(m_dados);

        static DadosEmpregador Empregador(string documento) =>
            new DadosEmpregador { TipoDeDocumento = DadosEmpregador.TipoDocumento.CNPJ, Documento = documento, Cei = "", RazaoSocial = "Padaria São João", Local = "Centro" };

        DadosEnvioPessoas Envio(params DadosPessoa[] pessoas) =>
            new DadosEnvioPessoas { dadosEquipamento = m_dados, dadosEmpregador = Empregador("11.222.333/0001-81"), listaPessoas = pessoas.ToList(), tarefa = TipoTarefa.EnviarListaPessoas };

        [Fact]
        public void Gerenciamento_AvisaConexaoEBobina()
        {
            var estados = new BlockingCollection<string>();
            m_gerenciamento.EstadoConexao += (id, conectado) => estados.Add("conectado " + conectado);
            m_gerenciamento.EstadoBobina += (id, bobina) => estados.Add(bobina);

            m_gerenciamento.IniciarGerenciamento(m_dados);

            // The first event must be the connection coming up, within 10 s.
            Assert.True(estados.TryTake(out string estado, 10000));
            Assert.Equal("conectado True", estado);
            // Any second event within 5 s is enough; its text is not checked, only the status
            // query below.
            Assert.True(estados.TryTake(out estado, 5000));
            Assert.Equal("3000 tickets restantes", m_gerenciamento.ConsultarStatusBobina(m_dados.Id));
        }

        [Fact]
        public void EnviarDataHora_AcertaORelogio()
        {
            Directory.CreateDirectory(Path.Combine(m_pasta, SERIAL));
            // Seeds the stub's clock file with 3600, so the call has to bring it back near 0.
            File.WriteAllText(Arquivo("relogio.txt"), "3600");

            Equipamento().EnviarDataHora(m_dados);

            // Parsed with the invariant culture so the result does not depend on the machine's
            // settings.
            Assert.InRange(double.Parse(File.ReadAllText(Arquivo("relogio.txt")), CultureInfo.InvariantCulture), -5, 5);
        }

        [Fact]
        public void Configuracoes_EnviadasVoltamDoRelogio()
        {
            var enviada = new BrarerixRepConfiguracao().ConverterConfiguracao(m_dados.Configuracao, m_dados.Tipo);
            enviada.Digitos = 8;
            enviada.HabilitarHorarioVerao = true;
            enviada.VeraoPeriodoInicial = new DateTime(2026, 10, 18);
            enviada.VeraoPeriodoFinal = new DateTime(2027, 2, 21);
            // Sent through a separate DadosEquipamento, so m_dados keeps its old configuration
            // until ReceberConfiguracoes replaces it.
            Equipamento().EnviarConfiguracoes(new DadosEquipamento { Id = m_dados.Id, Ip = m_dados.Ip, Tipo = m_dados.Tipo, Configuracao = enviada.ConverterConfiguracao(enviada) });

            // Writes the clock's configuration into m_dados.Configuracao, which is read back
            // below.
            Equipamento().ReceberConfiguracoes(m_dados);

            var recebida = new BrarerixRepConfiguracao().ConverterConfiguracao(m_dados.Configuracao, m_dados.Tipo);
            Assert.Equal("8 True 21/02/2027", $"{recebida.Digitos} {recebida.HabilitarHorarioVerao} {recebida.VeraoPeriodoFinal:dd/MM/yyyy}");
        }

        [Fact]
        public void Empregador_EnviadoVoltaDoRelogio()
        {
            Equipamento().EnviarEmpregador(m_dados, Empregador("11.222.333/0001-81"));

            var empregador = Equipamento().ReceberEmpregador(m_dados);

            // The document comes back as digits only, and the company name comes back without
            // accents.
            Assert.Equal("11222333000181 CNPJ Padaria Sao Joao Centro", $"{empregador.Documento} {empregador.TipoDeDocumento} {empregador.RazaoSocial} {empregador.Local}");
            // The serial read from the clock matches the configured one.
            Assert.Equal(SERIAL, Equipamento().BuscarNumeroSerial(m_dados));
        }

        [Fact]
        public void RecusasDoRelogioChegamAoServico()
        {
            // A document missing its last two digits is refused by the clock, and the refusal
            // surfaces with this message.
            var erro = Assert.Throws<ComunicacaoException>(() => Equipamento().EnviarEmpregador(m_dados, Empregador("11.222.333/0001")));
            Assert.Equal("O equipamento recusou o comando.", erro.Message);

            // Editing m_configuracao does not touch m_dados, which holds its own serialized copy,
            // so only outraSenha carries "999".
            m_configuracao.SenhaComunicacao = "999";
            var outraSenha = new DadosEquipamento { Id = 15, Ip = m_dados.Ip, Tipo = m_dados.Tipo, Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao) };
            erro = Assert.Throws<ComunicacaoException>(() => m_gerenciamento.BuscarInstanciaEquipamento(outraSenha).EnviarDataHora(outraSenha));
            Assert.Equal("Número serial ou senha de comunicação inválidos.", erro.Message);
        }

        [Fact]
        public void Pessoas_EnviadasComEmpregadorSaoListadasEApagadasSaem()
        {
            var equipamento = Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(new DadosPessoa { Estado = DadosPessoa.EstadoPessoa.Livre, Nome = "Ana", Pis = PIS_A, NumeroIdentificador = "101" }, new DadosPessoa { Estado = DadosPessoa.EstadoPessoa.Livre, Nome = "Bruno", Pis = PIS_B, NumeroIdentificador = "102" }));

            // People are listed in the order sent, each with PIS, number and name.
            Assert.Equal(new[] { PIS_A + " 101 Ana", PIS_B + " 102 Bruno" }, equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas).Select(x => $"{x.Pis} {x.NumeroIdentificador} {x.Nome}"));
            // Sending people also writes the employer, whose file starts with 1 followed by the
            // document's digits.
            Assert.StartsWith("1;11222333000181;", File.ReadAllText(Arquivo("empregador.txt")));

            equipamento.ApagarPessoas(m_dados, new List<string> { PIS_A }, TipoTarefa.ApagarPessoas);

            Assert.Equal(new[] { "Bruno" }, equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas).Select(x => x.Nome));
        }

        [Fact]
        public void ReceberRegistros_ContinuaDoUltimoNsrDaConfiguracao()
        {
            var equipamento = Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(new DadosPessoa { Estado = DadosPessoa.EstadoPessoa.Livre, Nome = "Ana", Pis = PIS_A, NumeroIdentificador = "101" }));
            // Two punches for PIS_A, which the clock numbers 1 and 2.
            BrarerixClock.Relogio.Marcar(SERIAL, PIS_A);
            BrarerixClock.Relogio.Marcar(SERIAL, PIS_A);

            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);
            Assert.Equal(new long[] { 1, 2 }, equipamento.BuscarListaRegistros().Select(x => x.Nsr));
            Assert.Equal(PIS_A, equipamento.BuscarListaRegistros()[0].PIS);
            // The last NSR read, 2, is kept for the next read.
            Assert.Equal(2, equipamento.BuscarUltimoRegistroRecebido(m_dados));

            BrarerixClock.Relogio.Marcar(SERIAL, PIS_A);
            // Clears the instance's stored list, so the next read shows only what it fetched.
            equipamento.LimparListaRegistrosOffline();
            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            // Only NSR 3 comes back, because the read starts after the last NSR kept rather than
            // from 1.
            Assert.Equal(3, Assert.Single(equipamento.BuscarListaRegistros()).Nsr);
            Assert.Equal(3, equipamento.BuscarUltimoRegistroRecebido(m_dados));
        }
    }
}
