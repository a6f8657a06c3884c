using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Text.RegularExpressions;
using System.Threading;
using System.Windows.Forms;
using Newtonsoft.Json.Linq;
using Xunit;

namespace ExportadorPontoWeb.Tests
{
    /// <summary>
    /// The stand-ins the exporter talks to, started once for these tests: SQL Server (a free port,
    /// each test gets a fresh database from schema/ and BancoPequeno.sql), the token service
    /// (stubs/Gateway) and the Ponto4 web service (stubs/PontoWeb) on the ports of App.config.
    /// The engine shows its outcome in message boxes: they are read and closed as they appear.
    /// </summary>
    public sealed class Servidores : IDisposable
    {
        public const string Usuario = "ana@teste.local", Senha = "senha1", Banco = "BANCO1";
        public readonly string Raiz, Pasta;
        public readonly int PortaSql;
        private readonly List<Process> _processos = new List<Process>();
        private readonly Thread _fechador;
        private volatile bool _parar;
        private int _bancos;

        public Servidores()
        {
            // A program's own domain has its folder with a closing separator, and the engine puts
            // file names right after it (..\bc_config.ini, Log-Exportacao.txt); the runner's test
            // domain has none.
            var dominio = (AppDomainSetup)typeof(AppDomain).GetProperty("SetupInformationNoCopy", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(AppDomain.CurrentDomain);
            dominio.ApplicationBase = dominio.ApplicationBase.TrimEnd(Path.DirectorySeparatorChar) + Path.DirectorySeparatorChar;
            Raiz = AppDomain.CurrentDomain.BaseDirectory;
            while (!File.Exists(Path.Combine(Raiz, "out", "stubs", "PontoWeb", "PontoWeb.exe")))
                Raiz = Path.GetDirectoryName(Raiz.TrimEnd(Path.DirectorySeparatorChar)) ?? throw new FileNotFoundException("out/stubs/PontoWeb/PontoWeb.exe is not built");
            Pasta = Path.Combine(Path.GetTempPath(), "t003-" + Guid.NewGuid().ToString("N"));
            var livre = new TcpListener(IPAddress.Loopback, 0);
            livre.Start(); PortaSql = ((IPEndPoint)livre.LocalEndpoint).Port; livre.Stop();

            try
            {
                Iniciar("out/stubs/SqlServer/SqlServer.exe", $"--port {PortaSql} --data \"{Pasta}/sql\" --schema \"{Raiz}/schema\"", "listening");
                Iniciar("out/app/Gateway.exe", $"--porta 28090 --dados \"{Pasta}/gw\" --semente \"{Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Gateway.seed.json")}\"", "Gateway em");
                Iniciar("out/stubs/PontoWeb/PontoWeb.exe", $"--porta 28093 --dados \"{Pasta}/pw\" --autenticador http://127.0.0.1:28090", "PontoWeb em");
            }
            catch
            {
                Dispose();
                throw;
            }
            Utils.CarregarTraducao();

            _fechador = new Thread(FecharMensagens) { IsBackground = true };
            _fechador.Start();
        }

        private void Iniciar(string exe, string argumentos, string pronto)
        {
            var p = new Process { StartInfo = new ProcessStartInfo("mono", $"\"{Path.Combine(Raiz, exe)}\" {argumentos}") { UseShellExecute = false, RedirectStandardOutput = true, RedirectStandardError = true } };
            var ouvindo = new ManualResetEventSlim();
            var erros = new System.Text.StringBuilder();
            p.OutputDataReceived += (s, e) => { if (e.Data != null && e.Data.Contains(pronto)) ouvindo.Set(); };
            p.ErrorDataReceived += (s, e) => { lock (erros) erros.AppendLine(e.Data); };
            p.Start();
            p.BeginOutputReadLine();
            p.BeginErrorReadLine();
            _processos.Add(p);
            if (!ouvindo.Wait(30000)) throw new InvalidOperationException(exe + " did not start: " + erros);
        }

        private void FecharMensagens()
        {
            var vistas = new HashSet<Form>();
            while (!_parar)
            {
                Thread.Sleep(100);
                try
                {
                    foreach (var f in Application.OpenForms.Cast<Form>().ToList())
                    {
                        if (!f.IsHandleCreated || !vistas.Add(f)) continue;
                        f.BeginInvoke((Action)f.Close);
                    }
                }
                catch (InvalidOperationException) { }
            }
        }

        /// <summary>A fresh database (schema/PontoGalnelia4.sql under another name, the small data and the given statements) named in bc_config.ini, and an empty web service.</summary>
        public void NovoBanco(params string[] comandos)
        {
            var nome = "EXP" + Interlocked.Increment(ref _bancos);
            var esquema = File.ReadAllText(Path.Combine(Raiz, "schema", "PontoGalnelia4.sql")).Replace("PontoGalnelia4", nome);
            var dados = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BancoPequeno.sql"))
                .Where(l => l.Trim().Length > 0 && !l.StartsWith("--") && l.Trim() != "GO");
            using (var c = new SqlConnection($"Data Source=127.0.0.1,{PortaSql};Initial Catalog=master;User ID=sa;Password=x"))
            {
                c.Open();
                foreach (var lote in Regex.Split(esquema, "^GO", RegexOptions.Multiline).Concat(dados).Concat(comandos))
                    if (lote.Trim().Length > 0)
                        using (var cmd = new SqlCommand(lote, c)) cmd.ExecuteNonQuery();
            }
            File.WriteAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "bc_config.ini"),
                $"TIPO_BANCO: SQL SERVER\nSERVIDOR: 127.0.0.1,{PortaSql}\nNOME_BANCOS: {nome}\nCONEXAO: User ID=sa;Password=x\n");
            foreach (var f in Directory.GetFiles(Path.Combine(Pasta, "pw"), "*.json")) File.Delete(f);
            File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Log-Exportacao.txt"));
            NomeBanco = nome;
        }

        public string NomeBanco { get; private set; }

        /// <summary>The program's export log since the test database was made. (Under Mono a message box shown on a reused
        /// pool thread may close before it can be seen, so what the user is told is read from the log written with it.)</summary>
        public string Log => File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Log-Exportacao.txt"));

        /// <summary>Runs a statement on the current test database.</summary>
        public void Executar(string sql)
        {
            using (var c = new SqlConnection($"Data Source=127.0.0.1,{PortaSql};Initial Catalog={NomeBanco};User ID=sa;Password=x"))
            {
                c.Open();
                using (var cmd = new SqlCommand(sql, c)) cmd.ExecuteNonQuery();
            }
        }

        /// <summary>What the web service holds for the test database.</summary>
        public JObject Estado
        {
            get
            {
                var arquivo = Path.Combine(Pasta, "pw", Banco + ".json");
                return File.Exists(arquivo) ? JObject.Parse(File.ReadAllText(arquivo)) : new JObject();
            }
            set => File.WriteAllText(Path.Combine(Pasta, "pw", Banco + ".json"), value.ToString());
        }

        public JArray Colecao(string nome) => Estado[nome] as JArray ?? new JArray();

        public void Dispose()
        {
            _parar = true;
            SqlConnection.ClearAllPools();
            foreach (var p in _processos)
            {
                if (!p.HasExited) p.Kill();
                p.WaitForExit();
            }
            try { Directory.Delete(Pasta, true); } catch (IOException) { }
        }
    }

    [CollectionDefinition("servidores")]
    public class ColecaoServidores : ICollectionFixture<Servidores>
    {
    }
}
