/*
 * Works an SDK fingerprint reader for single captures and for connection monitoring.
 * CapturarDigital opens the reader, captures, optionally checks the capture against given
 * templates, builds a bitmap from the raw image and closes the reader in every case. A background
 * task started by IniciarVerificacao polls the reader every 500 ms and raises EstadoConexao when
 * the connected state changes. PausarVerificacao blocks until the loop stops opening the reader,
 * Continuar resumes it, and Parar ends it, waiting up to 5 seconds.
 */
using LCBio;
using System;
using System.Drawing;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;

namespace Galnelia.Comunicacao.Classes.LeitoresBiometricos
{
    /// <summary>
    /// The LC USB reader through its SDK (LCBio). A capture given templates to compare must match one of them.
    /// </summary>
    public class LeitorLC : ILeitorBiometrico
    {
        public event LeitorBiometricoEstadoConexaoEventHandler EstadoConexao;

        private readonly LeitorLCBio m_leitor = new LeitorLCBio();
        /// <summary>
        /// These flags form the pause handshake: the caller sets m_pausarVerificacaoEstado and
        /// waits, and the loop answers by setting m_verificacaoPausado on its next pass.
        /// </summary>
        private volatile bool m_pausarVerificacaoEstado;
        private volatile bool m_pararVerificacao;
        private volatile bool m_verificacaoPausado;
        /// <summary>
        /// Starts false, so the first event fires only once a reader is found.
        /// </summary>
        private bool m_ultimoEstado;
        private bool m_conectado;
        private string m_nome;
        private Task m_tarefaComunicacao;

        public DadosPessoaBiometria CapturarDigital(params byte[][] templateComparar)
        {
            if (m_leitor.Abrir() != Resultado.Ok)
                throw new LeitorBiometricoException("Não foi possível inicializar comunicação com o leitor biométrico.");

            try
            {
                var resultado = m_leitor.Capturar(out byte[] imagem, out int largura, out int altura, out byte[] template, out int qualidade);
                if (resultado == Resultado.TempoEsgotado)
                    throw new LeitorBiometricoException("Tempo de captura excedido");
                if (resultado != Resultado.Ok)
                    throw new LeitorBiometricoException("Houve um erro ao capturar a digital.");

                // When templates are given, at least one of them must match. A comparison that
                // does not return Ok counts as no match, and null or empty means no check.
                if (templateComparar != null && templateComparar.Length > 0 &&
                    !templateComparar.Any(x => m_leitor.Comparar(template, x, out bool conferem) == Resultado.Ok && conferem))
                    throw new LeitorBiometricoException("As digitais não conferem.");

                // The image holds one grey byte per pixel, row by row; with width 300, pixel (2,1)
                // is byte 302.
                var bitmap = new Bitmap(largura, altura);
                for (var y = 0; y < altura; y++)
                    for (var x = 0; x < largura; x++)
                        bitmap.SetPixel(x, y, Color.FromArgb(imagem[x + largura * y], imagem[x + largura * y], imagem[x + largura * y]));

                return new DadosPessoaBiometria
                {
                    Tipo = TipoBiometria.LC,
                    Template = template,
                    Qualidade = qualidade,
                    Imagem = ModuloGeral.ImagemParaBytes(bitmap)
                };
            }
            finally
            {
                m_leitor.Fechar();
            }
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
            // Polls every 100 ms until the loop answers, which can take up to a full 500 ms sleep.
            m_pausarVerificacaoEstado = true;
            while (!m_verificacaoPausado)
                Thread.Sleep(100);
        }

        public void ContinuarVerificacaoEstadoLeitorBiometrico()
        {
            // Both flags are cleared, so the next pause waits for a new answer from the loop.
            m_pausarVerificacaoEstado = false;
            m_verificacaoPausado = false;
        }

        public void PararVerificacaoEstadoLeitorBiometrico()
        {
            m_pararVerificacao = true;
            // Returns after 5 seconds even if the loop has not finished.
            m_tarefaComunicacao.Wait(TimeSpan.FromSeconds(5));
        }

        /// <summary>
        /// Every 500 ms opens the reader, reads its identity and closes it again; the event fires on each change.
        /// </summary>
        public void MonitorarEstadoLeitorBiometrico()
        {
            while (!m_pararVerificacao)
            {
                Thread.Sleep(500);
                // While paused, the loop only sleeps and answers again; it does not open the
                // reader.
                if (m_pausarVerificacaoEstado)
                {
                    m_verificacaoPausado = true;
                    continue;
                }

                if (m_leitor.Abrir() == Resultado.Ok && m_leitor.LerIdentificacao(out string serial, out string modelo) == Resultado.Ok)
                {
                    m_nome = "LC (" + modelo + ")";
                    m_conectado = true;
                }
                else
                {
                    m_nome = string.Empty;
                    m_conectado = false;
                }
                m_leitor.Fechar();

                // The event fires only when the connected state changes, not when only the name
                // changes.
                if (m_conectado != m_ultimoEstado)
                {
                    m_ultimoEstado = m_conectado;
                    EstadoConexao?.Invoke(TipoBiometria.LC, m_conectado, m_nome);
                }
            }

            // On stop, a reader that was connected is reported as disconnected with an empty name.
            if (m_conectado)
                EstadoConexao?.Invoke(TipoBiometria.LC, false, "");
        }
    }
}
