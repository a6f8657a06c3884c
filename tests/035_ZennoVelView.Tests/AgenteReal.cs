/*
 * Brings up a whole agent environment once per test class and drives ZennoVel.View.exe against it.
 * The constructor finds the repository root and copies the built app into a per-run folder. It
 * then starts the SQL and gateway processes, waiting on each one's output for a ready marker, and
 * saves the user and device list. After that it launches the communication service under
 * mono-service and waits until the gateway lists an agent for the DEMO bank. Dispose stops the
 * service through the PID in its lock file, clears SQL pools, kills the helper processes and
 * deletes the folder. The test sends time and people, marks a punch on the clock, then receives it
 * into registros.txt.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;
using Newtonsoft.Json.Linq;
using Sdk_Inner_Rep;
using Xunit;
using ZennoVel.ServicoComunicacaoDll;
using ZennoVel.View.Utils;

namespace ZennoVel.View.Tests
{
    /// <summary>
    /// The real agent: the communication service host (out/app copied to a folder of this run, with
    /// GatewayServicoComunicacao.exe.config from agente/) under mono-service, the SQL Server stand-in (its local
    /// store, port 11435), the gateway stand-in (port 18094, seeded with an Inner REP at 127.0.0.42) and the Inner REP
    /// clock stand-in (state under SDK_INNER_REP_DIR). Ports apart from 033's tests, so both can run at once.
    /// </summary>
    public sealed class AgenteReal : IDisposable
    {
        /// <summary>
        /// Must match both the device address in the seed and the address that Relogio.Abrir opens
        /// in the test.
        /// </summary>
        public const string IpRelogio = "127.0.0.42";
        /// <summary>
        /// Everything the run writes lives under this folder, so a single recursive delete in
        /// Dispose removes it.
        /// </summary>
        public readonly string Pasta = Path.Combine(Path.GetTempPath(), "zv035-agente-" + Guid.NewGuid().ToString("N"));
        public string App => Path.Combine(Pasta, "app");
        /// <summary>
        /// Set only once the service is about to start, so Dispose skips stopping it when setup
        /// failed earlier.
        /// </summary>
        readonly string m_trava;
        readonly List<Process> m_processos = new List<Process>();

        public AgenteReal()
        {
            var bin = AppDomain.CurrentDomain.BaseDirectory;
            var raiz = bin;
            // Walks up from the test binaries until the built stubs are found; at the file system
            // root GetDirectoryName returns null and the check throws.
            while (!File.Exists(Path.Combine(raiz, "out", "stubs", "SqlServer", "SqlServer.exe")))
                raiz = Path.GetDirectoryName(raiz.TrimEnd(Path.DirectorySeparatorChar));
            Directory.CreateDirectory(App);
            // Set in this process before any child starts, so the children inherit it and Relogio
            // in the test reads the same clock state.
            Environment.SetEnvironmentVariable("SDK_INNER_REP_DIR", Path.Combine(Pasta, "relogios"));
            try
            {
                foreach (var arquivo in Directory.GetFiles(Path.Combine(raiz, "out", "app")))
                    File.Copy(arquivo, Path.Combine(App, Path.GetFileName(arquivo)));
                // Overwrites whatever config came with out/app.
                File.Copy(Path.Combine(bin, "agente", "GatewayServicoComunicacao.exe.config"), Path.Combine(App, "GatewayServicoComunicacao.exe.config"), true);
                // Points the view's gateway address at port 18094, where this run's gateway
                // listens.
                File.WriteAllText(Path.Combine(App, "ZennoVel.View.exe.config"), File.ReadAllText(Path.Combine(App, "ZennoVel.View.exe.config")).Replace("127.0.0.1:8090", "127.0.0.1:18094"));

                Iniciar(Path.Combine(raiz, "out", "stubs", "SqlServer", "SqlServer.exe"), "listening",
                        "--port", "11435", "--data", Path.Combine(Pasta, "sql"), "--schema", Path.Combine(raiz, "schema"));
                // The seed file must exist before the gateway starts, since the gateway is given
                // its path.
                File.WriteAllText(Path.Combine(Pasta, "semente.json"), Semente().ToString());
                Iniciar(Path.Combine(App, "Gateway.exe"), "Gateway em",
                        "--porta", "18094", "--dados", Path.Combine(Pasta, "gateway"), "--semente", Path.Combine(Pasta, "semente.json"));

                // What the agent does before the service starts: its translation, the user and the devices of this computer.
                ModuloGeral.CriarObjetoTraducao();
                // Saved before the service starts so that the service finds the user and device 1.
                var agente = new ServicoAgente();
                agente.SalvarUsuario(new Usuario { Nome = "Usuario Demonstracao", Email = "demo@gateway.local", Senha = "demo123", BancoIdentificadorSelecionado = "DEMO", HamsterSelecionado = 255 });
                agente.SalvarListaEquipamentos(new List<int> { 1 });

                m_trava = Path.Combine(Pasta, "servico.lock");
                // mono-service writes the daemon's PID to the lock file given with -l and runs in
                // the folder given with -d; the launching process returns once the service is up,
                // so waiting on it does not block.
                using (var p = Process.Start(new ProcessStartInfo("mono-service", $"-l:{m_trava} -d:{App} GatewayServicoComunicacao.exe") { UseShellExecute = false }))
                    p.WaitForExit();
                // Rereads the bank file until its Agentes list is non-empty, for up to 60 s.
                Esperar(() => JObject.Parse(File.ReadAllText(Path.Combine(Pasta, "gateway", "bancos", "DEMO.json")))["Agentes"]?.Any() == true, 60);
            }
            catch
            {
                // A throwing constructor leaves no object for the test framework to dispose, so
                // the processes and the folder are cleaned up here.
                Dispose();
                throw;
            }
        }

        static JObject Semente()
        {
            var conversor = new Galnelia.Comunicacao.InnerRepConfiguracao();
            // Starts from the default configuration for this device type, then sets a serial and
            // turns off ICMP before it is converted into the equipment entry.
            var configuracao = conversor.BuscarConfiguracaoPadrao(Galnelia.Comunicacao.EquipamentoModelo.TipoEquipamento.TopdataInnerRep);
            configuracao.NumeroSerial = "00000000000000042";
            configuracao.DesativarICMP = true;
            return JObject.FromObject(new
            {
                Versao = new { VersaoAtual = "1.0.0", VersaoNaoPermitida = "0.0.1" },
                Usuarios = new[] { new { Nome = "Usuario Demonstracao", Email = "demo@gateway.local", Senha = "demo123", Bancos = new[] { "DEMO" } } },
                Bancos = new[] { new {
                    Identificador = "DEMO", Nome = "Empresa Demonstracao", Validade = "2099-12-31",
                    Equipamentos = new[] { new { Id = 1, Descricao = "REP Recepcao", Ip = IpRelogio, Tipo = 9, TipoDeComunicacao = 1,
                                                 Configuracao = conversor.ConverterConfiguracao(configuracao), RecebeuConfiguracao = true } },
                    Empregadores = new[] { new { EquipamentoId = 1, RazaoSocial = "Empresa Demonstracao Ltda", Local = "Matriz", TipoDeDocumento = 0, Documento = "11222333000181", Cei = "" } },
                    Pessoas = new object[0], Horarios = new object[0], Niveis = new object[0], Agendamentos = new object[0],
                    ConfiguracoesExportacaoArquivo = new object[0], Registros = new object[0] } },
            });
        }

        void Iniciar(string exe, string pronto, params string[] args)
        {
            // Each argument is quoted so paths with spaces stay single arguments; stdout is
            // redirected so readiness can be read from it.
            var p = Process.Start(new ProcessStartInfo("mono", $"\"{exe}\" " + string.Join(" ", args.Select(a => $"\"{a}\""))) { UseShellExecute = false, RedirectStandardOutput = true });
            m_processos.Add(p);
            // Reads lines until one contains the ready text; a null line means the process closed
            // its output first, so setup fails with its name.
            while (!(p.StandardOutput.ReadLine() ?? throw new InvalidOperationException(exe + " ended before it was ready")).Contains(pronto)) { }
            // Its later output is read and dropped, so that a full pipe never blocks it.
            Task.Run(() => p.StandardOutput.ReadToEnd());
        }

        static void Esperar(Func<bool> condicao, int segundos)
        {
            // The condition is checked before the deadline, so one last check happens before the
            // TimeoutException; polling is every 200 ms.
            var limite = DateTime.UtcNow.AddSeconds(segundos);
            while (!Tentar(condicao))
            {
                if (DateTime.UtcNow > limite) throw new TimeoutException($"condition not met in {segundos} s");
                Thread.Sleep(200);
            }
        }

        static bool Tentar(Func<bool> condicao)
        {
            // File or JSON errors from a file caught mid-write count as "not yet"; any other
            // exception propagates.
            try { return condicao(); }
            catch (IOException) { return false; }
            catch (Newtonsoft.Json.JsonException) { return false; }
        }

        /// <summary>configuracao00001.json as frmCONFIG saves it: device 1, sent and received directly (through the hub), no levels.</summary>
        public void Configurar() =>
            File.WriteAllText(Path.Combine(App, "configuracao00001.json"), new JObject
            {
                ["Email"] = "demo@gateway.local", ["Senha"] = Criptografia.Criptografar("demo123"), ["BancoId"] = "DEMO", ["EquipamentoId"] = 1,
                ["UltimoRegistro"] = 0, ["MetodoEnvio"] = 0, ["MetodoRecebimento"] = 0, ["UsarNiveisParaSepararEmpresas"] = false,
            }.ToString());

        /// <summary>Runs the installed ZennoVel.View.exe; returns its log.</summary>
        public string Executar(string argumentos)
        {
            var info = new ProcessStartInfo("mono", $"\"{Path.Combine(App, "ZennoVel.View.exe")}\" {argumentos}") { UseShellExecute = false, WorkingDirectory = App };
            info.EnvironmentVariables["MONO_IOMAP"] = "all";
            // Fails with the arguments in the message if the run lasts longer than 120 s.
            using (var p = Process.Start(info)) Assert.True(p.WaitForExit(120000), argumentos + ": still running");
            return File.ReadAllText(Path.Combine(App, "log.txt"));
        }

        public void Dispose()
        {
            if (m_trava != null && File.Exists(m_trava))
            {
                // Sends SIGTERM to the PID in the lock file and waits up to 30 s for mono-service
                // to remove the file.
                Process.Start("kill", "-TERM " + File.ReadAllText(m_trava).Trim()).WaitForExit();
                Esperar(() => !File.Exists(m_trava), 30);
            }
            // Drops pooled connections to the SQL process before that process is killed.
            System.Data.SqlClient.SqlConnection.ClearAllPools();
            foreach (var p in m_processos)
            {
                // Waiting after Kill releases the processes' hold on the folder before it is
                // deleted.
                if (!p.HasExited) p.Kill();
                p.WaitForExit();
            }
            Directory.Delete(Pasta, true);
        }
    }

    /// <summary>035 against the real agent: what it sends reaches the clock, what is marked on the clock reaches registros.txt.</summary>
    public class AgenteRealTests : IClassFixture<AgenteReal>
    {
        readonly AgenteReal a;
        public AgenteRealTests(AgenteReal agente) { a = agente; }

        [Fact]
        public void EnviarEReceber_PeloAgenteReal_RelogioGanhaDataHoraEPessoaESuaMarcacaoChegaARegistrosTxt()
        {
            var relogio = Relogio.Abrir(AgenteReal.IpRelogio);
            // Sets the clock three days off, so the /datahora run must bring it back to within two
            // minutes of local time.
            relogio.DiferencaSegundos = -3 * 86400;
            relogio.Salvar();
            a.Configurar();
            // The second person carries a PIS the agent must reject, so only the first reaches
            // envio_ok.txt and the clock.
            File.WriteAllLines(Path.Combine(a.App, "fun_sai.txt"), new[] { ZennoVelViewTests.LinhaFunSai("7", "Bruno Lima", "12034567899"), ZennoVelViewTests.LinhaFunSai("8", "Carla Dias", "12034567890") });

            var log = a.Executar("enviar 1 /datahora /lista");
            Assert.Contains("Funcionário rejeitado: 8 Carla Dias 12034567890 - PIS inválido.", log);
            Assert.Contains("Envio concluído.", log);
            Assert.Equal(new[] { "12034567899" }, File.ReadAllLines(Path.Combine(a.App, "envio_ok.txt")));

            relogio = Relogio.Abrir(AgenteReal.IpRelogio);
            Assert.InRange((relogio.Agora() - DateTime.Now).TotalMinutes, -2, 2);
            var empregado = Assert.Single(relogio.Empregados);
            // The clock stores the PIS zero-padded, so leading zeros are trimmed before comparing.
            Assert.Equal("Bruno Lima|12034567899", $"{empregado.Nome}|{empregado.Pis.TrimStart('0')}");

            Relogio.Marcar(AgenteReal.IpRelogio, empregado.Cartao);
            // Reopens the clock after marking to read the record just added, which is the basis of
            // the expected line.
            var marcacao = Relogio.Abrir(AgenteReal.IpRelogio).Registros.Last();
            a.Executar("receber 1 /coleta");

            // The expected line keeps the first 22 characters of the clock record, followed by the
            // PIS without padding.
            Assert.Equal(new[] { marcacao.Substring(0, 22) + "12034567899" }, File.ReadAllLines(Path.Combine(a.App, "registros.txt")));
        }
    }
}
