using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Windows.Forms;
using Newtonsoft.Json.Linq;
using Xunit;

namespace Evo.Tests
{
    /// <summary>
    /// Evo.exe runs as a process from a folder of its own, as Program.cs joins the forms; the clock
    /// stand-in (EvoClock.exe) connects to it on 127.0.0.1 and keeps its state in a folder per test.
    /// </summary>
    public class EvoTests : IDisposable
    {
        const string SERIAL = "AYSK1234";
        static readonly string Bin = AppDomain.CurrentDomain.BaseDirectory;
        /// <summary>
        /// xUnit builds a new instance for each test, so each test gets its own folder and port.
        /// </summary>
        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "evo-" + Guid.NewGuid().ToString("N"));
        readonly string m_relogio;
        readonly int m_porta;

        public EvoTests()
        {
            m_relogio = Path.Combine(m_pasta, "relogio");
            Directory.CreateDirectory(m_relogio);
            foreach (var arquivo in new[] { "Evo.exe", "Evo.exe.config", "websocket-sharp.dll", "Newtonsoft.Json.dll" })
                File.Copy(Path.Combine(Bin, arquivo), Path.Combine(m_pasta, arquivo));
            // Binding to port 0 lets the OS pick a free port; it is read and released at once so
            // Evo.exe can listen on it.
            var livre = new TcpListener(IPAddress.Loopback, 0);
            livre.Start();
            m_porta = ((IPEndPoint)livre.LocalEndpoint).Port;
            livre.Stop();
            // The ini holds three lines: a model index, the serial and the port.
            File.WriteAllLines(Path.Combine(m_pasta, "rep_0001.ini"), new[] { "0", SERIAL.ToLower(), m_porta.ToString() });
        }

        public void Dispose() => Directory.Delete(m_pasta, true);

        Process Iniciar(string exe, string argumentos)
        {
            // The exe path is quoted so a temp path with spaces stays one argument to mono.
            var info = new ProcessStartInfo("mono", $"\"{exe}\" {argumentos}") { UseShellExecute = false, WorkingDirectory = m_pasta, RedirectStandardOutput = true };
            // MONO_IOMAP=all makes mono map case and backslashes in file paths, which lets the
            // Windows-style paths work on other systems.
            info.EnvironmentVariables["MONO_IOMAP"] = "all";
            info.EnvironmentVariables["EVOCLOCK_DIR"] = m_relogio;
            var processo = Process.Start(info);
            // Reading the redirected output as it arrives keeps a full pipe from blocking the
            // child.
            processo.BeginOutputReadLine();
            return processo;
        }

        void Relogio(string argumentos) => Assert.True(Iniciar(Path.Combine(Bin, "EvoClock.exe"), SERIAL + " " + argumentos).WaitForExit(20000));

        /// <summary>Runs Evo.exe with the clock connecting in pages of 2; returns the communication log.</summary>
        string Evo(string argumentos, bool comRelogio = true)
        {
            // The clock is started first with "connect", the port and the paging value 2; when
            // comRelogio is false no clock runs and Evo.exe has nothing to talk to.
            var relogio = comRelogio ? Iniciar(Path.Combine(Bin, "EvoClock.exe"), $"{SERIAL} connect {m_porta} 30 2") : null;
            var evo = Iniciar(Path.Combine(m_pasta, "Evo.exe"), argumentos);
            Assert.True(evo.WaitForExit(40000));
            // A clock still running after 10 seconds is killed so it does not outlive the test.
            if (relogio != null && !relogio.WaitForExit(10000)) relogio.Kill();
            // Any run that wrote LogErro.txt fails here, before the log is read.
            Assert.False(File.Exists(Path.Combine(m_pasta, "LogErro.txt")));
            return File.ReadAllText(Path.Combine(m_pasta, "LogComunicacao.txt"));
        }

        string EstadoRelogio { get => Path.Combine(m_relogio, SERIAL + ".json"); }

        JObject Estado() => JObject.Parse(File.ReadAllText(EstadoRelogio));

        /// <summary>
        /// Builds one fixed-width fun_sai.txt line: 20-digit id, 4 spaces, name padded to 50, a
        /// number padded to 20, the master and status flags, and a 6-digit password, then
        /// optionally 3 spaces and a 20-digit provisional number; Funcionario(1, "Ana", 'S', 'A',
        /// 1234) is 102 characters.
        /// </summary>
        static string Funcionario(int id, string nome, char master, char situacao, int senha, int? provisorio = null) =>
            id.ToString("D20") + "    " + nome.PadRight(50) + "12345678901".PadRight(20) + master + situacao + senha.ToString("D6")
            + (provisorio == null ? "" : "   " + provisorio.Value.ToString("D20"));

        [Fact]
        public void Configuracao_SalvaRecarregaERecusaPortaOuSerialInvalidos()
        {
            // In process: the form's file and log go to Application.StartupPath (the runner's folder).
            VariaveisComunicacao.SegundoPlano = true;
            // The "9" plus this process id gives a configuration file name no other run uses.
            Utils.NumeroEquipamento = "9" + Process.GetCurrentProcess().Id;
            // The program's path uses '\', so it is converted before File.Exists and File.Delete.
            var ini = Utils.RetornarArquivoConfiguracao().Replace('\\', Path.DirectorySeparatorChar);
            var log = Path.Combine(Application.StartupPath, "LogComunicacao.txt");
            // The log length is saved so only this test's lines are read and the file can be cut
            // back afterwards; -1 means it did not exist.
            var tamanhoLog = File.Exists(log) ? new FileInfo(log).Length : -1;
            try
            {
                string Salvar(string serial, string porta)
                {
                    var form = new frmCONFIGURACAO();
                    form.Show();
                    ((ComboBox)form.Controls["cboMODELO"]).SelectedIndex = 1;
                    form.Controls["txtSERIAL"].Text = serial;
                    form.Controls["txtPORTA"].Text = porta;
                    ((Button)form.Controls["btnSALVAR"]).PerformClick();
                    var texto = File.ReadAllText(log);
                    form.Dispose();
                    // Skips the text that was in the log before the test; a missing log counts as
                    // length 0.
                    return texto.Substring((int)Math.Max(tamanhoLog, 0));
                }

                // Port 70000 is above 65535 and is refused with a message in the log.
                Assert.Contains("Preencha a Porta corretamente", Salvar("ab12", "70000"));
                Assert.Contains("Preencha o Número Serial corretamente", Salvar(" ", "7790"));
                // Neither refused save writes the configuration file.
                Assert.False(File.Exists(ini));

                Salvar("ab12", "7790");
                // SelectedIndex 1 is saved as "1", followed by the serial and the port.
                Assert.Equal(new[] { "1", "ab12", "7790" }, File.ReadAllLines(ini));

                var recarregado = new frmCONFIGURACAO();
                recarregado.Show();
                // A new form reads the file back and shows index 1 as "Evo40".
                Assert.Equal("Evo40", recarregado.Controls["cboMODELO"].Text);
                Assert.Equal("ab12", recarregado.Controls["txtSERIAL"].Text);
                Assert.Equal("7790", recarregado.Controls["txtPORTA"].Text);
                recarregado.Dispose();
            }
            finally
            {
                // The finally block restores the shared flag, removes the file and cuts the log
                // back even when an assertion fails.
                VariaveisComunicacao.SegundoPlano = false;
                File.Delete(ini);
                if (tamanhoLog < 0) File.Delete(log);
                else using (var f = File.OpenWrite(log)) f.SetLength(tamanhoLog);
            }
        }

        [Fact]
        public void EnvioDataHora_AcertaORelogio()
        {
            // The clock starts 7200 seconds (two hours) off.
            File.WriteAllText(EstadoRelogio, "{\"offsetSegundos\": 7200}");

            Assert.Contains("Comunicação concluída com sucesso.", Evo("env 1 /datahora"));
            // After the date and time are sent, the offset must be within 2 seconds of zero.
            Assert.InRange(Estado().Value<double>("offsetSegundos"), -2, 2);
        }

        [Fact]
        public void EnvioLista_IncluiAlteraEApagaConformeFunSai()
        {
            // On the clock: 2 (old name), 3 and 9, read in pages of 2.
            File.WriteAllText(EstadoRelogio, "{\"usuarios\": [{\"enrollid\": 2, \"name\": \"Bruno Velho\"}, {\"enrollid\": 3}, {\"enrollid\": 9}]}");
            File.WriteAllLines(Path.Combine(m_pasta, "fun_sai.txt"), new[]
            {
                Funcionario(1, "Ana", 'S', 'A', 1234),
                Funcionario(2, "Bruno Novo", 'N', 'A', 0),
                Funcionario(3, "Carla", 'N', 'E', 0),
                Funcionario(4, "Davi", 'N', 'A', 0, 400),
            });

            Assert.Contains("Comunicação concluída com sucesso.", Evo("env 1 /lista"));

            // One "id|name|admin|pass|record" string per user left on the clock.
            var usuarios = Estado()["usuarios"].Select(u => $"{u["enrollid"]}|{u["name"]}|{u["admin"]}|{u["pass"]}|{u["record"]}");
            // Ana is master ('S') with password 1234; Bruno keeps id 2 with his new name; Carla
            // (status 'E') and 9 (absent from the file) are removed; Davi's record is his
            // provisional 400, the others' record is their id.
            Assert.Equal(new[] { "1|Ana|1|1234|1", "2|Bruno Novo|0|0|2", "4|Davi|0|0|400" }, usuarios);
        }

        [Fact]
        public void EnvioLista_FirmwareAbaixoDoMinimoRecusado()
        {
            // Sets the firmware version the clock reports.
            Relogio("firmware v4.40");
            File.WriteAllLines(Path.Combine(m_pasta, "fun_sai.txt"), new[] { Funcionario(1, "Ana", 'N', 'A', 0) });

            Assert.Contains("A versão do firmware do equipamento (v4.40) não permite o envio de funcionários.", Evo("env 1 /lista"));
            // The refusal happens before anything is sent, so the clock's user list stays empty.
            Assert.Empty(Estado()["usuarios"]);
        }

        [Fact]
        public void Recebimento_AcrescentaOsRegistrosNovosAoArquivo()
        {
            var registros = Path.Combine(m_pasta, "registros.txt");
            // One existing line, which must still be first after the records are added.
            File.WriteAllLines(registros, new[] { "anterior" });
            Relogio("punch 1 2 40 1 2");
            // Each expected line is the 10-digit enrollid followed by the punch time in DateTime's
            // default text form, taken from the clock's state before the collection.
            var batidas = Estado()["batidas"].Select(b => b.Value<long>("enrollid").ToString().PadLeft(10, '0')
                + DateTime.ParseExact(b.Value<string>("time"), "yyyy-MM-dd HH:mm:ss", null)).ToList();

            // Five new punches arrive in pages of 2 until the total is reached.
            Assert.Contains("5 registro(s) recebido(s).", Evo("rec 1 /coleta"));
            Assert.Equal(new[] { "anterior" }.Concat(batidas), File.ReadAllLines(registros));

            // A second collection finds no new punches and the file keeps its 6 lines (1 old plus
            // 5).
            Assert.Contains("0 registro(s) recebido(s).", Evo("rec 1 /coleta"));
            Assert.Equal(6, File.ReadAllLines(registros).Length);
        }

        [Fact]
        public void Recebimento_CanceladoDevolveOsRegistrosJaLidos()
        {
            // In process, as frmRECEBER runs it: the clock marks each page it sends as read.
            Relogio("punch 1 2 40 1 2");
            // The clock is started before the server; it connects to the port given to it.
            var relogio = Iniciar(Path.Combine(Bin, "EvoClock.exe"), $"{SERIAL} connect {m_porta} 30 2");
            // The server listens on the same port the clock connects to.
            var servidor = new EvoServer(new EvoServerOptions { Porta = m_porta });
            try
            {
                servidor.Iniciar();
                // Finds the connection by the clock's serial.
                var socket = servidor.BuscarSocket(SERIAL);

                // Cancel pressed while receiving: the page already read comes back instead of being lost.
                EvoSocket.ProcessoCancelado = true;
                var registros = socket.ReceberRegistros(new RecebimentoRegistroService());
                // With pages of 2, the two records of the first page are returned.
                Assert.Equal(new[] { "0000000001", "0000000002" }, registros.Select(r => r.NumeroIdentificador));
            }
            finally
            {
                // Stops the server and the clock process even when the assertions fail.
                servidor.Parar();
                if (!relogio.WaitForExit(10000)) relogio.Kill();
            }
        }

        [Fact]
        public void SemRelogio_TempoLimiteInformado()
        {
            // No clock connects, so Evo.exe must write the timeout message to its log.
            Assert.Contains("Tempo limite de conexão excedido.", Evo("env 1 /datahora", comRelogio: false));
        }
    }
}
