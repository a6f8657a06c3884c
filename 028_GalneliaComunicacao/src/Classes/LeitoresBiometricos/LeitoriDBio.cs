/*
 * Wraps a reader driven by the ControliD CIDBio library behind ILeitorBiometrico. A background
 * loop, started by IniciarVerificacaoEstadoLeitorBiometrico, asks the device for its info every
 * 500 ms. It caches the connection state and name and raises EstadoConexao only when the state
 * changes. Flags shared with the caller's thread pause and stop the loop. CapturarDigital
 * initializes the library and captures image and template together. It can merge two earlier
 * templates into the new one, and it returns the image as the bytes of a generated grayscale
 * Bitmap.
 */
using ControliD;
using System;
using System.Drawing;
using System.Threading;
using System.Threading.Tasks;


namespace Galnelia.Comunicacao.Classes.LeitoresBiometricos
{
    public class LeitoriDBio : ILeitorBiometrico
    {
        #region Eventos

        public event LeitorBiometricoEstadoConexaoEventHandler EstadoConexao;

        #endregion


        #region Variáveis

        private CIDBio m_idBio;
        private bool m_pausarVerificacaoEstado;
        private bool m_pararVerificacao;
        private bool m_verificacaoPausado;
        private bool m_ultimoEstado;
        private bool m_conectado;
        private string m_nome;
        private DateTime m_tempoUltimaPausa;
        private Task m_tarefaComunicacao;

        #endregion


        #region Construtor

        public LeitoriDBio()
        {
            m_idBio = new CIDBio();
        }

        #endregion


        #region Métodos Públicos

        public DadosPessoaBiometria CapturarDigital(params byte[][] templateComparar)
        {
            if (CIDBio.Init() != RetCode.E_OK)
                throw new LeitorBiometricoException("Não foi possível inicializar comunicação com o leitor biométrico.");

            // A timeout gets its own message; any other non-OK code gets the generic capture
            // message.
            RetCode result = m_idBio.CaptureImageAndTemplate(out string template, out byte[] imageBuf, out uint width, out uint height, out int quality);
            if (result != RetCode.E_OK)
            {
                if (result == RetCode.E_TIMEOUT)
                    throw new LeitorBiometricoException("Tempo de captura excedido");
                else
                    throw new LeitorBiometricoException("Houve um erro ao capturar a digital.");
            }

            var imagem = ExtrairByteArray(GerarBitmap(imageBuf, width, height));

            // Only exactly two earlier templates trigger a merge; null or any other count returns
            // the single new template.
            if (templateComparar != null && templateComparar.Length == 2)
            {
                // The earlier templates are decoded with Encoding.Default, while the result is
                // encoded with ASCII below.
                result = m_idBio.MergeTemplates(System.Text.Encoding.Default.GetString(templateComparar[0]),
                  System.Text.Encoding.Default.GetString(templateComparar[1]),
                  template, out template);

                if (result != RetCode.E_OK)
                    throw new LeitorBiometricoException("Houve um erro ao capturar a digital.");
            }

            return new DadosPessoaBiometria() 
            {
                Imagem = imagem,
                Qualidade = quality,
                Template = System.Text.Encoding.ASCII.GetBytes(template),
                Tipo = TipoBiometria.Innovatrics
            };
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
            m_tarefaComunicacao = Task.Run(() => { MonitorarEstadoLeitorBiometrico(); });
        }

        public void PausarVerificacaoEstadoLeitorBiometrico()
        {
            m_pausarVerificacaoEstado = true;
            // Waits at most 10 s for the loop's acknowledgement and returns afterwards even if
            // none came.
            m_tempoUltimaPausa = DateTime.Now;

            while (!m_verificacaoPausado && DateTime.Now < m_tempoUltimaPausa.AddSeconds(10))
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
            while (!m_pararVerificacao)
            {
                try
                {
                    Thread.Sleep(500);

                    if (m_pausarVerificacaoEstado)
                    {
                        m_verificacaoPausado = true;
                        continue;
                    }

                    // On failure m_nome keeps the last reported name, so the disconnection event
                    // carries that name.
                    if (m_idBio.GetDeviceInfo(out string serialNumber, out string versao, out string nome) == RetCode.E_OK)
                    {
                        m_nome = nome;
                        m_conectado = true;
                    }
                    else
                    {
                        m_conectado = false;
                    }


                    if (m_conectado != m_ultimoEstado)
                    {
                        m_ultimoEstado = m_conectado;
                        EstadoConexao?.Invoke(TipoBiometria.Innovatrics, m_conectado, m_nome);
                    }

                    // The library is terminated after every probe and in the catch as well, so
                    // each tick starts from a fresh state.
                    CIDBio.Terminate();
                }
                catch (Exception)
                {
                    CIDBio.Terminate();
                }
            }

            // If the last known state was connected, a final disconnected event with an empty name
            // is raised when the loop ends.
            if (m_conectado)
                EstadoConexao?.Invoke(TipoBiometria.Innovatrics, false, "");
        }

        #endregion


        #region Métodos Privados

        private Bitmap GerarBitmap(byte[] imageBuf, uint largura, uint altura)
        {
            // imageBuf is read row by row with index x + width × y; for width 256, pixel (3, 2)
            // reads index 3 + 512 = 515, and that byte is used for red, green and blue.
            var image = new Bitmap((int)largura, (int)altura);
            System.Drawing.Color mycolor;
            mycolor = new System.Drawing.Color();
            for (var i = 0; i < image.Width; ++i)
            {
                for (var j = 0; j < image.Height; ++j)
                {
                    mycolor = System.Drawing.Color.FromArgb(imageBuf[i + image.Width * j], imageBuf[i + image.Width * j], imageBuf[i + image.Width * j]);
                    image.SetPixel(i, j, mycolor);
                }
            }
            return image;
        }

        private static byte[] ExtrairByteArray(Image img)
        {
            // ImageConverter serializes the Bitmap into an encoded image byte array, which becomes
            // DadosPessoaBiometria.Imagem.
            var converter = new ImageConverter();
            return (byte[])converter.ConvertTo(img, typeof(byte[]));
        }

        #endregion
    }
}
