/*
 * Exercises ZennoVel.View end to end against a gateway process that the constructor starts on port
 * 18735 for every test, with its data kept in a per-test temporary folder. Scheduled receive runs
 * launch a private copy of ZennoVel.View.exe under mono with command-line arguments, then inspect
 * the files it leaves behind. The configuration and sending forms run in this test process
 * instead, all on one dedicated UI thread reached through NaInterface. On that thread, NovaSessao
 * resets shared state and starts a timer that records and closes modal boxes. Other tests call the
 * authentication and hub client libraries directly.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net.Http;
using System.Reflection;
using System.Threading;
using System.Threading.Tasks;
using System.Windows.Forms;
using Galnelia.Autenticacao.Client;
using Microsoft.AspNet.SignalR.Client;
using Newtonsoft.Json.Linq;
using Xunit;
using ZennoVel.Cliente;
using ZennoVel.View.Models;
using ZennoVel.View.Services;
using ZennoVel.View.Utils;

namespace ZennoVel.View.Tests
{
    /// <summary>
    /// Each test gets a fresh gateway stand-in on the port of this assembly's app.config. Scheduled
    /// runs start ZennoVel.View.exe as a process from a folder of its own (Program.cs joins the forms
    /// there and every path of frmRECEBER ends the process); the interactive forms run in process.
    /// </summary>
    public class ZennoVelViewTests : IDisposable
    {
        /// <summary>
        /// Must agree with the port passed to Gateway.exe and with the port written into the copied
        /// exe config in the constructor.
        /// </summary>
        const string URL = "http://127.0.0.1:18735";
        static readonly string Bin = AppDomain.CurrentDomain.BaseDirectory;
        /// <summary>
        /// xUnit builds a new instance for each test, so each test gets its own folder holding the
        /// app copy and the gateway data.
        /// </summary>
        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "zv035-" + Guid.NewGuid().ToString("N"));
        readonly string m_app;
        readonly Process m_gateway;

        public ZennoVelViewTests()
        {
            m_app = Path.Combine(m_pasta, "app");
            Directory.CreateDirectory(m_app);
            // Copies every assembly except xunit's, plus the exe, so the launched program finds
            // its dependencies and writes log.txt and its configuration beside them, where Arquivo
            // reads them.
            foreach (var arquivo in Directory.GetFiles(Bin, "*.dll").Where(x => !Path.GetFileName(x).StartsWith("xunit")).Concat(new[] { Path.Combine(Bin, "ZennoVel.View.exe") }))
                File.Copy(arquivo, Path.Combine(m_app, Path.GetFileName(arquivo)));
            // Repoints the copied config from the default gateway port 8090 to this test's
            // gateway; the original config in Bin is left unchanged.
            File.WriteAllText(Path.Combine(m_app, "ZennoVel.View.exe.config"), File.ReadAllText(Path.Combine(Bin, "ZennoVel.View.exe.config")).Replace("127.0.0.1:8090", "127.0.0.1:18735"));
            m_gateway = Iniciar(Path.Combine(Bin, "Gateway.exe"), $"--porta 18735 --dados \"{Path.Combine(m_pasta, "gateway")}\"");
            // Polls the root page up to 100 times, sleeping 100 ms after each failed request, so
            // startup gets about ten seconds before the constructor throws.
            for (var i = 0; i < 100; i++)
            {
                try { using (var c = new HttpClient()) if (c.GetStringAsync(URL).Result == "Gateway") return; }
                catch (Exception) { Thread.Sleep(100); }
            }
            throw new Exception("gateway stand-in did not start");
        }

        public void Dispose()
        {
            // Stops the gateway before deleting the folder, because its data directory lives
            // inside m_pasta.
            m_gateway.Kill();
            m_gateway.WaitForExit();
            Directory.Delete(m_pasta, true);
        }

        Process Iniciar(string exe, string argumentos)
        {
            // Runs the exe under mono with m_app as the working directory; standard output is
            // redirected and read asynchronously so the child never blocks on a full pipe.
            var info = new ProcessStartInfo("mono", $"\"{exe}\" {argumentos}") { UseShellExecute = false, WorkingDirectory = m_app, RedirectStandardOutput = true };
            // Makes Mono ignore case and accept backslashes in file paths.
            info.EnvironmentVariables["MONO_IOMAP"] = "all";
            var processo = Process.Start(info);
            processo.BeginOutputReadLine();
            return processo;
        }

        string Arquivo(string nome) => Path.Combine(m_app, nome);

        /// <summary>Runs ZennoVel.View.exe; returns its log.</summary>
        string Executar(string argumentos)
        {
            // Fails the test if the program has not exited within 60 seconds; the log is read only
            // after exit.
            Assert.True(Iniciar(Arquivo("ZennoVel.View.exe"), argumentos).WaitForExit(60000));
            return File.ReadAllText(Arquivo("log.txt"));
        }

        /// <summary>configuracao00001.json as frmCONFIG saves it, sending and receiving through the gateway (method 1; receiving through the hub is 0).</summary>
        void Configurar(int equipamentoId, int ultimoRegistro = 0, string senha = "demo123", string arquivo = null, int metodoRecebimento = 1) =>
            File.WriteAllText(arquivo ?? Arquivo("configuracao00001.json"), new JObject
            {
                ["Email"] = "demo@gateway.local", ["Senha"] = Criptografia.Criptografar(senha), ["BancoId"] = "DEMO", ["EquipamentoId"] = equipamentoId,
                ["UltimoRegistro"] = ultimoRegistro, ["MetodoEnvio"] = 1, ["MetodoRecebimento"] = metodoRecebimento, ["UsarNiveisParaSepararEmpresas"] = true,
            }.ToString());

        /// <summary>The gateway's REST API as the demo user on DEMO.</summary>
        static JToken Gateway(string caminho, HttpMethod metodo = null, JToken corpo = null)
        {
            // Every call fetches a fresh token with the password grant before sending the request
            // itself.
            using (var c = new HttpClient())
            {
                var token = JObject.Parse(c.PostAsync(URL + "/Token", new FormUrlEncodedContent(new Dictionary<string, string> { ["grant_type"] = "password", ["username"] = "demo@gateway.local", ["password"] = "demo123" })).Result.Content.ReadAsStringAsync().Result);
                var pedido = new HttpRequestMessage(metodo ?? HttpMethod.Get, URL + "/api/" + caminho);
                pedido.Headers.Add("Authorization", "Bearer " + token["access_token"]);
                // The cookie picks the DEMO bank for the request; the token only proves the user.
                pedido.Headers.Add("Cookie", "banco-selecionado=DEMO");
                if (corpo != null) pedido.Content = new StringContent(corpo.ToString(), System.Text.Encoding.UTF8, "application/json");
                var texto = c.SendAsync(pedido).Result.Content.ReadAsStringAsync().Result;
                // An empty response body, such as from a POST with no reply, comes back as null
                // instead of failing in JToken.Parse.
                return texto == "" ? null : JToken.Parse(texto);
            }
        }

        /// <summary>
        /// Builds one fixed-width fun_sai.txt line: the id left-padded with zeros to 20, four
        /// spaces, the name to 50, the PIS to 20, "N", the status and six zeros, 102 characters in
        /// total; for example, id "5" becomes nineteen zeros followed by 5.
        /// </summary>
        internal static string LinhaFunSai(string id, string nome, string pis, char situacao = 'A') =>
            id.PadLeft(20, '0') + "    " + nome.PadRight(50) + pis.PadRight(20) + "N" + situacao + "000000";

        // ---- in-process forms, on one UI thread; message boxes and dialogs are answered by Respondedor.

        static readonly List<string> Mensagens = new List<string>();
        /// <summary>
        /// The static initializer starts the UI thread on first use of the type, and it lives until
        /// the test host ends.
        /// </summary>
        static readonly System.Collections.Concurrent.BlockingCollection<Action> FilaInterface = IniciarInterface();

        static System.Collections.Concurrent.BlockingCollection<Action> IniciarInterface()
        {
            var fila = new System.Collections.Concurrent.BlockingCollection<Action>();
            // A background thread so that the endless consuming loop does not keep the test
            // process alive.
            new Thread(() => { foreach (var acao in fila.GetConsumingEnumerable()) acao(); }) { IsBackground = true }.Start();
            return fila;
        }

        /// <summary>Runs a test body on the one UI thread of this assembly: Mono posts every WinForms continuation to the thread that first made the context.</summary>
        static void NaInterface(Action corpo)
        {
            // Written on the UI thread and read here only after the event is set, so the test
            // thread sees the body's exception.
            Exception erro = null;
            using (var fim = new ManualResetEventSlim())
            {
                FilaInterface.Add(() => { try { corpo(); } catch (Exception ex) { erro = ex; } finally { fim.Set(); } });
                fim.Wait();
            }
            // Rethrows on the test thread while keeping the original stack trace, so xUnit reports
            // the real failing line.
            if (erro != null) System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(erro).Throw();
        }

        /// <summary>
        /// Called from the timer tick for any modal form that is not a message box, before that
        /// form is closed; tests clear it in finally.
        /// </summary>
        static Action<Form> AoAbrirDialogo;
        static System.Windows.Forms.Timer Respondedor;

        /// <summary>Pumps the loop until the condition holds.</summary>
        static void Esperar(Func<bool> condicao)
        {
            var limite = DateTime.Now.AddSeconds(60);
            // DoEvents lets the Respondedor timer and posted continuations run while waiting;
            // after 60 seconds the final check fails the test.
            while (!condicao() && DateTime.Now < limite) { Application.DoEvents(); Thread.Sleep(10); }
            Assert.True(condicao());
        }

        /// <summary>
        /// Searches nested containers too; Single throws when the name matches no control or more
        /// than one.
        /// </summary>
        static T Controle<T>(Form form, string nome) where T : Control => (T)form.Controls.Find(nome, true).Single();

        static void NovaSessao(int codigo)
        {
            // Installs the WinForms context on the UI thread so that awaits inside the forms
            // resume there.
            SynchronizationContext.SetSynchronizationContext(new WindowsFormsSynchronizationContext());
            // Clears the cached ConfiguracaoService instance through reflection so the next form
            // loads the configuration for the new equipment code.
            typeof(ConfiguracaoService).GetField("s_instancia", BindingFlags.NonPublic | BindingFlags.Static).SetValue(null, null);
            SessaoService.CodigoEquipamento = codigo;
            Mensagens.Clear();
            // Each message box shown is noted and closed; another dialog goes to AoAbrirDialogo first.
            Respondedor?.Dispose();
            Respondedor = new System.Windows.Forms.Timer { Interval = 100 };
            Respondedor.Tick += (s, e) =>
            {
                // Copied into a list first because closing a form changes Application.OpenForms
                // during the loop.
                foreach (var f in Application.OpenForms.Cast<Form>().Where(x => x.Modal).ToList())
                {
                    // Reads the text from the private field of Mono's message box form, so
                    // Mensagens holds each message in the order shown.
                    if (f.GetType().Name == "MessageBoxForm")
                        Mensagens.Add((string)f.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(f));
                    else AoAbrirDialogo?.Invoke(f);
                    f.Close();
                }
            };
            Respondedor.Start();
        }

        [Fact]
        public void Config_LoginErradoECerto_SalvaEReabreComAsEscolhas()
        {
            NaInterface(() =>
            {
                NovaSessao(90001);
                // The in-process form saves beside the test assembly under a name built from the
                // session's equipment code, so the file is deleted both before and after the test.
                var json = Path.Combine(Bin, "configuracao90001.json");
                File.Delete(json);
                try
                {
                    var form = new frmCONFIG();
                    form.Show();
                    Controle<TextBox>(form, "txtEMAIL").Text = "demo@gateway.local";
                    Controle<TextBox>(form, "txtSENHA").Text = "errada";
                    Controle<Button>(form, "btnENTRAR").PerformClick();
                    // A wrong password yields exactly one message box, and no bank is loaded.
                    Esperar(() => Mensagens.Count == 1);
                    Assert.Equal("O e-mail ou a senha estão incorretos.", Mensagens[0]);

                    Controle<TextBox>(form, "txtSENHA").Text = "demo123";
                    Controle<Button>(form, "btnENTRAR").PerformClick();
                    var bancos = Controle<ComboBox>(form, "cboBANCO");
                    // After a successful login the bank list fills asynchronously with one entry,
                    // and nothing is selected until the user picks it.
                    Esperar(() => bancos.Items.Count == 1);
                    Assert.Equal(-1, bancos.SelectedIndex);
                    bancos.SelectedIndex = 0;
                    var equipamentos = Controle<ComboBox>(form, "cboEQUIPAMENTO");
                    // Choosing the bank loads three equipment entries; index 1 is saved below as
                    // EquipamentoId 2.
                    Esperar(() => equipamentos.Items.Count == 3);
                    equipamentos.SelectedIndex = 1;
                    Controle<ComboBox>(form, "cboRECEBIMENTO").SelectedIndex = 1;
                    Controle<CheckBox>(form, "chkNIVEIS").Checked = false;
                    Controle<Button>(form, "btnSALVAR").PerformClick();
                    Esperar(() => form.IsDisposed);
                    Assert.Equal("Configurações salvas com sucesso.", Mensagens.Last());

                    var salvo = JObject.Parse(File.ReadAllText(json));
                    // The saved file records the chosen equipment 2, sending method 0, receiving
                    // method 1 from the combo, and the cleared levels box.
                    Assert.Equal("demo@gateway.local|DEMO|2|0|1|False", string.Join("|", new[] { "Email", "BancoId", "EquipamentoId", "MetodoEnvio", "MetodoRecebimento", "UsarNiveisParaSepararEmpresas" }.Select(x => salvo[x])));
                    // The password must not be stored as plain text.
                    Assert.NotEqual("demo123", (string)salvo["Senha"]);

                    // Reopened from the file: the password is decrypted and the choices show again.
                    NovaSessao(90001);
                    var reaberto = new frmCONFIG();
                    reaberto.Show();
                    // Waiting for the equipment selection covers the asynchronous reload of both
                    // lists from the saved file.
                    Esperar(() => Controle<ComboBox>(reaberto, "cboEQUIPAMENTO").SelectedIndex == 1);
                    Assert.Equal("demo123", Controle<TextBox>(reaberto, "txtSENHA").Text);
                    Assert.Equal("Empresa Demonstracao", Controle<ComboBox>(reaberto, "cboBANCO").Text);
                    Assert.Equal("Catraca Portaria", Controle<ComboBox>(reaberto, "cboEQUIPAMENTO").Text);
                    Assert.Equal(1, Controle<ComboBox>(reaberto, "cboRECEBIMENTO").SelectedIndex);
                    Assert.False(Controle<CheckBox>(reaberto, "chkNIVEIS").Checked);
                    reaberto.Dispose();
                }
                finally
                {
                    File.Delete(json);
                }
            });
        }
        [Fact]
        public void Enviar_PeloGateway_EmpregadorEFuncionarios_RejeitadosMostradosESalvos()
        {
            NaInterface(() =>
            {
                NovaSessao(90002);
                // Index 0 is the configuration, 1 the employee input, 2 the employer input, 3 the
                // accepted PIS list and 4 the rejected list, all in the assembly folder where the
                // in-process form reads and writes.
                var arquivos = new[] { "configuracao90002.json", "fun_sai.txt", "emp_sai.txt", "envio_ok.txt", "rejeitados.txt" }.Select(x => Path.Combine(Bin, x)).ToArray();
                Configurar(2, arquivo: arquivos[0]);
                // The second employee has an empty name, so it is the one expected to be rejected.
                File.WriteAllLines(arquivos[1], new[] { LinhaFunSai("5", "Dora Melo", "17012345673"), LinhaFunSai("6", "", "10987654320") });
                // Employer layout: a document-type digit, the document padded to 70, the location
                // padded to 200, the 12-digit CEI followed by three spaces, then the company name.
                File.WriteAllText(arquivos[2], "0" + "11222333000181".PadRight(70) + "Portaria".PadRight(200) + "111111111118   " + "Empresa Nova Ltda");
                var linhas = new List<string>();
                AoAbrirDialogo = f =>
                {
                    linhas.AddRange(Controle<DataGridView>(f, "dgvGRADE").Rows.Cast<DataGridViewRow>().Select(r => string.Join("|", r.Cells.Cast<DataGridViewCell>().Select(c => c.Value))));
                    // Calls the dialog's private save method with the rejected-file path before
                    // the timer closes the dialog.
                    f.GetType().GetMethod("SalvarArquivo", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(f, new object[] { arquivos[4] });
                };
                try
                {
                    var form = new frmENVIAR();
                    form.Show();
                    Controle<CheckBox>(form, "chkEMPREGADOR").Checked = true;
                    Controle<CheckBox>(form, "chkFUNCIONARIOS").Checked = true;
                    Controle<Button>(form, "btnENVIAR").PerformClick();
                    Esperar(() => Mensagens.Contains("Envio concluído."));
                    form.Dispose();

                    // The grid row holds id, empty name, PIS and the server's message, joined here
                    // with bars.
                    Assert.Equal(new[] { "6||10987654320|6: o nome é obrigatório." }, linhas);
                    // Rejected-file layout: PIS padded to 21, id padded to 21, 101 blank columns,
                    // then the message.
                    Assert.Equal(new[] { "10987654320".PadRight(21) + "6".PadRight(21) + "".PadRight(101) + "6: o nome é obrigatório." }, File.ReadAllLines(arquivos[4]));
                    // Only the PIS of the accepted employee is written to the success file.
                    Assert.Equal(new[] { "17012345673" }, File.ReadAllLines(arquivos[3]));
                    Assert.Contains(Gateway("Pessoas"), p => (string)p["Nome"] == "Dora Melo" && (string)p["NumeroIdentificador"] == "5");
                    var empregador = Gateway("Empregador/2");
                    Assert.Equal("Empresa Nova Ltda|Portaria|11222333000181|111111111118|0", $"{empregador["RazaoSocial"]}|{empregador["Local"]}|{empregador["Documento"]}|{empregador["Cei"]}|{empregador["TipoDeDocumento"]}");
                }
                finally
                {
                    // Cleared so that no later test's dialog is handled by this test's delegate.
                    AoAbrirDialogo = null;
                    foreach (var arquivo in arquivos) File.Delete(arquivo);
                }
            });
        }

        [Fact]
        public void Receber_DoGateway_PaginasAposOUltimoRegistro_FalhaAgendadaAnotada()
        {
            // Seeds 1002 records for equipment 1, with NSR values 1 to 1002.
            Gateway("Registros", HttpMethod.Post, new JArray(Enumerable.Range(1, 1002).Select(n => new JObject { ["Nsr"] = n, ["DataHora"] = "2025-03-10T08:00:00", ["CPF"] = "12345678909", ["EquipamentoId"] = 1 })));
            // With a wrong password, the scheduled run records the failure prefixed with the
            // equipment code and must leave the existing registros.txt untouched.
            Configurar(1, ultimoRegistro: 1, senha: "errada");
            File.WriteAllText(Arquivo("registros.txt"), "anterior");
            Executar("receber 1 /coleta");
            Assert.Equal(new[] { "1 - O e-mail ou a senha estão incorretos." }, File.ReadAllLines(Arquivo("FalhaAgendamento.txt")));
            Assert.Equal(new[] { "anterior" }, File.ReadAllLines(Arquivo("registros.txt")));

            Configurar(1, ultimoRegistro: 1);
            var log = Executar("receber 1 /coleta");

            // A last record of 1 leaves NSR 2 to 1002, which is 1001 lines; the first line is NSR
            // 2 and the old "anterior" content is gone.
            var linhas = File.ReadAllLines(Arquivo("registros.txt"));
            Assert.Equal(1001, linhas.Length);
            Assert.Equal("0000000023100320250800" + "12345678909", linhas[0]);
            Assert.StartsWith("000001002", linhas.Last());
            // The configuration's last record moves to the highest NSR received.
            Assert.Equal(1002, (int)JObject.Parse(File.ReadAllText(Arquivo("configuracao00001.json")))["UltimoRegistro"]);
            Assert.Contains("1000 registro(s) recebidos(s).", log);
            // The successful run adds no line, so only the earlier failure remains.
            Assert.Single(File.ReadAllLines(Arquivo("FalhaAgendamento.txt")));
        }

        [Fact]
        public void Receber_PeloHub_ProgressoAcimaDe100_ChegaSemErro()
        {
            // An agent on the hub that controls device 1 answers ReceberRegistros with 150 of 300, then the end.
            string token;
            using (var c = new HttpClient())
                token = (string)JObject.Parse(c.PostAsync(URL + "/Token", new FormUrlEncodedContent(new Dictionary<string, string> { ["grant_type"] = "password", ["username"] = "demo@gateway.local", ["password"] = "demo123" })).Result.Content.ReadAsStringAsync().Result)["access_token"];
            // Joins the hub as client type 2 on the DEMO bank, using the token in the query
            // string.
            using (var agente = new HubConnection(URL, $"Bearer={token}&TipoCliente=2&Language=pt-BR&Version=1.0.0&BancoIdentificador=DEMO"))
            {
                var proxy = agente.CreateHubProxy("ComunicacaoHub");
                // The handler returns at once and reports from the thread pool: 150 of 300 done,
                // then, a second later, the end with code 0 and an empty message.
                proxy.On<int>("ReceberRegistros", id => Task.Run(async () =>
                {
                    await proxy.Invoke("InformarAndamentoComunicacao", id, new MensagemComunicacao("150 de 300", 0, 150, 300));
                    await Task.Delay(1000);
                    await proxy.Invoke("InformarTerminoComunicacao", id, 0, "");
                }));
                agente.Start().Wait();
                // Declares this connection as the controller of device 1, so the hub routes that
                // device's receive request here.
                proxy.Invoke("InformarEquipamentosControlados", new JObject { ["NomeComputador"] = "AGENTE", ["Instancia"] = "1", ["ListaEquipamentos"] = new JArray(1) }).Wait();
                // Receiving method 0 makes the launched program receive through the hub rather
                // than the REST API.
                Configurar(1, metodoRecebimento: 0);

                var log = Executar("receber 1 /coleta");

                Assert.Contains("Comunicação com o equipamento concluída.", log);
                Assert.DoesNotContain("Error", log);
            }
        }

        [Fact]
        public void Regras_LayoutDeRegistrosTxt_DocumentoPisDepoisCpfDepoisMatricula()
        {
            var registro = new Registro { Nsr = "42", DataHora = new DateTime(2025, 1, 2, 3, 4, 59), PIS = "12345678919", Cpf = "12345678909", Matricula = "77" };
            // Layout: NSR padded to nine digits, "3", day, month, year, hour and minute (the
            // seconds are dropped), then the 11-character document.
            Assert.Equal("000000042" + "3" + "020120250304" + "12345678919", registro.ToString());
            registro.PIS = null;
            // With PIS null, the CPF fills the document field.
            Assert.Equal("000000042" + "3" + "020120250304" + "12345678909", registro.ToString());
            registro.Cpf = "";
            // An empty CPF counts as absent as well, so the registration number is used,
            // left-padded with zeros to 11.
            Assert.Equal("000000042" + "3" + "020120250304" + "00000000077", registro.ToString());
        }

        [Fact]
        public void Regras_PisCpfECei()
        {
            // Punctuation in the input is accepted.
            Assert.True("120.34567.89-9".ValidarPis());
            Assert.False("12034567890".ValidarPis());
            Assert.False("00000000000".ValidarPis());
            Assert.True("123.456.789-09".ValidarCpf());
            Assert.False("12345678900".ValidarCpf());
            // Eleven repeated digits are rejected.
            Assert.False("11111111111".ValidarCpf());
            Assert.True("11.111.11111/18".ValidarCei());
            Assert.True("12.345.67890/10".ValidarCei());   // sum 173: 7 + 3 ends in 0, so the check digit is 0
            Assert.False("111111111117".ValidarCei());
            // A value of the wrong length is rejected, while the empty CEI below counts as valid.
            Assert.False("1111".ValidarCei());
            Assert.True("".ValidarCei());
        }

        [Fact]
        public async Task Autenticacao014_SenhaRecusadaRefreshEReivindicacoes()
        {
            // Through 035's LoginService: the server's refusal reaches the caller as 014's exception.
            var recusa = await Assert.ThrowsAsync<Galnelia.Autenticacao.Client.RequisicaoException>(() => new LoginService().Login("demo@gateway.local", "errada"));
            Assert.Equal("O e-mail ou a senha estão incorretos.", recusa.Message);
            // The refusal keeps the server's HTTP status as well as its message.
            Assert.Equal(System.Net.HttpStatusCode.BadRequest, recusa.StatusCode);

            var requisicao = new RequisicaoToken(new RequisicaoOptions { ClientId = "2", UrlServidorAutenticacao = URL });
            // A password login that asks for the cookie returns no refresh token.
            Assert.Null((await requisicao.BuscarTokenPorSenhaAsync("demo@gateway.local", "demo123", usarCookie: true)).RefreshToken);
            var token = await requisicao.BuscarTokenPorSenhaAsync("demo@gateway.local", "demo123", false);
            var renovado = await requisicao.BuscarTokenPorRefreshTokenAsync(token.RefreshToken);
            Assert.NotEqual(token.AccessToken, renovado.AccessToken);
            // After one use the same refresh token is refused, so each refresh token works only
            // once.
            await Assert.ThrowsAsync<Galnelia.Autenticacao.Client.RequisicaoException>(() => requisicao.BuscarTokenPorRefreshTokenAsync(token.RefreshToken));

            var reivindicacoes = JObject.Parse(await requisicao.BuscarReinvidicacoesTokenAsync(renovado.AccessToken));
            // The claims carry the email, client id 2 and the single bank DEMO.
            Assert.Equal("demo@gateway.local|2|DEMO", $"{reivindicacoes["email"]}|{reivindicacoes["client_id"]}|{string.Join(",", reivindicacoes["bancos"])}");
        }

        [Fact]
        public async Task Cliente036_ErrosDeConexaoEDoServidor()
        {
            // Nothing listens on port 18736, so the connection attempt itself must throw.
            var cliente = new ComunicacaoCliente { CaminhoGateway = "http://127.0.0.1:18736" };
            await Assert.ThrowsAnyAsync<Exception>(() => cliente.ConectarAsync("x", "DEMO", "pt-BR", "ComunicacaoHub"));

            var erros = new List<string>();
            cliente = new ComunicacaoCliente { CaminhoGateway = URL };
            cliente.OnServerError += erros.Add;
            // With a bad token the connection still completes, and the server reports its error
            // through OnServerError; the loop below waits up to about ten seconds for it.
            await cliente.ConectarAsync("token-invalido", "DEMO", "pt-BR", "ComunicacaoHub");
            for (var i = 0; i < 100 && erros.Count == 0; i++) await Task.Delay(100);
            cliente.Desconectar();
            Assert.Equal(new[] { "O token de acesso é inválido ou expirou." }, erros);
        }
    }
}
