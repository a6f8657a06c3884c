/*
 * Checks the four USB reader types through GerenciamentoLeitores, with each reader and the finger
 * on it represented by files. All four SDK directory variables point at one temp folder, so the
 * folder named SERIAL is the reader seen by whichever type the test manages. Connection changes
 * from EstadoConexao go into a blocking queue read with a 10 s timeout. Captures go through
 * Capturar, which starts management for a type the first time and pauses the manager's check only
 * for the length of the capture call.
 */
using System;
using System.Collections.Concurrent;
using System.Drawing;
using System.IO;
using System.Linq;
using Galnelia.Comunicacao.Classes.LeitoresBiometricos;
using Xunit;

namespace Galnelia.Comunicacao.Tests
{
    /// <summary>
    /// The USB finger readers as the service manages them (GerenciamentoLeitores), each on its SDK stand-in: Suprema
    /// (stubs/Suprema.UFScanner), SupremaVerde (BioMiniAdv.dll through kernel32, stubs/native), Innovatrics
    /// (stubs/ControliD.CIDBio) and LC (stubs/LCBio). A reader is a folder per serial in this test's folder; a file
    /// "dedo" in it is the finger laid on the sensor.
    /// </summary>
    public class LeitoresUsbTests : IDisposable
    {
        /// <summary>
        /// The same serial is used by every reader type; only one type is managed per test, apart
        /// from repeated captures of that type.
        /// </summary>
        const string SERIAL = "L-0001";

        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "leitores-" + Guid.NewGuid().ToString("N"));
        readonly GerenciamentoLeitores m_leitores = new GerenciamentoLeitores();
        /// <summary>
        /// Filled by the EstadoConexao handler, possibly from another thread, and drained by
        /// ProximoEvento.
        /// </summary>
        readonly BlockingCollection<string> m_eventos = new BlockingCollection<string>();

        public LeitoresUsbTests()
        {
            foreach (var variavel in new[] { "SUPREMA_DIR", "BIOMINIADV_DIR", "CIDBIO_DIR", "LCBIO_DIR" })
                Environment.SetEnvironmentVariable(variavel, m_pasta);
            // Created up front because Dispose deletes it without checking, and the reader folders
            // are made inside it.
            Directory.CreateDirectory(m_pasta);
            m_leitores.EstadoConexao += (tipo, conectado, nome) => m_eventos.Add($"{tipo} {conectado} {nome}");
        }

        public void Dispose()
        {
            // Management stops before the folder it watches is deleted.
            m_leitores.PararGerenciamento();
            Directory.Delete(m_pasta, true);
        }

        string Leitor => Path.Combine(m_pasta, SERIAL);
        void Plugar() => Directory.CreateDirectory(Leitor);
        void Desplugar() => Directory.Delete(Leitor, true);
        void ColocarDedo(string dedo) => File.WriteAllText(Path.Combine(Leitor, "dedo"), dedo);
        void TirarDedo() => File.Delete(Path.Combine(Leitor, "dedo"));

        /// <summary>
        /// Returns "nenhum evento" after 10 s instead of throwing, so a missing event shows up as
        /// an Assert.Equal mismatch with the expected text.
        /// </summary>
        string ProximoEvento() => m_eventos.TryTake(out var evento, TimeSpan.FromSeconds(10)) ? evento : "nenhum evento";

        /// <summary>As the service captures: the reader is managed, its check paused during the capture.</summary>
        DadosPessoaBiometria Capturar(TipoBiometria tipo, params byte[][] templates)
        {
            // Starts management only on the first capture of a type, so repeated captures reuse
            // the same reader instance.
            if (!m_leitores.LeitoresGerenciados.ContainsKey(tipo))
                m_leitores.IniciarGerenciamento(tipo);
            // The check is paused during the capture and resumed in finally, so it resumes even
            // when the capture throws.
            m_leitores.PausarVerificacao(tipo);
            try { return m_leitores.BuscarInstanciaLeitor(tipo).CapturarDigital(templates); }
            finally { m_leitores.ContinuarVerificacao(tipo); }
        }

        /// <summary>
        /// Returns only the message, so tests compare the exact error text each reader type
        /// produces.
        /// </summary>
        string Erro(TipoBiometria tipo, params byte[][] templates) => Assert.Throws<LeitorBiometricoException>(() => Capturar(tipo, templates)).Message;

        static Size Tamanho(byte[] imagem)
        {
            // The image bytes must decode as a bitmap; only its size is compared.
            using (var bitmap = new Bitmap(new MemoryStream(imagem))) return bitmap.Size;
        }

        /// <summary>
        /// Only the iDBio type keeps its name in the disconnect event; the other types send an
        /// empty name then.
        /// </summary>
        [Theory]
        [InlineData(TipoBiometria.Suprema, "Suprema (SFR300)", "")]
        [InlineData(TipoBiometria.SupremaVerde, "BioMiniAdv", "")]
        [InlineData(TipoBiometria.Innovatrics, "iDBio", "iDBio")]
        [InlineData(TipoBiometria.LC, "LC (USB)", "")]
        public void EstadoConexao_AvisaQuandoOLeitorEPlugadoEDesplugado(TipoBiometria tipo, string nome, string nomeAoDesplugar)
        {
            m_leitores.IniciarGerenciamento(tipo);

            Plugar();
            // Plugging in must raise a connected event with the reader's name, and the manager
            // must then report it as connected.
            Assert.Equal($"{tipo} True {nome}", ProximoEvento());
            Assert.True(m_leitores.ConsultarStatus(tipo));
            Assert.Equal(nome, m_leitores.ConsultarNome(tipo));

            Desplugar();
            Assert.Equal($"{tipo} False {nomeAoDesplugar}", ProximoEvento());
        }

        [Fact]
        public void Suprema_CapturaTemplateImagemEQualidadeEExigeOCentroDoDedo()
        {
            Plugar();
            ColocarDedo("polegar");
            var digital = Capturar(TipoBiometria.Suprema);

            // A Suprema capture gives a 384-byte template and a 288 x 320 image, with quality from
            // 1 to 100.
            Assert.Equal(384, digital.Template.Length);
            Assert.Equal(new Size(288, 320), Tamanho(digital.Imagem));
            Assert.InRange(digital.Qualidade, 1, 100);
            // The same finger captured again gives identical bytes, and a different finger gives
            // different ones.
            Assert.Equal(digital.Template, Capturar(TipoBiometria.Suprema).Template);
            ColocarDedo("indicador");
            Assert.NotEqual(digital.Template, Capturar(TipoBiometria.Suprema).Template);

            ((LeitorSuprema)m_leitores.BuscarInstanciaLeitor(TipoBiometria.Suprema)).DetectarCentroDedo = true;
            // With center detection on, this finger text must be refused with the centering
            // message.
            ColocarDedo("polegar 80 0");
            Assert.Equal("O centro do dedo não foi detectado na imagem. Por favor, tente posicionar o dedo no centro do leitor biométrico.", Erro(TipoBiometria.Suprema));
            TirarDedo();
            // With no finger, the error is a generic capture error.
            Assert.Equal("Houve um erro ao capturar a digital.", Erro(TipoBiometria.Suprema));
        }

        [Fact]
        public void SupremaVerde_CapturaDuasVezesEGuardaATemplateNoLeitor()
        {
            Plugar();
            ColocarDedo("polegar");

            var digital = Capturar(TipoBiometria.SupremaVerde);

            Assert.Equal(TipoBiometria.SupremaVerde, digital.Tipo);
            Assert.Equal(File.ReadAllBytes(Path.Combine(Leitor, "template1")), digital.Template);
            Assert.Equal(384, digital.Template.Length);
            Assert.Equal(new Size(256, 288), Tamanho(digital.Imagem));
            // After the capture the reader's "led" file must read "1 0".
            Assert.Equal("1 0", File.ReadAllText(Path.Combine(Leitor, "led")).Trim());
        }

        [Fact]
        public void SupremaVerde_ImagemEhADeOndeSaiATemplate()
        {
            Plugar();
            ColocarDedo("indicador");
            // For a 256 x 288 image this is 16 columns by 24 rows of blocks, 384 in all, each
            // holding 16 x 12 = 192 pixels. So block b sits at column b % 16 and row b / 16, and
            // its red mean becomes byte b.
            var digital = Capturar(TipoBiometria.SupremaVerde);

            // The stand-in's template holds the means of the image's 16 x 12 pixel blocks, row by row.
            using (var imagem = new Bitmap(new MemoryStream(digital.Imagem)))
                Assert.Equal(digital.Template, Enumerable.Range(0, 384).Select(b => (byte)(Enumerable.Range(0, 192).Sum(p => imagem.GetPixel(b % 16 * 16 + p % 16, b / 16 * 12 + p / 16).R) / 192)).ToArray());
        }

        [Fact]
        public void SupremaVerde_ErrosDoLeitorChegamPeloCodigo()
        {
            Plugar();
            // Plugged with no finger gives the capture error, and unplugged gives the
            // initialization error, each with its own text.
            Assert.Equal("Houve um erro ao capturar a digital", Erro(TipoBiometria.SupremaVerde));
            Desplugar();
            Assert.Equal("Não foi possível inicializar comunicação com o scanner", Erro(TipoBiometria.SupremaVerde));
        }

        [Fact]
        public void Innovatrics_CapturaEJuntaComDuasTemplatesDoMesmoDedo()
        {
            Plugar();
            // Three captures of one finger with different trailing numbers, which give different
            // templates.
            ColocarDedo("polegar 0 0");
            var primeira = Capturar(TipoBiometria.Innovatrics);
            ColocarDedo("polegar 2 0");
            var segunda = Capturar(TipoBiometria.Innovatrics);
            ColocarDedo("polegar 4 0");
            var terceira = Capturar(TipoBiometria.Innovatrics);

            // Passing two templates merges them with a new capture. The result has the length of a
            // single capture but differs from the capture taken last.
            var juntas = Capturar(TipoBiometria.Innovatrics, primeira.Template, segunda.Template);

            Assert.Equal(TipoBiometria.Innovatrics, juntas.Tipo);
            Assert.Equal(new Size(300, 400), Tamanho(juntas.Imagem));
            Assert.NotEqual(terceira.Template, juntas.Template);
            Assert.Equal(terceira.Template.Length, juntas.Template.Length);
            ColocarDedo("indicador");
            // A different finger against the given templates is refused, and no finger at all ends
            // in the capture timeout.
            Assert.Equal("Houve um erro ao capturar a digital.", Erro(TipoBiometria.Innovatrics, primeira.Template, segunda.Template));
            TirarDedo();
            Assert.Equal("Tempo de captura excedido", Erro(TipoBiometria.Innovatrics));
        }

        [Fact]
        public void LC_CapturaEConfereComAsTemplatesDadas()
        {
            Plugar();
            ColocarDedo("indicador");
            // A second finger's template is kept so the capture below can be checked against it.
            var outro = Capturar(TipoBiometria.LC).Template;
            ColocarDedo("polegar");
            var digital = Capturar(TipoBiometria.LC);

            Assert.Equal(TipoBiometria.LC, digital.Tipo);
            Assert.Equal(new Size(256, 360), Tamanho(digital.Imagem));
            // With the matching template among those given, the capture returns the current
            // finger's template.
            Assert.Equal(digital.Template, Capturar(TipoBiometria.LC, outro, digital.Template).Template);
            // Given only the other finger's template, the capture must fail with the mismatch
            // message.
            Assert.Equal("As digitais não conferem.", Erro(TipoBiometria.LC, outro));
            TirarDedo();
            Assert.Equal("Tempo de captura excedido", Erro(TipoBiometria.LC));
        }
    }
}
