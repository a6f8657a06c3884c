/*
 * Checks two failure paths of Log: a read that fails must not leave the file locked against a
 * later write from another thread, and a write made before ConfigurarLog must reach both OnExcecao
 * subscribers without throwing.
 */
using System;
using System.Collections;
using System.IO;
using System.Threading;
using System.Threading.Tasks;
using Brarerix.LogEventos;
using Xunit;

namespace Brarerix.Tests
{
    public class LogTests : IDisposable
    {
        private readonly string pasta = Path.Combine(Path.GetTempPath(), "log009_" + Guid.NewGuid().ToString("N"));

        public LogTests() { Directory.CreateDirectory(pasta); }

        public void Dispose() { try { Directory.Delete(pasta, true); } catch (IOException) { } }

        private string Arquivo { get { return Path.Combine(pasta, "eventos.log"); } }

        [Fact]
        public void RetornarConteudoArquivo_QueFalha_NaoPrendeAsGravacoesDeOutraThread()
        {
            var log = new Log();
            // The Log has not been configured yet, so reading its file throws LogException.
            Assert.Throws<LogException>(() => log.RetornarConteudoArquivo(new ArrayList()));

            log.ConfigurarLog(Arquivo, 1);
            // The write runs on a pool thread, so if the failed read had left a lock held, Wait
            // would time out and return false.
            Assert.True(Task.Run(() => log.AdicionarInformacao("depois")).Wait(5000));
            Assert.Contains("depois", File.ReadAllText(Arquivo));
        }

        [Fact]
        public void GravarAntesDeConfigurar_ComDoisAssinantes_AvisaAmbosSemLancar()
        {
            var log = new Log();
            var aviso1 = new ManualResetEventSlim();
            var aviso2 = new ManualResetEventSlim();
            log.OnExcecao += (classe, mensagem) => aviso1.Set();
            log.OnExcecao += (classe, mensagem) => aviso2.Set();

            // This call must return normally; the error surfaces only through the two handlers.
            log.AdicionarInformacao("antes de configurar");

            Assert.True(aviso1.Wait(5000));
            Assert.True(aviso2.Wait(5000));
        }
    }
}
