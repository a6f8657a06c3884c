/*
 * Runs ZPM R100 jobs end to end against a REP kept as a key=value text file in a fresh temporary
 * folder. Each test sets up the configuration and lets the manager connect and pause the device
 * through Equipamento. It then runs one job and checks the lines the job left in the REP file, or
 * what the job returned. The constructor derives a distinct Id, serial and port for each instance
 * and seeds the file, and Dispose stops management and deletes the folder. Any change to
 * m_configuracao reaches the device only after Configurar, because m_dados holds a converted copy.
 */
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Threading;
using Xunit;

namespace Galnelia.Comunicacao.Tests
{
    /// <summary>
    /// The ZPM R100 jobs as the service runs them (GerenciamentoComunicacao gives ZPMComunicacao), through the dllrep.dll
    /// stand-in (stubs/native/dllrep) in IP mode: the REP is the file zpm-127.0.0.1-&lt;port&gt;.txt in this test's folder.
    /// </summary>
    public class ZPMTests : IDisposable
    {
        /// <summary>
        /// Two PIS identities used across tests; the registros test writes them into the file with
        /// a leading zero and expects them back without it.
        /// </summary>
        const string PIS_A = "12345678900", PIS_B = "23456789013";
        /// <summary>
        /// Incremented once per test instance so that Id, serial and port differ between instances;
        /// the first instance gets n = 61, serial "00000000000000" + "61" and port 5061.
        /// </summary>
        static int s_proximo;

        /// <summary>
        /// A new folder per instance keeps one test's REP file from being read by another.
        /// </summary>
        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "dllrep-" + Guid.NewGuid().ToString("N"));
        readonly GerenciamentoComunicacao m_gerenciamento = new GerenciamentoComunicacao();
        readonly ZPMConfiguracao m_configuracao;
        readonly DadosEquipamento m_dados;

        public ZPMTests()
        {
            // Set before management starts, so the REP file is looked for under this test's
            // folder.
            Environment.SetEnvironmentVariable("DLLREP_DIR", m_pasta);
            GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = true;
            var n = 60 + ++s_proximo;
            m_configuracao = new ZPMConfiguracao().ConverterConfiguracao("");
            m_configuracao.NumeroSerial = "00000000000000" + n;
            m_configuracao.Porta = 5000 + n;
            m_dados = new DadosEquipamento { Id = n, Ip = "127.0.0.1", Tipo = EquipamentoModelo.TipoEquipamento.ZPMR100 };
            // Converts the configuration into m_dados before the file is seeded, because the file
            // name depends on the port just chosen.
            Configurar();
            Directory.CreateDirectory(m_pasta);
            // The seeded clock offset of -7200 gives the time tests a value that must move to near
            // zero, and the serial must match the configuration's serial.
            File.WriteAllText(Rep, "numero_serial=" + m_configuracao.NumeroSerial + "\nrelogio=-7200\npapel=1\nbio_tipo=2\n");
        }

        public void Dispose()
        {
            m_gerenciamento.PararGerenciamento();
            Directory.Delete(m_pasta, true);
        }

        /// <summary>
        /// Built from the loopback address and the port, so with port 5061 the file name ends in
        /// "-5061.txt".
        /// </summary>
        string Rep => Path.Combine(m_pasta, $"zpm-127.0.0.1-{m_configuracao.Porta}.txt");
        /// <summary>
        /// Returns the text after "key=" on every matching line, in file order; matching "key="
        /// rather than just "key" keeps keys that share a prefix apart.
        /// </summary>
        string[] Linhas(string chave) => File.ReadAllLines(Rep).Where(x => x.StartsWith(chave + "=")).Select(x => x.Substring(chave.Length + 1)).ToArray();
        /// <summary>
        /// Round-trips through ConverterConfiguracao, so m_dados carries the converted form rather
        /// than the live object.
        /// </summary>
        void Configurar() => m_dados.Configuracao = new ZPMConfiguracao().ConverterConfiguracao(m_configuracao);

        /// <summary>As the service runs a job: the REP is managed (and connected), its monitor paused, its instance taken.</summary>
        IEquipamentoRep Equipamento()
        {
            var conectado = new ManualResetEventSlim();
            // Subscribed before IniciarGerenciamento so that a connection reported right away is
            // not missed; each call adds another handler to the same manager.
            m_gerenciamento.EstadoConexao += (id, sim) => { if (sim) conectado.Set(); };
            m_gerenciamento.IniciarGerenciamento(m_dados);
            // Fails the test if no connection is reported within 20 s.
            Assert.True(conectado.Wait(TimeSpan.FromSeconds(20)));
            // Pausing the monitor keeps it from working on the REP while the test drives jobs on
            // the returned instance.
            m_gerenciamento.PausarComunicacao(m_dados.Id);
            return m_gerenciamento.BuscarInstanciaEquipamentoRep(m_dados);
        }

        /// <summary>
        /// Each template character becomes one byte, so plain ASCII names such as "polegar" can be
        /// read back as text after a round trip.
        /// </summary>
        static DadosPessoa Pessoa(int id, string nome, string pis, params string[] templates) => new DadosPessoa
        {
            Id = id, Nome = nome, Pis = pis, NumeroIdentificador = id.ToString(), Estado = DadosPessoa.EstadoPessoa.Livre,
            Biometrias = templates.Select(x => new DadosPessoaBiometria { Tipo = TipoBiometria.ZPMSuprema, Template = x.Select(c => (byte)c).ToArray() }).ToList()
        };

        /// <summary>
        /// A full-list job: whoever is missing from this list is expected to be removed from the
        /// REP.
        /// </summary>
        DadosEnvioPessoas Envio(params DadosPessoa[] pessoas) => new DadosEnvioPessoas
        {
            dadosEquipamento = m_dados, listaPessoas = pessoas.ToList(), listaNiveis = new List<DadosNiveis>(), tarefa = TipoTarefa.EnviarListaPessoas
        };

        [Fact]
        public void EnviarDataHora_AcertaORelogioDoRep()
        {
            Equipamento().EnviarDataHora(m_dados);

            // The relogio line holds the REP's offset in seconds; after the job it must fall from
            // -7200 to within two seconds of zero.
            Assert.InRange(long.Parse(Linhas("relogio").Single()), -2, 2);
        }

        [Fact]
        public void EnviarEReceberConfiguracoes_LevamEDevolvemOHorarioDeVerao()
        {
            m_configuracao.VeraoInicio = new DateTime(2023, 10, 15);
            m_configuracao.VeraoFim = new DateTime(2024, 2, 18);
            Configurar();
            var equipamento = Equipamento();

            equipamento.EnviarConfiguracoes(m_dados);
            Assert.Equal(new[] { "15/10/2023 18/02/2024" }, Linhas("verao"));

            // Rewrites only the verao line to act as a change made on the REP, then checks that
            // ReceberConfiguracoes parses it back into m_dados.Configuracao.
            File.WriteAllLines(Rep, File.ReadAllLines(Rep).Select(x => x.StartsWith("verao=") ? "verao=01/11/2025 20/02/2026" : x));
            equipamento.ReceberConfiguracoes(m_dados);
            var recebida = new ZPMConfiguracao().ConverterConfiguracao(m_dados.Configuracao);
            Assert.Equal(new DateTime(2025, 11, 1), recebida.VeraoInicio);
            Assert.Equal(new DateTime(2026, 2, 20), recebida.VeraoFim);
        }

        [Fact]
        public void NumaCulturaComOutroSeparadorDeData_ORepRecebeAsDatasComBarras()
        {
            m_configuracao.VeraoInicio = new DateTime(2023, 10, 15);
            m_configuracao.VeraoFim = new DateTime(2024, 2, 18);
            Configurar();
            var equipamento = Equipamento();
            var cultura = Thread.CurrentThread.CurrentCulture;
            // German formatting uses dots as the date separator, so any culture-dependent
            // formatting in the three jobs would show up in the file; the finally block restores
            // the culture for later code on this thread.
            Thread.CurrentThread.CurrentCulture = new CultureInfo("de-DE");
            try
            {
                equipamento.EnviarDataHora(m_dados);
                equipamento.EnviarConfiguracoes(m_dados);
                equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);
            }
            finally
            {
                Thread.CurrentThread.CurrentCulture = cultura;
            }

            Assert.InRange(long.Parse(Linhas("relogio").Single()), -2, 2);
            Assert.Equal(new[] { "15/10/2023 18/02/2024" }, Linhas("verao"));
        }

        [Fact]
        public void EnviarEmpregador_GravaNoRepEReceberEmpregadorDevolve()
        {
            var equipamento = Equipamento();
            equipamento.EnviarEmpregador(m_dados, new DadosEmpregador { TipoDeDocumento = DadosEmpregador.TipoDocumento.CNPJ, Documento = "11.222.333/0001-81", RazaoSocial = "Empresa Teste", Local = "Matriz" });

            // The document reaches the REP with its punctuation removed, behind a "J" and with an
            // empty third field, all separated by pipes.
            Assert.Equal(new[] { "J|11222333000181||Empresa Teste|Matriz" }, Linhas("empregador"));
            var recebido = equipamento.ReceberEmpregador(m_dados);
            Assert.Equal($"CNPJ 11222333000181 Empresa Teste Matriz {m_dados.Id}", $"{recebido.TipoDeDocumento} {recebido.Documento} {recebido.RazaoSocial} {recebido.Local} {recebido.EquipamentoId}");
        }

        [Fact]
        public void EnviarPessoasHorarios_IncluiAlteraEExcluiQuemSaiDaLista()
        {
            var equipamento = Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa(1, "Ana", PIS_A), Pessoa(2, "Bruno", PIS_B)));
            // The second send carries only person 1 with a new name, so the listing must show that
            // name and no longer hold person 2.
            equipamento.EnviarPessoasHorarios(Envio(Pessoa(1, "Ana Maria", PIS_A)));

            Assert.Equal(new[] { PIS_A + " 1 Ana Maria" }, equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas).Select(x => $"{x.Pis} {x.NumeroIdentificador} {x.Nome}"));
        }

        [Fact]
        public void EnvioAutomatico_AlteraQuemJaEstaNoRep()
        {
            var equipamento = Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa(1, "Ana", PIS_A), Pessoa(2, "Bruno", PIS_B)));
            var ana = Pessoa(1, "Ana Maria", PIS_A);
            // Null biometrics checks that an automatic update still works for a person without
            // templates.
            ana.Biometrias = null;

            equipamento.ProcessarListaEnvioAutomatico(new DadosEnvioAutomaticoGeral
            {
                dadosEquipamento = m_dados, listaNiveis = new List<DadosNiveis>(), listaEnvios = new List<DadosEnvioAutomatico>
                {
                    new DadosEnvioAutomatico { Id = 1, Tipo = DadosEnvioAutomatico.TipoTarefa.Pessoa, Pessoa = ana },
                    new DadosEnvioAutomatico { Id = 2, Tipo = DadosEnvioAutomatico.TipoTarefa.Pessoa, Pessoa = Pessoa(2, "Bruno Lima", PIS_B, "polegar") },
                }
            });

            Assert.Equal(new[] { PIS_A + " Ana Maria", PIS_B + " Bruno Lima" }, equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas).Select(x => $"{x.Pis} {x.Nome}"));
        }

        [Fact]
        public void ReceberDigitais_DevolveAsTemplatesDoTipoDoRepEnviadasComAPessoa()
        {
            var equipamento = (IEquipamentoBiometrico)Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa(1, "Ana", PIS_A, "polegar", "indicador")));

            var pessoas = new List<DadosPessoa> { Pessoa(9, "Ana", PIS_A) };
            var digitais = equipamento.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais);

            // Codes take the id of the person in the list passed in (9), not the one sent (1),
            // plus an index; a third code with an empty template is also expected.
            Assert.Equal(new[] { "9-0 polegar", "9-1 indicador", "9-2 " }, digitais.Select(x => $"{x.TemplateCodigo} {new string(x.Template.Select(b => (char)b).ToArray())}"));
            Assert.All(digitais, x => Assert.Equal(TipoBiometria.ZPMSuprema, x.Tipo));
        }

        [Fact]
        public void ReceberRegistros_TrazSoOsNsrNovosEGuardaOUltimo()
        {
            var hoje = DateTime.Now.ToString("dd/MM/yyyy");
            // Each ponto line is NSR|PIS with a leading zero|date and time; with UltimoNsr = 1,
            // only NSR 2 and 3 should come back, and 3 must be stored as the new last NSR.
            File.AppendAllText(Rep, $"ponto=1|0{PIS_A}|{hoje} 08:00:00\nponto=2|0{PIS_A}|{hoje} 12:00:00\nponto=3|0{PIS_B}|{hoje} 13:30:00\n");
            m_configuracao.UltimoNsr = "1";
            Configurar();
            var equipamento = Equipamento();

            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            Assert.Equal(new[] { $"2 {PIS_A} {hoje} 12:00", $"3 {PIS_B} {hoje} 13:30" },
                         equipamento.BuscarListaRegistros().Select(x => $"{x.Nsr} {x.PIS} {x.DataHora:dd/MM/yyyy HH:mm}"));
            Assert.Equal("3", new ZPMConfiguracao().ConverterConfiguracao(m_dados.Configuracao).UltimoNsr);
        }

        [Fact]
        public void Cancelar_InterrompeOProximoTrabalhoAteContinuar()
        {
            var equipamento = Equipamento();
            equipamento.Cancelar();

            // After Cancelar the next job throws with this message; ContinuarComunicacao clears
            // the cancellation, so the following call must succeed.
            Assert.Equal("Comunicação cancelada pelo usuário.", Assert.Throws<ComunicacaoException>(() => equipamento.EnviarDataHora(m_dados)).Message);
            m_gerenciamento.ContinuarComunicacao(m_dados.Id);
            equipamento.EnviarDataHora(m_dados);
        }

        [Fact]
        public void IniciarGerenciamento_AvisaConexaoEBobina()
        {
            var eventos = new BlockingCollection<string>();
            m_gerenciamento.EstadoConexao += (id, conectado) => eventos.Add($"conexao {conectado}");
            m_gerenciamento.EstadoBobina += (id, status) => eventos.Add($"bobina {status}");

            m_gerenciamento.IniciarGerenciamento(m_dados);

            // Takes two events with up to 20 s each and sorts them, since the two events can
            // arrive in either order; a missing event becomes null and fails the comparison.
            var recebidos = new[] { 0, 1 }.Select(_ => eventos.TryTake(out var e, TimeSpan.FromSeconds(20)) ? e : null).OrderBy(x => x).ToArray();
            Assert.Equal(new[] { "bobina Presença de papel", "conexao True" }, recebidos);
            Assert.Equal("Presença de papel", m_gerenciamento.ConsultarStatusBobina(m_dados.Id));
        }

        [Fact]
        public void ErrosDoRep_ChegamComASuaMensagem()
        {
            var equipamento = Equipamento();

            var empregador = new DadosEmpregador { TipoDeDocumento = DadosEmpregador.TipoDocumento.CNPJ, Documento = "11.222.333/0001", RazaoSocial = "Empresa", Local = "Matriz" };
            Assert.Equal("Valor inválido", Assert.Throws<ComunicacaoException>(() => equipamento.EnviarEmpregador(m_dados, empregador)).Message);

            // PIS_B was never sent, so deleting it fails, and the exception names the failing PIS.
            Assert.Equal("Falha ao processar pessoas: " + PIS_B, Assert.Throws<PessoasException>(() => equipamento.ApagarPessoas(m_dados, new List<string> { PIS_B }, TipoTarefa.ApagarPessoas)).Message);

            // Without its file the REP no longer answers, so the job is expected to end in a
            // timeout.
            File.Delete(Rep);
            Assert.Equal("Tempo de espera excedido", Assert.Throws<ComunicacaoException>(() => equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros)).Message);
        }
    }
}
