// Stand-in for the Suprema UFScanner .NET SDK (namespace Suprema): the manager, scanner and matcher members 028's
// LeitorSuprema calls, on readers kept as folders under $SUPREMA_DIR (default ./suprema), as LeitorUsb.cs says.
// Templates are 384 bytes (16x24 block means of a 288x320 image); with DetectCore on, a print whose centre lies off the
// middle of the sensor gives UFS_ERR_CORE_NOT_DETECTED.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Imaging;
using System.Linq;
using System.Runtime.InteropServices;
using LeitoresUsb;

namespace Suprema
{
    public enum UFS_STATUS
    {
        UFS_OK = 0,
        UFS_ERROR = -1,
        UFS_ERR_NOT_INITIALIZED = -202,
        UFS_ERR_CAPTURE_FAILED = -212,
        UFS_ERR_NO_CAPTURED_IMAGE = -213,
        UFS_ERR_CORE_NOT_DETECTED = -351
    }

    public class UFScannerManager
    {
        internal static string Pasta => LeitorUsb.Pasta("SUPREMA_DIR", "suprema");

        public UFScannerManager(ISynchronizeInvoke sincronizador) { }

        public List<UFScanner> Scanners { get; } = new List<UFScanner>();

        /// <summary>Finds the plugged readers; none plugged still initializes, with no scanners.</summary>
        public UFS_STATUS Init()
        {
            Scanners.Clear();
            Scanners.AddRange(LeitorUsb.Plugados(Pasta).Select(serial => new UFScanner(serial)));
            return UFS_STATUS.UFS_OK;
        }

        public UFS_STATUS Uninit()
        {
            Scanners.ForEach(x => x.Liberar());
            Scanners.Clear();
            return UFS_STATUS.UFS_OK;
        }
    }

    public class UFScanner
    {
        private const int LARGURA = 288, ALTURA = 320, RESOLUCAO = 500, COLUNAS = 16, LINHAS = 24;
        private readonly string m_serial;
        private bool m_aberto = true;
        private byte[] m_imagem;

        internal UFScanner(string serial)
        {
            m_serial = serial;
            ScannerType = LeitorUsb.Atributo(UFScannerManager.Pasta, serial, "modelo", "SFR300");
        }

        public int nTemplateType { get; set; }
        public bool DetectCore { get; set; }
        public string ScannerType { get; }

        internal void Liberar() => m_aberto = false;

        private UFS_STATUS Estado() => !m_aberto ? UFS_STATUS.UFS_ERR_NOT_INITIALIZED
            : LeitorUsb.Plugado(UFScannerManager.Pasta, m_serial) ? UFS_STATUS.UFS_OK : UFS_STATUS.UFS_ERROR;

        public UFS_STATUS ClearCaptureImageBuffer()
        {
            var estado = Estado();
            if (estado == UFS_STATUS.UFS_OK) m_imagem = null;
            return estado;
        }

        /// <summary>Waits for a finger on the sensor; with none the capture fails.</summary>
        public UFS_STATUS CaptureSingleImage()
        {
            var estado = Estado();
            if (estado != UFS_STATUS.UFS_OK) return estado;
            m_imagem = LeitorUsb.EsperarDedo(UFScannerManager.Pasta, m_serial, LARGURA, ALTURA);
            return m_imagem == null ? UFS_STATUS.UFS_ERR_CAPTURE_FAILED : UFS_STATUS.UFS_OK;
        }

        public UFS_STATUS Extract(byte[] template, out int tamanho, out int qualidade)
        {
            tamanho = qualidade = 0;
            var estado = Estado();
            if (estado != UFS_STATUS.UFS_OK) return estado;
            if (m_imagem == null) return UFS_STATUS.UFS_ERR_NO_CAPTURED_IMAGE;
            if (DetectCore && !CentroNoMeio()) return UFS_STATUS.UFS_ERR_CORE_NOT_DETECTED;
            var extraido = LeitorUsb.Template(m_imagem, LARGURA, ALTURA, COLUNAS, LINHAS);
            if (template == null || template.Length < extraido.Length) return UFS_STATUS.UFS_ERROR;
            extraido.CopyTo(template, 0);
            tamanho = extraido.Length;
            qualidade = LeitorUsb.Qualidade(m_imagem);
            return UFS_STATUS.UFS_OK;
        }

        /// <summary>The centre of the touched area lies within a sixth of the sensor from its middle.</summary>
        private bool CentroNoMeio()
        {
            var tocados = Enumerable.Range(0, m_imagem.Length).Where(i => m_imagem[i] < 255).ToList();
            return tocados.Count > 0 && Math.Abs(tocados.Average(i => i % LARGURA) - LARGURA / 2.0) <= LARGURA / 6.0
                                     && Math.Abs(tocados.Average(i => i / LARGURA) - ALTURA / 2.0) <= ALTURA / 6.0;
        }

        public UFS_STATUS GetCaptureImageBuffer(out Bitmap imagem, out int resolucao)
        {
            imagem = null;
            resolucao = 0;
            var estado = Estado();
            if (estado != UFS_STATUS.UFS_OK) return estado;
            if (m_imagem == null) return UFS_STATUS.UFS_ERR_NO_CAPTURED_IMAGE;
            imagem = new Bitmap(LARGURA, ALTURA, PixelFormat.Format24bppRgb);
            var dados = imagem.LockBits(new Rectangle(0, 0, LARGURA, ALTURA), ImageLockMode.WriteOnly, PixelFormat.Format24bppRgb);
            var linha = new byte[dados.Stride];
            for (int y = 0; y < ALTURA; y++)
            {
                for (int x = 0; x < LARGURA; x++) linha[3 * x] = linha[3 * x + 1] = linha[3 * x + 2] = m_imagem[y * LARGURA + x];
                Marshal.Copy(linha, 0, dados.Scan0 + y * dados.Stride, dados.Stride);
            }
            imagem.UnlockBits(dados);
            resolucao = RESOLUCAO;
            return UFS_STATUS.UFS_OK;
        }
    }

    /// <summary>The matcher LeitorSuprema creates; it calls none of its members.</summary>
    public class UFMatcher
    {
    }
}
