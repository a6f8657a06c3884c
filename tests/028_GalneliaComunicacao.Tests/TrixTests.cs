/*
 * Runs the clock's jobs end to end through a GerenciamentoComunicacao, with the clock kept as one
 * JSON file in a temporary folder per test. The constructor creates the folder, points ZKEM_DIR at
 * it and seeds the file, all before any device instance is requested. Tests get the instance from
 * the manager, run a job, then check the result through the instance's own read methods or by
 * parsing the JSON file again. Dispose stops management before deleting the folder.
 */
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Threading;
using Newtonsoft.Json.Linq;
using Xunit;

namespace Galnelia.Comunicacao.Tests
{
    /// <summary>
    /// The Trix XRep-520 jobs as the service runs them (GerenciamentoComunicacao gives TrixComunicacao), against the ZK
    /// SDK stand-in (zkemkeeper), whose clock is the file 127.0.0.1_2101.json in a folder of this test.
    /// </summary>
    public class TrixTests : IDisposable
    {
        /// <summary>
        /// Both values are 11 digits long, and the refused-person test depends on that length being
        /// more than a PINWidth of 9.
        /// </summary>
        const string PIS_A = "12345678900", PIS_B = "23456789013";

        /// <summary>
        /// xUnit builds a new class instance for each test, so each test gets its own folder and
        /// clock file.
        /// </summary>
        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "trix-" + Guid.NewGuid().ToString("N"));
        readonly GerenciamentoComunicacao m_gerenciamento = new GerenciamentoComunicacao();
        /// <summary>
        /// Shared by all jobs in a test; receive methods such as ReceberConfiguracoes write their
        /// result back into its Configuracao.
        /// </summary>
        readonly DadosEquipamento m_dados;

        public TrixTests()
        {
            // The folder must exist and ZKEM_DIR must name it before the first Gravar and before
            // any instance looks for the clock file.
            Directory.CreateDirectory(m_pasta);
            Environment.SetEnvironmentVariable("ZKEM_DIR", m_pasta);
            // This is a static switch, so its value stays set for the rest of the process and not
            // only for this test.
            GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = true;
            // Seeds a PIN width of 12, which leaves room for an 11-digit PIS, and the serial that
            // the configuration test later expects back.
            Gravar(new JObject { ["PINWidth"] = 12, ["SerialNumber"] = "TRX520-0042" });

            var conversor = new TrixConfiguracao();
            m_dados = new DadosEquipamento { Id = 24, Ip = "127.0.0.1", Tipo = EquipamentoModelo.TipoEquipamento.TrixXrep520 };
            // Converting an empty string to the typed configuration and serializing it again gives
            // a default configuration string for the device.
            m_dados.Configuracao = conversor.ConverterConfiguracao(conversor.ConverterConfiguracao(""));
        }

        public void Dispose()
        {
            m_gerenciamento.PararGerenciamento();
            Directory.Delete(m_pasta, true);
        }

        /// <summary>
        /// The file name joins the device IP with a port number, and every helper below reads or
        /// writes this one path.
        /// </summary>
        string Arquivo => Path.Combine(m_pasta, "127.0.0.1_2101.json");
        /// <summary>
        /// Parses the file again on every access, so each read sees the state left by the latest
        /// job; any edit has to be saved back with Gravar.
        /// </summary>
        JObject Relogio => JObject.Parse(File.ReadAllText(Arquivo));
        void Gravar(JObject relogio) => File.WriteAllText(Arquivo, relogio.ToString());

        /// <summary>
        /// Tests that run several jobs keep one returned instance, as the record test does when it
        /// resumes from the last NSR.
        /// </summary>
        IEquipamentoRep Equipamento() => m_gerenciamento.BuscarInstanciaEquipamentoRep(m_dados);

        DadosEnvioPessoas Envio(params DadosPessoa[] pessoas) =>
            new DadosEnvioPessoas { dadosEquipamento = m_dados, listaPessoas = pessoas.ToList(), tarefa = TipoTarefa.EnviarListaPessoas };

        [Fact]
        public void Gerenciamento_AvisaConexaoEQuedaDoRelogio()
        {
            // Connection events arrive on the management side, and the blocking collection hands
            // them to the test thread in the order they were raised.
            var estados = new BlockingCollection<bool>();
            m_gerenciamento.EstadoConexao += (id, conectado) => estados.Add(conectado);

            m_gerenciamento.IniciarGerenciamento(m_dados);
            // Waits up to 5 seconds for the first event and requires that event to be a connect.
            Assert.True(estados.TryTake(out bool conectado, 5000) && conectado);

            // Deleting the clock file is what makes the device unreachable here; the next event
            // must then be a disconnect.
            File.Delete(Arquivo);
            Assert.True(estados.TryTake(out conectado, 5000));
            Assert.False(conectado);
            Assert.False(m_gerenciamento.ConsultarStatus(m_dados.Id));
        }

        [Fact]
        public void EnviarDataHora_AcertaORelogio()
        {
            var relogio = Relogio;
            // An offset of 3600 seconds puts the clock an hour off, and sending the date and time
            // must bring the stored offset back to 0.
            relogio["ClockOffsetSeconds"] = 3600;
            Gravar(relogio);

            Equipamento().EnviarDataHora(m_dados);

            Assert.Equal(0, (double)Relogio["ClockOffsetSeconds"]);
        }

        [Fact]
        public void Configuracoes_EnviadasVoltamComSerialDoRelogio()
        {
            var conversor = new TrixConfiguracao();
            var configuracao = conversor.ConverterConfiguracao(m_dados.Configuracao);
            configuracao.LeitorProximidade = false;
            configuracao.Guilhotina = TrixConfiguracao.TipoGuilhotina.CorteTotal;
            var equipamento = Equipamento();

            // The send goes through a separate DadosEquipamento with the same Id, so the values
            // later found in m_dados can only come from the receive.
            equipamento.EnviarConfiguracoes(new DadosEquipamento { Id = 24, Ip = m_dados.Ip, Tipo = m_dados.Tipo, Configuracao = conversor.ConverterConfiguracao(configuracao) });
            equipamento.ReceberConfiguracoes(m_dados);

            var recebida = conversor.ConverterConfiguracao(m_dados.Configuracao);
            Assert.False(recebida.LeitorProximidade);
            // The barcode reader was left untouched, so this checks that an untouched default
            // survives the round trip.
            Assert.True(recebida.LeitorCodigoBarras);
            Assert.Equal(TrixConfiguracao.TipoGuilhotina.CorteTotal, recebida.Guilhotina);
            // The serial is the one seeded in the constructor; both the received configuration and
            // BuscarNumeroSerial must report it.
            Assert.Equal("TRX520-0042", recebida.NumeroSerial);
            Assert.Equal("TRX520-0042", equipamento.BuscarNumeroSerial(m_dados));
        }

        [Fact]
        public void Empregador_EnviadoVoltaDoRelogio()
        {
            var equipamento = Equipamento();
            // No employer is on the clock yet, so receiving one must fail.
            Assert.Throws<ComunicacaoException>(() => equipamento.ReceberEmpregador(m_dados));

            equipamento.EnviarEmpregador(m_dados, new DadosEmpregador { TipoDeDocumento = DadosEmpregador.TipoDocumento.CNPJ, Documento = "11.222.333/0001-81", RazaoSocial = "Padaria São João", Local = "Centro", NaoValidar = false });
            var empregador = equipamento.ReceberEmpregador(m_dados);

            // The expected text keeps only the digits of the document and drops the accents from
            // the company name.
            Assert.Equal("11222333000181 CNPJ Padaria Sao Joao Centro", $"{empregador.Documento} {empregador.TipoDeDocumento} {empregador.RazaoSocial} {empregador.Local}");
        }

        [Fact]
        public void Pessoas_EnviadasSaoListadasEApagadasSaemDaLista()
        {
            var equipamento = Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(
                new DadosPessoa { Estado = DadosPessoa.EstadoPessoa.Livre, Nome = "Ana", Pis = PIS_A, NumeroIdentificador = "101", Senha = 12 },
                new DadosPessoa { Estado = DadosPessoa.EstadoPessoa.Livre, Nome = "Bruno", Pis = PIS_B, NumeroIdentificador = "102" }));

            // People come back in the order they were sent; the second has no Senha, so that field
            // prints empty.
            Assert.Equal(new[] { PIS_A + " Ana 12", PIS_B + " Bruno " }, equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas).Select(x => $"{x.Pis} {x.Nome} {x.Senha}"));
            // The NumeroIdentificador of the first person is stored as the card number of the
            // first user in the file.
            Assert.Equal("101", (string)Relogio["Users"][0]["CardNumber"]);

            equipamento.ApagarPessoas(m_dados, new List<string> { PIS_A }, TipoTarefa.ApagarPessoas);

            Assert.Equal(new[] { "Bruno" }, equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas).Select(x => x.Nome));
        }

        [Fact]
        public void EnviarPessoas_RelogioQueRecusaAPessoaChegaAoServico()
        {
            var relogio = Relogio;
            // Lowering the PIN width means the clock refuses the person, and the failure must
            // reach the caller as a PessoasException naming that person.
            relogio["PINWidth"] = 9;   // a clock that takes no 11-digit PIS
            Gravar(relogio);

            var erro = Assert.Throws<PessoasException>(() => Equipamento().EnviarPessoasHorarios(Envio(new DadosPessoa { Estado = DadosPessoa.EstadoPessoa.Livre, Nome = "Ana", Pis = PIS_A })));

            Assert.Equal("Falha ao processar pessoas: Ana", erro.Message);
        }

        [Fact]
        public void ReceberRegistros_ContinuaDoUltimoNsrDaConfiguracao()
        {
            var relogio = Relogio;
            // Two attendance entries are written without NSRs; after the receive they are numbered
            // 1 and 2 in file order.
            relogio["AttLog"] = new JArray(
                new JObject { ["EnrollNumber"] = PIS_A, ["Time"] = "2024-05-02 08:00:00" },
                new JObject { ["EnrollNumber"] = PIS_B, ["Time"] = "2024-05-02 08:01:00" });
            Gravar(relogio);
            var equipamento = Equipamento();

            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);
            Assert.Equal(new[] { "1 " + PIS_A + " 08:00", "2 " + PIS_B + " 08:01" }, equipamento.BuscarListaRegistros().Select(x => $"{x.Nsr} {x.PIS} {x.DataHora:HH:mm}"));
            // After the first pass the last received NSR is 2, and the next receive resumes from
            // there.
            Assert.Equal(2, equipamento.BuscarUltimoRegistroRecebido(m_dados));

            relogio = Relogio;
            ((JArray)relogio["AttLog"]).Add(new JObject { ["EnrollNumber"] = PIS_A, ["Time"] = "2024-05-02 12:00:00" });
            Gravar(relogio);
            // Clears the in-memory list so that the second pass shows only what that pass fetched.
            equipamento.LimparListaRegistrosOffline();
            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            // Only the appended entry comes back, with NSR 3, so the receive went on after NSR 2
            // instead of starting again from the first entry.
            Assert.Equal(3, Assert.Single(equipamento.BuscarListaRegistros()).Nsr);
            Assert.Equal(3, equipamento.BuscarUltimoRegistroRecebido(m_dados));
        }

        [Fact]
        public void Cancelar_InterrompeOEnvioDePessoas()
        {
            var equipamento = Equipamento();
            // Cancel is called before the job starts; the job must still throw the cancel message
            // and add no user to the file.
            equipamento.Cancelar();

            var erro = Assert.Throws<ComunicacaoException>(() => equipamento.EnviarPessoasHorarios(Envio(new DadosPessoa { Estado = DadosPessoa.EstadoPessoa.Livre, Nome = "Ana", Pis = PIS_A })));

            Assert.Equal("Comunicação cancelada pelo usuário.", erro.Message);
            Assert.Empty(Relogio["Users"]);
        }
    }
}
