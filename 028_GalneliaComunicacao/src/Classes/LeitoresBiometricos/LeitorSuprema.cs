/*
 * Drives a Suprema fingerprint scanner through the Suprema SDK's UFScannerManager. The manager is
 * created once and is initialised and released around each use. CapturarDigital initialises the
 * manager, captures one image from the first scanner, extracts a fixed-size template and converts
 * the image to bytes. Each failure becomes a LeitorBiometricoException with a message for the
 * user. A background loop initialises the manager again every half second to see whether a scanner
 * is present, and raises EstadoConexao only when that changes. Pausing the loop lets a capture use
 * the shared manager while the loop neither initialises nor releases it.
 */
using Suprema;
using System;
using System.Drawing;
using System.Threading;
using System.Threading.Tasks;

namespace Galnelia.Comunicacao.Classes.LeitoresBiometricos
{
    public class LeitorSuprema : ILeitorBiometrico
    {
        // Eventos

        public event LeitorBiometricoEstadoConexaoEventHandler EstadoConexao;
        public delegate void EstadoConexaoEventHandler(TipoBiometria tipo, bool conectado, string nomeScanner);

        /// <summary>
        /// A capture whose reported quality is below this value is rejected after extraction.
        /// </summary>
        public int QualidadeMinima { get; set; }

        /// <summary>
        /// Copied into the scanner's DetectCore setting before each capture.
        /// </summary>
        public bool DetectarCentroDedo { get; set; }

        // Propriedades privadas

        private UFScannerManager m_gerenciadorSuprema;

        private volatile bool m_pausarVerificacaoEstado;
        private volatile bool m_pararVerificacao;
        private volatile bool m_verificacaoPausado;

        /// <summary>
        /// Holds the last state raised through EstadoConexao. It starts false, so the first event
        /// fires only once a scanner is found.
        /// </summary>
        private volatile bool m_ultimoEstado;

        private bool m_conectado;
        private string m_nome;

        private Task m_tarefaComunicacao;

        // Tamanho padrao do template em bytes

        const int UF_TEMPLATE_SIZE = 384;

        // Tipo de template utilizado

        const int TEMPLATE_TYPE_SUPREMA = 2001;

        public DadosPessoaBiometria CapturarDigital(params byte[][] templateComparar)
        {
            var autenticacao = new DadosPessoaBiometria();
            int nTimeOutCnt = 0;
            UFScanner Scanner = null;
            UFMatcher Matcher = null;

            try
            {
                if(m_gerenciadorSuprema == null)
                    m_gerenciadorSuprema = new UFScannerManager(null);

                if(Matcher == null)
                    Matcher = new UFMatcher();

                // Both conditions are evaluated. Capture goes ahead only when initialisation
                // succeeds and at least one scanner is listed; otherwise the connection error is
                // thrown.
                if ((m_gerenciadorSuprema.Init() == UFS_STATUS.UFS_OK) & (m_gerenciadorSuprema.Scanners.Count > 0))
                {
                    // Only the first scanner in the list is used when several are attached.
                    Scanner = m_gerenciadorSuprema.Scanners[0];

                    Scanner.ClearCaptureImageBuffer();
                    Scanner.nTemplateType = TEMPLATE_TYPE_SUPREMA;

                    Scanner.DetectCore = DetectarCentroDedo;

                    UFS_STATUS nResult = Scanner.CaptureSingleImage();
                    if (nResult == UFS_STATUS.UFS_OK)
                    {
                        // The buffer is sized to UF_TEMPLATE_SIZE before extraction writes into
                        // it. If extraction fails, it is reset to null so that the check below
                        // reports the error.
                        autenticacao.Template = new byte[UF_TEMPLATE_SIZE];
                        nResult = Scanner.Extract(autenticacao.Template, out nTimeOutCnt, out int quality);
                        if (nResult == UFS_STATUS.UFS_OK)
                        {
                            Scanner.GetCaptureImageBuffer(out Bitmap image, out nTimeOutCnt);
                            autenticacao.Qualidade = quality;
                            autenticacao.Imagem = ModuloGeral.ImagemParaBytes(image);
                        }
                        else
                            autenticacao.Template = null;
                    }
                    // This checks the status from extraction, or from capture if capture failed. A
                    // value in this range, such as -355, is reported as the finger centre not
                    // being found, ahead of the generic capture error.
                    if ((int)nResult >= -359 &&
                        (int)nResult <= -351)
                    {
                        throw new LeitorBiometricoException("O centro do dedo não foi detectado na imagem. Por favor, tente posicionar o dedo no centro do leitor biométrico.");
                    }

                    if (autenticacao.Template == null)
                    {
                        throw new LeitorBiometricoException("Houve um erro ao capturar a digital.");
                    }

                    // Reached only with a template, since the null case throws first. For example,
                    // quality 40 with QualidadeMinima 50 is rejected.
                    if(autenticacao.Qualidade < QualidadeMinima)
                    {
                        throw new LeitorBiometricoException("A imagem capturada não é de boa qualidade. Por favor, tente posicionar o dedo no centro do leitor biométrico.");
                    }

                    Scanner.ClearCaptureImageBuffer();
                }
                else
                {
                    throw new LeitorBiometricoException("Não foi possível inicializar comunicação com o leitor biométrico.");
                }
            }
            catch (LeitorBiometricoException)
            {
                // Messages already written for the user pass through unchanged; any other
                // exception is replaced by the generic error.
                throw;
            }
            catch (Exception)
            {
                throw new LeitorBiometricoException("Houve um erro inesperado ao comunicar com o leitor biométrico.");
              
            }
            finally
            {
                // The manager is released after every capture, whether it succeeded or failed.
                // Errors from releasing are ignored, so they cannot replace the capture's own
                // result or exception.
                try
                {
                    m_gerenciadorSuprema?.Uninit();
                }
                catch (Exception)
                { }
            }
            
            return autenticacao;
        }

        public bool ConsultarEstadoLeitorBiometrico()
        {
            return m_conectado;
        }

        public string ConsultarNomeLeitorBiometrico()
        {
            return m_nome;
        }

        public void IniciarVerificacaoEstadoLeitorBiometrico()
        {
            m_pararVerificacao = false;
            m_tarefaComunicacao = Task.Run(() => MonitorarEstadoLeitorBiometrico());
        }

        public void PausarVerificacaoEstadoLeitorBiometrico()
        {
            m_pausarVerificacaoEstado = true;
            while (!m_verificacaoPausado)
                Thread.Sleep(100);
        }

        public void ContinuarVerificacaoEstadoLeitorBiometrico()
        {
            m_pausarVerificacaoEstado = false;
            m_verificacaoPausado = false;
        }

        public void PararVerificacaoEstadoLeitorBiometrico()
        {
            m_pararVerificacao = true;
            m_tarefaComunicacao.Wait(TimeSpan.FromSeconds(5));
        }

        public void MonitorarEstadoLeitorBiometrico()
        {
            try
            {
                // The manager is created once, before the loop starts. If that fails, the
                // monitoring task ends with a LeitorBiometricoException.
                if (m_gerenciadorSuprema == null)
                    m_gerenciadorSuprema = new UFScannerManager(null);
            }
            catch (Exception)
            {
                throw new LeitorBiometricoException("Não foi possível inicializar comunicação com o leitor biométrico.");
            }

            while (!m_pararVerificacao)
            {
                try
                {
                    Thread.Sleep(500);
                    if (m_pausarVerificacaoEstado)
                    {
                        // The pause is acknowledged before the manager is touched, so a capture
                        // waiting on this flag never overlaps an Init from this loop.
                        m_verificacaoPausado = true;
                        continue;
                    }

                    if (m_gerenciadorSuprema.Init() == UFS_STATUS.UFS_OK && m_gerenciadorSuprema.Scanners.Count > 0)
                    {
                        var scanner = m_gerenciadorSuprema.Scanners[0];
                        // The name includes the scanner type reported by the SDK.
                        m_nome = "Suprema (" + scanner.ScannerType.ToString() + ")";
                        m_conectado = true;
                    }
                    else
                    {
                        m_nome = string.Empty;
                        m_conectado = false;
                    }

                    if (m_conectado != m_ultimoEstado)
                    {
                        m_ultimoEstado = m_conectado;
                        EstadoConexao?.Invoke(TipoBiometria.Suprema, m_conectado, m_nome);
                    }

                    // Released at the end of every cycle so that the next cycle, or a capture, can
                    // initialise it again.
                    m_gerenciadorSuprema.Uninit();
                }
                catch (Exception)
                {
                    // An exception during a cycle is swallowed after the manager is released, and
                    // polling continues with the next cycle.
                    m_gerenciadorSuprema?.Uninit();
                }   
            }

            // On stop, a scanner last seen connected is reported once as disconnected.
            if (m_conectado)
            {
                EstadoConexao?.Invoke(TipoBiometria.Suprema, false, "");
            }
        }
    }
}
