/*
 * Tests the backup client end to end against a separate stub service process that is started once
 * for the whole test class. Servico finds the built stub by walking up from the test folder and
 * takes a free loopback port. It launches the stub under mono with its own data folder and a
 * 100000-byte limit, then waits until the stub prints its ready line. Each test instance gets a
 * fresh local folder and empties the service's client folders first. It builds files of patterned
 * bytes and sends them through Enviar, which turns the event-driven upload into a blocking call by
 * waiting for the completion event. The tests cover sending, listing, downloading, deleting, name
 * clashes, the space limit and cancelling.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using Xunit;
using static Galnelia.WSBackup.Cliente.WSBackupCliente;

namespace Galnelia.WSBackup.Cliente.Tests
{
    /// <summary>The backup service stand-in (stubs/WSBackup) on a free port with a 100000-byte limit per client.</summary>
    public sealed class Servico : IDisposable
    {
        public const long Limite = 100000;
        /// <summary>
        /// The Guid makes the data folder unique to this fixture, and Dispose deletes it.
        /// </summary>
        public readonly string Url, Pasta = Path.Combine(Path.GetTempPath(), "t015-" + Guid.NewGuid().ToString("N"));
        private readonly Process _processo;

        public Servico()
        {
            var raiz = AppDomain.CurrentDomain.BaseDirectory;
            // Climbs one folder at a time until out/stubs/WSBackup/WSBackup.exe exists below it.
            // At the filesystem root GetDirectoryName gives null, and the throw ends the search.
            while (!File.Exists(Path.Combine(raiz, "out", "stubs", "WSBackup", "WSBackup.exe")))
                raiz = Path.GetDirectoryName(raiz.TrimEnd(Path.DirectorySeparatorChar)) ?? throw new FileNotFoundException("out/stubs/WSBackup/WSBackup.exe is not built");
            // Port 0 lets the system pick a free port. The listener is stopped at once so the
            // child process can bind that port itself.
            var livre = new TcpListener(IPAddress.Loopback, 0);
            livre.Start(); var porta = ((IPEndPoint)livre.LocalEndpoint).Port; livre.Stop();
            Url = $"http://127.0.0.1:{porta}";
            // Standard output is redirected so the ready line can be watched for.
            _processo = new Process { StartInfo = new ProcessStartInfo("mono", $"\"{Path.Combine(raiz, "out", "stubs", "WSBackup", "WSBackup.exe")}\" --porta {porta} --dados \"{Pasta}\" --limite {Limite}") { UseShellExecute = false, RedirectStandardOutput = true } };
            var pronto = new ManualResetEventSlim();
            // Any output line containing "WSBackup em" counts as the ready signal.
            _processo.OutputDataReceived += (s, e) => { if (e.Data != null && e.Data.Contains("WSBackup em")) pronto.Set(); };
            _processo.Start();
            // Must come after Start, because lines only reach the handler once this has been
            // called.
            _processo.BeginOutputReadLine();
            // Allows 30 s for the process to start and print its ready line.
            if (!pronto.Wait(30000)) throw new InvalidOperationException("the backup stand-in did not start");
        }

        /// <summary>Empties the client's folder on the service.</summary>
        public void Limpar()
        {
            // Deletes only the subfolders of the data folder, leaving any files directly inside
            // it.
            foreach (var d in Directory.GetDirectories(Pasta)) Directory.Delete(d, true);
        }

        public void Dispose()
        {
            // HasExited keeps Kill off a process that already ended. WaitForExit then waits for
            // the process to stop before its data folder is deleted.
            if (!_processo.HasExited) _processo.Kill();
            _processo.WaitForExit();
            Directory.Delete(Pasta, true);
        }
    }

    /// <summary>
    /// xUnit builds one Servico for all tests here, but a new instance of this class for each test.
    /// </summary>
    public class WSBackupClienteTests : IClassFixture<Servico>
    {
        private readonly Servico _servico;
        private readonly string _local = Path.Combine(Path.GetTempPath(), "t015l-" + Guid.NewGuid().ToString("N"));

        public WSBackupClienteTests(Servico servico)
        {
            _servico = servico;
            // Runs before each test, so files sent by an earlier test neither count toward the
            // limit nor show in listings.
            _servico.Limpar();
            Directory.CreateDirectory(_local);
        }

        private string Arquivo(string nome, int tamanho, byte semente)
        {
            var caminho = Path.Combine(_local, nome);
            // Byte i is (i*7 + semente) cut to 8 bits; for example, semente 1 gives 1, 8, 15 and
            // so on. Different seeds give files of equal size with different content.
            File.WriteAllBytes(caminho, Enumerable.Range(0, tamanho).Select(i => (byte)(i * 7 + semente)).ToArray());
            return caminho;
        }

        /// <summary>Sends a file and waits for the completion event.</summary>
        private WSBackupConcluidoEventArgs Enviar(WSBackupCliente cliente, string caminho, TipoAcaoArquivoExistente seExistir, TipoAcaoLimiteEsgotado seCheio)
        {
            WSBackupConcluidoEventArgs concluido = null;
            var fim = new ManualResetEventSlim();
            // The handler runs on another thread, and the test reads concluido only after fim has
            // been set.
            EventHandler<WSBackupConcluidoEventArgs> aoConcluir = (s, e) => { concluido = e; fim.Set(); };
            cliente.OnEnvioConcluido += aoConcluir;
            cliente.EnviarArquivo(caminho, seExistir, seCheio);
            Assert.True(fim.Wait(30000));
            // Unsubscribed so a later send on the same client does not set this call's event.
            cliente.OnEnvioConcluido -= aoConcluir;
            return concluido;
        }

        [Fact]
        public void EnviaListaBaixaEExclui()
        {
            var cliente = new WSBackupCliente(_servico.Url);
            var original = Arquivo("ponto.bak", 30000, 1);
            long progresso = 0;
            // Keeps only the highest byte count seen, since events can arrive out of order.
            cliente.OnEnvioProgresso += (s, e) => { if (e.TotalBytesProcessados > Interlocked.Read(ref progresso)) Interlocked.Exchange(ref progresso, e.TotalBytesProcessados); };
            var envio = Enviar(cliente, original, TipoAcaoArquivoExistente.Sobrescrever, TipoAcaoLimiteEsgotado.AvisarErro);
            Assert.Null(envio.Erro);
            Assert.False(envio.Cancelado);
            // Progress is raised on other threads and may come after the completion.
            for (int i = 0; i < 50 && Interlocked.Read(ref progresso) < 30000; i++) Thread.Sleep(100);
            Assert.True(Interlocked.Read(ref progresso) >= 30000);

            var lista = cliente.ListarArquivos();
            Assert.Equal("ponto.bak", lista.Single().Nome);
            Assert.Equal(30000, lista.Single().Tamanho);
            // Used space equals the single 30000-byte file.
            Assert.Equal(30000, cliente.VerificarTamanhoAtual());

            var destino = Path.Combine(_local, "baixados");
            Directory.CreateDirectory(destino);
            var fim = new ManualResetEventSlim();
            WSBackupConcluidoEventArgs recebimento = null;
            cliente.OnRecebimentoConcluido += (s, e) => { recebimento = e; fim.Set(); };
            cliente.BaixarArquivo("ponto.bak", destino);
            Assert.True(fim.Wait(30000));
            Assert.Null(recebimento.Erro);
            Assert.Equal(File.ReadAllBytes(original), File.ReadAllBytes(Path.Combine(destino, "ponto.bak")));

            cliente.ExcluirArquivo("ponto.bak");
            Assert.Empty(cliente.ListarArquivos());
            // A second delete of the same name fails with the service's not-found message.
            var erro = Assert.Throws<WSBackupException>(() => cliente.ExcluirArquivo("ponto.bak"));
            Assert.Equal("Arquivo não encontrado.", erro.Message);
        }

        [Fact]
        public void ArquivoExistenteSobrescritoOuRenomeado()
        {
            var cliente = new WSBackupCliente(_servico.Url);
            Enviar(cliente, Arquivo("a.bak", 1000, 1), TipoAcaoArquivoExistente.Sobrescrever, TipoAcaoLimiteEsgotado.AvisarErro);
            Enviar(cliente, Arquivo("a.bak", 2000, 2), TipoAcaoArquivoExistente.Sobrescrever, TipoAcaoLimiteEsgotado.AvisarErro);
            Assert.Equal(new[] { "a.bak:2000" }, cliente.ListarArquivos().Select(a => a.Nome + ":" + a.Tamanho));

            Enviar(cliente, Arquivo("a.bak", 3000, 3), TipoAcaoArquivoExistente.Renomear, TipoAcaoLimiteEsgotado.AvisarErro);
            // Renomear keeps the existing "a.bak" and stores the new upload as "a (1).bak". The
            // list is sorted because its order is not part of the check.
            Assert.Equal(new[] { "a (1).bak:3000", "a.bak:2000" }, cliente.ListarArquivos().Select(a => a.Nome + ":" + a.Tamanho).OrderBy(x => x));
        }

        [Fact]
        public void LimiteExcedidoOuArquivosAntigosApagados()
        {
            var cliente = new WSBackupCliente(_servico.Url);
            Enviar(cliente, Arquivo("velho.bak", 60000, 1), TipoAcaoArquivoExistente.Sobrescrever, TipoAcaoLimiteEsgotado.AvisarErro);
            // Waits just over a second so velho.bak is clearly the older of the two files.
            Thread.Sleep(1100);
            Enviar(cliente, Arquivo("medio.bak", 30000, 2), TipoAcaoArquivoExistente.Sobrescrever, TipoAcaoLimiteEsgotado.AvisarErro);

            // The space check refuses before anything is sent.
            var novo = Arquivo("novo.bak", 50000, 3);
            // 60000 + 30000 = 90000 bytes are in use, and 50000 more would make 140000 > 100000.
            // So EnviarArquivo throws at once instead of reporting through the event.
            var erro = Assert.Throws<WSBackupException>(() => cliente.EnviarArquivo(novo, TipoAcaoArquivoExistente.Sobrescrever, TipoAcaoLimiteEsgotado.AvisarErro));
            Assert.Equal(WSBackupException.WSBackupTipoException.LimiteExcedido, erro.Tipo);
            Assert.Equal(90000, cliente.VerificarTamanhoAtual());

            // With ApagarArquivosAntigos the oldest file makes room.
            Assert.Null(Enviar(cliente, novo, TipoAcaoArquivoExistente.Sobrescrever, TipoAcaoLimiteEsgotado.ApagarArquivosAntigos).Erro);
            // velho.bak, the oldest file, was deleted to free 60000, leaving 30000 + 50000 =
            // 80000, which is within the limit.
            Assert.Equal(new[] { "medio.bak", "novo.bak" }, cliente.ListarArquivos().Select(a => a.Nome).OrderBy(x => x));
        }

        [Fact]
        public void CancelarInterrompeOEnvio()
        {
            var cliente = new WSBackupCliente(_servico.Url);
            var grande = Arquivo("grande.bak", 90000, 4);
            WSBackupConcluidoEventArgs concluido = null;
            var fim = new ManualResetEventSlim();
            cliente.OnEnvioConcluido += (s, e) => { concluido = e; fim.Set(); };
            cliente.EnviarArquivo(grande, TipoAcaoArquivoExistente.Sobrescrever, TipoAcaoLimiteEsgotado.AvisarErro);
            // Called right after the upload of a 90000-byte file starts. The completion must
            // report Cancelado, and nothing is kept on the service.
            cliente.Cancelar();
            Assert.True(fim.Wait(30000));
            Assert.True(concluido.Cancelado);
            Assert.Empty(cliente.ListarArquivos());
        }
    }
}
