/*
 * Drives a fingerprint reader through a native DLL loaded at run time. The library and its nine
 * exports are bound to Cdecl delegates the first time MonitorarEstadoLeitorBiometrico runs, so
 * monitoring must have started before CapturarDigital calls any of them. The monitor loop runs on
 * a Task.Run thread. It probes the device every 500 ms with init, LED and uninit calls and raises
 * EstadoConexao only when the state changes. Pause, resume and stop work through boolean flags
 * shared with that loop. CapturarDigital opens a session and captures twice, builds an 8-bit BMP
 * from the downloaded raw image, and keeps the stored template. Native failures become
 * LeitorBiometricoException built from the library's last-error text.
 */
using System;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text;
using System.Threading;
using System.Threading.Tasks;


namespace Galnelia.Comunicacao.Classes.LeitoresBiometricos
{
    public class LeitorBioMiniAdv : ILeitorBiometrico
    {
        #region Bibliotecas

        /// <summary>
        /// Carrega dinamicamente uma DLL para o processo de chamada e retorna um handle do módulo.
        /// </summary>
        [DllImport("kernel32.dll")]
        private static extern IntPtr LoadLibrary(string nomeDllParaCarregar);

        /// <summary>
        /// Recupera o endereço de uma função exportada ou uma variável de dentro da DLL.
        /// </summary>
        [DllImport("kernel32.dll")]
        private static extern IntPtr GetProcAddress(IntPtr hModule, string nomeFuncao);

        [DllImport("kernel32.dll")]
        private static extern bool FreeLibrary(string nomeDllParaLiberar);

        #endregion


        #region Enumerador

        /// <summary>
        /// The helpers treat only a return of 0 as failure, while the monitor loop counts a probe
        /// as connected only when both calls return exactly 1.
        /// </summary>
        private enum ResultadoComunicacao : int
        {
            Ok = 1,
            Erro = 0
        }

        #endregion


        #region Eventos

        public event LeitorBiometricoEstadoConexaoEventHandler EstadoConexao;
        public delegate void EstadoConexaoEventHandler(TipoBiometria tipo, bool conectado, string nomeScanner);

        #endregion


        #region Delegates

        [UnmanagedFunctionPointer(CallingConvention.Cdecl)]
        private delegate int bioMini_captureImage(ref byte capturedOut);

        [UnmanagedFunctionPointer(CallingConvention.Cdecl)]
        private delegate int bioMini_clearCaptureImageBuffer();

        [UnmanagedFunctionPointer(CallingConvention.Cdecl)]
        private delegate int bioMini_downloadImage(byte[] bufOut, ref uint bufLenOut);

        [UnmanagedFunctionPointer(CallingConvention.Cdecl)]
        private delegate int bioMini_extractTemplate(byte[] bufOut, ref uint bufLenOut);

        [UnmanagedFunctionPointer(CallingConvention.Cdecl)]
        private delegate int bioMini_getLastError(StringBuilder messageOut, uint maxMessageLen);

        [UnmanagedFunctionPointer(CallingConvention.Cdecl)]
        private delegate int bioMini_init();

        /// <summary>
        /// The program string is marshalled as ANSI; the code passes "1" before capturing and "0"
        /// while probing.
        /// </summary>
        [UnmanagedFunctionPointer(CallingConvention.Cdecl, CharSet = CharSet.Ansi)]
        private delegate int bioMini_setLedLight(string program, uint msInterval);

        [UnmanagedFunctionPointer(CallingConvention.Cdecl)]
        private delegate int bioMini_storeTemplate(ushort index, byte[] bufOut, ref uint bufLenOut);

        [UnmanagedFunctionPointer(CallingConvention.Cdecl)]
        private delegate int bioMini_uninit();

        #endregion


        #region Variáveis

        private bioMini_init m_bioMini_init;
        private bioMini_uninit m_bioMini_uninit;
        private bioMini_clearCaptureImageBuffer m_bioMini_clearCaptureImageBuffer;
        private bioMini_captureImage m_bioMini_captureImage;
        private bioMini_downloadImage m_bioMini_downloadImage;
        private bioMini_extractTemplate m_bioMini_extractTemplate;
        private bioMini_storeTemplate m_bioMini_storeTemplate;
        private bioMini_getLastError m_bioMini_getLastError;
        private bioMini_setLedLight m_bioMini_setLedLight;

        /// <summary>
        /// Stays IntPtr.Zero if LoadLibrary fails, so DllCarregada remains false and the next
        /// monitor run tries loading again.
        /// </summary>
        private IntPtr m_ponteiroDll = IntPtr.Zero;
        private Task m_tarefaComunicacao;
        /// <summary>
        /// m_pausarVerificacaoEstado is the caller's pause request and m_verificacaoPausado is the
        /// loop's acknowledgement; both are read and written across the caller's thread and the
        /// monitor task.
        /// </summary>
        private bool m_pausarVerificacaoEstado;
        private bool m_pararVerificacao;
        private bool m_verificacaoPausado;
        /// <summary>
        /// Last state reported through EstadoConexao; it starts false, so no event is raised until
        /// the first successful probe.
        /// </summary>
        private bool m_ultimoEstado;
        private bool m_conectado;
        private string m_nome;
        private DadosPessoaBiometria m_dadosBiometria;

        /// <summary>
        /// IMAGEM_X and IMAGEM_Y are the width and height handed to WriteBmpIntoBuffer;
        /// TAMANHO_IMAGEM equals 256 × 288 = 73728.
        /// </summary>
        private const int IMAGEM_X = 256;       //Constantes que não sei pra que servem, mas funciona
        private const int IMAGEM_Y = 288;
        private const int TAMANHO_IMAGEM = 73728;
        /// <summary>
        /// Buffers of TAMANHO_IMGBMP + 1 = 74806 bytes hold exactly the 1078 header bytes plus the
        /// 73728 pixel bytes that WriteBmpIntoBuffer writes.
        /// </summary>
        private const int TAMANHO_IMGBMP = 74805;
        /// <summary>
        /// TAMANHO_TEMPLATE sizes the second template buffer and is the length passed in to both
        /// extractions; only the first TAMANHO_TEMPLATE_VALIDO bytes are returned as the template.
        /// </summary>
        private const uint TAMANHO_TEMPLATE = 768;
        private const uint TAMANHO_TEMPLATE_VALIDO = 384;

        #endregion


        #region Propriedades

        private bool DllCarregada { get { return m_ponteiroDll != IntPtr.Zero; } }

        #endregion


        #region Métodos Públicos

        /// <summary>
        /// Uses the same init/uninit entry points as the monitor loop; pausing the loop first with
        /// PausarVerificacaoEstadoLeitorBiometrico keeps its probes from running during the capture
        /// session.
        /// </summary>
        public DadosPessoaBiometria CapturarDigital(params byte[][] templateComparar)
        {
            var templateCompararArray1 = new byte[TAMANHO_IMGBMP + 1];
            uint templateCompararArray1Length = TAMANHO_TEMPLATE;

            var templateCompararArray2 = new byte[TAMANHO_TEMPLATE + 1];
            uint TemplateLength = TAMANHO_TEMPLATE;

            // A fresh result per call; Imagem is filled after the download and Template after the
            // store, so an early return carries only what was reached.
            m_dadosBiometria = new DadosPessoaBiometria()
            {
                Tipo = TipoBiometria.SupremaVerde
            };

            // Each helper either returns Ok or throws LeitorBiometricoException through
            // ObterUltimoErro; this first call sits outside the try.
            if (IniciarHamster() == ResultadoComunicacao.Erro)
            {
                FinalizarHamster();
                throw new LeitorBiometricoException("Não foi possível inicializar comunicação com o leitor biométrico.");
            }

            try
            {
                if (ClearCaptureImageBuffer() == ResultadoComunicacao.Erro)
                {
                    FinalizarHamster();
                    return m_dadosBiometria;
                }

                if (LigarLed() == ResultadoComunicacao.Erro)
                {
                    FinalizarHamster();
                    return m_dadosBiometria;
                }

                if (CapturarBiometria() == ResultadoComunicacao.Erro)
                {
                    FinalizarHamster();
                    return m_dadosBiometria;
                }

                if (ObterImagemBiometria() == ResultadoComunicacao.Erro)
                {
                    FinalizarHamster();
                    return m_dadosBiometria;
                }

                if (ExtrairTemplate(templateCompararArray1, ref templateCompararArray1Length) == ResultadoComunicacao.Erro)
                {
                    FinalizarHamster();
                    return m_dadosBiometria;
                }

                // The template that is stored and returned comes from this second capture; the
                // first extraction only fills the local buffer.
                if (CapturarBiometria() == ResultadoComunicacao.Erro)
                {
                    FinalizarHamster();
                    return m_dadosBiometria;
                }

                if (ExtrairTemplate(templateCompararArray2, ref TemplateLength) == ResultadoComunicacao.Erro)
                {
                    FinalizarHamster();
                    return m_dadosBiometria;
                }

                ArmazenarTemplate(templateCompararArray2, ref TemplateLength);
            }
            catch
            {
                // Calls uninit directly rather than FinalizarHamster, because FinalizarHamster
                // throws on failure and would replace the exception being rethrown; throw keeps
                // the original stack trace.
                m_bioMini_uninit();
                throw;
            }
            
            FinalizarHamster();
            return m_dadosBiometria;
        }

        public bool ConsultarEstadoLeitorBiometrico()
        {
            // Cached value written by the monitor loop; the device is not queried here.
            return m_conectado;
        }

        public string ConsultarNomeLeitorBiometrico()
        {
            return m_nome;
        }

        public void IniciarVerificacaoEstadoLeitorBiometrico()
        {
            m_pararVerificacao = false;
            // The task is kept so PararVerificacaoEstadoLeitorBiometrico can wait on it.
            m_tarefaComunicacao = Task.Run(() => { MonitorarEstadoLeitorBiometrico(); });
        }

        public void PausarVerificacaoEstadoLeitorBiometrico()
        {
            // There is no timeout: this returns only after the monitor loop sets
            // m_verificacaoPausado, which it does on its next 500 ms tick.
            m_pausarVerificacaoEstado = true;

            while (!m_verificacaoPausado)
                Thread.Sleep(100);
        }

        public void ContinuarVerificacaoEstadoLeitorBiometrico()
        {
            // Both flags are cleared so that a later pause waits for a fresh acknowledgement
            // instead of returning at once.
            m_pausarVerificacaoEstado = false;
            m_verificacaoPausado = false;
        }

        public void PararVerificacaoEstadoLeitorBiometrico()
        {
            m_pararVerificacao = true;
            // Waits at most 5 s; the loop sees the flag only after its current 500 ms sleep and
            // probe.
            m_tarefaComunicacao.Wait(TimeSpan.FromSeconds(5));
        }

        #endregion


        #region Métodos Carregamento Leitor Hamster

        private void CarregarDll()
        {
            // Loads by bare file name, so the usual Windows DLL search order decides which file is
            // used.
            m_ponteiroDll = LoadLibrary("BioMiniAdv.dll");
        }

        private void CarregarFuncoes()
        {
            // Each export is looked up by name and wrapped as a managed delegate of the matching
            // signature.
            m_bioMini_init = (bioMini_init)Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_init"), typeof(bioMini_init));
            m_bioMini_uninit = (bioMini_uninit)Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_uninit"), typeof(bioMini_uninit));
            m_bioMini_clearCaptureImageBuffer = (bioMini_clearCaptureImageBuffer)Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_clearCaptureImageBuffer"), typeof(bioMini_clearCaptureImageBuffer));
            m_bioMini_captureImage = (bioMini_captureImage)Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_captureImage"), typeof(bioMini_captureImage));
            m_bioMini_downloadImage = (bioMini_downloadImage)Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_downloadImage"), typeof(bioMini_downloadImage));
            m_bioMini_extractTemplate = (bioMini_extractTemplate)Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_extractTemplate"), typeof(bioMini_extractTemplate));
            m_bioMini_storeTemplate = (bioMini_storeTemplate)Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_storeTemplate"), typeof(bioMini_storeTemplate));
            m_bioMini_getLastError = (bioMini_getLastError)Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_getLastError"), typeof(bioMini_getLastError));
            m_bioMini_setLedLight = (bioMini_setLedLight)Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_setLedLight"), typeof(bioMini_setLedLight));
        }

        #endregion


        #region Métodos Hamster

        private void ObterUltimoErro()
        {
            // The 256-character capacity is passed as the maximum message length; the method
            // always throws, so code after a failing native call in the helpers does not run.
            var builder = new StringBuilder();
            builder.Capacity = 256;

            m_bioMini_getLastError(builder, Convert.ToUInt32(builder.Capacity)).ToString();
            throw new LeitorBiometricoException(RetornarMensagemErro(builder.ToString()));
        }

        private string RetornarMensagemErro(string erro)
        {
            // Expects the text split by '|' with the numeric code in the second field; the switch
            // matches that field as a string.
            string[] divisaoErro = erro.Split('|');

            //código retornado pelo IBioMini_DeviceResultCodeToString
            string erroDescricao = null;

            // Six codes are mapped; three give the connection message, two the capture message and
            // one the mismatch message; any other code is reported with the full raw text.
            switch (divisaoErro[1])
            {
                //IBioMini_ErrDeviceUnplugged
                case "262":
                    erroDescricao = "Não foi possível inicializar comunicação com o scanner";
                    break;
                //IBioMini_ErrDriverNotInstalled
                case "519":
                    erroDescricao = "Não foi possível inicializar comunicação com o scanner";
                    break;
                //IBioMini_ErrDeviceUnconnected
                case "575":
                    erroDescricao = "Não foi possível inicializar comunicação com o scanner";
                    break;
                //IBioMini_ErrLiveCheckFailed se love checkin for true no DeviceInformation
                case "619":
                    erroDescricao = "Houve um erro ao capturar a digital";
                    break;
                //IBioMini_ErrMismatch
                case "668":
                    erroDescricao = "As digitais informadas são diferentes";
                    break;
                //IBioMini_ErrCaptureTimeout
                case "788":
                    erroDescricao = "Houve um erro ao capturar a digital";
                    break;
                default:
                    erroDescricao = "Erro não previsto: " + erro;
                    break;
            }

            return erroDescricao;
        }

        /// <summary>Inicializa o Scanner</summary>
        /// <returns>Ok</returns>
        private ResultadoComunicacao IniciarHamster()
        {
            if (m_bioMini_init() == ((int)ResultadoComunicacao.Erro))
                ObterUltimoErro();

            return ResultadoComunicacao.Ok;
        }

        /// <summary>Finaliza a comunicação com o Scanner </summary>
        /// <returns>Ok</returns>
        private ResultadoComunicacao FinalizarHamster()
        {
            if (m_bioMini_uninit() == ((int)ResultadoComunicacao.Erro))
                ObterUltimoErro();

            return ResultadoComunicacao.Ok;
        }

        private ResultadoComunicacao LigarLed()
        {
            if (m_bioMini_setLedLight("1", 0) == ((int)ResultadoComunicacao.Erro))
                ObterUltimoErro();

            return ResultadoComunicacao.Ok;
        }

        /// <summary>Limpa o buffer de capturas do Scanner</summary>
        /// <returns>Ok</returns>
        private ResultadoComunicacao ClearCaptureImageBuffer()
        {
            if (m_bioMini_clearCaptureImageBuffer() == ((int)ResultadoComunicacao.Erro))
                ObterUltimoErro();

            return ResultadoComunicacao.Ok;
        }

        /// <summary>Converte imagem no formato BMP</summary>
        /// <returns>Array de byte da imagem no formato BMP</returns>
        private byte[] WriteBmpIntoBuffer(uint imageX, uint imageY, byte[] input, ref uint outputLen)
        {
            // The first 1078 bytes hold the file and info headers followed by the palette; tmp is
            // 74806 bytes, header plus pixels.
            byte[] bmp = new byte[1078];
            byte[] tmp = new byte[TAMANHO_IMGBMP + 1];

            bmp[0] = 66;
            bmp[1] = 77;
            bmp[2] = 0;
            bmp[3] = 0;
            bmp[4] = 0;
            bmp[5] = 0;
            bmp[6] = 0;
            bmp[7] = 0;
            bmp[8] = 0;
            bmp[9] = 0;
            bmp[10] = 54;
            bmp[11] = 4;
            bmp[12] = 0;
            bmp[13] = 0;
            bmp[14] = 40;
            bmp[15] = 0;
            bmp[16] = 0;
            bmp[17] = 0;
            bmp[18] = 0;
            bmp[19] = 0;
            bmp[20] = 0;
            bmp[21] = 0;
            bmp[22] = 0;
            bmp[23] = 0;
            bmp[24] = 0;
            bmp[25] = 0;
            bmp[26] = 1;
            bmp[27] = 0;
            bmp[28] = 8;
            bmp[29] = 0;
            bmp[30] = 0;
            bmp[31] = 0;
            bmp[32] = 0;
            bmp[33] = 0;
            bmp[34] = 0;
            bmp[35] = 0;
            bmp[36] = 0;
            bmp[37] = 0;
            bmp[38] = 0;
            bmp[39] = 0;
            bmp[40] = 0;
            bmp[41] = 0;
            bmp[42] = 0;
            bmp[43] = 0;
            bmp[44] = 0;
            bmp[45] = 0;
            bmp[46] = 0;
            bmp[47] = 0;
            bmp[48] = 0;
            bmp[49] = 0;
            bmp[50] = 0;
            bmp[51] = 0;
            bmp[52] = 0;
            bmp[53] = 0;

            // Width and height are written least significant byte first into bytes 18–21 and
            // 22–25; for 256 × 288 that gives 0,1,0,0 and 32,1,0,0.
            long tmplong = imageX;
            bmp[18] = Convert.ToByte(tmplong & 0xFF);
            tmplong >>= 8;
            bmp[19] = Convert.ToByte(tmplong & 0xFF);
            tmplong >>= 8;
            bmp[20] = Convert.ToByte(tmplong & 0xFF);
            tmplong >>= 8;
            bmp[21] = Convert.ToByte(tmplong & 0xFF);
            tmplong >>= 8;
            tmplong = imageY;
            bmp[22] = Convert.ToByte(tmplong & 0xFF);
            tmplong >>= 8;
            bmp[23] = Convert.ToByte(tmplong & 0xFF);
            tmplong >>= 8;
            bmp[24] = Convert.ToByte(tmplong & 0xFF);
            tmplong >>= 8;
            bmp[25] = Convert.ToByte(tmplong & 0xFF);
            tmplong >>= 8;

            var i = 0;

            // Fills 256 palette entries of 4 bytes each, from byte 54 to 1077, with entry i set to
            // i,i,i,0, so a pixel value v shows as gray level v.
            for (int j = 54; j <= 1077; j = j + 4)
            {
                bmp[j] = Convert.ToByte(i);
                bmp[j + 1] = Convert.ToByte(i);
                bmp[j + 2] = Convert.ToByte(i);
                bmp[j + 3] = 0;
                i++;
            }

            // outputLen starts at the header size and grows by one row per iteration: 1078 + 288 ×
            // 256 = 74806, matching tmp.Length.
            outputLen = 1078;
            Array.Copy(bmp, tmp, bmp.Length); //'copy bitmap file header to the im

            // BMP rows are stored bottom-up, so the last row of the input is written first. For
            // 256 × 288, row 287 goes to offset 1078.
            for (int i1 = (int)imageY - 1; i1 >= 0; i1--) //'read the image, the bitmap is upside down so we will read it from bottom to top
            {
                //'calculate from what byte we should begin to write data of a single line of the bitmap
                long y = 1078 + (imageY - 1 - i1) * imageX;
                Array.Copy(input, i1 * imageX, tmp, y, imageX);

                //'this line of code assigns the pixels to their corresponding location

                outputLen = outputLen + imageX;
            }
            return tmp;
        }

        /// <summary>Obtém Imagem da digital</summary>
        /// <returns>ResultadoComunicacao</returns>
        private ResultadoComunicacao ObterImagemBiometria()
        {
            byte[] templateCompararArray1 = new byte[TAMANHO_IMGBMP + 1];
            uint tam = 0;

            uint imgbmptam = 0;

            if (m_bioMini_downloadImage(templateCompararArray1, ref imgbmptam) == ((int)ResultadoComunicacao.Erro))
                ObterUltimoErro();

            // WriteBmpIntoBuffer reads 256 × 288 bytes from the start of the downloaded buffer;
            // the computed length in tam is not used further.
            byte[] AA = WriteBmpIntoBuffer(IMAGEM_X, IMAGEM_Y, templateCompararArray1, ref tam);
            m_dadosBiometria.Imagem = AA;

            return ResultadoComunicacao.Ok;
        }

        /// <summary>Obtém o template</summary>
        /// <returns>ResultadoComunicacao</returns>
        private ResultadoComunicacao ExtrairTemplate(byte[] bufferCaptura, ref uint bufferCapturaTamanho)
        {
            // The native call receives the buffer length by reference and may update it.
            if (m_bioMini_extractTemplate(bufferCaptura, ref bufferCapturaTamanho) == ((int)ResultadoComunicacao.Erro))
                ObterUltimoErro();

            return ResultadoComunicacao.Ok;
        }

        /// <summary>Armazena o template no Leitor</summary>
        /// <returns>ResultadoComunicacao</returns>
        private ResultadoComunicacao ArmazenarTemplate(byte[] bufferTemplate, ref uint bufferTemplateTamanho)
        {
            ushort templateIndice = 1;

            if (m_bioMini_storeTemplate(templateIndice, bufferTemplate, ref bufferTemplateTamanho) == ((int)ResultadoComunicacao.Erro))
                ObterUltimoErro();

            // Keeps the first 384 bytes of the buffer no matter what length the store call
            // reported back.
            var templateAdquirido = bufferTemplate.Take((int)TAMANHO_TEMPLATE_VALIDO).ToArray();
            m_dadosBiometria.Template = templateAdquirido;

            return ResultadoComunicacao.Ok;
        }

        private ResultadoComunicacao CapturarBiometria()
        {
            byte capturedOut = 0;
            int i = 0;

            // Polls up to six times (i from 0 to 5), sleeping 500 ms after each poll, so about 3 s
            // in all; it stops as soon as capturedOut is 1.
            while (capturedOut != 1 && i <= 5)
            {
                m_bioMini_captureImage(ref capturedOut);

                Thread.Sleep(500);
                i++;
            }

            if (capturedOut == 0)
            {
                // ObterUltimoErro throws, so a missed capture reaches CapturarDigital as
                // LeitorBiometricoException.
                ObterUltimoErro();

                return ResultadoComunicacao.Erro;
            }

            return ResultadoComunicacao.Ok;
        }

        #endregion


        #region Métodos Privados

        public void MonitorarEstadoLeitorBiometrico()
        {
            // The DLL and exports are bound once per instance; later monitor runs reuse them.
            if (!DllCarregada)
            {
                CarregarDll();
                CarregarFuncoes();
            }

            while (!m_pararVerificacao)
            {
                try
                {
                    Thread.Sleep(500);

                    // While paused the loop still sleeps 500 ms per turn but skips the probe,
                    // re-affirming the acknowledgement each time.
                    if (m_pausarVerificacaoEstado)
                    {
                        m_verificacaoPausado = true;
                        continue;
                    }

                    if (m_bioMini_init() == (int)ResultadoComunicacao.Ok && m_bioMini_setLedLight("0", 0) == (int)ResultadoComunicacao.Ok)
                    {
                        m_nome = "BioMiniAdv";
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
                        EstadoConexao?.Invoke(TipoBiometria.SupremaVerde, m_conectado, m_nome);
                    }

                    // Uninit after every probe, and in the catch as well, so no session stays open
                    // between ticks or during a pause.
                    m_bioMini_uninit();
                }
                catch (Exception)
                {
                    m_bioMini_uninit();
                }
            }

            // If the last known state was connected, a final disconnected event with an empty name
            // is raised when the loop ends.
            if (m_conectado)
                EstadoConexao?.Invoke(TipoBiometria.SupremaVerde, false, "");
        }

        #endregion
    }
}
