/*
 * Defines a settings model and a shared framing toolkit for a device reached over TCP.
 * Garvedex8xConfiguracaoBase is a plain property bag of hardware, network, biometric and
 * reconnection settings, with byte-backed enums for the choice-type options.
 * Garvedex8xComunicacaoBase wraps an outgoing payload in a frame made of a start byte, a two-byte
 * length, an XOR checksum and an end byte. It also strips the three-separator header from a
 * response and maps booleans, operations and template kinds to short text tokens. Its wait helpers
 * poll the shared flags m_estaConectado and m_cancelar, which nothing in this class sets, so other
 * code must change them while a wait runs.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Threading;
using System.Net.Sockets;
using Newtonsoft.Json;
using System.Threading.Tasks;
using System.Drawing.Imaging;

namespace Galnelia.Comunicacao
{
    /// <summary>
    /// Has no logic of its own and, with a protected constructor, can only be created through a
    /// derived class.
    /// </summary>
    public abstract class Garvedex8xConfiguracaoBase
    {
        protected Garvedex8xConfiguracaoBase() { }

        #region Propriedades

        public int Id { get; set; }

        #endregion

        #region Hardware
        public bool EmitirSom { get; set; }

        public int Volume { get; set; }

        public TipoLayoutTeclado LayoutTeclado { get; set; }

        public enum TipoLayoutTeclado : byte
        {
            ABNT2 = 0x00,
            USA = 0x01
        }
        #endregion

        #region Configurações de Rede
        public string Ip { get; set; }
        public int PortaTcp { get; set; }
        public string MascaraSubRede { get; set; }
        public string Gateway { get; set; }
        public string DNS { get; set; }
        public string MAC { get; set; }
        public bool DesativarICMP { get; set; }
        public bool HabilitarConexaoSegura { get; set; }
        public string IpConexaoSegura { get; set; }
        public TipoModoTcp ModoTcp { get; set; }

        public enum TipoModoTcp : byte
        {
            [Description("Servidor")]
            Servidor = 0x00,

            [Description("Cliente")]
            Cliente = 0x01
        }
        public string IpServidor { get; set; }
        public bool HabilitarHorarioVerao { get; set; }
        public DateTime VeraoInicio { get; set; }
        public DateTime VeraoFim { get; set; }

        #endregion

        #region Biometria
        public byte Sensibilidade { get; set; }
        public byte Seguranca { get; set; }
        public byte QualidadeImagem { get; set; }
        public byte QualidadeMinimaCadastro { get; set; }
        public TipoLuminosidade Luminosidade { get; set; }

        public enum TipoLuminosidade : byte
        {
            Interna = 0x00,
            Externa = 0x01
        }

        public bool AutoOn { get; set; }
        public bool Bio1N { get; set; }
        public bool BiometriaOnline { get; set; }

        #endregion

        #region Conexão
        public int QuantidadeTentativasConexao { get; set; }
        public int QuantidadeTentativasParaTentarReconexao { get; set; }
        public int TempoEntreTentativasConexao { get; set; }
        #endregion
    }

    /// <summary>
    /// Shared protocol constants, connection state and helper routines; none of its methods open or
    /// close the sockets held in its communication fields.
    /// </summary>
    public abstract class Garvedex8xComunicacaoBase
    {

        #region Ancestor
        /// <summary>
        /// Pairs an error flag with the raw bytes of one read.
        /// </summary>
        public class DadosLeitura
        {
            public bool Erro { get; set; }

            public byte[] BufferComunicacao { get; set; }
        }

        public enum TipoOperacao : byte
        {
            Inclusao = 0x00,
            Alteracao = 0x01,
            Exclusao = 0x02,
            LimparLista = 0x03
        }

        #endregion

        protected DadosEquipamento m_dadosEquipamento;

        #region Metodos
        protected bool m_pararComunicacaoEquipamento;
        protected string m_ultimoCodigoErroRecebido;

        #region Auxiliares

        /// <summary>
        /// XORs every byte together, starting from the first: {0x01, 0x02, 0x04} gives 0x07, and a
        /// one-byte array returns that byte. An empty array throws, because array[0] is read before
        /// the loop.
        /// </summary>
        protected byte CheckSum(byte[] array)
        {
            byte bytes = array[0];
            for (int i = 1; i < array.Length; i++)
                bytes ^= array[i];

            return bytes;
        }

        /// <summary>
        /// Turns a payload list into a complete frame in place. The length counts only the payload
        /// bytes present on entry. Both inserts go to index 0, so the low byte ends up first: for
        /// 300 bytes, 300 % 256 = 0x2C and 300 / 256 = 0x01 give 2C 01. The checksum covers the
        /// length bytes and the payload, and it is computed before the start byte is inserted so
        /// that byte stays out of it. The result is 02 2C 01, then the payload, then the checksum
        /// and 03.
        /// </summary>
        protected void CriarFimBuffer(List<byte> lista)
        {
            int size = lista.Count;

            // From 65536 bytes on, the cast keeps only the low 8 bits of size / 256, so the high
            // length byte wraps.
            lista.Insert(0, (byte)(size / 256));
            lista.Insert(0, (byte)(size % 256));

            var checkSum = CheckSum(lista.ToArray());
            lista.Add(checkSum);
            lista.Insert(0, PC_STARTER_BYTE);
            lista.Add(PC_ENDER_BYTE);
        }

        /// <summary>
        /// Returns the bytes after the third separator (0x2B, '+'), or an empty array when fewer
        /// than three are found. For the bytes of "01+RC+00+DATA", the loop stops on the third '+'
        /// and "DATA" is copied out. The scan ignores the last three bytes, so a buffer of three
        /// bytes or fewer always yields an empty result.
        /// </summary>
        protected byte[] LimparBufferResposta(byte[] bufferComunicacao)
        {
            int contadorBytes = 0;
            int indice;
            byte[] retorno = new byte[1];

            for (indice = 0; indice < bufferComunicacao.Length - 3; indice++)
            {
                if (bufferComunicacao[indice] == PC_SEPARADOR_BYTE)
                {
                    contadorBytes++;
                    if (contadorBytes == 3) break;
                }
            }

            if (contadorBytes != 3)
            {
                Array.Resize(ref retorno, 0);
            }
            else
            {
                // Steps past the separator itself so it is not part of the copy.
                indice++;
                Array.Resize(ref retorno, (bufferComunicacao.Length - indice));
                Array.Copy(bufferComunicacao, indice, retorno, 0, (bufferComunicacao.Length - indice));
            }

            return retorno;
        }

        /// <summary>
        /// Replaces '+', '[', ']' and '/' with spaces, keeping the string's length. '+' is the
        /// separator byte that LimparBufferResposta counts, and '[' ends the operation prefixes.
        /// Null or empty input yields an empty string.
        /// </summary>
        protected string RemoverCaracteresReservados(string texto)
        {
            if (string.IsNullOrEmpty(texto))
                return "";

            var caracteresReservados = new string[]
            {
            "+",
            "[",
            "]",
            "/"
            };

            foreach (var caractere in caracteresReservados)
            {
                if (texto.Contains(caractere))
                    texto = texto.Replace(caractere, " ");
            }

            return texto;
        }

        /// <summary>
        /// "H" for enabled, "D" for disabled.
        /// </summary>
        protected string BoolParaProtocolo(bool habilitado)
        {
            if (!habilitado)
                return "D";

            return "H";
        }

        /// <summary>
        /// A value outside the four named members falls back to the inclusion prefix "I[".
        /// </summary>
        protected string ObterTipoOperacaoProtocolo(TipoOperacao tipo)
        {
            switch (tipo)
            {
                case TipoOperacao.Inclusao:
                    return "I[";

                case TipoOperacao.Alteracao:
                    return "A[";

                case TipoOperacao.Exclusao:
                    return "E[";

                case TipoOperacao.LimparLista:
                    return "L[";
            }

            return "I[";
        }

        /// <summary>
        /// Any TipoBiometria value not listed here gets "S}B". F1000 is the only listed kind whose
        /// token ends in N instead of B.
        /// </summary>
        protected string RetornarTipoFormatoTemplate(TipoBiometria tipo)
        {
            switch (tipo)
            {
                case TipoBiometria.Lumidigm:
                    return "I}B";

                case TipoBiometria.B1000:
                    return "B}B";

                case TipoBiometria.FPC2020:
                    return "F}B";

                case TipoBiometria.Verde:
                    return "H}B";

                case TipoBiometria.F1000:
                    return "G}N";
            }

            return "S}B";
        }
        #endregion

        #endregion

        #region Parâmetros do controlador
        #region Comunicação
        /// <summary>
        /// Flags polled by AguardarConexao and VerificarCancelamento. The sockets, the task and the
        /// pause flags are not touched by any method in this class.
        /// </summary>
        protected bool m_estaConectado;
        protected bool m_cancelar;
        protected NetworkStream m_networkStream;
        protected TcpListener m_tcpListener;
        protected TcpClient m_tcpClient;
        protected Task m_tarefaComunicacao;
        protected bool m_pausarComunicacao;
        protected bool m_comunicacaoParado;
        #endregion

        #region Caracteres reservados
        /// <summary>
        /// Frame start and end bytes added by CriarFimBuffer. The separator 0x2B is the '+' that
        /// LimparBufferResposta counts and RemoverCaracteresReservados removes from text.
        /// </summary>
        protected const byte PC_STARTER_BYTE = 0x02;
        protected const byte PC_ENDER_BYTE = 0x03;
        protected const byte PC_SEPARADOR_BYTE = 0x2b;
        #endregion

        #region Caracteres de comandos
        protected const string PC_CMD_ENVIAR_CONFIG = "EC";
        protected const string PC_CMD_ENVIAR_DATA_HORA = "EH";
        protected const string PC_CMD_ENVIAR_USUARIO = "EU";
        protected const string PC_CMD_ENVIAR_BIOMETRIA = "ED";
        protected const string PC_CMD_ENVIAR_EMPREGADOR = "EE";

        protected const string PC_CMD_RECEBER_EMPREGADOR = "RE";
        protected const string PC_CMD_RECEBER_BIOMETRIA = "RD";
        protected const string PC_CMD_RECEBER_USUARIO = "RU";
        protected const string PC_CMD_RECEBER_CONFIG = "RC";
        protected const string PC_CMD_RECEBER_STATUS = "RQ";
        protected const string PC_CMD_RECEBER_REGISTRO = "RR";
        protected const string PC_CMD_RECEBER_DATA_HORA = "RH";
        #endregion

        #region Caracteres de configuração

        /// <summary>
        /// Key names for configuration entries. Several have no matching property in
        /// Garvedex8xConfiguracaoBase, such as MSG_DISPLAY, SENHA_MENU and LEITOR_CARTAO.
        /// </summary>
        protected const string PC_CONFIG_NR_EQUIP = "NR_EQUIP";
        protected const string PC_CONFIG_MSG_DISPLAY = "MSG_DISPLAY";
        protected const string PC_CONFIG_BEEP_TECLADO = "BEEP_TECLADO";
        protected const string PC_CONFIG_VOLUME = "VOLUME";
        protected const string PC_CONFIG_GER_INTELIGENTE = "GER_INTELIGENTE";
        protected const string PC_CONFIG_SENHA_MENU = "SENHA_MENU";
        protected const string PC_CONFIG_LAYOUT_TECLADO_USB = "LAYOUT_TECLADO_USB";
        protected const string PC_CONFIG_LEITOR_CARTAO = "LEITOR_CARTAO";
        protected const string PC_CONFIG_IP = "IP";
        protected const string PC_CONFIG_MASC_SUBREDE = "MASC_SUBREDE";
        protected const string PC_CONFIG_DNS = "DNS";
        protected const string PC_CONFIG_GATEWAY = "GATEWAY";
        protected const string PC_CONFIG_MAC = "MAC";
        protected const string PC_CONFIG_PORTA_TCP = "PORTA_TCP";
        protected const string PC_CONFIG_TIPO_COM = "TIPO_COM";
        protected const string PC_CONFIG_CON_SEGURA = "CON_SEGURA";
        protected const string PC_CONFIG_IP_CON_SEGURA = "IP_CON_SEGURA";
        protected const string PC_CONFIG_DSP_SENSIBILIDADE = "DSP_SENSIBILIDADE";
        protected const string PC_CONFIG_DSP_SEGURANCA = "DSP_SEGURANCA";
        protected const string PC_CONFIG_DSP_QLDE_IMG = "DSP_QLDE_IMG";
        protected const string PC_CONFIG_DSP_QLDE_MIN = "DSP_QLDE_MIN";
        protected const string PC_CONFIG_MIN_BIO_QUALITY = "MIN_BIO_QUALITY";
        protected const string PC_CONFIG_AUTO_ON = "AUTO_ON";
        protected const string PC_CONFIG_1N = "1:N";
        protected const string PC_CONFIG_LUMINOSIDADE = "LUMINOSIDADE";
        protected const string PC_CONFIG_BIOMETRIA_ONLINE = "BIOMETRIA_ONLINE";

        #endregion

        /// <summary>
        /// The field is readonly, so the list instance is fixed, but its entries can still be added
        /// and removed.
        /// </summary>
        protected readonly List<DadosRegistroOffline> m_registrosOffline = new List<DadosRegistroOffline>();

        protected const string PC_ERRO_VAZIO = "00";
        /// <summary>
        /// In seconds; AguardarConexao(int) converts it with TimeSpan.FromSeconds.
        /// </summary>
        protected const int TIMEOUT = 20;
        #endregion

        #region Auxiliares

        /// <summary>
        /// Takes the timeout in whole seconds, 20 when omitted.
        /// </summary>
        protected void AguardarConexao(int timeout = TIMEOUT)
        {
            AguardarConexao(TimeSpan.FromSeconds(timeout));
        }

        /// <summary>
        /// Polls every 50 ms until m_estaConectado turns true or the timeout elapses. A timeout
        /// returns normally, so callers must check m_estaConectado afterwards. Only a set
        /// m_cancelar ends the wait with an exception. The CancellationTokenSource serves only as a
        /// timer here and is disposed on exit.
        /// </summary>
        protected void AguardarConexao(TimeSpan timeout)
        {
            using (var cts = new CancellationTokenSource(timeout))
            {
                while (!m_estaConectado && !cts.IsCancellationRequested)
                {
                    VerificarCancelamento();
                    Thread.Sleep(50);
                }
            }
        }

        /// <summary>
        /// Throws ComunicacaoException when m_cancelar is set and otherwise returns, which lets a
        /// long loop check for cancellation on each pass.
        /// </summary>
        protected void VerificarCancelamento()
        {
            if (m_cancelar)
                throw new ComunicacaoException("Comunicação cancelada pelo usuário.");
        }
        #endregion
    }
}
