/*
 * Runs Inner Acesso jobs through GerenciamentoComunicacao against a terminal whose state is a text
 * file of key=value lines, one file per terminal number, in a temp folder named by EASYINNER_DIR.
 * Each instance takes the next terminal number from a static counter, stores its configuration in
 * m_dados and seeds the file with a clock line before any job runs. Equipamento waits until
 * management reports the terminal connected, pauses the monitor and only then returns the
 * instance, so the test's job does not race the monitor; the tests read the file back through
 * Linhas.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;
using Xunit;

namespace Galnelia.Comunicacao.Tests
{
    /// <summary>
    /// The Inner Acesso jobs as the service runs them (GerenciamentoComunicacao gives InnerAcessoComunicacao), through the
    /// EasyInner.dll stand-in (stubs/native/EasyInner): the terminal is the file inner&lt;number&gt;.txt in this test's folder.
    /// </summary>
    public class InnerAcessoTests : IDisposable
    {
        /// <summary>
        /// Shared by all instances, so each test gets its own terminal number and file name.
        /// </summary>
        static int s_proximo;

        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "easyinner-" + Guid.NewGuid().ToString("N"));
        readonly GerenciamentoComunicacao m_gerenciamento = new GerenciamentoComunicacao();
        readonly InnerAcessoConfiguracao m_configuracao;
        readonly DadosEquipamento m_dados;

        public InnerAcessoTests()
        {
            Environment.SetEnvironmentVariable("EASYINNER_DIR", m_pasta);
            GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = true;
            // The first instance gets 41, the next 42, and so on.
            var n = 40 + ++s_proximo;
            m_configuracao = new InnerAcessoConfiguracao().BuscarConfiguracaoPadrao();
            m_configuracao.NumeroInner = n;
            m_dados = new DadosEquipamento { Id = n, Ip = "127.0.0.1", Tipo = EquipamentoModelo.TipoEquipamento.TopdataInnerAcesso };
            // The configuration has to be in m_dados before IniciarGerenciamento runs; tests that
            // change m_configuracao call Configurar again.
            Configurar();
            Directory.CreateDirectory(m_pasta);
            // The clock line starts at a value the date-time test expects the job to replace with
            // one within two of zero.
            File.WriteAllText(Terminal, "relogio=-7200\n");
        }

        public void Dispose()
        {
            m_gerenciamento.PararGerenciamento();
            Directory.Delete(m_pasta, true);
        }

        string Terminal => Path.Combine(m_pasta, $"inner{m_configuracao.NumeroInner}.txt");
        /// <summary>
        /// Returns, in file order, the value part of every line with that key: "bio=1 0" gives "1
        /// 0".
        /// </summary>
        string[] Linhas(string chave) => File.ReadAllLines(Terminal).Where(x => x.StartsWith(chave + "=")).Select(x => x.Substring(chave.Length + 1)).ToArray();
        void Configurar() => m_dados.Configuracao = new InnerAcessoConfiguracao().ConverterConfiguracao(m_configuracao);

        /// <summary>As the service runs a job: the terminal is managed (and connected), its monitor paused, its instance taken.</summary>
        IEquipamento Equipamento()
        {
            var conectado = new ManualResetEventSlim();
            // A handler is added on every call, so a test that calls Equipamento twice waits on a
            // new event each time.
            m_gerenciamento.EstadoConexao += (id, sim) => { if (sim) conectado.Set(); };
            m_gerenciamento.IniciarGerenciamento(m_dados);
            Assert.True(conectado.Wait(TimeSpan.FromSeconds(20)));
            // Pausing stops the monitor's own traffic with the terminal while the test's job runs.
            m_gerenciamento.PausarComunicacao(m_dados.Id);
            return m_gerenciamento.BuscarInstanciaEquipamento(m_dados);
        }

        [Fact]
        public void EnviarDataHora_AcertaORelogioDoInner()
        {
            Equipamento().EnviarDataHora(m_dados);

            Assert.InRange(long.Parse(Linhas("relogio").Single()), -2, 2);
        }

        [Fact]
        public void EnviarConfiguracoes_GravaNoInnerOPadraoDoCartaoEmpresaMasterEBiometria()
        {
            m_configuracao.QuantidadeDigitos = 10;
            m_configuracao.CodigoEmpresa = 5;
            m_configuracao.Master = " ";
            m_configuracao.HabilitarDigitais = true;
            m_configuracao.LeitorasNaoVerificamDigital = true;
            Configurar();

            Equipamento().EnviarConfiguracoes(m_dados);

            var linhas = File.ReadAllLines(Terminal);
            Assert.Contains("cfg.padrao_cartao=1", linhas);
            // With PadraoTopdata off, the company code is not written at all.
            Assert.DoesNotContain(linhas, x => x.StartsWith("cfg.codigo_empresa="));
            Assert.Contains("cfg.digitos_cartao=10", linhas);
            // A blank Master is written as 0.
            Assert.Contains("cfg.cartao_master=0", linhas);
            Assert.Contains("cfg.modo=offline", linhas);
            Assert.Equal(new[] { "1 0" }, Linhas("bio"));

            // The second send, with PadraoTopdata on, must now write the company code.
            m_configuracao.PadraoTopdata = true;
            Configurar();
            Equipamento().EnviarConfiguracoes(m_dados);
            Assert.Contains("cfg.codigo_empresa=5", File.ReadAllLines(Terminal));
        }

        [Fact]
        public void EnviarPessoasHorarios_EnviaFaixasListaDeAcessoEQuemNaoVerificaDigital()
        {
            var horario = new DadosHorario { Id = 7, Itens = new List<DadosHorarioItem> { new DadosHorarioItem { Seg = true, HoraInicio = "08:00", HoraFim = "12:00" } } };
            var pessoas = new List<DadosPessoa>
            {
                new DadosPessoa { NumeroIdentificador = "11", Estado = DadosPessoa.EstadoPessoa.Livre, VerificarBiometria = true },
                new DadosPessoa { NumeroIdentificador = "12", Estado = DadosPessoa.EstadoPessoa.PorHorario, HorarioId = 7 },
                new DadosPessoa { NumeroIdentificador = "13", Estado = DadosPessoa.EstadoPessoa.Bloqueado, VerificarBiometria = true }
            };

            Equipamento().EnviarPessoasHorarios(new DadosEnvioPessoas
            {
                dadosEquipamento = m_dados, listaHorarios = new List<DadosHorario> { horario }, listaNiveis = new List<DadosNiveis>(),
                listaPessoas = pessoas, tarefa = TipoTarefa.EnviarListaPessoas
            });

            // The single Monday item from 08:00 to 12:00 becomes two lines, one for the start and
            // one for the end.
            Assert.Equal(new[] { "1 1 1 08:00", "1 1 2 12:00" }, Linhas("horario"));
            // Livre maps to 101, Bloqueado to 102, and PorHorario to 1, the schedule's number on
            // the terminal.
            Assert.Equal(new[] { "11 101", "12 1", "13 102" }, Linhas("acesso"));
            // Only the person without VerificarBiometria is listed as not verified by fingerprint.
            Assert.Equal(new[] { "12" }, Linhas("sem_digital"));
        }

        [Fact]
        public void ReceberRegistros_ColetaOsBilhetesAteSerCancelado()
        {
            // Each record's fields are direction code, day, month, two-digit year, hour, minute
            // and badge number; code 10 reads as Entrada and 111 as Saida.
            File.AppendAllText(Terminal, "bilhete=10 5 3 24 8 1 123\nbilhete=111 5 3 24 12 2 456\n");
            var equipamento = Equipamento();

            // Collection keeps running until it is cancelled, so it runs on a task while the test
            // polls.
            var recebendo = Task.Run(() => equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros));
            // Polls for up to ten seconds until both records are in the list.
            for (var inicio = DateTime.Now; equipamento.BuscarListaRegistros().Count < 2 && DateTime.Now - inicio < TimeSpan.FromSeconds(10);) Thread.Sleep(100);
            equipamento.Cancelar();

            // Task.Wait wraps the job's exception in an AggregateException.
            var erro = Assert.Throws<AggregateException>(() => recebendo.Wait(TimeSpan.FromSeconds(10)));
            Assert.Equal("Comunicação cancelada pelo usuário.", erro.InnerException.Message);
            Assert.Equal(new[] { "123 05/03/2024 08:01 Entrada", "456 05/03/2024 12:02 Saida" },
                         equipamento.BuscarListaRegistros().Select(x => $"{x.Matricula} {x.DataHora:dd/MM/yyyy HH:mm} {x.Sentido}"));
        }
    }
}
