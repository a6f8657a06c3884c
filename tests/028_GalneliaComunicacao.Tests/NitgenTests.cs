/*
 * Tests drive the fingerprint reader through a GerenciamentoLeitores owned by each test instance.
 * The test plugs the reader in or out and places a generated finger image with the static Leitor
 * calls, then reads events or captures through the manager. xUnit builds a new instance for each
 * test, so each test gets its own manager and its own NBIOBSP_DIR folder, and Dispose releases
 * both.
 */
using System;
using System.Collections.Concurrent;
using System.Drawing;
using System.IO;
using System.Linq;
using Galnelia.Comunicacao.Classes.LeitoresBiometricos;
using NITGEN.SDK.NBioBSP;
using Xunit;

namespace Galnelia.Comunicacao.Tests
{
    /// <summary>
    /// The Nitgen reader as the service manages it (GerenciamentoLeitores): each call starts 031 from the test folder,
    /// and 031 reads the reader stand-in (NITGEN.SDK.NBioBSP), whose reader is plugged in and touched by this test.
    /// </summary>
    public class NitgenTests : IDisposable
    {
        const string SERIAL = "NH-0001";
        const uint LARGURA = 248, ALTURA = 292;

        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "nbiobsp-" + Guid.NewGuid().ToString("N"));
        readonly GerenciamentoLeitores m_leitores = new GerenciamentoLeitores();

        public NitgenTests()
        {
            // Set in the constructor, before the test touches the reader, so every call of the
            // test sees this instance's folder. The variable is process-wide.
            Environment.SetEnvironmentVariable("NBIOBSP_DIR", m_pasta);
        }

        public void Dispose()
        {
            // Management is stopped before the folder is removed, and the delete is recursive.
            m_leitores.PararGerenciamento();
            if (Directory.Exists(m_pasta)) Directory.Delete(m_pasta, true);
        }

        /// <summary>
        /// Fills LARGURA × ALTURA = 72416 bytes row by row with 128 + 100·sin(column/7 + row/11 +
        /// fase), where integer division by LARGURA gives the row, so values stay within 28..228.
        /// For pixel (7, 0) at phase 0 that is 128 + 100·sin(1) ≈ 212. A phase of π negates the
        /// sine and inverts the pattern.
        /// </summary>
        static byte[] Dedo(double fase) =>
            Enumerable.Range(0, (int)(LARGURA * ALTURA)).Select(i => (byte)(128 + 100 * Math.Sin(i % LARGURA / 7.0 + i / LARGURA / 11.0 + fase))).ToArray();

        [Fact]
        public void EstadoConexao_AvisaQuandoOLeitorEConectadoEDesconectado()
        {
            // The handler may run on the manager's thread, and the blocking collection lets the
            // test wait for each report with a timeout. It is subscribed before
            // IniciarGerenciamento so the first report is not lost.
            var eventos = new BlockingCollection<string>();
            m_leitores.EstadoConexao += (tipo, conectado, nome) => eventos.Add($"{tipo} {conectado} {nome}");
            m_leitores.IniciarGerenciamento(TipoBiometria.Nitgen);

            Leitor.Conectar(SERIAL, true);
            Assert.True(eventos.TryTake(out var conectado, TimeSpan.FromSeconds(20)));
            Assert.Equal("Nitgen True NITGEN USB", conectado);
            Assert.True(m_leitores.ConsultarStatus(TipoBiometria.Nitgen));

            Leitor.Conectar(SERIAL, false);
            Assert.True(eventos.TryTake(out var desconectado, TimeSpan.FromSeconds(20)));
            // On disconnect the device name arrives empty, which leaves only a trailing space
            // after the flag.
            Assert.Equal("Nitgen False ", desconectado);
        }

        [Fact]
        public void CapturarDigital_DevolveTemplateQualidadeEImagemJpeg()
        {
            Leitor.Conectar(SERIAL, true);
            Leitor.ColocarDedo(SERIAL, Dedo(0), LARGURA, ALTURA);

            // Capture goes straight to the instance the manager returns, with no
            // IniciarGerenciamento call.
            var digital = m_leitores.BuscarInstanciaLeitor(TipoBiometria.Nitgen).CapturarDigital();

            Assert.Equal(TipoBiometria.FingerPrint, digital.Tipo);
            Assert.Equal(55, digital.Qualidade);
            Assert.Equal(260, digital.Template.Length);
            using (var imagem = new Bitmap(new MemoryStream(digital.Imagem)))
            {
                Assert.Equal(new Size((int)LARGURA, (int)ALTURA), imagem.Size);
                // The range allows for JPEG loss around the 212 that Dedo computes for this pixel.
                Assert.InRange(imagem.GetPixel(7, 0).R, 190, 240);
            }
        }

        [Fact]
        public void CapturarDigital_ComparaComATemplateDada()
        {
            Leitor.Conectar(SERIAL, true);
            Leitor.ColocarDedo(SERIAL, Dedo(0), LARGURA, ALTURA);
            var leitor = m_leitores.BuscarInstanciaLeitor(TipoBiometria.Nitgen);
            // A capture with no argument gives the template used below as the enrolled one.
            var cadastrada = leitor.CapturarDigital().Template;

            // Phase 0.05 shifts the pattern slightly, so the comparison must accept it. Phase π
            // inverts it, so it must be refused with the message below.
            Leitor.ColocarDedo(SERIAL, Dedo(0.05), LARGURA, ALTURA);
            Assert.NotNull(leitor.CapturarDigital(cadastrada).Template);

            Leitor.ColocarDedo(SERIAL, Dedo(Math.PI), LARGURA, ALTURA);
            var erro = Assert.Throws<ComunicacaoException>(() => leitor.CapturarDigital(cadastrada));
            Assert.Equal("As digitais não conferem.", erro.Message);
        }
    }
}
