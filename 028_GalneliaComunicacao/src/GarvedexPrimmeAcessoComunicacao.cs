/*
 * Drives one access-control terminal over TCP using a text protocol. Each request frame has a
 * two-character marker, a command, a version and a '+'-prefixed payload whose records are split by
 * ']' and fields by '['. Each reply is matched to its request, checked for an error code and
 * parsed back along the same separators. Most public methods first reload m_configuracoes from the
 * equipment's configuration text, then call private builders such as EnviarCartoes or
 * ReceberHorarios, which all go through TentarComunicacao and EnviarComandoPadrao. A background
 * loop started by IniciarComunicacao reconnects, checks the link and reports connection changes,
 * and PausarComunicacao holds it idle. The sync routines compare system people and schedules with
 * what the device returns to choose insert, update or delete, and the EhArgos/EhPrimmeSF checks
 * change field layouts, batch sizes and which commands are sent.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using System.Threading.Tasks;
using static Galnelia.Comunicacao.GarvedexPrimmeAcessoComunicacao.Cartao;
using static Galnelia.Comunicacao.GarvedexPrimmeAcessoConfiguracao;

namespace Galnelia.Comunicacao
{
    /// <summary>
    /// One instance serves one device at a time. Most public methods overwrite m_dadosEquipamento
    /// and m_configuracoes, and every request shares the same network stream and reply flags.
    /// Nothing in this class serializes concurrent calls, so callers must not overlap them and use
    /// PausarComunicacao to hold the monitor loop while they work.
    /// </summary>
    public class GarvedexPrimmeAcessoComunicacao : Garvedex8xComunicacaoBase, IEquipamentoAcesso, IEquipamento, IEquipamentoBiometrico
    {

        #region Membros Públicos

        /// <summary>
        /// Carries progress and notice texts to the caller. Calls pass a format text with {0}/{1}
        /// placeholders followed by the values meant for them, for example "{0} de {1}" with 40 and
        /// 95 while sending 95 people.
        /// </summary>
        public event EquipamentoMensagemEventHandler Mensagem;

        /// <summary>
        /// Raised only by MonitorarEquipamento, with the equipment id and the new connected flag,
        /// and only when that flag differs from the last value it reported.
        /// </summary>
        public event EquipamentoEstadoConexaoEventHandler EstadoConexao;

        #endregion

        #region Membros Privados

        /// <summary>
        /// Parsed configuration of the current device. It is reloaded from
        /// DadosEquipamento.Configuracao at the start of most public methods and by Conectar.
        /// ReceberConfiguracoes, ReceberMensagensPadrao and ReceberRegistros write it back as text.
        /// The Eh* model checks read it on every call, so it must be set before any of them run.
        /// </summary>
        private GarvedexPrimmeAcessoConfiguracao m_configuracoes;

        /// <summary>
        /// Last record found by ExistePessoaNoEquipamento or ExisteCartaoNoEquipamento. Each
        /// successful lookup replaces it, while a lookup that returns false leaves the previous
        /// value in place. ProcessarPessoasEnvioAutomatico therefore reads it immediately after the
        /// lookup that filled it.
        /// </summary>
        private Pessoa m_dadosPessoa;

        /// <summary>
        /// Two characters that open every request frame. EnviarComandoPadrao ignores any reply
        /// whose first two bytes differ from them.
        /// </summary>
        private const string PC_INDICE_MSG_GALNELIA = "66";

        #region Comandos Padrões

        /// <summary>
        /// Command names written into the frame after the marker. Replies echo them, and
        /// EnviarComandoPadrao compares the echoed letters with the name it sent before accepting a
        /// reply.
        /// </summary>
        private const string PC_CMD_ENVIAR_CARTAO = "ECAR";

        private const string PC_CMD_ENVIAR_HORARIO = "EHOR";

        private const string PC_CMD_ENVIAR_PERIODO = "EPER";

        /// <summary>
        /// Acknowledges collected records by a list of their NSRs; see ResponderLeituraOffline.
        /// </summary>
        private const string PC_CMD_ENVIAR_REGISTROS_COLETADOS = "ER";

        private const string PC_CMD_ENVIAR_MENSAGEM = "EMSG";


        private const string PC_CMD_RECEBER_CARTAO = "RCAR";

        private const string PC_CMD_RECEBER_HORARIO = "RHOR";

        private const string PC_CMD_RECEBER_PERIODO = "RPER";

        private const string PC_CMD_RECEBER_MENSAGEM = "RMSG";

        #endregion

        #region Configurações

        /// <summary>
        /// Keys of the KEY[value] pairs sent by EnviarConfiguracoes and requested by
        /// ReceberConfiguracoes. Replies are matched against these texts with ==, so they must
        /// equal the device's key names character for character.
        /// </summary>
        private const string PC_CONFIG_LEITOR_VERIFICA_DIGITAL = "LEITOR_VER_DIG";

        private const string PC_CONFIG_MODELO = "MODELO";

        private const string PC_CONFIG_VERSAO_PRODUTO = "VERSAO_PRODUTO";

        private const string PC_CONFIG_VERSAO_PROTOCOLO = "VERSAO_PROTOCOLO";

        private const string PC_CONFIG_MODO_CADASTRO = "MODO_CADASTRO";

        private const string PC_CONFIG_DHCP = "DHCP";

        private const string PC_CONFIG_MODO_TCP = "MODE";

        private const string PC_CONFIG_IP_SERVIDOR = "IP_SERVER";

        private const string PC_CONFIG_LEITOR_1 = "LEITOR_1";

        private const string PC_CONFIG_LEITOR_2 = "LEITOR_2";

        private const string PC_CONFIG_LEITOR_3 = "LEITOR_3";

        private const string PC_CONFIG_LEITOR_4 = "LEITOR_4";

        private const string PC_CONFIG_LEITOR_5 = "LEITOR_5";

        private const string PC_CONFIG_TECLADO = "TECLADO";

        private const string PC_CONFIG_TIPO_VALIDA = "TIPO_VALIDA";

        private const string PC_CONFIG_ARMAZENA_REGISTRO = "ARMAZENA_REGISTRO";

        private const string PC_CONFIG_VALIDACAO_OFF = "VALIDACAO_OFF";

        private const string PC_CONFIG_TIMEOUT_ON = "TIMEOUT_ON";

        private const string PC_CONFIG_LATENCIA_OFF = "ESPERA_OFF";

        private const string PC_CONFIG_TEMPO_PASSBACK = "TEMPO_PASSBACK";

        private const string PC_CONFIG_DIRECAO_PASSBACK = "DIRECAO_PASSBACK";

        private const string PC_CONFIG_VERIF_VALIDADE = "VERIF_VALIDADE";

        private const string PC_CONFIG_VERIF_HORARIO = "VERIF_HORARIO";

        private const string PC_CONFIG_ACESSO_USUARIO = "ACESSO_USUARIO";

        private const string PC_CONFIG_ATIVA_MASTER = "ATIVA_MASTER";

        #endregion

        /// <summary>
        /// Reference count given to every converted person. On PRIMMESF, EnviarPessoas writes it in
        /// place of the person's own count.
        /// </summary>
        private const int QUANTIDADE_REFERENCIA = 1;

        /// <summary>
        /// Records requested per batch by LerRegistrosOffline for models other than ARGOS and
        /// PRIMMESF. The same value is also the millisecond sleep between DataAvailable polls in
        /// ReadData and AguardarDadosDisponiveis, so changing it changes both.
        /// </summary>
        private const int QUANTIDADE_PACOTE_REGISTROS = 50;

        /// <summary>
        /// Records requested per batch by LerRegistrosOffline for ARGOS and PRIMMESF, which page by
        /// NSR instead of acknowledging.
        /// </summary>
        private const int QUANTIDADE_PACOTE_REGISTROS_ARGOS = 20;

        /// <summary>
        /// Batch sizes returned by ObterQuantidadePacotesPorVez: how many people go into one send,
        /// delete or read request. Client mode overrides the model choice with
        /// DIVISAO_PACOTE_ENVIO_MODO_CLIENTE.
        /// </summary>
        private const int DIVISAO_PACOTE_ENVIO_PRIMME = 40;

        private const int DIVISAO_PACOTE_ENVIO_ARGOS = 10;

        private const int DIVISAO_PACOTE_ENVIO_PRIMMESF = 10;

        private const int DIVISAO_PACOTE_ENVIO_MODO_CLIENTE = 3;

        /// <summary>
        /// The model checks read m_configuracoes each time they are called. They reflect the last
        /// configuration loaded, not a live query of the device.
        /// </summary>
        public bool EhArgos => m_configuracoes.Modelo == TipoModelo.ARGOS;

        public bool EhPrimmeSF => m_configuracoes.Modelo == TipoModelo.PRIMMESF;

        public bool EhPrimmeAcesso => m_configuracoes.Modelo == TipoModelo.PRIMMEACESSO;

        /// <summary>
        /// When true the device is the TCP client. Conectar then opens a listener on PortaTcp and
        /// waits for the device to call in, instead of connecting out to its IP.
        /// </summary>
        public bool EhModoCliente => m_configuracoes.ModoTcp == GarvedexPrimmeAcessoConfiguracao.TipoModoTcp.Cliente;

        #region Configurações Equipmento

        /// <summary>
        /// Keys for relays, digital inputs and the external tamper. SENSOR3 and SENSOR4 are sent
        /// and requested only for PRIMMESF. TAMPER_EXTERNO is sent for every model except PRIMMESF.
        /// </summary>
        private const string PC_CONFIG_RELE1 = "RELE1";

        private const string PC_CONFIG_RELE2 = "RELE2";

        private const string PC_CONFIG_RELE3 = "RELE3";

        private const string PC_CONFIG_SENSOR1 = "ENTRADA_DIGITAL1";

        private const string PC_CONFIG_SENSOR2 = "ENTRADA_DIGITAL2";

        private const string PC_CONFIG_SENSOR3 = "ENTRADA_DIGITAL3";

        private const string PC_CONFIG_SENSOR4 = "ENTRADA_DIGITAL4";

        private const string PC_CONFIG_TAMPER_EXTERNO = "TAMPER_EXTERNO";

        #endregion

        #region Comunicador

        /// <summary>
        /// Threshold for the standard template split in ReceberDigitais. Chunks keep being cut
        /// while more than this many characters remain.
        /// </summary>
        private const int TAMANHO_TEMPLATE = 384;

        #endregion

        #region Dados recebidos

        /// <summary>
        /// Error codes in the form they take after TirarZerosEsquerda in
        /// ConferirRespostaComunicacao. Each of these is tolerated without an exception in some or
        /// all cases.
        /// </summary>
        private const string ERRO_REFERENCIA_CARTAO_INVALIDA = "37";

        private const string ERRO_DESCONHECIDO = "50";

        private const string ERRO_REGISTRO_NAO_ENCONTRADO = "240";

        private const string ERRO_REGISTRO_NAO_EXISTE = "242";

        private const string ERRO_LISTA_VAZIA = "26";

        /// <summary>
        /// Attempt limit shared by SendData, TentarComunicacao and the per-batch loops of
        /// EnviarPessoasListaDividida and ApagarPessoasListaDividida. Because those loops wrap
        /// TentarComunicacao, one batch step can run up to 5 × 5 times.
        /// </summary>
        private const int N_TENTATIVAS = 5;

        /// <summary>
        /// Selects the status query in ReceberStatusInterno, and the Description texts become the
        /// labels in ReceberStatus. EquipamentoBloqueado and EntradasSaidas carry no description;
        /// ReceberStatus labels the entry/exit pair with literal text.
        /// </summary>
        public enum TipoStatus : byte
        {
            [Description("Quantidade de Digitais")]
            QuantidadeDigitais = 0,

            [Description("Quantidade de Usuários")]
            QuantidadeUsuarios = 1,

            [Description("Quantidade de Registros")]
            QuantidadeRegistrosTotais = 2,

            [Description("Registros não coletados")]
            QuantidadeRegistrosNaoColetados = 3,

            [Description("Quantidade de Cartões")]
            QuantidadeCartoesCadastrados = 4,
            EquipamentoBloqueado = 5,
            EntradasSaidas = 6
        }

        /// <summary>
        /// Numeric values equal the device's error codes, so BuscarMensagemErro can cast a parsed
        /// code and show its Description. A code not listed here gets a generic message.
        /// </summary>
        public enum EventoCodigoErro
        {
            [Description("Não há usuários cadastrados")]
            NaoHaUsuariosCadastrados = 21,

            [Description("Usuário não cadastrado")]
            UsuarioNaoCadastrado = 22,

            [Description("Usuário já cadastrado")]
            UsuarioJaCadastrado = 23,

            [Description("Limite de cadastro de usuários atingido")]
            LimiteCadastroUsuariosAtingido = 24,

            [Description("Equipamento não possui biometria")]
            EquipamentoNaoPossuiBiometria = 25,

            [Description("Index biométrico não encontrado")]
            IndexBiometricoNaoEncontrado = 26,

            [Description("Limite de cadastro de digitais atingido")]
            LimiteCadastroDigitaisAtingido = 27,

            [Description("Equipamento não possui eventos")]
            EquipamentoNaoPossuiEventos = 28,

            [Description("Erro na manipulação de biometrias")]
            ErroManipulacaoBiometrias = 29,

            [Description("Documento do empregador é inválido")]
            DocumentoEmpregadorInvalido = 30,

            [Description("Tipo do documento do empregador é inválido")]
            TipoDocumentoEmpregadorInvalido = 31,

            [Description("Ip é inválido")]
            IpInvalido = 32,

            [Description("Tipo de operação do usuário é inválida")]
            TipoOperacaoUsuarioInvalido = 33,

            [Description("Identificador do empregado é inválido")]
            IdentificadorEmpregadoInvalido = 34,

            [Description("Documento do empregador é inválido")]
            DocumentoEmpregadorInvalido2 = 35,

            [Description("Referência do empregado é inválida")]
            ReferenciaEmpregadoInvalido = 36,

            [Description("Referência de cartão de usuario é inválida")]
            ReferenciaCartaoUsuarioInvalido = 37,

            [Description("Matrícula já existe")]
            MatriculaJaExiste = 61,

            [Description("Identificador já existe")]
            IdentificadorJaExiste = 62,

            [Description("Opção inválida")]
            OpcaoInvalida = 63,

            [Description("Matrícula não existe")]
            MatriculaNaoExiste = 64,

            [Description("Identificador não existe")]
            IdentificadorNaoExiste = 65,

            [Description("Cartão necessário mas não informado")]
            CartaoNecessarioMasNaoInformado = 66,

            [Description("Horário contido no usuário não existe")]
            HorarioContidoNoUsuarioNaoExiste = 180,

            [Description("Período contido no horário não existe")]
            PeriodoContidoNoUsuarioNaoExiste = 181,

            [Description("Escala contida no usuário não existe")]
            EscalaContidaNoUsuarioNaoExiste = 182,
        }

        #endregion

        /// <summary>
        /// Set by ConferirRespostaComunicacao when a card query answers 37 or 242, and read by
        /// ExisteCartaoNoEquipamento. Nothing else clears it, so each lookup resets it to false
        /// before sending.
        /// </summary>
        private bool m_cartaoNaoEncontrado;

        /// <summary>
        /// Set by ConferirRespostaComunicacao when a user query answers 242, and read by
        /// ExistePessoaNoEquipamento. That method resets it to false before each lookup for the
        /// same reason as the card flag.
        /// </summary>
        private bool m_usuarioNaoEncontrado;

        #endregion

        #region Estruturas

        /// <summary>
        /// Device-side form of a person, shared by the user and card commands. Indice is the
        /// identifier sent to the device. Operacao is turned into the prefix appended before the
        /// index by ObterTipoOperacaoProtocolo.
        /// </summary>
        [Serializable]
        public class Pessoa
        {
            public Garvedex8xComunicacaoBase.TipoOperacao Operacao;

            public string Indice;

            public string Nome;

            public int QuantidadeReferencias;

            public string Referencias;

            public Cartao Cartao;

            /// <summary>
            /// Always creates a Cartao, so converters and parsers can set card fields without a
            /// null check.
            /// </summary>
            public Pessoa()
            {
                Cartao = new Cartao();
            }
        }

        /// <summary>
        /// Schedule as held on the device. Id is the system id used to resolve a person's schedule,
        /// and Indice is the device slot. ChaveAnterior holds a previous description, which lets
        /// ConferirListaHorarios find a renamed schedule on the device.
        /// </summary>
        [Serializable]
        public class Horario
        {
            public int Id;

            public Garvedex8xComunicacaoBase.TipoOperacao Operacao;

            public int Indice;

            public string Descricao;

            public int QuantidadePeriodos;

            public List<Periodo> Periodos;

            public bool Excluido;

            public string ChaveAnterior;

            public Horario()
            {
                Periodos = new List<Periodo>();
            }
        }

        /// <summary>
        /// Time range with day flags. Indice is shared by identical periods across schedules (see
        /// ConverterEstruturaHorario). HoraInicial and HoraFinal are text; EnviarPeriodos parses
        /// them with Convert.ToDateTime.
        /// </summary>
        [Serializable]
        public class Periodo
        {
            public Garvedex8xComunicacaoBase.TipoOperacao Operacao;

            public int Indice;

            public string HoraInicial;

            public string HoraFinal;

            public bool Excluido;

            /// <summary>
            /// Dias is a field of struct type, so statements such as periodo.Dias.Segunda = true
            /// change it in place. The struct's default Equals compares all eight flags, and
            /// ConverterEstruturaHorario relies on that to reuse periods.
            /// </summary>
            public Dia Dias;

            public Periodo()
            {
                Dias = new Dia();
            }
        }

        /// <summary>
        /// Each flag maps to one digit in the protocol's day list: Domingo is 1 through Sabado 7,
        /// and Feriado is 8 (see EnviarPeriodos and ReceberPeriodos).
        /// </summary>
        public struct Dia
        {
            public bool Domingo;

            public bool Segunda;

            public bool Terca;

            public bool Quarta;

            public bool Quinta;

            public bool Sexta;

            public bool Sabado;

            public bool Feriado;
        }

        /// <summary>
        /// Card fields, written by EnviarCartoes in a fixed field order. ARGOS leaves many of them
        /// empty. ConverterEstruturaPessoa fills both Indice and NumeroCartao from the person's
        /// identifier.
        /// </summary>
        [Serializable]
        public class Cartao
        {
            public TipoOperacao Operacao;

            public string Indice;

            public string NumeroCartao;

            public DateTime ValidadeInicio;

            public DateTime ValidadeFim;

            public TipoCartao Tipo;

            public string Senha;

            public bool Rele1;

            public bool Rele2;

            public bool Rele3;

            public string SenhaPanico;

            public bool SenhaSegura;

            public TipoPosicaoCartao Posicao;

            /// <summary>
            /// Only Bloqueado, Livre and PorHorario produce a value in EnviarCartoes; any other
            /// state leaves that field empty.
            /// </summary>
            public DadosPessoa.EstadoPessoa Estado;

            public bool VerificarBiometria;

            /// <summary>
            /// These text fields are copied into the frame as they are. ConverterEstruturaPessoa
            /// sets QuantidadesDeHorariosExistentesNoCartao to "1" for PorHorario and "0"
            /// otherwise. ReferenciasDeHorarios holds the device index of the person's schedule.
            /// </summary>
            public string SequenciaDeAcesso;

            public string QuantidadesDeHorariosExistentesNoCartao;

            public string ReferenciasDeHorarios;

            public string QuantidadesDeEscalasExistentesNoCartao;

            public string ReferenciasDeEscalas;

            public Cartao()
            { }
        }

        /// <summary>
        /// EnviarCartoes writes these as the two-digit codes 01 to 07, in declaration order.
        /// </summary>
        public enum TipoCartao
        {
            Empregado,
            Terceiro,
            Parceiro,
            Visitante,
            Provisorio,
            CrachaMestre,
            Outros
        }

        /// <summary>
        /// EnviarCartoes writes these as 0, 1 and 2, and skips them for ARGOS.
        /// </summary>
        public enum TipoPosicaoCartao
        {
            Fora,
            Dentro,
            MantemUltimoEstado
        }

        #endregion

        #region Membros Primme Acesso

        /// <summary>
        /// Opens the connection for dadosEquipamento and returns only after
        /// AguardarConexao(TIMEOUT). The configuration is parsed first, because the port, the TCP
        /// mode and DesativarICMP all come from it. The IP and port checks throw before the try, so
        /// their messages reach the caller as they are. Any later failure, including a failed ping,
        /// becomes the generic connection exception.
        /// </summary>
        private void Conectar(DadosEquipamento dadosEquipamento)
        {
            var conversor = new GarvedexPrimmeAcessoConfiguracao();
            m_configuracoes = conversor.ConverterConfiguracao(dadosEquipamento.Configuracao);

            if (string.IsNullOrWhiteSpace(dadosEquipamento.Ip))
            {
                throw new ComunicacaoException("IP não informado");
            }

            if (m_configuracoes.PortaTcp == 0)
            {
                throw new ComunicacaoException("Porta não informada");
            }

            // Any earlier listener or client is closed first. Desconectar also clears
            // m_estaConectado, which SocketAccepted sets again when the new connection completes.
            if (m_tcpListener != null || m_tcpClient != null)
            {
                Desconectar();
            }

            try
            {
                // Client mode: the device dials in. This side listens on every local address at
                // PortaTcp, and SocketAccepted takes the first accepted client.
                if (EhModoCliente)
                {
                    m_tcpListener = new TcpListener(System.Net.IPAddress.Any, m_configuracoes.PortaTcp);
                    m_tcpListener.Start();
                    // A faulted accept or connect is dropped without a call to SocketAccepted, so
                    // m_estaConectado stays false.
                    m_tcpListener.AcceptTcpClientAsync().ContinueWith(result =>
                    {
                        if (!result.IsFaulted)
                        {
                            SocketAccepted(result.Status, result.Result);
                        }
                    });
                }
                else
                {
                    // The ping is skipped when DesativarICMP is set. Otherwise an unreachable host
                    // throws here, before any TCP connect is attempted.
                    if (!m_configuracoes.DesativarICMP && !ModuloGeral.Pingar(dadosEquipamento.Ip))
                    {
                        throw new ComunicacaoException("Não foi possível conectar com o equipamento");
                    }

                    m_tcpClient = new TcpClient();
                    m_tcpClient.ConnectAsync(dadosEquipamento.Ip, m_configuracoes.PortaTcp).ContinueWith(result =>
                    {
                        if (!result.IsFaulted)
                        {
                            SocketAccepted(result.Status);
                        }
                    });
                }

                // Both branches only start asynchronous work. This wait gives SocketAccepted the
                // chance to run before the stream is taken below.
                AguardarConexao(TIMEOUT);

                // In client mode, m_tcpClient is assigned only by SocketAccepted. If the accept
                // has not completed by now, no stream is taken here.
                if (m_tcpClient != null)
                {
                    m_networkStream = m_tcpClient.GetStream();
                    // Blocking reads give up after 60 000 ms and writes after 20 000 ms; the
                    // stream then throws, and SendData and ReadData handle that.
                    m_networkStream.ReadTimeout = Convert.ToInt32(60000);
                    m_networkStream.WriteTimeout = Convert.ToInt32(20000);
                }
            }
            catch (Exception)
            {
                throw new ComunicacaoException("Não foi possível conectar com o equipamento");
            }
        }

        /// <summary>
        /// Clears the connected flag first, so the monitor loop and EnviarComandoPadrao treat the
        /// link as down even if a close throws. Every exception is swallowed. When no close throws,
        /// all three references end null, which Conectar and SocketAccepted read as "no
        /// connection".
        /// </summary>
        private void Desconectar()
        {
            try
            {
                m_estaConectado = false;

                if (m_networkStream != null)
                {
                    m_networkStream.Close();
                    m_networkStream.Dispose();
                }

                if (m_tcpClient != null)
                {
                    m_tcpClient.Close();
                }

                if (m_tcpListener != null)
                {
                    m_tcpListener.Stop();
                }

                m_networkStream = null;
                m_tcpListener = null;
                m_tcpClient = null;
            }
            catch (Exception)
            { }
        }

        /// <summary>
        /// Completion callback for both connect modes. It ignores results that arrive after
        /// Desconectar nulled both sockets, and results that did not run to completion. This way a
        /// late or cancelled connect cannot mark a closed connection as up.
        /// </summary>
        private void SocketAccepted(TaskStatus status, TcpClient client = null)
        {
            if (m_tcpClient == null && m_tcpListener == null)
            {
                return;
            }

            if (status != TaskStatus.RanToCompletion)
            {
                return;
            }

            try
            {
                if (EhModoCliente)
                {
                    m_tcpClient = client;
                }

                m_estaConectado = true;
            }
            catch (Exception)
            {
                m_estaConectado = false;
            }
        }

        /// <summary>
        /// Core request/reply exchange used by every command. The frame is the marker, '+', the
        /// command letters, '+', the two-character version, then '+' and the payload when buffer is
        /// not empty, then the trailer from CriarFimBuffer. It reconnects first when
        /// m_estaConectado is false. It then reads until one reply matches, checks its error field
        /// and command letters, and returns it, cleaned by LimparBufferResposta except for record
        /// reads.
        /// </summary>
        private byte[] EnviarComandoPadrao(string buffer, string comando, string versaoComando = "00")
        {
            var lista = new List<byte>();

            if (!m_estaConectado)
            {
                Conectar(m_dadosEquipamento);
            }

            CriarInicioBuffer(ref lista, comando, versaoComando);

            // An empty payload adds no '+', so commands such as the message read send only the
            // header.
            if (buffer.Length > 0)
            {
                lista.Add(Convert.ToByte(0x2B));

                for (int cont = 0; cont <= buffer.Length - 1; cont++)
                {
                    lista.Add(Convert.ToByte(ModuloGeral.Asc(buffer[cont])));
                }
            }

            CriarFimBuffer(lista);

            // SendData has already tried five times, so false means every write failed.
            if (!SendData(lista.ToArray()))
            {
                throw new ComunicacaoException("Falha ao enviar dados.");
            }

            byte[] resposta;
            // Keeps reading until some reply matches. Replies for other commands, such as late
            // answers to an earlier request, are discarded. There is no attempt limit in this
            // loop: it ends on a match or when ReadData throws after its 10 s wait for data.
            do
            {
                var respostas = ReadData();

                resposta = null;

                // If several replies in one read match, the last one wins, because resposta is
                // overwritten on each match.
                foreach (var resp in respostas)
                {
                    // Byte 2 is the '+' after the marker, so bytes 3 and 4 are the first two
                    // command letters.
                    if ((ModuloGeral.Chr(resp[0]).ToString() + ModuloGeral.Chr(resp[1]).ToString()) != PC_INDICE_MSG_GALNELIA)
                    {
                        continue;
                    }

                    if (resp[3] != ModuloGeral.Asc(comando[0]))
                    {
                        continue;
                    }

                    if (resp[4] != ModuloGeral.Asc(comando[1]))
                    {
                        continue;
                    }

                    // Status replies echo the queried sub-command, and each payload character must
                    // equal the cleaned reply at the same position. A request "RNC" therefore
                    // rejects a reply "R]12", because 'N' differs from ']'. A request "R" only
                    // checks the first character.
                    if (comando == PC_CMD_RECEBER_STATUS)
                    {
                        byte[] bufferLimpo = LimparBufferResposta(resp);

                        if (!buffer.Select((c, index) => new { c, index }).All(b => bufferLimpo[b.index] == b.c))
                        {
                            continue;
                        }
                    }

                    resposta = resp;
                }
            }
            while (resposta == null);

            // Throws for error codes that are not tolerated and sets the not-found flags. It runs
            // before the full letter check below.
            ConferirRespostaComunicacao(resposta, comando);

            // Checks every command letter starting at offset 3; the filter above compared only the
            // first two.
            for (int i = 0; i <= comando.Length - 1; i++)
            {
                if (resposta[i + 3] != ModuloGeral.Asc(comando[i]))
                {
                    throw new ComunicacaoException("Resposta de comunicação inválida.");
                }
            }

            // Record replies are returned raw. LerRegistrosOffline strips the header itself by
            // cutting at the last '+' of the first segment.
            if (comando != PC_CMD_RECEBER_REGISTRO)
            {
                resposta = LimparBufferResposta(resposta);
            }

            return resposta;
        }

        /// <summary>
        /// Writes the fixed frame header: two marker characters (mensagemFixa when it is given,
        /// otherwise the default marker), '+', each command character, '+', and exactly two version
        /// characters. Both the marker and the version need at least two characters, or the
        /// indexing throws.
        /// </summary>
        private void CriarInicioBuffer(ref List<byte> lista, string comando, string versaoComando, string mensagemFixa = "")
        {
            if (string.IsNullOrWhiteSpace(mensagemFixa))
            {
                lista.Add(Convert.ToByte(ModuloGeral.Asc(PC_INDICE_MSG_GALNELIA[0])));
                lista.Add(Convert.ToByte(ModuloGeral.Asc(PC_INDICE_MSG_GALNELIA[1])));
            }
            else
            {
                lista.Add(Convert.ToByte(ModuloGeral.Asc(mensagemFixa[0])));
                lista.Add(Convert.ToByte(ModuloGeral.Asc(mensagemFixa[1])));
            }

            lista.Add(Convert.ToByte(0x2B)); //+

            for (int cont = 0; cont <= comando.Length - 1; cont++)
            {
                lista.Add(Convert.ToByte(ModuloGeral.Asc(comando[cont])));
            }

            lista.Add(Convert.ToByte(0x2B)); //+

            lista.Add(Convert.ToByte(ModuloGeral.Asc(versaoComando[0])));
            lista.Add(Convert.ToByte(ModuloGeral.Asc(versaoComando[1])));
        }

        /// <summary>
        /// Writes the whole frame in one call, up to five times, sleeping 300 ms after each
        /// failure. Each retry resends the frame from the start. Returns true on the first write
        /// that does not throw.
        /// </summary>
        private bool SendData(byte[] dados)
        {
            for (int tentativa = 1; tentativa <= N_TENTATIVAS; tentativa++)
            {
                try
                {
                    m_networkStream.Write(dados, 0, dados.Length);
                    return true;
                }
                catch (Exception)
                {
                    Thread.Sleep(300);
                    continue;
                }
            }

            return false;
        }

        /// <summary>
        /// Runs action up to N_TENTATIVAS (5) times and checks for cancellation before every
        /// attempt. After a failure it sleeps 1 s. Failures on attempts 1 and 2 only sleep.
        /// Failures on attempts 3 and 4 also call Conectar before the next try. A failure on
        /// attempt 5 rethrows the original exception.
        /// </summary>
        private void TentarComunicacao(Action action)
        {
            var tentativaParaReconectar = N_TENTATIVAS - 2;
            for (var contador = 1; contador <= N_TENTATIVAS; contador++)
            {
                try
                {
                    VerificarCancelamento();
                    action();
                    break;
                }
                catch (Exception)
                {
                    if (contador == N_TENTATIVAS)
                    {
                        throw;
                    }

                    Thread.Sleep(1000);

                    // tentativaParaReconectar is 5 - 2 = 3, so the reconnect happens after the
                    // third and fourth failures.
                    if (contador >= tentativaParaReconectar)
                    {
                        Conectar(m_dadosEquipamento);
                    }
                    continue;
                }

            }
        }

        /// <summary>
        /// Reads everything the device sends in one burst and splits it into packets. The chunk
        /// size is 256 bytes for ARGOS and PRIMMESF and 1024 otherwise. Any failure, including the
        /// timeout from AguardarDadosDisponiveis, is rethrown as ComunicacaoException "Falha ao
        /// receber dados.".
        /// </summary>
        private List<byte[]> ReadData()
        {
            int tamanhoEsperado = EhArgos || EhPrimmeSF ? 256 : 1024;

            var respostas = new List<byte[]>();
            try
            {
                AguardarDadosDisponiveis();

                using (var memoria = new MemoryStream())
                {
                    var buffer = new byte[tamanhoEsperado];

                    int tamanho;
                    do
                    {
                        tamanho = m_networkStream.Read(buffer, 0, tamanhoEsperado);
                        memoria.Write(buffer, 0, tamanho);

                        int tentativasReceber = 0;

                        // After each read, DataAvailable is polled up to ten times, 50 ms apart. A
                        // quiet gap of about half a second therefore ends the burst.
                        while (tentativasReceber++ < 10 && !m_networkStream.DataAvailable)
                        {
                            Thread.Sleep(QUANTIDADE_PACOTE_REGISTROS);
                        }

                    } while (m_networkStream.DataAvailable);

                    var dados = memoria.ToArray();

                    // Each pass removes one packet. LerPacote's size always counts the three
                    // header bytes, so dados shrinks on every pass. A tail shorter than three
                    // bytes makes buffer[2] throw, and that becomes the receive failure.
                    while (dados.Length > 0)
                    {
                        var resposta = LerPacote(dados, out int tamanhoPacote);

                        // A packet with nothing after its header is dropped.
                        if (resposta.Length > 0)
                        {
                            respostas.Add(resposta);
                        }

                        dados = dados.Skip(tamanhoPacote).ToArray();
                    }
                }
            }
            catch (Exception)
            {
                throw new ComunicacaoException("Falha ao receber dados.");
            }

            return respostas;
        }

        /// <summary>
        /// Polls every 50 ms until the stream has data. Throws TimeoutException once timeout
        /// seconds (10 by default) have passed, which ReadData turns into its receive failure.
        /// </summary>
        private void AguardarDadosDisponiveis(int timeout = 10)
        {
            var inicio = DateTime.Now;

            while (!m_networkStream.DataAvailable)
            {
                Thread.Sleep(QUANTIDADE_PACOTE_REGISTROS);

                if (DateTime.Now.Subtract(inicio).TotalSeconds >= timeout)
                {
                    throw new TimeoutException();
                }
            }
        }

        /// <summary>
        /// Reads a three-byte header in which byte 1 is the low and byte 2 the high byte of a
        /// length. The body is that length plus 2 bytes, starting at index 3. For example, bytes 1
        /// and 2 equal to 0x10 and 0x00 give 16 + 2 = 18 body bytes and tamanhoPacote 21. Byte 0 is
        /// not examined. If fewer bytes remain, the body is shorter and tamanhoPacote shrinks to
        /// match.
        /// </summary>
        private byte[] LerPacote(byte[] buffer, out int tamanhoPacote)
        {
            int contBytes = (buffer[2] * 0x100) + buffer[1] + 2;
            var resposta = buffer.Skip(3).Take(contBytes).ToArray();

            tamanhoPacote = 3 + resposta.Count();

            return resposta;
        }

        /// <summary>
        /// Extracts the error field from a matched reply and decides whether it is fatal. The field
        /// starts after the first '+' found from index 3, which follows the command letters, and
        /// runs to the next '+' or to the last two bytes. Leading zeros are removed before
        /// comparing. For example, a card query reply whose field reads 037 becomes 37, sets
        /// m_cartaoNaoEncontrado and returns without throwing.
        /// </summary>
        private void ConferirRespostaComunicacao(byte[] buffer, string comando)
        {
            // Replies shorter than 9 bytes are rejected before any indexing.
            if (buffer == null || buffer.Length < 9)
            {
                throw new ComunicacaoException("Dados Recebidos foram insuficientes");
            }

            int inicioVersao = 0;

            for (int i = 3; i <= buffer.Length - 1; i++)
            {
                if (buffer[i] == 0x2B)
                {
                    inicioVersao = i + 1;
                    break;
                }
            }

            // The code is kept in m_ultimoCodigoErroRecebido, so it stays readable after the call
            // even when it was tolerated.
            m_ultimoCodigoErroRecebido = "";

            for (int i = inicioVersao; i <= buffer.Length - 3; i++)
            {
                if (buffer[i] == 0x2B) //+
                {
                    break;
                }
                m_ultimoCodigoErroRecebido = m_ultimoCodigoErroRecebido + ModuloGeral.Chr(buffer[i]).ToString();
            }

            m_ultimoCodigoErroRecebido = ModuloGeral.TirarZerosEsquerda(m_ultimoCodigoErroRecebido);

            // A not-found answer to a lookup is not an error. It sets the flag that
            // ExisteCartaoNoEquipamento or ExistePessoaNoEquipamento checks, then returns.
            if (comando == PC_CMD_RECEBER_CARTAO)
            {
                if (m_ultimoCodigoErroRecebido == ERRO_REFERENCIA_CARTAO_INVALIDA ||
                    m_ultimoCodigoErroRecebido == ERRO_REGISTRO_NAO_EXISTE)
                {
                    m_cartaoNaoEncontrado = true;
                    return;
                }
            }

            if (comando == PC_CMD_RECEBER_USUARIO)
            {
                if (m_ultimoCodigoErroRecebido == ERRO_REGISTRO_NAO_EXISTE)
                {
                    m_usuarioNaoEncontrado = true;
                    return;
                }
            }

            // Codes tolerated without a flag: ERRO_DESCONHECIDO and 117 on PRIMMESF only, the
            // empty-list and record-not-found codes on every model, and 242 for schedule reads.
            if (EhPrimmeSF && m_ultimoCodigoErroRecebido == ERRO_DESCONHECIDO)
            {
                return;
            }

            if (m_ultimoCodigoErroRecebido == ERRO_LISTA_VAZIA)
            {
                return;
            }

            if (m_ultimoCodigoErroRecebido == ERRO_REGISTRO_NAO_ENCONTRADO)
            {
                return;
            }

            if (EhPrimmeSF && m_ultimoCodigoErroRecebido == "117")
            {
                return;
            }

            if (comando == PC_CMD_RECEBER_HORARIO && m_ultimoCodigoErroRecebido == ERRO_REGISTRO_NAO_EXISTE)
            {
                return;
            }

            // Any other non-empty code throws with the text from BuscarMensagemErro. An empty
            // field means success.
            if (!string.IsNullOrWhiteSpace(m_ultimoCodigoErroRecebido))
            {
                throw new ComunicacaoException(BuscarMensagemErro(Convert.ToInt32(m_ultimoCodigoErroRecebido)));
            }
        }

        /// <summary>
        /// Looks the code up in EventoCodigoErro and returns its Description; for example, 23 gives
        /// "Usuário já cadastrado". A code that is not defined there, such as 99, gets the generic
        /// communication-error text.
        /// </summary>
        private string BuscarMensagemErro(int codigoErro)
        {
            if (Enum.IsDefined(typeof(EventoCodigoErro), codigoErro))
            {
                return ModuloGeral.RetornarDescricaoValorEnum((EventoCodigoErro)codigoErro);
            }
            else
            {
                return "Houve um erro na comunicação";
            }
        }

        #endregion

        #region Métodos Do Equipamento

        /// <summary>
        /// Background loop started by IniciarComunicacao, with a pass every 100 ms. Each pass
        /// honours the pause flag and reconnects when needed. It also pings the device at most
        /// every 3 s unless ICMP is disabled, and sends a total-records status query once a minute.
        /// Any exception only disconnects, so the next pass reconnects, and state changes go out
        /// through EstadoConexao. The loop ends when m_pararComunicacaoEquipamento is set, then
        /// disconnects.
        /// </summary>
        private void MonitorarEquipamento()
        {
            var conversor = new GarvedexPrimmeAcessoConfiguracao();
            // MinValue makes the first ping and the first status query happen on the first
            // connected pass.
            var ultimaAtualizacao = DateTime.MinValue;
            var ultimaVerificacaoConexao = DateTime.MinValue;
            var ultimaConexao = false;
            m_configuracoes = conversor.ConverterConfiguracao(m_dadosEquipamento.Configuracao);

            while (!m_pararComunicacaoEquipamento)
            {
                try
                {
                    Thread.Sleep(100);

                    // Acknowledges the pause through m_comunicacaoParado, which PausarComunicacao
                    // waits for. The loop then keeps sleeping without touching the connection.
                    if (m_pausarComunicacao)
                    {
                        m_comunicacaoParado = true;
                        continue;
                    }

                    if (!m_estaConectado)
                    {
                        Conectar(m_dadosEquipamento);
                    }

                    if (m_estaConectado && !m_configuracoes.DesativarICMP)
                    {
                        if (DateTime.Now.Subtract(ultimaVerificacaoConexao).TotalSeconds > 3)
                        {
                            // A failed ping only clears the flag. On the next pass Conectar runs,
                            // and it closes the old sockets first.
                            if (!ModuloGeral.Pingar(m_dadosEquipamento.Ip))
                            {
                                m_estaConectado = false;
                            }

                            ultimaVerificacaoConexao = DateTime.Now;
                        }
                    }

                    if (m_estaConectado)
                    {
                        if (DateTime.Now.Subtract(ultimaAtualizacao).TotalMinutes > 1)
                        {
                            ultimaAtualizacao = DateTime.Now;
                            ReceberStatusInterno(TipoStatus.QuantidadeRegistrosTotais);
                        }
                    }
                }
                catch (Exception)
                {
                    Desconectar();
                }

                // Runs after the try, so a disconnect caused by an exception is reported on the
                // same pass.
                if (ultimaConexao != m_estaConectado)
                {
                    EstadoConexao?.Invoke(m_dadosEquipamento.Id, m_estaConectado);
                    ultimaConexao = m_estaConectado;
                }
            }

            Desconectar();
        }

        /// <summary>
        /// Maps the requested status to its sub-command letters and sends them as the payload of
        /// the status command. Returns the text after the first ']' of the reply, with the last two
        /// bytes dropped. For example, QuantidadeRegistrosTotais sends "R", and a reply "R]125"
        /// returns "125". A reply without ']' fails the split index and is reported as a decoding
        /// error.
        /// </summary>
        private string ReceberStatusInterno(TipoStatus status)
        {

            StringBuilder sbldados = new StringBuilder();
            string comando = "";
            string valorConvertido = "";

            switch (status)
            {
                case TipoStatus.QuantidadeDigitais:
                    comando = "D";
                    break;

                case TipoStatus.QuantidadeUsuarios:
                    comando = "U";
                    break;

                case TipoStatus.EntradasSaidas:
                    comando = "PAS";
                    break;

                case TipoStatus.QuantidadeRegistrosTotais:
                    comando = "R";
                    break;

                case TipoStatus.EquipamentoBloqueado:
                    comando = "TP";
                    break;

                case TipoStatus.QuantidadeCartoesCadastrados:
                    comando = "C";
                    break;

                case TipoStatus.QuantidadeRegistrosNaoColetados:
                    comando = "RNC";
                    break;

            }

            byte[] dadosLeitura = null;

            // TentarComunicacao retries and reconnects, so dadosLeitura is read only after one
            // attempt succeeded. The final failure propagates from here.
            TentarComunicacao(() =>
            {
                dadosLeitura = EnviarComandoPadrao(comando, PC_CMD_RECEBER_STATUS, PC_ERRO_VAZIO);
            });

            try
            {
                for (int i = 0; i <= dadosLeitura.Length - 3; i++)
                {
                    sbldados.Append(ModuloGeral.Chr(dadosLeitura[i]));
                }

                // An empty reply returns an empty string, which callers parse with int.TryParse
                // and read as 0.
                if (sbldados.Length > 0)
                {
                    valorConvertido = sbldados.ToString().Split(']')[1];

                }
            }
            catch (Exception)
            {
                throw new ComunicacaoException("Houve um erro ao decodificar os dados");
            }

            return valorConvertido;
        }

        #region Pessoas e Cartões

        /// <summary>
        /// Reads one page of user records with the payload quantity]start; for example, "40]80"
        /// asks for the third page of 40. The text after the first '+' is split into records by ']'
        /// and fields by '[', and records with fewer than five fields are skipped. Field 0 is the
        /// index, field 1 the name and field 4 the card number, all with leading zeros removed.
        /// Every result is marked Exclusao, which lets EnviarPessoasHorarios delete unmatched
        /// leftovers as they are.
        /// </summary>
        private List<Pessoa> ReceberPessoas(int indiceInicial, int quantidade)
        {
            var configuracao = new StringBuilder();
            var listaPessoas = new List<Pessoa>();

            configuracao.Append(quantidade);
            configuracao.Append("]");
            configuracao.Append(indiceInicial);

            byte[] dadosLeitura = null;

            TentarComunicacao(() =>
            {
                dadosLeitura = EnviarComandoPadrao(configuracao.ToString(), PC_CMD_RECEBER_USUARIO, PC_ERRO_VAZIO);
            });

            try
            {
                configuracao.Clear();

                for (int i = 0; i <= dadosLeitura.Length - 3; i++)
                {
                    configuracao.Append(ModuloGeral.Chr(dadosLeitura[i]));
                }

                if (configuracao.Length == 0)
                {
                    return listaPessoas;
                }

                // Only a '+' after position 0 cuts the text. A '+' at position 0, or none at all,
                // leaves the text as it is.
                int indice = configuracao.ToString().IndexOf("+");
                if (indice > 0)
                {
                    configuracao = configuracao.Remove(0, indice + 1);
                }

                var listaDadosUsuario = configuracao.ToString().Split(']');

                for (int cont = 0; cont <= listaDadosUsuario.Length - 1; cont++)
                {
                    var dadosPessoa = listaDadosUsuario[cont].Split('[');
                    var pessoa = new Pessoa();

                    if (dadosPessoa.Length >= 5)
                    {
                        pessoa.Indice = ModuloGeral.TirarZerosEsquerda(dadosPessoa[0]);
                        pessoa.Nome = dadosPessoa[1];
                        pessoa.Operacao = TipoOperacao.Exclusao;
                        pessoa.Referencias = string.Empty;
                        pessoa.Cartao.NumeroCartao = ModuloGeral.TirarZerosEsquerda(dadosPessoa[4]);
                        listaPessoas.Add(pessoa);
                    }
                }
            }
            catch (Exception)
            {
                throw new ComunicacaoException("Houve um erro ao decodificar os dados");
            }

            return listaPessoas;
        }

        /// <summary>
        /// Looks up one user by identifier with the payload 1]-1]&lt;id&gt;; for example,
        /// identifier 12 sends "1]-1]12". Returns false when the reply is empty, when
        /// ConferirRespostaComunicacao flagged the user as missing, or when the first record has
        /// fewer than five fields. On success it fills m_dadosPessoa with the index, name, card
        /// number and Exclusao, for use by ProcessarPessoasEnvioAutomatico.
        /// </summary>
        private bool ExistePessoaNoEquipamento(string numeroIdentificador)
        {
            var configuracao = new StringBuilder();
            configuracao.Append("1");
            configuracao.Append("]");
            configuracao.Append(-1);
            configuracao.Append("]");
            configuracao.Append(numeroIdentificador);

            // Cleared before the request because only ConferirRespostaComunicacao sets it. A stale
            // true would hide a user who exists.
            m_usuarioNaoEncontrado = false;

            byte[] dadosLeitura = null;

            TentarComunicacao(() =>
            {
                dadosLeitura = EnviarComandoPadrao(configuracao.ToString(), PC_CMD_RECEBER_USUARIO, PC_ERRO_VAZIO);
            });

            try
            {
                configuracao.Clear();

                for (int i = 0; i <= dadosLeitura.Length - 3; i++)
                {
                    configuracao.Append(ModuloGeral.Chr(dadosLeitura[i]));
                }

                if (configuracao.Length == 0 || m_usuarioNaoEncontrado)
                {
                    return false;
                }

                int indice = configuracao.ToString().IndexOf("+");
                if (indice > 0)
                {
                    configuracao = configuracao.Remove(0, indice + 1);
                }

                var dadosPessoa = configuracao.ToString().Split(']')[0].Split('[');

                if (dadosPessoa.Length < 5)
                {
                    return false;
                }

                m_dadosPessoa = new Pessoa()
                {
                    Indice = ModuloGeral.TirarZerosEsquerda(dadosPessoa[0]),
                    Nome = dadosPessoa[1],
                    Operacao = TipoOperacao.Exclusao,
                    Referencias = string.Empty
                };

                m_dadosPessoa.Cartao.NumeroCartao = ModuloGeral.TirarZerosEsquerda(dadosPessoa[4]);
            }
            catch (Exception)
            {
                throw new ComunicacaoException("Houve um erro ao decodificar os dados");
            }

            return true;
        }

        /// <summary>
        /// Same lookup through the card command, which the sync routines use for ARGOS and
        /// PRIMMESF. A card record needs at least 17 fields. Field 1 supplies both the index and
        /// the card number, and no name is read. The result is left in m_dadosPessoa, as in
        /// ExistePessoaNoEquipamento.
        /// </summary>
        private bool ExisteCartaoNoEquipamento(string numeroIdentificador)
        {
            var configuracao = new StringBuilder();
            configuracao.Append("1");
            configuracao.Append("]");
            configuracao.Append(-1);
            configuracao.Append("]");
            configuracao.Append(numeroIdentificador);

            m_cartaoNaoEncontrado = false;

            byte[] dadosLeitura = null;
            TentarComunicacao(() =>
            {
                dadosLeitura = EnviarComandoPadrao(configuracao.ToString(), PC_CMD_RECEBER_CARTAO, PC_ERRO_VAZIO);
            });

            try
            {
                configuracao.Clear();

                for (int i = 0; i <= dadosLeitura.Length - 3; i++)
                {
                    configuracao.Append(ModuloGeral.Chr(dadosLeitura[i]));
                }

                if (configuracao.Length == 0 || m_cartaoNaoEncontrado)
                {
                    return false;
                }

                int indice = configuracao.ToString().IndexOf("+");
                if (indice > 0)
                {
                    configuracao = configuracao.Remove(0, indice + 1);
                }

                var dadosPessoa = configuracao.ToString().Split(']')[0].Split('[');
                // The threshold of 17 matches the card layout written by EnviarCartoes, where the
                // secure-password flag is field 16.
                if (dadosPessoa.Length < 17)
                {
                    return false;
                }

                m_dadosPessoa = new Pessoa()
                {
                    Indice = ModuloGeral.TirarZerosEsquerda(dadosPessoa[1]),
                    Operacao = TipoOperacao.Exclusao,
                    Referencias = string.Empty
                };

                m_dadosPessoa.Cartao.NumeroCartao = ModuloGeral.TirarZerosEsquerda(dadosPessoa[1]);
            }
            catch (Exception)
            {
                throw new ComunicacaoException("Houve um erro ao decodificar os dados");
            }

            return true;
        }

        /// <summary>
        /// Reads one page of card records with the payload quantity]start. Field 1 is the card
        /// number and is also used as the index. Field 17 is the name on PRIMMESF; on other models
        /// the card number doubles as the name. Field 13 holds the schedule references, field 6
        /// equal to "1" turns on biometric checking, and field 7 is the password.
        /// </summary>
        private List<Pessoa> ReceberCartoes(int indiceInicial, int quantidade)
        {
            var configuracao = new StringBuilder();
            var listaCartoes = new List<Pessoa>();

            configuracao.Append(quantidade);
            configuracao.Append("]");
            configuracao.Append(indiceInicial);

            byte[] dadosLeitura = null;

            TentarComunicacao(() =>
                {
                    dadosLeitura = EnviarComandoPadrao(configuracao.ToString(), PC_CMD_RECEBER_CARTAO, PC_ERRO_VAZIO);
                });

            try
            {
                configuracao.Clear();

                for (int i = 0; i <= dadosLeitura.Length - 3; i++)
                {
                    configuracao.Append(ModuloGeral.Chr(dadosLeitura[i]));
                }

                if (configuracao.Length == 0)
                {
                    return listaCartoes;
                }
                else
                {
                    // Unlike ReceberPessoas, a reply with no '+' returns an empty list here.
                    int indice = configuracao.ToString().IndexOf("+");

                    if (indice > 0)
                    {
                        configuracao = configuracao.Remove(0, indice + 1);
                    }
                    else if (indice < 0)
                    {
                        return listaCartoes;
                    }
                }

                var listaDadosUsuario = configuracao.ToString().Split(']');

                for (int cont = 0; cont <= listaDadosUsuario.Length - 1; cont++)
                {
                    var dadosCartao = listaDadosUsuario[cont].Split('[');

                    var pessoa = new Pessoa()
                    {
                        Indice = ModuloGeral.TirarZerosEsquerda(dadosCartao[1]),
                        Operacao = TipoOperacao.Exclusao,
                        Nome = EhPrimmeSF ? dadosCartao[17] : dadosCartao[1],
                        Referencias = ""
                    };

                    pessoa.Cartao.Indice = ModuloGeral.TirarZerosEsquerda(pessoa.Indice);
                    pessoa.Cartao.NumeroCartao = ModuloGeral.TirarZerosEsquerda(pessoa.Indice);
                    pessoa.Cartao.ReferenciasDeHorarios = dadosCartao[13];

                    // On models other than ARGOS, the state comes from the first character of
                    // field 4. '4' maps to Livre, and any other digit is cast straight to
                    // EstadoPessoa; '2', for example, becomes the member whose value is 2. A
                    // non-digit throws and is reported as a decoding error.
                    if (!EhArgos)
                    {
                        if (dadosCartao[4].Substring(0, 1) == "4")
                        {
                            pessoa.Cartao.Estado = DadosPessoa.EstadoPessoa.Livre;
                        }
                        else
                        {
                            pessoa.Cartao.Estado = (DadosPessoa.EstadoPessoa)byte.Parse(dadosCartao[4].Substring(0, 1));
                        }
                    }

                    // These indexes match EnviarCartoes: field 6 is the biometric flag written as
                    // 0 or 1, and field 7 is the password.
                    pessoa.Cartao.VerificarBiometria = (dadosCartao[6].Equals("1"));
                    pessoa.Cartao.Senha = dadosCartao[7];
                    listaCartoes.Add(pessoa);
                }
            }
            catch (Exception)
            {
                throw new ComunicacaoException("Houve um erro ao decodificar os dados");
            }

            return listaCartoes;
        }

        /// <summary>
        /// Sends people in batches of ObterQuantidadePacotesPorVez; 95 people at 40 per batch go
        /// out as 40, 40 and 15, with progress at 40, 80 and 95 of 95. Each batch is retried up to
        /// five times. A PessoasException, raised when the device rejected specific records, is
        /// rethrown at once without retrying. Automatic sends suppress the progress messages.
        /// </summary>
        private void EnviarPessoasListaDividida(List<Pessoa> pessoas, TipoTarefa tarefa)
        {
            int quantidadeEnviada = 0;
            int divisaoPacote = ObterQuantidadePacotesPorVez();

            if (tarefa != TipoTarefa.EnviarAutomaticoPessoas)
            {
                Mensagem(m_dadosEquipamento.Id, new MensagemComunicacao("Enviando {0} pessoa(s)...", tarefa, MensagemComunicacao.TipoMensagem.Informacao), pessoas.Count);
                Mensagem(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, pessoas.Count), 0, pessoas.Count);
            }

            foreach (var divisao in pessoas.DividirLista(divisaoPacote))
            {
                for (int contador = 1; contador <= N_TENTATIVAS; contador++)
                {
                    try
                    {
                        // On models other than ARGOS and PRIMMESF, each batch sends user records
                        // first and card records second. A failed card step retries the whole
                        // batch, users included. ARGOS and PRIMMESF take only the card records.
                        if (!EhArgos && !EhPrimmeSF)
                        {
                            EnviarPessoas(divisao, tarefa);
                        }

                        EnviarCartoes(divisao);
                        break;
                    }
                    catch (PessoasException)
                    {
                        throw;
                    }
                    catch (Exception)
                    {
                        if (contador == N_TENTATIVAS)
                        {
                            throw;
                        }
                    }

                }

                // Progress counts a batch only after it succeeded.
                quantidadeEnviada += divisao.Count;

                if (tarefa != TipoTarefa.EnviarAutomaticoPessoas)
                {
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, quantidadeEnviada, pessoas.Count), quantidadeEnviada, pessoas.Count);
                }
            }
        }

        /// <summary>
        /// Client mode always uses 3 per batch, whatever the model. Otherwise ARGOS and PRIMMESF
        /// use 10, and every other model uses 40.
        /// </summary>
        private int ObterQuantidadePacotesPorVez()
        {
            if (EhModoCliente) { return DIVISAO_PACOTE_ENVIO_MODO_CLIENTE; }

            switch (m_configuracoes.Modelo)
            {
                case TipoModelo.ARGOS:
                    return DIVISAO_PACOTE_ENVIO_ARGOS;
                case TipoModelo.PRIMMESF:
                    return DIVISAO_PACOTE_ENVIO_PRIMMESF;
                default:
                    return DIVISAO_PACOTE_ENVIO_PRIMME;
            }
        }

        /// <summary>
        /// Deletes people in the same batch sizes, with the same retry and PessoasException rules
        /// as EnviarPessoasListaDividida. ARGOS and PRIMMESF delete through the card command, where
        /// the Exclusao prefix comes from ObterTipoOperacaoProtocolo. Other models delete through
        /// the user command only, because their card records always carry the fixed "A[" prefix and
        /// no operation.
        /// </summary>
        private void ApagarPessoasListaDividida(List<Pessoa> pessoas, TipoTarefa tarefa)
        {
            if (tarefa != TipoTarefa.EnviarAutomaticoPessoas)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Apagando {0} pessoa(s)...", tarefa, MensagemComunicacao.TipoMensagem.Informacao), pessoas.Count);
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, pessoas.Count), 0, pessoas.Count);
            }

            int indiceApagado = 0;
            int divisaoPacote = ObterQuantidadePacotesPorVez();

            foreach (var divisao in pessoas.DividirLista(divisaoPacote))
            {
                for (int contador = 1; contador <= N_TENTATIVAS; contador++)
                {
                    try
                    {
                        // Each person must already carry Exclusao in Operacao and Cartao.Operacao;
                        // the builders only copy the operation into the frame.
                        if (EhArgos || EhPrimmeSF)
                        {
                            EnviarCartoes(divisao);
                        }
                        else
                        {
                            EnviarPessoas(divisao, tarefa);
                        }
                        break;
                    }
                    catch (PessoasException)
                    {
                        throw;
                    }
                    catch (Exception)
                    {
                        if (contador == N_TENTATIVAS)
                        {
                            throw;
                        }
                    }
                }

                indiceApagado += divisao.Count;

                if (tarefa != TipoTarefa.EnviarAutomaticoPessoas)
                {
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, indiceApagado, pessoas.Count), indiceApagado, pessoas.Count);
                }
            }
        }

        /// <summary>
        /// Reads every user, or every card, in pages. Cards are read when the model is ARGOS or
        /// PRIMMESF or when deveReceberCartoes is set. The total comes from the matching status
        /// query; an unparsable or zero count returns an empty list without further requests. Pages
        /// start at 0 and step by the batch size, so 95 cards at 10 per page request starts 0, 10
        /// and so on up to 90.
        /// </summary>
        private List<Pessoa> ReceberPessoasListaDividida(TipoTarefa tarefa, bool deveReceberCartoes = false)
        {
            bool verificarSeDeveReceberCartoesEPessoas = EhArgos || EhPrimmeSF || deveReceberCartoes;
            var listaPessoas = new List<Pessoa>();

            int.TryParse(ReceberStatusInterno(verificarSeDeveReceberCartoesEPessoas
                ? TipoStatus.QuantidadeCartoesCadastrados
                : TipoStatus.QuantidadeUsuarios), out int quantidadePessoas);

            if (quantidadePessoas <= 0)
            {
                return listaPessoas;
            }

            if (tarefa == TipoTarefa.EnviarListaPessoas)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Conferindo lista de pessoas ({0}) ...", tarefa, MensagemComunicacao.TipoMensagem.Informacao), quantidadePessoas);
            }

            else if (tarefa == TipoTarefa.ListarPessoas)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao(verificarSeDeveReceberCartoesEPessoas ? "Listando {0} cartões(s)..." : "Listando {0} pessoa(s)...", tarefa, MensagemComunicacao.TipoMensagem.Informacao), quantidadePessoas);
            }

            int divisaoPacote = ObterQuantidadePacotesPorVez();

            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, quantidadePessoas), 0, quantidadePessoas);

            // Progress reports the number of records actually parsed, which can differ from the
            // status count.
            for (int cont = 0; cont <= quantidadePessoas - 1; cont += divisaoPacote)
            {
                listaPessoas.AddRange(verificarSeDeveReceberCartoesEPessoas ? ReceberCartoes(cont, divisaoPacote) : ReceberPessoas(cont, divisaoPacote));
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, listaPessoas.Count, quantidadePessoas), listaPessoas.Count, quantidadePessoas);
            }

            return listaPessoas;
        }

        /// <summary>
        /// Builds a user batch: the count, '+', then one record per person joined by ']'. Each
        /// record is the operation prefix and index, '[', the name, an empty field, the reference
        /// count, '[', and the references. Two people read like
        /// 2+&lt;op&gt;12[X[[1[12]&lt;op&gt;15[Y[[1[15. The device's per-record answers are checked
        /// by ProcessarRetornoDeLista.
        /// </summary>
        private void EnviarPessoas(List<Pessoa> pessoas, TipoTarefa tarefa)
        {
            var configuracao = new StringBuilder();

            configuracao.Append(pessoas.Count);
            configuracao.Append("+");

            for (int cont = 0; cont <= pessoas.Count - 1; cont++)
            {
                if (cont > 0)
                {
                    configuracao.Append("]");
                }

                configuracao.Append(ObterTipoOperacaoProtocolo(pessoas[cont].Operacao));
                configuracao.Append(pessoas[cont].Indice);
                configuracao.Append("[");
                configuracao.Append(pessoas[cont].Nome);
                configuracao.Append("[");
                configuracao.Append("[");

                // PRIMMESF always sends a count of 1 with the person's own index as the reference.
                // Other models send QuantidadeReferencias and Referencias, which
                // ConverterEstruturaPessoa sets to 1 and the card number.
                if (EhPrimmeSF)
                {
                    configuracao.Append(QUANTIDADE_REFERENCIA);
                }
                else
                {
                    configuracao.Append(pessoas[cont].QuantidadeReferencias);
                }

                configuracao.Append("[");

                if (EhPrimmeSF)
                {
                    configuracao.Append(pessoas[cont].Indice);
                }
                else
                {
                    configuracao.Append(pessoas[cont].Referencias);
                }
            }

            byte[] dadosLeitura = null;

            TentarComunicacao(() =>
            {
                dadosLeitura = EnviarComandoPadrao(configuracao.ToString(), PC_CMD_ENVIAR_USUARIO, PC_ERRO_VAZIO);
            });

            ProcessarRetornoDeLista(dadosLeitura, pessoas, tarefa);
        }

        /// <summary>
        /// Reads the per-record results of a batch. The text between the first '+' and the next
        /// one, or up to the last two bytes, is split on ']' when it contains one and on '['
        /// otherwise. Each entry lines up with pessoas by position, and "0" means accepted. For
        /// example, "0]3]0" for three people reports the second person's card number. Manual tasks
        /// throw PessoasException listing the failed card numbers; automatic sends only raise a
        /// message and carry on.
        /// </summary>
        private void ProcessarRetornoDeLista(byte[] buffer, IList<Pessoa> pessoas, TipoTarefa tarefa)
        {
            List<string> erros;
            var mensagemRetornoBuilder = new StringBuilder();
            int inicioRespostas = 0;

            for (int i = 0; i <= buffer.Length - 1; i++)
            {
                if (buffer[i] == 0x2B)
                {
                    inicioRespostas = i + 1;
                    break;
                }
            }

            for (int i = inicioRespostas; i <= buffer.Length - 3; i++)
            {
                if (buffer[i] == 0x2B)
                {
                    break;
                }

                mensagemRetornoBuilder.Append(ModuloGeral.Chr(buffer[i]));
            }

            // A single result has no ']', so the split on '[' returns it as a one-item list.
            var respostas = mensagemRetornoBuilder.ToString().Contains(']')
                ? new List<string>(mensagemRetornoBuilder.ToString().Split(']'))
                : new List<string>(mensagemRetornoBuilder.ToString().Split('['));

            if (!respostas.Any(x => x != "0"))
            {
                return;
            }

            erros = new List<string>();

            // Entries are matched by position, so the device must answer in the same order as the
            // records were sent.
            for (int i = 0; i <= respostas.Count - 1; i++)
            {
                if (!respostas[i].Equals("0"))
                {
                    erros.Add(ModuloGeral.TirarZerosEsquerda(pessoas[i].Cartao.NumeroCartao));
                }
            }

            mensagemRetornoBuilder.Clear();
            mensagemRetornoBuilder.Append("Falha ao processar pessoas: ");
            mensagemRetornoBuilder.Append(string.Join(", ", erros));

            // Automatic sends report through Mensagem instead of throwing, so one bad record does
            // not stop the rest of the queue.
            if (tarefa != TipoTarefa.EnviarAutomaticoPessoas)
            {
                throw new PessoasException(mensagemRetornoBuilder.ToString());
            }
            else
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao(mensagemRetornoBuilder.ToString(), TipoTarefa.Erro, MensagemComunicacao.TipoMensagem.Informacao), null);
            }
        }

        /// <summary>
        /// Builds a card batch: the count, '+', then records joined by ']' with fields separated by
        /// '['. The fields are index, number, validity start, validity end, state, type, biometric
        /// flag, password, panic password, relays, access sequence, position, schedule count and
        /// schedule references. Models other than ARGOS then add "0", an empty field and the
        /// secure-password flag. PRIMMESF also adds the name and two empty fields, which puts the
        /// name at field 17.
        /// </summary>
        private void EnviarCartoes(List<Pessoa> cartoes)
        {
            var configuracao = new StringBuilder();

            configuracao.Append(cartoes.Count);
            configuracao.Append("+");

            for (int cont = 0; cont <= cartoes.Count - 1; cont++)
            {
                if (cont > 0)
                {
                    configuracao.Append("]");
                }

                // The record prefix. ARGOS and PRIMMESF write the operation code, which runs
                // straight into the index that follows. Other models always write "A" as its own
                // field, so their card records carry no operation.
                if (EhArgos || EhPrimmeSF)
                {
                    configuracao.Append(ObterTipoOperacaoProtocolo(cartoes[cont].Operacao));
                }
                else
                {
                    configuracao.Append("A[");
                }

                if (!EhArgos)
                {
                    configuracao.Append(cartoes[cont].Cartao.Indice);
                }

                configuracao.Append("[");

                if (!EhArgos)
                {
                    configuracao.Append(cartoes[cont].Cartao.NumeroCartao);
                }
                else
                {
                    configuracao.Append(cartoes[cont].Indice);
                }

                configuracao.Append("[");

                // MinValue means no validity and leaves the field empty. Otherwise the DateTime is
                // appended with its default ToString, so the text follows the current culture.
                if (!EhArgos && cartoes[cont].Cartao.ValidadeInicio > DateTime.MinValue)
                {
                    configuracao.Append(cartoes[cont].Cartao.ValidadeInicio);
                }

                configuracao.Append("[");

                if (!EhArgos && cartoes[cont].Cartao.ValidadeFim > DateTime.MinValue)
                {
                    configuracao.Append(cartoes[cont].Cartao.ValidadeFim);
                }

                configuracao.Append("[");

                // Bloqueado is 0, Livre 1 and PorHorario 2; other states leave the field empty.
                switch (cartoes[cont].Cartao.Estado)
                {
                    case DadosPessoa.EstadoPessoa.Bloqueado:
                        configuracao.Append("0");
                        break;
                    case DadosPessoa.EstadoPessoa.Livre:
                        configuracao.Append("1");
                        break;
                    case DadosPessoa.EstadoPessoa.PorHorario:
                        configuracao.Append("2");
                        break;
                }

                configuracao.Append("[");

                switch (cartoes[cont].Cartao.Tipo)
                {
                    case TipoCartao.CrachaMestre:
                        configuracao.Append("06");
                        break;
                    case TipoCartao.Empregado:
                        configuracao.Append("01");
                        break;
                    case TipoCartao.Outros:
                        configuracao.Append("07");
                        break;
                    case TipoCartao.Parceiro:
                        configuracao.Append("03");
                        break;
                    case TipoCartao.Provisorio:
                        configuracao.Append("05");
                        break;
                    case TipoCartao.Terceiro:
                        configuracao.Append("02");
                        break;
                    case TipoCartao.Visitante:
                        configuracao.Append("04");
                        break;
                }

                configuracao.Append("[");
                // Convert.ToByte(bool) writes 1 or 0.
                configuracao.Append(Convert.ToByte(cartoes[cont].Cartao.VerificarBiometria));

                configuracao.Append("[");

                if (!EhArgos)
                {
                    configuracao.Append(cartoes[cont].Cartao.Senha);
                }

                configuracao.Append("[");

                if (!EhArgos)
                {
                    configuracao.Append(cartoes[cont].Cartao.SenhaPanico);
                }

                configuracao.Append("[");

                // Enabled relays are written as their digits in order: Rele1 and Rele3 give "13",
                // and none gives an empty field.
                if (!EhArgos)
                {
                    if (cartoes[cont].Cartao.Rele1)
                    {
                        configuracao.Append("1");
                    }

                    if (cartoes[cont].Cartao.Rele2)
                    {
                        configuracao.Append("2");
                    }

                    if (cartoes[cont].Cartao.Rele3)
                    {
                        configuracao.Append("3");
                    }
                }

                configuracao.Append("[");

                if (!EhArgos)
                {
                    configuracao.Append(cartoes[cont].Cartao.SequenciaDeAcesso);
                }

                configuracao.Append("[");

                if (!EhArgos)
                {
                    switch (cartoes[cont].Cartao.Posicao)
                    {
                        case TipoPosicaoCartao.Fora:
                            configuracao.Append("0");
                            break;
                        case TipoPosicaoCartao.Dentro:
                            configuracao.Append("1");
                            break;
                        case TipoPosicaoCartao.MantemUltimoEstado:
                            configuracao.Append("2");
                            break;
                    }
                }

                configuracao.Append("[");

                if (!EhArgos)
                {
                    configuracao.Append(cartoes[cont].Cartao.QuantidadesDeHorariosExistentesNoCartao);
                }

                configuracao.Append("[");

                if (!EhArgos)
                {
                    configuracao.Append(cartoes[cont].Cartao.ReferenciasDeHorarios);
                }

                configuracao.Append("[");

                // The fixed "0", an empty field and the secure-password flag close the record for
                // every model except ARGOS. ARGOS ends right after the schedule-references
                // separator.
                if (!EhArgos)
                {
                    configuracao.Append("0");
                    configuracao.Append("[");
                    configuracao.Append("[");

                    if (cartoes[cont].Cartao.SenhaSegura)
                    {
                        configuracao.Append("1");
                    }
                    else
                    {
                        configuracao.Append("0");
                    }
                }

                // PRIMMESF appends the name without accents and two empty fields. ReceberCartoes
                // reads this name back from field 17.
                if (EhPrimmeSF)
                {
                    configuracao.Append("[");
                    configuracao.Append(ModuloGeral.TirarAcentos(cartoes[cont].Nome));
                    configuracao.Append("[[");
                }
            }

            TentarComunicacao(() =>
            {
                EnviarComandoPadrao(configuracao.ToString(), PC_CMD_ENVIAR_CARTAO, PC_ERRO_VAZIO);
            });
        }

        #endregion

        #region Horários e Periodos

        /// <summary>
        /// Builds the schedule batch: the count, '+', then one record per schedule joined by ']'.
        /// Each record is the operation prefix and index, '[', the description without accents,
        /// '[', the period count, '[', and the period indexes separated by '}'. For example, index
        /// 2 with periods 1 and 3 gives &lt;op&gt;2[TURNO[2[1}3. Callers send the periods first,
        /// then these schedules that refer to them.
        /// </summary>
        private void EnviarHorarios(List<Horario> horarios)
        {
            var configuracao = new StringBuilder();

            configuracao.Append(horarios.Count);
            configuracao.Append("+");

            for (int cont = 0; cont <= horarios.Count - 1; cont++)
            {
                if (cont > 0)
                {
                    configuracao.Append("]");
                }

                configuracao.Append(ObterTipoOperacaoProtocolo(horarios[cont].Operacao));
                configuracao.Append(horarios[cont].Indice);
                configuracao.Append("[");
                configuracao.Append(ModuloGeral.TirarAcentos(horarios[cont].Descricao));
                configuracao.Append("[");
                configuracao.Append(horarios[cont].QuantidadePeriodos);
                configuracao.Append("[");

                foreach (var periodo in horarios[cont].Periodos)
                {
                    configuracao.Append(periodo.Indice);
                    configuracao.Append("}");
                }

                // Removes the '}' after the last period index. A schedule with no periods ends in
                // '[', which is left as it is.
                if (configuracao.ToString(configuracao.Length - 1, 1) == "}")
                {
                    configuracao.Remove(configuracao.Length - 1, 1);
                }
            }

            TentarComunicacao(() =>
            {
                EnviarComandoPadrao(configuracao.ToString(), PC_CMD_ENVIAR_HORARIO, PC_ERRO_VAZIO);
            });
        }

        /// <summary>
        /// Sends every period of every schedule in one batch: the count, '+', then records joined
        /// by ']'. Each record is the operation prefix and index, the start and end as HH:mm:ss,
        /// and the day digits. For example, 08:00 to 12:00 from Monday to Friday gives
        /// &lt;op&gt;1[08:00:00[12:00:00[23456. A period shared by two schedules is written once
        /// for each, with the same index.
        /// </summary>
        private void EnviarPeriodos(List<Horario> horarios)
        {
            var configuracao = new StringBuilder();
            // primeiroItemEnviado only decides whether a ']' goes before the record, so the first
            // record has none.
            bool primeiroItemEnviado = true;

            var quantidadePeriodos = horarios.Sum(horario => horario.Periodos.Count);

            configuracao.Append(quantidadePeriodos);
            configuracao.Append("+");

            foreach (var horario in horarios)
            {
                foreach (var periodo in horario.Periodos)
                {
                    if (!primeiroItemEnviado)
                    {
                        configuracao.Append("]");
                    }

                    if (primeiroItemEnviado)
                    {
                        primeiroItemEnviado = !primeiroItemEnviado;
                    }

                    configuracao.Append(ObterTipoOperacaoProtocolo(periodo.Operacao));
                    configuracao.Append(periodo.Indice);
                    configuracao.Append("[");
                    // Hour texts that Convert.ToDateTime cannot parse throw while the payload is
                    // being built, before anything is sent.
                    configuracao.Append(Convert.ToDateTime(periodo.HoraInicial).ToString("HH:mm:ss"));
                    configuracao.Append("[");
                    configuracao.Append(Convert.ToDateTime(periodo.HoraFinal).ToString("HH:mm:ss"));
                    configuracao.Append("[");

                    // Days become digits in a fixed order: Sunday 1 through Saturday 7, holiday 8.
                    // ReceberPeriodos maps the same digits back.
                    if (periodo.Dias.Domingo)
                    {
                        configuracao.Append("1");
                    }
                    if (periodo.Dias.Segunda)
                    {
                        configuracao.Append("2");
                    }
                    if (periodo.Dias.Terca)
                    {
                        configuracao.Append("3");
                    }
                    if (periodo.Dias.Quarta)
                    {
                        configuracao.Append("4");
                    }
                    if (periodo.Dias.Quinta)
                    {
                        configuracao.Append("5");
                    }
                    if (periodo.Dias.Sexta)
                    {
                        configuracao.Append("6");
                    }
                    if (periodo.Dias.Sabado)
                    {
                        configuracao.Append("7");
                    }
                    if (periodo.Dias.Feriado)
                    {
                        configuracao.Append("8");
                    }
                }
            }

            TentarComunicacao(() =>
            {
                EnviarComandoPadrao(configuracao.ToString(), PC_CMD_ENVIAR_PERIODO, PC_ERRO_VAZIO);
            });
        }

        /// <summary>
        /// Reads up to 1000 schedules, starting at 0, together with their periods. Records are
        /// split on ']' and fields on '[': index, description, period count, and period indexes
        /// separated by '}'. Periods are fetched once through ReceberPeriodos and attached by
        /// matching the index text. A schedule that refers to an index the device did not return
        /// simply gets fewer periods. A reply without any '[' returns an empty list, and Id is not
        /// set.
        /// </summary>
        private List<Horario> ReceberHorarios()
        {
            var configuracao = new StringBuilder();
            var listaHorarios = new List<Horario>();

            // The payload uses the same quantity]start layout as the people reads: up to 1000 from
            // position 0.
            configuracao.Append(1000);
            configuracao.Append("]");
            configuracao.Append("0");

            byte[] dadosLeitura = null;

            TentarComunicacao(() =>
            {
                dadosLeitura = EnviarComandoPadrao(configuracao.ToString(), PC_CMD_RECEBER_HORARIO, PC_ERRO_VAZIO);
            });

            try
            {
                configuracao.Clear();

                for (int cont = 0; cont <= dadosLeitura.Length - 3; cont++)
                {
                    configuracao.Append(ModuloGeral.Chr(dadosLeitura[cont]));
                }

                if (configuracao.Length == 0)
                {
                    return listaHorarios;
                }

                int indice = configuracao.ToString().IndexOf("+");
                if (indice > 0)
                {
                    configuracao = configuracao.Remove(0, indice + 1);
                }

                if (configuracao.ToString().Contains('['))
                {
                    var dadosHorario = configuracao.ToString().Split(']');
                    var listaPeriodos = ReceberPeriodos();

                    for (int i = 0; i < dadosHorario.Length; i++)
                    {
                        var dado = dadosHorario[i].Split('[');
                        // Field 3 holds the period indexes; "1}3" becomes ["1","3"] and is
                        // compared with each period's Indice.ToString().
                        var indicesPeriodos = dado[3].Split(new[] { '}' });

                        listaHorarios.Add(new Horario()
                        {
                            Indice = Convert.ToInt32(dado[0]),
                            Descricao = dado[1],
                            QuantidadePeriodos = Convert.ToInt32(dado[2]),
                            Periodos = listaPeriodos.Where(x => indicesPeriodos.Contains(x.Indice.ToString())).ToList()
                        });
                    }
                }
            }
            catch (Exception)
            {
                throw new ComunicacaoException("Houve um erro ao decodificar os dados");
            }

            return listaHorarios;
        }

        /// <summary>
        /// Reads up to 1000 periods, starting at 0. Each record holds the index, start, end and day
        /// digits. Only the first five characters of each time are kept, so 08:00:00 becomes 08:00.
        /// Day digits use the same 1 to 8 mapping that EnviarPeriodos writes, and unknown
        /// characters are ignored.
        /// </summary>
        private List<Periodo> ReceberPeriodos()
        {
            var listaPeriodos = new List<Periodo>();
            var configuracao = new StringBuilder();

            configuracao.Append(1000);
            configuracao.Append("]");
            configuracao.Append("0");

            byte[] dadosLeitura = null;

            TentarComunicacao(() =>
            {
                dadosLeitura = EnviarComandoPadrao(configuracao.ToString(), PC_CMD_RECEBER_PERIODO, PC_ERRO_VAZIO);
            });

            try
            {
                configuracao.Clear();

                for (int cont = 0; cont <= dadosLeitura.Length - 3; cont++)
                {
                    configuracao.Append(ModuloGeral.Chr(dadosLeitura[cont]));
                }

                if (configuracao.Length == 0)
                {
                    return listaPeriodos;
                }

                int indice = configuracao.ToString().IndexOf("+");
                if (indice > 0)
                {
                    configuracao = configuracao.Remove(0, indice + 1);
                }

                if (configuracao.ToString().Contains('['))
                {
                    var dadosPeriodo = configuracao.ToString().Split(']');

                    foreach (string[] periodo in dadosPeriodo.Select(s => s.Split('[')))
                    {
                        // Substring(0, 5) needs at least five characters in each time field; a
                        // shorter field throws and becomes the decoding error.
                        var novoPeriodo = new Periodo()
                        {
                            Indice = Convert.ToInt16(periodo[0]),
                            HoraInicial = periodo[1].Substring(0, 5),
                            HoraFinal = periodo[2].Substring(0, 5)
                        };

                        var dias = periodo[3];

                        for (int i = 0; i < dias.Length; i++)
                        {
                            switch (dias[i])
                            {
                                case '1':
                                    novoPeriodo.Dias.Domingo = true;
                                    break;
                                case '2':
                                    novoPeriodo.Dias.Segunda = true;
                                    break;
                                case '3':
                                    novoPeriodo.Dias.Terca = true;
                                    break;
                                case '4':
                                    novoPeriodo.Dias.Quarta = true;
                                    break;
                                case '5':
                                    novoPeriodo.Dias.Quinta = true;
                                    break;
                                case '6':
                                    novoPeriodo.Dias.Sexta = true;
                                    break;
                                case '7':
                                    novoPeriodo.Dias.Sabado = true;
                                    break;
                                case '8':
                                    novoPeriodo.Dias.Feriado = true;
                                    break;
                            }
                        }

                        listaPeriodos.Add(novoPeriodo);
                    }
                }
            }
            catch (Exception)
            {
                throw new ComunicacaoException("Houve um erro ao decodificar os dados");
            }

            return listaPeriodos;
        }


        #endregion

        #region Eventos do equipamento

        /// <summary>
        /// Reads one batch of stored access records into m_registrosOffline. ARGOS and PRIMMESF ask
        /// for 20 records from indiceInicial (T]20]&lt;index&gt;). Other models always ask C]50]0
        /// and acknowledge each batch through ResponderLeituraOffline. indiceInicial is left at the
        /// last NSR read. Returns false when no records are left, which ends the loop in
        /// ReceberRegistros.
        /// </summary>
        private bool LerRegistrosOffline(DadosEquipamento dadosEquipamento, ref long indiceInicial)
        {
            var listaRegistrosColetados = new List<long>();
            var configuracao = new StringBuilder();

            // The payload chooses by model between paging by index and always reading from 0 after
            // acknowledging.
            if (EhArgos || EhPrimmeSF)
            {
                configuracao.Append("T]");
                configuracao.Append(QUANTIDADE_PACOTE_REGISTROS_ARGOS);
                configuracao.Append("]");
                configuracao.Append(indiceInicial);
            }
            else
            {
                configuracao.Append("C]");
                configuracao.Append(QUANTIDADE_PACOTE_REGISTROS);
                configuracao.Append("]0");
            }

            byte[] dadosLeitura = null;

            // This command alone uses version "01". EnviarComandoPadrao does not clean its reply.
            TentarComunicacao(() =>
            {
                dadosLeitura = EnviarComandoPadrao(configuracao.ToString(), PC_CMD_RECEBER_REGISTRO, "01");
            });

            configuracao.Clear();

            for (int i = 0; i <= dadosLeitura.Length - 3; i++)
            {
                configuracao.Append(ModuloGeral.Chr(dadosLeitura[i]));
            }

            // The first segment still contains the header, so it is cut after its last '+'
            // (Chr(43)).
            var listaRegistros = configuracao.ToString().Split(']');
            int indiceSeparacao = listaRegistros[0].LastIndexOf(ModuloGeral.Chr(43));
            listaRegistros[0] = listaRegistros[0].Substring(indiceSeparacao + 1);

            // A first record shorter than 10 characters means there are no records. The not-found
            // code is recorded and false is returned, which stops ReceberRegistros.
            if (listaRegistros[0].Length < 10)
            {
                m_ultimoCodigoErroRecebido = ERRO_REGISTRO_NAO_ENCONTRADO;
                return false;
            }

            for (int cont = 0; cont <= listaRegistros.Length - 1; cont++)
            {
                var dadosRegistro = listaRegistros[cont].Split('[');

                if (dadosRegistro.Length >= 6)
                {
                    var registroOffline = new DadosRegistroOffline
                    {
                        Nsr = Convert.ToInt32(dadosRegistro[0])
                    };

                    // Each record's NSR becomes the new start and is queued for acknowledgement,
                    // even when the record is skipped below.
                    indiceInicial = registroOffline.Nsr;
                    listaRegistrosColetados.Add(indiceInicial);

                    byte codigoEvento = Convert.ToByte(dadosRegistro[1]);

                    // Records with an eighth field equal to "1" are skipped and never reach
                    // m_registrosOffline.
                    if (dadosRegistro.Length > 7)
                    {
                        if (dadosRegistro[7].Equals("1"))
                        {
                            continue;
                        }
                    }

                    // Only event codes listed in VerificarCodigoEvento become records. In field 3,
                    // the first 10 characters are dd/MM/yyyy and characters 11 to 18 are HH:mm:ss,
                    // parsed with the invariant culture; a different layout throws. Field 2 is the
                    // matricula. Field 4 is the direction: 1 is entry, 2 is exit, and anything
                    // else is a plain record.
                    if (VerificarCodigoEvento(codigoEvento))
                    {
                        registroOffline.Tipo = BuscarTipoAcesso(codigoEvento);

                        string dataRegistro = dadosRegistro[3].Substring(0, 10);
                        string horaRegistro = dadosRegistro[3].Substring(11, 8);

                        registroOffline.DataHora = DateTime.ParseExact(dataRegistro + " " + horaRegistro, "dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture);
                        registroOffline.Matricula = ModuloGeral.TirarZerosEsquerda(dadosRegistro[2]);
                        registroOffline.EquipamentoId = dadosEquipamento.Id;

                        switch (dadosRegistro[4])
                        {
                            case "1":
                                registroOffline.Sentido = DadosRegistroOffline.TipoSentido.Entrada;
                                break;
                            case "2":
                                registroOffline.Sentido = DadosRegistroOffline.TipoSentido.Saida;
                                break;
                            default:
                                registroOffline.Sentido = DadosRegistroOffline.TipoSentido.Registro;
                                break;
                        }

                        m_registrosOffline.Add(registroOffline);
                    }
                }
            }

            // Only models other than ARGOS and PRIMMESF acknowledge. Those two page by
            // indiceInicial instead.
            if (!EhArgos && !EhPrimmeSF && listaRegistrosColetados.Count != 0)
            {
                ResponderLeituraOffline(listaRegistrosColetados);
            }

            return true;
        }

        /// <summary>
        /// Maps an event code to an access result: 31 is denied by schedule, 30 and 32 to 36 are
        /// denied, and every other code counts as released. Only codes accepted by
        /// VerificarCodigoEvento reach this method.
        /// </summary>
        private DadosRegistroOffline.TipoAcesso BuscarTipoAcesso(byte tipo)
        {
            switch (tipo)
            {
                case 30:
                case 32:
                case 33:
                case 34:
                case 35:
                case 36:
                    return DadosRegistroOffline.TipoAcesso.Negado;
                case 31:
                    return DadosRegistroOffline.TipoAcesso.NegadoPorHorario;
                default:
                    return DadosRegistroOffline.TipoAcesso.Liberado;
            }
        }

        /// <summary>
        /// Whitelist of event codes that become records. LerRegistrosOffline drops every other
        /// code, but still acknowledges its NSR.
        /// </summary>
        private bool VerificarCodigoEvento(int tipoEvento)
        {
            var listaCodigoEvento = new List<int>
            {
                1,
                3,
                5,
                6,
                30,
                31,
                32,
                33,
                34,
                35,
                36,
                81,
                82
            };

            return listaCodigoEvento.Any(x => x == tipoEvento);
        }

        /// <summary>
        /// coloca o bit de coletado no evento
        /// </summary>
        /// <param name="listaRegistrosColetados"></param>
        private void ResponderLeituraOffline(List<long> listaRegistrosColetados)
        {
            // The payload is the count, '+', then the NSRs separated by ']': NSRs 101 and 102 give
            // 2+101]102.
            var configuracao = new StringBuilder();

            configuracao.Append(listaRegistrosColetados.Count);
            configuracao.Append('+');

            foreach (long nsr in listaRegistrosColetados)
            {
                configuracao.Append(nsr.ToString());
                configuracao.Append(']');
            }

            // Removes the ']' left after the last NSR. The count is written before the '+', so the
            // list is never empty here; the caller only calls this with a non-empty list.
            if (configuracao.ToString(configuracao.Length - 1, 1) == "]")
            {
                configuracao.Remove(configuracao.Length - 1, 1);
            }

            TentarComunicacao(() =>
            {
                EnviarComandoPadrao(configuracao.ToString(), PC_CMD_ENVIAR_REGISTROS_COLETADOS, PC_ERRO_VAZIO);
            });
        }

        #endregion

        #region Conversores de Estruturas

        /// <summary>
        /// Validates every identifier first, so one bad entry throws before anything is converted.
        /// On ARGOS a blocked person is left out unless ehManutencaoDePessoas is set. In
        /// maintenance mode they stay, and EnviarPessoasIndividual turns a blocked ARGOS person who
        /// exists on the device into a deletion.
        /// </summary>
        private List<Pessoa> ConverterEstruturaListaPessoas(List<DadosPessoa> listaPessoas, List<Horario> listaHorarios, List<DadosNiveis> listaNiveis, bool ehManutencaoDePessoas, int equipamentoId)
        {
            var pessoas = new List<Pessoa>();

            ConsistirNumeroIdentificador(listaPessoas);

            foreach (var pessoa in listaPessoas)
            {
                var pessoaConvertida = ConverterEstruturaPessoa(pessoa, listaHorarios, listaNiveis, equipamentoId);
                // The condition keeps everyone on other models, keeps non-blocked ARGOS people,
                // and keeps blocked ARGOS people only in maintenance.
                if (((!EhArgos || pessoaConvertida.Cartao.Estado != DadosPessoa.EstadoPessoa.Bloqueado) || ehManutencaoDePessoas))
                {
                    pessoas.Add(pessoaConvertida);
                }
            }

            return pessoas;
        }

        /// <summary>
        /// Converts one system person into device form. When the person's level has an item for
        /// this equipment, that item decides the state and the schedule. Otherwise the person's own
        /// Estado and HorarioId decide. The schedule is found by its system Id, and its device
        /// Indice becomes ReferenciasDeHorarios. The identifier, after RemoverCaracteresReservados,
        /// feeds the person index, the card index, the card number and the references.
        /// </summary>
        private Pessoa ConverterEstruturaPessoa(DadosPessoa pessoa, List<Horario> listaHorarios, List<DadosNiveis> listaNiveis, int equipamentoId)
        {
            var pessoaEquipamento = new Pessoa();

            int? pessoaHorarioId = pessoa.HorarioId;
            int? pessoaNivelId = pessoa.NivelId;
            pessoaEquipamento.Cartao.ValidadeInicio = DateTime.MinValue;
            pessoaEquipamento.Cartao.ValidadeFim = DateTime.MinValue;
            DadosNiveis nivel = null;
            DadosNivelItem nivelItem = null;
            Horario horario = null;

            nivel = pessoaNivelId.HasValue ? listaNiveis.FirstOrDefault(x => x.Id == pessoaNivelId.Value) : null;

            if (nivel != null)
            {
                nivelItem = nivel.Itens.FirstOrDefault(x => x.EquipamentoId == equipamentoId);
            }

            // A level without an item for equipamentoId falls back to the person's own fields, the
            // same as having no level.
            if (nivel != null && nivelItem != null)
            {
                switch (nivelItem.Liberacao)
                {
                    case TipoLiberacao.Livre:
                        pessoaEquipamento.Cartao.Estado = DadosPessoa.EstadoPessoa.Livre;
                        break;

                    case TipoLiberacao.PorHorario:
                        pessoaEquipamento.Cartao.Estado = DadosPessoa.EstadoPessoa.PorHorario;
                        break;

                    default:
                        pessoaEquipamento.Cartao.Estado = DadosPessoa.EstadoPessoa.Bloqueado;
                        break;
                }

                if (nivelItem.HorarioId != null)
                {
                    horario = listaHorarios.FirstOrDefault(x => x.Id == nivelItem.HorarioId.Value);
                }
            }
            else
            {
                switch (pessoa.Estado)
                {
                    case DadosPessoa.EstadoPessoa.Livre:
                        pessoaEquipamento.Cartao.Estado = DadosPessoa.EstadoPessoa.Livre;
                        break;

                    case DadosPessoa.EstadoPessoa.PorHorario:
                        pessoaEquipamento.Cartao.Estado = DadosPessoa.EstadoPessoa.PorHorario;
                        break;

                    default:
                        pessoaEquipamento.Cartao.Estado = DadosPessoa.EstadoPessoa.Bloqueado;
                        break;
                }

                if (pessoaHorarioId != null)
                {
                    horario = listaHorarios.FirstOrDefault(x => x.Id == pessoaHorarioId.Value);
                }
            }

            // No schedule found leaves ReferenciasDeHorarios null, and EnviarCartoes then writes
            // an empty field.
            if (horario != null)
            {
                pessoaEquipamento.Cartao.ReferenciasDeHorarios = horario.Indice.ToString();
            }

            // This class never sends schedules to ARGOS, so PorHorario is sent there as Livre.
            if (EhArgos && pessoaEquipamento.Cartao.Estado == DadosPessoa.EstadoPessoa.PorHorario)
            {
                pessoaEquipamento.Cartao.Estado = DadosPessoa.EstadoPessoa.Livre;
            }

            // Master people get the CrachaMestre type (code 06 in EnviarCartoes), and everyone
            // else gets Empregado (01).
            if (pessoa.Master)
            {
                pessoaEquipamento.Cartao.Tipo = TipoCartao.CrachaMestre;
            }
            else
            {
                pessoaEquipamento.Cartao.Tipo = TipoCartao.Empregado;
            }

            pessoaEquipamento.QuantidadeReferencias = QUANTIDADE_REFERENCIA;
            pessoaEquipamento.Cartao.VerificarBiometria = pessoa.VerificarBiometria;
            pessoaEquipamento.Nome = RemoverCaracteresReservados(pessoa.Nome);
            // The same cleaned identifier goes into all four identity fields. The sync routines
            // rely on this when they match on card number and then copy the device index.
            pessoaEquipamento.Indice = RemoverCaracteresReservados(pessoa.NumeroIdentificador);
            pessoaEquipamento.Cartao.Indice = RemoverCaracteresReservados(pessoa.NumeroIdentificador);
            pessoaEquipamento.Cartao.NumeroCartao = RemoverCaracteresReservados(pessoa.NumeroIdentificador);
            pessoaEquipamento.Referencias = pessoaEquipamento.Cartao.NumeroCartao;
            // Senha is a number on DadosPessoa and is sent as its decimal text.
            pessoaEquipamento.Cartao.Senha = pessoa.Senha.ToString();

            // The schedule count is "1" only for PorHorario, and schedule references are still
            // sent for other states.
            if (pessoaEquipamento.Cartao.Estado == DadosPessoa.EstadoPessoa.PorHorario)
            {
                pessoaEquipamento.Cartao.QuantidadesDeHorariosExistentesNoCartao = "1";
            }
            else
            {
                pessoaEquipamento.Cartao.QuantidadesDeHorariosExistentesNoCartao = "0";
            }

            // Names over 52 characters are cut to 52 and lose their accents; shorter names keep
            // them. The length test uses the original name, before reserved characters were
            // removed.
            if (pessoa.Nome.Length > 52)
            {
                pessoaEquipamento.Nome = RemoverCaracteresReservados(ModuloGeral.TirarAcentos(pessoa.Nome.Substring(0, 52)));
            }

            // A one-character name gets "_" appended, so "X" becomes "X_".
            if (pessoaEquipamento.Nome.Length == 1)
            {
                pessoaEquipamento.Nome += "_";
            }

            // Only deletion is set here. The sync routines choose the other operations after
            // asking the device whether the person exists.
            if (pessoa.Excluido)
            {
                pessoaEquipamento.Operacao = TipoOperacao.Exclusao;
                pessoaEquipamento.Cartao.Operacao = TipoOperacao.Exclusao;
            }

            return pessoaEquipamento;
        }

        /// <summary>
        /// Identifiers must have at most 20 characters and parse as a positive decimal: "0012"
        /// passes, while "0" and "-5" fail. The first failure throws and stops the whole
        /// conversion.
        /// </summary>
        private void ConsistirNumeroIdentificador(List<DadosPessoa> pessoas)
        {
            foreach (var pessoa in pessoas)
            {
                if (pessoa.NumeroIdentificador.Length > 20)
                {
                    throw new ComunicacaoException("O campo N° Identificador deve possuir no máximo 20 dígitos.");
                }

                decimal valor; // variavel necessária como out para essa chamada
                if (!decimal.TryParse(pessoa.NumeroIdentificador, out valor) || valor <= 0)
                {
                    throw new ComunicacaoException("O campo N° Identificador deve conter somente números.");
                }
            }
        }

        /// <summary>
        /// Builds device schedules and removes duplicate periods across all of them. A period with
        /// the same day flags, start and end as an earlier one reuses its index; new periods get
        /// the next number. For example, schedule A with 08:00-12:00 and 13:00-17:00 on weekdays
        /// and schedule B with 08:00-12:00 on weekdays give A periods 1 and 2 and B period 1.
        /// Schedule indexes count only non-deleted schedules, in input order.
        /// </summary>
        private List<Horario> ConverterEstruturaHorario(List<DadosHorario> listaHorarios)
        {
            var listaHorario = new List<Horario>();
            var listaPeriodos = new List<Periodo>();
            int indiceHorario = 0;

            foreach (var items in listaHorarios.ToList())
            {
                var listaPeriodo = new List<Periodo>();
                var horarioConvertido = new Horario();

                // Deleted schedules become placeholders that hold only the description and
                // Exclusao. ConferirListaHorarios later swaps each one for the device's copy or
                // drops it.
                if (items.Excluido)
                {
                    listaHorario.Add(new Horario()
                    {
                        Descricao = items.Descricao,
                        Operacao = TipoOperacao.Exclusao,
                        Excluido = true
                    });

                    continue;
                }

                foreach (var itemHorario in items.Itens)
                {
                    var periodoConvertido = new Periodo
                    {
                        Operacao = TipoOperacao.Inclusao,
                    };

                    periodoConvertido.Dias.Segunda = itemHorario.Seg;
                    periodoConvertido.Dias.Terca = itemHorario.Ter;
                    periodoConvertido.Dias.Quarta = itemHorario.Qua;
                    periodoConvertido.Dias.Quinta = itemHorario.Qui;
                    periodoConvertido.Dias.Sexta = itemHorario.Sex;
                    periodoConvertido.Dias.Sabado = itemHorario.Sab;
                    periodoConvertido.Dias.Domingo = itemHorario.Dom;
                    periodoConvertido.Dias.Feriado = itemHorario.Fer;

                    periodoConvertido.HoraInicial = itemHorario.HoraInicio;
                    periodoConvertido.HoraFinal = itemHorario.HoraFim;

                    // Equality uses the value comparison of Dia plus exact string equality of the
                    // two hours, so "08:00" and "8:00" count as different periods.
                    var periodo = listaPeriodos
                        .FirstOrDefault(x => x.Dias.Equals(periodoConvertido.Dias)
                        && x.HoraInicial == periodoConvertido.HoraInicial
                        && x.HoraFinal == periodoConvertido.HoraFinal);

                    if (periodo == null)
                    {
                        periodoConvertido.Indice = listaPeriodos.Count + 1;
                        listaPeriodos.Add(periodoConvertido);
                    }
                    else
                    {
                        periodoConvertido.Indice = periodo.Indice;
                    }

                    listaPeriodo.Add(periodoConvertido);
                }

                // The counter grows only for schedules that reach this point, so deleted ones
                // leave no gaps.
                indiceHorario++;
                horarioConvertido.Id = items.Id;
                horarioConvertido.Indice = indiceHorario;
                horarioConvertido.Periodos = listaPeriodo;
                horarioConvertido.QuantidadePeriodos = listaPeriodo.Count;
                horarioConvertido.Descricao = RemoverCaracteresReservados(items.Descricao);

                // Descriptions are capped at 50 characters after reserved characters are removed.
                if (horarioConvertido.Descricao.Length > 50)
                {
                    horarioConvertido.Descricao = horarioConvertido.Descricao.Substring(0, 50);
                }

                listaHorario.Add(horarioConvertido);
            }

            return listaHorario;
        }

        #endregion

        /// <summary>
        /// Sends the payload "1+L" to the given command, for example PC_CMD_ENVIAR_PERIODO. Callers
        /// do this before re-sending a full list, and it is retried like any other command.
        /// </summary>
        private void LimparLista(string indiceMensagem)
        {
            TentarComunicacao(() =>
            {
                EnviarComandoPadrao("1+L", indiceMensagem, PC_ERRO_VAZIO);
            });
        }

        private bool EhArgosVersao10026()
        {
            if (!EhArgos)
            {
                return false;
            }

            var versao1002b = new Version("1.0.0.26");
            bool ehMaior;

            if (!string.IsNullOrEmpty(m_configuracoes.VersaoProduto))
            {
                try
                {
                    // Only letters are removed; any other extra characters make the Version
                    // constructor throw, and the catch then returns false.
                    var re = new Regex("[A-Za-z]");
                    var tmp = new Version(re.Replace(m_configuracoes.VersaoProduto, ""));
                    ehMaior = tmp >= versao1002b;
                }
                catch (Exception)
                {
                    ehMaior = false;
                }
            }
            else
            {
                // With no version recorded, the newer layout is assumed.
                return true;
            }

            return ehMaior;
        }

        /// <summary>
        /// Keeps the schedule's index when it is free; otherwise gives it one above the highest
        /// index in use. Either way the index is then recorded as used. For example, with 1, 2 and
        /// 5 in use, a schedule with index 2 gets 6. An empty list never contains the index, so
        /// Max() is only called on a non-empty list.
        /// </summary>
        private void ObterIndiceLivreHorario(List<int> listaIndicesHorarios, Horario horarioAtual)
        {
            if (listaIndicesHorarios.Contains(horarioAtual.Indice))
            {
                horarioAtual.Indice = listaIndicesHorarios.Max() + 1;
            }

            listaIndicesHorarios.Add(horarioAtual.Indice);
        }

        #region Digitais

        /// <summary>
        /// Asks for the identifiers that have templates (payload L]10000}0) and returns each one
        /// once, reduced to digits with leading zeros removed, so an entry "0012" becomes "12". A
        /// reply of exactly "0" means none. The method also sets m_dadosEquipamento.
        /// </summary>
        private List<string> ListarPessoasComDigitais(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var configuracao = new StringBuilder();
            var listaPessoas = new List<string>();

            m_dadosEquipamento = dadosEquipamento;

            configuracao.Append("L]");
            configuracao.Append(10000);
            configuracao.Append("}");
            configuracao.Append("0");

            byte[] dadosLeitura = null;

            TentarComunicacao(() =>
            {
                dadosLeitura = EnviarComandoPadrao(configuracao.ToString(), PC_CMD_RECEBER_BIOMETRIA, PC_ERRO_VAZIO);
            });

            configuracao.Clear();

            for (int i = 0; i <= dadosLeitura.Length - 3; i++)
            {
                configuracao.Append(ModuloGeral.Chr(dadosLeitura[i]));
            }

            // The check compares the whole reply text with "0", before the '+' prefix is removed.
            if (configuracao.ToString() == "0")
            {
                return listaPessoas;
            }

            int indice = configuracao.ToString().IndexOf('+');
            if (indice != -1)
            {
                configuracao.Remove(0, indice + 1);
            }

            var listaDadosDigitais = configuracao.ToString().Split(']');

            // Entries that differ only in non-digit characters or leading zeros collapse into one
            // identifier.
            foreach (string identificador in listaDadosDigitais.Select(s => ModuloGeral.TirarZerosEsquerda(ModuloGeral.RetornarSomenteNumeros(s))))
            {
                if (!listaPessoas.Contains(identificador))
                {
                    listaPessoas.Add(identificador);
                }
            }

            return listaPessoas;
        }


        #endregion

        /// <summary>
        /// Maintenance path that checks each person on the device before choosing the operation.
        /// Except on ARGOS, schedules go first: the device schedules are read, reconciled by
        /// ConferirListaHorarios, the periods cleared, and then periods and schedules sent. Each
        /// person costs one device lookup. Inserts and updates are then sent as one batched list,
        /// followed by deletions. A deletion for someone who is not on the device is dropped.
        /// </summary>
        private void EnviarPessoasIndividual(List<Pessoa> pessoas, List<Horario> horarios, TipoTarefa tarefa)
        {
            var pessoasParaAlterarOuIncluir = new List<Pessoa>();
            var pessoasParaApagar = new List<Pessoa>();

            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Conferindo lista de pessoas ({0}) ...", tarefa, MensagemComunicacao.TipoMensagem.Informacao), pessoas.Count);
            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, pessoas.Count), 0, pessoas.Count);

            // Periods are cleared but schedules are not; the reconciled schedules carry Alteracao
            // or Inclusao operations instead.
            if (!EhArgos && horarios.Count > 0)
            {
                var listaHorariosEquipamento = ReceberHorarios();

                ConferirListaHorarios(ref horarios, listaHorariosEquipamento);

                LimparLista(PC_CMD_ENVIAR_PERIODO);

                EnviarPeriodos(horarios);
                EnviarHorarios(horarios);
            }

            int indicePessoa = 0;
            foreach (var pessoa in pessoas)
            {
                indicePessoa++;
                bool existePessoa = false;

                // ARGOS and PRIMMESF are looked up through the card command, and other models
                // through the user command, matching how each is written.
                if (EhArgos || EhPrimmeSF)
                {
                    existePessoa = ExisteCartaoNoEquipamento(pessoa.Cartao.NumeroCartao);
                }
                else
                {
                    existePessoa = ExistePessoaNoEquipamento(pessoa.Cartao.NumeroCartao);
                }

                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, indicePessoa, pessoas.Count), indicePessoa, pessoas.Count);

                // An existing person not marked for deletion becomes Alteracao, but on ARGOS an
                // existing blocked person becomes a deletion instead. A missing blocked ARGOS
                // person is skipped. Any other missing person becomes Inclusao unless already
                // marked for deletion.
                if (existePessoa)
                {
                    if (pessoa.Cartao.Operacao != TipoOperacao.Exclusao)
                    {
                        pessoa.Operacao = TipoOperacao.Alteracao;
                        pessoa.Cartao.Operacao = TipoOperacao.Alteracao;
                    }
                    if (EhArgos && pessoa.Cartao.Estado == DadosPessoa.EstadoPessoa.Bloqueado)
                    {
                        pessoa.Operacao = TipoOperacao.Exclusao;
                        pessoa.Cartao.Operacao = TipoOperacao.Exclusao;
                    }
                }
                else
                {
                    if (EhArgos && pessoa.Cartao.Estado == DadosPessoa.EstadoPessoa.Bloqueado)
                    {
                        continue;
                    }
                    if (pessoa.Cartao.Operacao != TipoOperacao.Exclusao)
                    {
                        pessoa.Operacao = TipoOperacao.Inclusao;
                        pessoa.Cartao.Operacao = TipoOperacao.Inclusao;
                    }
                }

                // Deletions go to the delete list only when the person exists on the device.
                if (pessoa.Operacao != TipoOperacao.Exclusao)
                {
                    pessoasParaAlterarOuIncluir.Add(pessoa);
                }
                else if (existePessoa)
                {
                    pessoasParaApagar.Add(pessoa);
                }
            }

            if (pessoasParaAlterarOuIncluir.Any())
            {
                EnviarPessoasListaDividida(pessoasParaAlterarOuIncluir, tarefa);
            }

            if (pessoasParaApagar.Any())
            {
                ApagarPessoasListaDividida(pessoasParaApagar, tarefa);
            }
        }

        /// <summary>
        /// Aligns system schedules with the device's by description, compared uppercased and
        /// without accents or reserved characters. If nothing matches, the previous description
        /// (ChaveAnterior) is tried. A deleted schedule found on the device is replaced by the
        /// device copy marked Exclusao, so the device's index is used. A deleted schedule not found
        /// is removed from the list. A live schedule reuses the matched device index as Alteracao,
        /// or else takes a free index as Inclusao. The list is changed in place.
        /// </summary>
        private void ConferirListaHorarios(ref List<Horario> listaHorarios, List<Horario> listaHorariosEquipamento)
        {
            // The device indexes seed the used set for ObterIndiceLivreHorario, and each new index
            // is added as it is handed out.
            List<int> listaIndicesHorarios = listaHorariosEquipamento.Select(x => x.Indice).ToList();
            List<Horario> horariosExcluidos = new List<Horario>();
            var descricaoAnteriorHorario = string.Empty;

            for (int i = 0; i <= listaHorarios.Count - 1; i++)
            {
                var horario = listaHorarios[i];
                var descricaoHorario = ModuloGeral.TirarAcentos(RemoverCaracteresReservados(horario.Descricao)).ToUpper();
                descricaoAnteriorHorario = string.Empty;
                if (listaHorarios[i].ChaveAnterior != null)
                {
                    descricaoAnteriorHorario = ModuloGeral.TirarAcentos(RemoverCaracteresReservados(listaHorarios[i].ChaveAnterior)).ToUpper();
                }

                // Device descriptions are compared as the device returned them, against the
                // normalized, uppercased system text.
                var horarioEquipamento = listaHorariosEquipamento.FirstOrDefault(x => x.Descricao == descricaoHorario);

                if (horarioEquipamento == null && !string.IsNullOrWhiteSpace(descricaoAnteriorHorario))
                {
                    horarioEquipamento = listaHorariosEquipamento.FirstOrDefault(x => x.Descricao == descricaoAnteriorHorario);
                }

                if (listaHorarios[i].Excluido)
                {
                    if (horarioEquipamento == null)
                    {
                        horariosExcluidos.Add(listaHorarios[i]);
                    }
                    else
                    {
                        listaHorarios[i] = horarioEquipamento;
                        listaHorarios[i].Operacao = TipoOperacao.Exclusao;
                    }
                    continue;
                }

                // When another schedule in the list used to be named like this one, the device
                // entry found under this name is left alone and this schedule gets a fresh index
                // instead. This comparison uses the raw texts, not the normalized ones.
                bool possuiHorarioComMesmaDescricaoAnterior = listaHorarios.Any(x => x.ChaveAnterior == horario.Descricao);

                if (horarioEquipamento != null && !possuiHorarioComMesmaDescricaoAnterior)
                {
                    listaHorarios[i].Indice = horarioEquipamento.Indice;
                    listaHorarios[i].Operacao = TipoOperacao.Alteracao;
                }
                else
                {
                    ObterIndiceLivreHorario(listaIndicesHorarios, listaHorarios[i]);
                    listaHorarios[i].Operacao = TipoOperacao.Inclusao;
                }

            }

            // Removal happens after the loop so the for index stays valid while it runs.
            foreach (var horario in horariosExcluidos)
            {
                listaHorarios.Remove(horario);
            }
        }

        /// <summary>
        /// Applies queued schedule changes, except on ARGOS. Deleted entries add a placeholder
        /// named by their ChaveAnterior. Each live schedule receives the ChaveAnterior of the entry
        /// whose schedule has the same description, so a rename can be matched. The full list is
        /// then reconciled with the device, the periods cleared, and periods and schedules sent.
        /// The horarios list is changed in place, and ProcessarListaEnvioAutomatico passes it on to
        /// the person step with the reconciled indexes.
        /// </summary>
        private void ProcessarHorariosEnvioAutomatico(IEnumerable<DadosEnvioAutomatico> listaEnviosHorarios, List<Horario> horarios)
        {
            if (EhArgos)
            {
                return;
            }

            if (listaEnviosHorarios.Count() == 0)
            {
                return;
            }

            foreach (var envio in listaEnviosHorarios)
            {
                // The placeholder carries the old description because that is the name the device
                // still holds.
                if (envio.Excluido)
                {
                    var horario = new Horario()
                    {
                        Descricao = envio.ChaveAnterior,
                        Operacao = TipoOperacao.Exclusao,
                        Excluido = true
                    };

                    horarios.Add(horario);
                }
            }

            if (horarios.Count == 0)
            {
                return;
            }

            var listaHorariosEquipamento = ReceberHorarios();

            LimparLista(PC_CMD_ENVIAR_PERIODO);

            foreach (var horarioSistema in horarios)
            {
                // Only entries that carry a schedule are considered; the first one with the same
                // description provides ChaveAnterior.
                var horarioEnvio = listaEnviosHorarios.Where(x => x.Horario != null).FirstOrDefault(x => x.Horario.Descricao == horarioSistema.Descricao);
                if(horarioEnvio != null)
                    horarioSistema.ChaveAnterior = horarioEnvio.ChaveAnterior;             
            }

            // Reconciliation needs both the device list read above and the ChaveAnterior values
            // just copied.
            ConferirListaHorarios(ref horarios, listaHorariosEquipamento);

            EnviarPeriodos(horarios);
            EnviarHorarios(horarios);

            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} horário(s) enviado(s).", TipoTarefa.OutroTipo, MensagemComunicacao.TipoMensagem.Informacao), listaEnviosHorarios.Count());
        }

        /// <summary>
        /// Handles each queued person change on its own, with device lookups for each entry. If the
        /// entry names a previous identifier, a lookup under it decides whether an old record
        /// exists and fills m_dadosPessoa. A deletion entry deletes that record. A change converts
        /// the person, looks up the current identifier to choose Inclusao or Alteracao, and also
        /// deletes the old record when the identifier changed. The final counts are of entries, not
        /// people.
        /// </summary>
        private void ProcessarPessoasEnvioAutomatico(DadosEquipamento dadosEquipamento, IEnumerable<DadosEnvioAutomatico> listaEnviosAutomaticos, List<Horario> horarios, List<DadosNiveis> listaNiveis)
        {
            int quantidadePessoasAlteradas = 0;
            int quantidadePessoasParaApagar = 0;

            foreach (var envio in listaEnviosAutomaticos)
            {
                var listaPessoasParaAlterarOuIncluir = new List<Pessoa>();
                var listaPessoasParaApagar = new List<Pessoa>();
                bool existePessoa = false;
                var identificadorChaveAnterior = string.Empty;

                // Without a previous key there is no old record to look for, so existePessoa stays
                // false and a deletion entry is skipped.
                if (!string.IsNullOrWhiteSpace(envio.ChaveAnterior))
                {
                    identificadorChaveAnterior = ModuloGeral.RetornarIdentificadorChaveAnterior(envio.ChaveAnterior);
                    existePessoa = EhArgos || EhPrimmeSF ? ExisteCartaoNoEquipamento(identificadorChaveAnterior) : ExistePessoaNoEquipamento(identificadorChaveAnterior);
                }

                if (!existePessoa && envio.Excluido)
                {
                    continue;
                }

                if (existePessoa && envio.Excluido)
                {
                    // m_dadosPessoa still holds the record from the lookup above; the next lookup
                    // would overwrite it.
                    m_dadosPessoa.Operacao = TipoOperacao.Exclusao;
                    m_dadosPessoa.Cartao.Operacao = TipoOperacao.Exclusao;

                    listaPessoasParaApagar.Add(m_dadosPessoa);
                }

                if (!envio.Excluido)
                {
                    Pessoa pessoaConvertida = ConverterEstruturaPessoa(envio.Pessoa, horarios, listaNiveis, dadosEquipamento.Id);
                    // This second lookup uses the current identifier and decides between update
                    // and insert.
                    bool existePessoaAtual = (EhArgos || EhPrimmeSF) ? ExisteCartaoNoEquipamento(envio.Pessoa.NumeroIdentificador) : ExistePessoaNoEquipamento(envio.Pessoa.NumeroIdentificador);

                    if (existePessoaAtual)
                    {
                        pessoaConvertida.Operacao = TipoOperacao.Alteracao;
                        pessoaConvertida.Cartao.Operacao = TipoOperacao.Alteracao;

                        if (EhArgos && pessoaConvertida.Cartao.Estado == DadosPessoa.EstadoPessoa.Bloqueado)
                        {
                            pessoaConvertida.Operacao = TipoOperacao.Exclusao;
                            pessoaConvertida.Cartao.Operacao = TipoOperacao.Exclusao;
                            listaPessoasParaApagar.Add(pessoaConvertida);
                        }
                    }
                    else
                    {
                        if (EhArgos && pessoaConvertida.Cartao.Estado == DadosPessoa.EstadoPessoa.Bloqueado)
                        {
                            continue;
                        }
                        pessoaConvertida.Operacao = TipoOperacao.Inclusao;
                        pessoaConvertida.Cartao.Operacao = TipoOperacao.Inclusao;
                    }

                    // When the old identifier was found and differs from the new index, the old
                    // record is deleted through a minimal placeholder that carries only the
                    // identifier.
                    if (existePessoa && identificadorChaveAnterior != pessoaConvertida.Indice)
                    {
                        var pessoaNaoCadastrada = new Pessoa
                        {
                            Nome = string.Empty,
                            Indice = identificadorChaveAnterior,
                            Operacao = TipoOperacao.Exclusao,
                        };

                        pessoaNaoCadastrada.Cartao.Indice = identificadorChaveAnterior;
                        pessoaNaoCadastrada.Cartao.Operacao = TipoOperacao.Exclusao;
                        pessoaNaoCadastrada.Cartao.NumeroCartao = identificadorChaveAnterior;

                        listaPessoasParaApagar.Add(pessoaNaoCadastrada);
                    }

                    if (pessoaConvertida.Operacao != TipoOperacao.Exclusao)
                    {
                        listaPessoasParaAlterarOuIncluir.Add(pessoaConvertida);
                    }
                }

                // Each entry is sent on its own, deletions first, so an old identifier is removed
                // before the new one is added.
                if (listaPessoasParaApagar.Any())
                {
                    ApagarPessoasListaDividida(listaPessoasParaApagar, TipoTarefa.EnviarAutomaticoPessoas);
                    // The counters grow once per entry that had deletions or sends, however many
                    // records that entry produced.
                    quantidadePessoasParaApagar++;
                }

                if (listaPessoasParaAlterarOuIncluir.Any())
                {
                    EnviarPessoasListaDividida(listaPessoasParaAlterarOuIncluir, TipoTarefa.EnviarAutomaticoPessoas);
                    quantidadePessoasAlteradas++;
                }
            }

            if (quantidadePessoasParaApagar > 0)
            {
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} pessoa(s) apagada(s).", TipoTarefa.Erro, MensagemComunicacao.TipoMensagem.Informacao), quantidadePessoasParaApagar);
            }

            if (quantidadePessoasAlteradas > 0)
            {
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} pessoa(s) enviada(s).", TipoTarefa.Erro, MensagemComunicacao.TipoMensagem.Informacao), quantidadePessoasAlteradas);
            }
        }

        /// <summary>
        /// Deletes templates under each entry's previous identifier, then sends templates for the
        /// entries' people. Entries without a previous key only send.
        /// </summary>
        private void ProcessarBiometriasEnvioAutomatico(DadosEquipamento dadosEquipamento, IEnumerable<DadosEnvioAutomatico> listaEnviosBiometrias)
        {
            var ehREP = new EquipamentoModelo().EhEquipamentoREP(dadosEquipamento.Tipo);
            var pessoasEnviarBiometria = new List<DadosPessoa>();
            var listaIdentificadores = new List<string>();

            foreach (var envio in listaEnviosBiometrias)
            {
                var dadosChaveAnterior = envio.ChaveAnterior?.Split(new char[] { '|' });
                // ChaveAnterior is split on '|': REP equipment takes the first part and other
                // equipment the last, so "A|B" gives "A" or "B".
                string identificadorAnterior = ehREP ? dadosChaveAnterior?.FirstOrDefault() : dadosChaveAnterior?.LastOrDefault();

                if (!string.IsNullOrWhiteSpace(identificadorAnterior))
                {
                    listaIdentificadores.Add(identificadorAnterior);
                }
                pessoasEnviarBiometria.Add(envio.Pessoa);
            }

            ApagarDigitais(dadosEquipamento, listaIdentificadores, TipoTarefa.EnvioAutomaticoBiometrias);
            EnviarDigitais(dadosEquipamento, pessoasEnviarBiometria, TipoTarefa.EnvioAutomaticoBiometrias);
        }

        /// <summary>
        /// Drops the connection when the IP differs from the one in use, so the next command
        /// reconnects to the new address. m_dadosEquipamento must already have been set by an
        /// earlier call.
        /// </summary>
        private void ValidarDadosEquipamento(DadosEquipamento dadosEquipamento)
        {
            if (m_dadosEquipamento.Ip != dadosEquipamento.Ip)
            {
                Desconectar();
            }
        }


        #endregion

        #region Métodos da interface

        #region Métodos específicos

        /// <summary>
        /// Collects the status values shown to the user, with one query each, labelled with the
        /// TipoStatus descriptions. The user count is skipped on ARGOS and PRIMMESF and shown as
        /// "0" when empty. Uncollected records are skipped on ARGOS.
        /// </summary>
        private List<KeyValuePair<string, string>> ReceberStatus()
        {
            var dados = new List<KeyValuePair<string, string>>()
            {
                new KeyValuePair<string, string>(ModuloGeral.RetornarDescricaoValorEnum(TipoStatus.QuantidadeDigitais),ReceberStatusInterno(TipoStatus.QuantidadeDigitais)),
            };

            if (!EhArgos && !EhPrimmeSF)
            {
                var quantidadeUsuarios = ReceberStatusInterno(TipoStatus.QuantidadeUsuarios);
                dados.Add(new KeyValuePair<string, string>(ModuloGeral.RetornarDescricaoValorEnum(TipoStatus.QuantidadeUsuarios), string.IsNullOrEmpty(quantidadeUsuarios) ? "0" : quantidadeUsuarios));
            }

            dados.Add(new KeyValuePair<string, string>(ModuloGeral.RetornarDescricaoValorEnum(TipoStatus.QuantidadeRegistrosTotais), ReceberStatusInterno(TipoStatus.QuantidadeRegistrosTotais)));

            if (!EhArgos)
            {
                dados.Add(new KeyValuePair<string, string>(ModuloGeral.RetornarDescricaoValorEnum(TipoStatus.QuantidadeRegistrosNaoColetados), ReceberStatusInterno(TipoStatus.QuantidadeRegistrosNaoColetados)));
            }

            dados.Add(new KeyValuePair<string, string>(ModuloGeral.RetornarDescricaoValorEnum(TipoStatus.QuantidadeCartoesCadastrados), ReceberStatusInterno(TipoStatus.QuantidadeCartoesCadastrados)));

            // PRIMMESF adds entry and exit totals taken from one reply split on '}', for example
            // "12}9".
            if (EhPrimmeSF)
            {
                var entradasSaidas = ReceberStatusInterno(TipoStatus.EntradasSaidas).Split('}');
                dados.Add(new KeyValuePair<string, string>("Total Eventos Entrada", entradasSaidas[0]));
                dados.Add(new KeyValuePair<string, string>("Total Eventos Saída", entradasSaidas[1]));
            }

            return dados;
        }

        private void EnviarMensagensPadrao()
        {
            var configuracao = new StringBuilder();

            configuracao.Append(Convert.ToByte(m_configuracoes.MensagemEntradaLinha1));
            configuracao.Append("[");
            configuracao.Append(RemoverCaracteresReservados(m_configuracoes.MensagemEntradaLinha1Personalizada));
            configuracao.Append("[");
            configuracao.Append(Convert.ToByte(m_configuracoes.MensagemEntradaLinha2));
            configuracao.Append("[");
            configuracao.Append(RemoverCaracteresReservados(m_configuracoes.MensagemEntradaLinha2Personalizada));
            configuracao.Append("[");

            configuracao.Append(Convert.ToByte(m_configuracoes.MensagemSaidaLinha1));
            configuracao.Append("[");
            configuracao.Append(RemoverCaracteresReservados(m_configuracoes.MensagemSaidaLinha1Personalizada));
            configuracao.Append("[");
            configuracao.Append(Convert.ToByte(m_configuracoes.MensagemSaidaLinha2));
            configuracao.Append("[");
            configuracao.Append(RemoverCaracteresReservados(m_configuracoes.MensagemSaidaLinha2Personalizada));
            configuracao.Append("[");

            TentarComunicacao(() =>
            {
                EnviarComandoPadrao(configuracao.ToString(), PC_CMD_ENVIAR_MENSAGEM, PC_ERRO_VAZIO);
            });
        }

        /// <summary>
        /// Reads the four display lines with an empty payload and splits the reply on '['. Fields 0
        /// to 7 are stored in m_configuracoes in the order EnviarMensagensPadrao writes them, and
        /// each is returned as a name/value pair.
        /// </summary>
        private List<KeyValuePair<string, string>> ReceberMensagensPadrao(DadosEquipamento dadosEquipamento)
        {
            var configuracao = new StringBuilder();
            var listaMensagens = new List<KeyValuePair<string, string>>();
            var conversor = new GarvedexPrimmeAcessoConfiguracao();

            byte[] dadosLeitura = null;

            TentarComunicacao(() =>
            {
                dadosLeitura = EnviarComandoPadrao("", PC_CMD_RECEBER_MENSAGEM, PC_ERRO_VAZIO);
            });

            for (int i = 0; i <= dadosLeitura.Length - 3; i++)
            {
                configuracao.Append(ModuloGeral.Chr(dadosLeitura[i]));
            }

            if (dadosLeitura.Length != 0)
            {
                var dadosMensagem = configuracao.ToString().Split('[');

                m_configuracoes.MensagemEntradaLinha1 = (TipoMensagensPadrao)Convert.ToByte(dadosMensagem[0]);
                listaMensagens.Add(new KeyValuePair<string, string>(nameof(m_configuracoes.MensagemEntradaLinha1), dadosMensagem[0]));

                m_configuracoes.MensagemEntradaLinha1Personalizada = dadosMensagem[1];
                listaMensagens.Add(new KeyValuePair<string, string>(nameof(m_configuracoes.MensagemEntradaLinha1Personalizada), dadosMensagem[1]));

                m_configuracoes.MensagemEntradaLinha2 = (TipoMensagensPadrao)Convert.ToByte(dadosMensagem[2]);
                listaMensagens.Add(new KeyValuePair<string, string>(nameof(m_configuracoes.MensagemEntradaLinha2), dadosMensagem[2]));

                m_configuracoes.MensagemEntradaLinha2Personalizada = dadosMensagem[3];
                listaMensagens.Add(new KeyValuePair<string, string>(nameof(m_configuracoes.MensagemEntradaLinha2Personalizada), dadosMensagem[3]));

                m_configuracoes.MensagemSaidaLinha1 = (TipoMensagensPadrao)Convert.ToByte(dadosMensagem[4]);
                listaMensagens.Add(new KeyValuePair<string, string>(nameof(m_configuracoes.MensagemSaidaLinha1), dadosMensagem[4]));

                m_configuracoes.MensagemSaidaLinha1Personalizada = dadosMensagem[5];
                listaMensagens.Add(new KeyValuePair<string, string>(nameof(m_configuracoes.MensagemSaidaLinha1Personalizada), dadosMensagem[5]));

                m_configuracoes.MensagemSaidaLinha2 = (TipoMensagensPadrao)Convert.ToByte(dadosMensagem[6]);
                listaMensagens.Add(new KeyValuePair<string, string>(nameof(m_configuracoes.MensagemSaidaLinha2), dadosMensagem[6]));

                m_configuracoes.MensagemSaidaLinha2Personalizada = dadosMensagem[7];
                listaMensagens.Add(new KeyValuePair<string, string>(nameof(m_configuracoes.MensagemSaidaLinha2Personalizada), dadosMensagem[7]));
            }

            // The configuration text of dadosEquipamento is rewritten even when the reply was
            // empty, using whatever m_configuracoes holds.
            dadosEquipamento.Configuracao = conversor.ConverterConfiguracao(m_configuracoes);

            return listaMensagens;
        }

        /// <summary>
        /// True for the two TipoBiometria values listed. These read templates per finger with the G
        /// and T commands and send T records with a length field.
        /// </summary>
        private bool EhBiometriaEstendida()
        {
            var lista = new List<TipoBiometria>()
            {
                TipoBiometria.Bio5,
                TipoBiometria.IrisKingAndBio4
            };

            return lista.Contains(m_configuracoes.ModuloBiometrico.TipoBiometria);
        }

        /// <summary>
        /// The facial type reads one template through the T command and stores it as finger 10.
        /// </summary>
        private bool EhBiometriaFacial()
        {
            return m_configuracoes.ModuloBiometrico.TipoBiometria == TipoBiometria.F1000;
        }

        #endregion

        /// <summary>
        /// Entry point for queued changes. It splits the entries by type and processes schedules,
        /// then people, then biometrics. All three steps use the same converted schedule list, so
        /// people refer to the schedule indexes settled in the first step.
        /// </summary>
        public void ProcessarListaEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvio)
        {
            GarvedexPrimmeAcessoConfiguracao conversor = new GarvedexPrimmeAcessoConfiguracao();
            List<Horario> horarios = ConverterEstruturaHorario(dadosEnvio.listaHorarios);
            var listaHorarios = dadosEnvio.listaEnvios.Where(x => x.Tipo == DadosEnvioAutomatico.TipoTarefa.Horario);
            var listaPessoas = dadosEnvio.listaEnvios.Where(x => x.Tipo == DadosEnvioAutomatico.TipoTarefa.Pessoa);
            var listaBiometrias = dadosEnvio.listaEnvios.Where(itemEnvio => (itemEnvio.Tipo == DadosEnvioAutomatico.TipoTarefa.Biometria && !itemEnvio.Excluido && !dadosEnvio.listaEnvios.Any(x => x.Pessoa?.Pis == itemEnvio.Pessoa.Pis && x.Tipo == DadosEnvioAutomatico.TipoTarefa.Biometria)) || itemEnvio.Tipo == DadosEnvioAutomatico.TipoTarefa.Biometria);

            m_dadosEquipamento = dadosEnvio.dadosEquipamento;
            m_configuracoes = conversor.ConverterConfiguracao(dadosEnvio.dadosEquipamento.Configuracao);

            // The order matters: the schedule step changes horarios in place before the person
            // step reads it.
            ProcessarHorariosEnvioAutomatico(listaHorarios, horarios);
            ProcessarPessoasEnvioAutomatico(dadosEnvio.dadosEquipamento, listaPessoas, horarios, dadosEnvio.listaNiveis);
            ProcessarBiometriasEnvioAutomatico(dadosEnvio.dadosEquipamento, listaBiometrias);
        }

        /// <summary>
        /// Starts MonitorarEquipamento on the thread pool and keeps the task in m_tarefaComunicacao
        /// for PararComunicacao.
        /// </summary>
        public void IniciarComunicacao(DadosEquipamento dadosEquipamento)
        {
            m_dadosEquipamento = dadosEquipamento;
            m_pararComunicacaoEquipamento = false;
            m_tarefaComunicacao = Task.Run(() =>
            {
                MonitorarEquipamento();
            });
        }

        /// <summary>
        /// Signals the loop to stop and waits at most 5 s. The loop disconnects on its way out, but
        /// a wait that times out returns anyway.
        /// </summary>
        public void PararComunicacao()
        {
            m_pararComunicacaoEquipamento = true;
            m_tarefaComunicacao.Wait(TimeSpan.FromSeconds(5));
        }

        /// <summary>
        /// Blocks, polling every 100 ms, until MonitorarEquipamento acknowledges the pause. It
        /// returns only while that loop is running.
        /// </summary>
        public void PausarComunicacao()
        {
            m_pausarComunicacao = true;
            while (!m_comunicacaoParado)
            {
                Thread.Sleep(100);
            }
        }

        /// <summary>
        /// Clears the acknowledgement first, then the pause and cancel flags. The loop resumes on
        /// its next pass, and the next pause waits for a fresh acknowledgement.
        /// </summary>
        public void ContinuarComunicacao()
        {
            m_comunicacaoParado = false;
            m_pausarComunicacao = false;
            m_cancelar = false;
        }

        /// <summary>
        /// ReceberRegistros only appends to this list, so records from earlier calls stay until it
        /// is cleared here.
        /// </summary>
        public void LimparListaRegistrosOffline()
        {
            m_registrosOffline.Clear();
        }

        /// <summary>
        /// Sends the current local time followed by ']' and a daylight-saving start]end pair. When
        /// daylight saving is off, a fixed placeholder pair chosen by model is sent instead. It
        /// also reloads m_configuracoes from dadosEquipamento.
        /// </summary>
        public void EnviarDataHora(DadosEquipamento dadosEquipamento)
        {
            var conversor = new GarvedexPrimmeAcessoConfiguracao();
            var configuracao = new StringBuilder();

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = conversor.ConverterConfiguracao(dadosEquipamento.Configuracao);

            // The invariant culture keeps the separators as '/' and ':' whatever the machine's
            // culture.
            configuracao.Append(DateTime.Now.ToString("dd/MM/yy HH:mm:ss", CultureInfo.InvariantCulture));
            configuracao.Append("]");

            if (m_configuracoes.HabilitarHorarioVerao)
            {
                configuracao.Append(m_configuracoes.VeraoInicio.ToString("dd/MM/yy", CultureInfo.InvariantCulture));
                configuracao.Append("]");
                configuracao.Append(m_configuracoes.VeraoFim.ToString("dd/MM/yy", CultureInfo.InvariantCulture));
            }
            else
            {
                // Without daylight saving, each model group gets its own fixed placeholder pair in
                // the same dd/MM/yy]dd/MM/yy layout.
                switch (m_configuracoes.Modelo)
                {
                    case TipoModelo.ARGOS:
                        configuracao.Append("01/01/01");
                        configuracao.Append("]");
                        configuracao.Append("01/01/01");
                        break;
                    case TipoModelo.PRIMMEACESSO:
                    case TipoModelo.PRIMMESF:
                        configuracao.Append("00/00/00");
                        configuracao.Append("]");
                        configuracao.Append("00/00/00");
                        break;
                    default:
                        configuracao.Append("01/01/11");
                        configuracao.Append("]");
                        configuracao.Append("02/02/11");
                        break;
                }
            }

            TentarComunicacao(() =>
            {
                EnviarComandoPadrao(configuracao.ToString(), PC_CMD_ENVIAR_DATA_HORA, PC_ERRO_VAZIO);
            });
        }

        /// <summary>
        /// Serializes the configuration as KEY[value] pairs, each closed by ']', sends them in one
        /// command and then sends the date and time. Some keys depend on the model: PRIMMESF gets
        /// no key beep or USB layout but gets SENSOR3 and SENSOR4, ARGOS gets no LEITOR_5, and
        /// TAMPER_EXTERNO is left out on PRIMMESF.
        /// </summary>
        public void EnviarConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            var conversor = new GarvedexPrimmeAcessoConfiguracao();
            var configuracao = new StringBuilder();

            // Must run before m_dadosEquipamento is replaced, because it compares the stored IP
            // with the new one.
            ValidarDadosEquipamento(dadosEquipamento);

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = conversor.ConverterConfiguracao(dadosEquipamento.Configuracao);

            // The reader, keyboard and biometric objects are told the model before they are
            // appended; their text comes from ToString when appended.
            m_configuracoes.Leitor1.InformarModeloEquipamento(m_configuracoes.Modelo);
            m_configuracoes.Leitor2.InformarModeloEquipamento(m_configuracoes.Modelo);
            m_configuracoes.Leitor5.InformarModeloEquipamento(m_configuracoes.Modelo);
            m_configuracoes.Teclado.InformarModeloEquipamento(m_configuracoes.Modelo);
            m_configuracoes.LeitorExterno.InformarModeloEquipamento(m_configuracoes.Modelo);
            m_configuracoes.ModuloBiometrico.InformarModeloEquipamento(m_configuracoes.Modelo);

            // Each setting is KEY, '[', value, ']', and the ']' after the last pair is part of the
            // payload.
            configuracao.Append(PC_CONFIG_VOLUME);
            configuracao.Append("[");
            configuracao.Append(m_configuracoes.Volume);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_MSG_DISPLAY);
            configuracao.Append("[");
            configuracao.Append(RemoverCaracteresReservados(m_configuracoes.MensagemDisplay));
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_LEITOR_VERIFICA_DIGITAL);
            configuracao.Append("[");
            configuracao.Append(BoolParaProtocolo(m_configuracoes.LeitorasVerificamDigital));
            configuracao.Append("]");

            if (!EhPrimmeSF)
            {
                configuracao.Append(PC_CONFIG_BEEP_TECLADO);
                configuracao.Append("[");
                configuracao.Append(BoolParaProtocolo(m_configuracoes.EmitirSom));
                configuracao.Append("]");
            }

            configuracao.Append(PC_CONFIG_SENHA_MENU);
            configuracao.Append("[");
            configuracao.Append(m_configuracoes.SenhaAcesso);
            configuracao.Append("]");

            if (!EhPrimmeSF)
            {
                configuracao.Append(PC_CONFIG_LAYOUT_TECLADO_USB);
                configuracao.Append("[");

                switch (m_configuracoes.LayoutTeclado)
                {
                    case GarvedexPrimmeAcessoConfiguracao.TipoLayoutTeclado.ABNT2:
                        configuracao.Append("A");
                        break;
                    case GarvedexPrimmeAcessoConfiguracao.TipoLayoutTeclado.USA:
                        configuracao.Append("U");
                        break;
                }

                configuracao.Append("]");
            }

            configuracao.Append(PC_CONFIG_TIPO_VALIDA);
            configuracao.Append("[");

            // Offline is F, Online O, OnOff A and ModoAcessoProx S. ReceberConfiguracoes maps the
            // same letters back, and the other letter enums below follow the same rule.
            switch (m_configuracoes.ModoComunicacao)
            {
                case TipoModoComunicacao.Offline:
                    configuracao.Append("F");
                    break;
                case TipoModoComunicacao.Online:
                    configuracao.Append("O");
                    break;
                case TipoModoComunicacao.OnOff:
                    configuracao.Append("A");
                    break;
                case TipoModoComunicacao.ModoAcessoProx:
                    configuracao.Append("S");
                    break;
            }

            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_ARMAZENA_REGISTRO);
            configuracao.Append("[");

            switch (m_configuracoes.GravacaoRegistros)
            {
                case TipoGravacaoRegistros.Todos:
                    configuracao.Append("T");
                    break;
                case TipoGravacaoRegistros.Nenhum:
                    configuracao.Append("N");
                    break;
                case TipoGravacaoRegistros.Liberados:
                    configuracao.Append("L");
                    break;
                case TipoGravacaoRegistros.Negados:
                    configuracao.Append("G");
                    break;
            }

            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_VALIDACAO_OFF);
            configuracao.Append("[");
            configuracao.Append(BoolParaProtocolo(m_configuracoes.ValidacaoOff));
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_TIMEOUT_ON);
            configuracao.Append("[");
            configuracao.Append(m_configuracoes.TimeoutOnline);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_LATENCIA_OFF);
            configuracao.Append("[");
            configuracao.Append(m_configuracoes.LatenciaOffline);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_TEMPO_PASSBACK);
            configuracao.Append("[");
            configuracao.Append(m_configuracoes.TempoPassback);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_DIRECAO_PASSBACK);
            configuracao.Append("[");
            configuracao.Append(BoolParaProtocolo(m_configuracoes.DirecaoPassback));
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_ACESSO_USUARIO);
            configuracao.Append("[");

            switch (m_configuracoes.GerenciamentoAcesso)
            {
                case TipoGerenciamentoAcesso.BloquearNaoCadastrados:
                    configuracao.Append("B");
                    break;
                case TipoGerenciamentoAcesso.LivreNaoCadastrados:
                    configuracao.Append("V");
                    break;
                case TipoGerenciamentoAcesso.LivreTodos:
                    configuracao.Append("L");
                    break;
            }

            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_ATIVA_MASTER);
            configuracao.Append("[");
            configuracao.Append(BoolParaProtocolo(m_configuracoes.AtivarMaster));
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_VERIF_VALIDADE);
            configuracao.Append("[");
            configuracao.Append(BoolParaProtocolo(m_configuracoes.ControlarValidade));
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_VERIF_HORARIO);
            configuracao.Append("[");
            configuracao.Append(BoolParaProtocolo(m_configuracoes.ControlarHorarios));
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_CON_SEGURA);
            configuracao.Append("[");
            configuracao.Append(BoolParaProtocolo(m_configuracoes.HabilitarConexaoSegura));
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_IP_CON_SEGURA);
            configuracao.Append("[");

            // An empty secure-connection IP is replaced by a fixed default on PRIMMESF only; other
            // models send it empty.
            if (string.IsNullOrWhiteSpace(m_configuracoes.IpConexaoSegura) && EhPrimmeSF)
            {
                configuracao.Append("192.168.000.200");
            }
            else
            {
                configuracao.Append(m_configuracoes.IpConexaoSegura);
            }

            configuracao.Append("]");

            // The communication type is always sent as "T".
            configuracao.Append(PC_CONFIG_TIPO_COM);
            configuracao.Append("[");
            configuracao.Append("T");
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_LEITOR_1);
            configuracao.Append("[");
            configuracao.Append(m_configuracoes.Leitor1);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_LEITOR_2);
            configuracao.Append("[");

            if (EhArgosVersao10026())
            {
                configuracao.Append(m_configuracoes.ModuloBiometrico);
            }
            else
            {
                configuracao.Append(m_configuracoes.Leitor2);
            }

            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_LEITOR_3);
            configuracao.Append("[");

            if (EhArgosVersao10026())
            {
                configuracao.Append(m_configuracoes.Leitor2);
            }
            else
            {
                configuracao.Append(m_configuracoes.ModuloBiometrico);
            }

            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_LEITOR_4);
            configuracao.Append("[");
            configuracao.Append(m_configuracoes.LeitorExterno);
            configuracao.Append("]");

            if (!EhArgos)
            {
                configuracao.Append(PC_CONFIG_LEITOR_5);
                configuracao.Append("[");
                configuracao.Append(m_configuracoes.Leitor5);
                configuracao.Append("]");
            }

            configuracao.Append(PC_CONFIG_TECLADO);
            configuracao.Append("[");
            configuracao.Append(m_configuracoes.Teclado);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_MODO_CADASTRO);
            configuracao.Append("[");

            if (m_configuracoes.HabilitarCadastroAutomatico)
            {
                configuracao.Append("A");
            }
            else
            {
                configuracao.Append("N");
            }

            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_MODO_TCP);
            configuracao.Append("[");

            // C is sent when the device is the TCP client and S otherwise; ReceberConfiguracoes
            // reads only the first letter back.
            if (EhModoCliente)
            {
                configuracao.Append("C");
            }
            else
            {
                configuracao.Append("S");
            }

            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_SENSOR1);
            configuracao.Append("[");
            configuracao.Append(m_configuracoes.Sensor1);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_SENSOR2);
            configuracao.Append("[");
            configuracao.Append(m_configuracoes.Sensor2);
            configuracao.Append("]");

            if (EhPrimmeSF)
            {
                configuracao.Append(PC_CONFIG_SENSOR3);
                configuracao.Append("[");
                configuracao.Append(m_configuracoes.Sensor3);
                configuracao.Append("]");

                configuracao.Append(PC_CONFIG_SENSOR4);
                configuracao.Append("[");
                configuracao.Append(m_configuracoes.Sensor4);
                configuracao.Append("]");
            }

            configuracao.Append(PC_CONFIG_RELE1);
            configuracao.Append("[");
            configuracao.Append(m_configuracoes.Rele1);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_RELE2);
            configuracao.Append("[");
            configuracao.Append(m_configuracoes.Rele2);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_RELE3);
            configuracao.Append("[");
            configuracao.Append(m_configuracoes.Rele3);
            configuracao.Append("]");

            if (!EhPrimmeSF)
            {
                configuracao.Append(PC_CONFIG_TAMPER_EXTERNO);
                configuracao.Append("[");

                switch (m_configuracoes.Tamper)
                {
                    case TipoTamper.Desativado:
                        configuracao.Append("D");
                        break;
                    case TipoTamper.Alerta:
                        configuracao.Append("A");
                        break;
                    case TipoTamper.Bloqueio:
                        configuracao.Append("B");
                        break;
                    case TipoTamper.AlertaMaisBloqueio:
                        configuracao.Append("S");
                        break;
                }

                configuracao.Append("]");
            }

            configuracao.Append(PC_CONFIG_DSP_SENSIBILIDADE);
            configuracao.Append("[");
            configuracao.Append(m_configuracoes.Sensibilidade);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_DSP_SEGURANCA);
            configuracao.Append("[");
            configuracao.Append(m_configuracoes.Seguranca);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_DSP_QLDE_IMG);
            configuracao.Append("[");
            configuracao.Append(m_configuracoes.QualidadeImagem);
            configuracao.Append("]");

            // PRIMMESF uses a different key for the minimum enrolment quality, and
            // ReceberConfiguracoes accepts either key.
            configuracao.Append(EhPrimmeSF ? PC_CONFIG_DSP_QLDE_MIN : PC_CONFIG_MIN_BIO_QUALITY);
            configuracao.Append("[");
            configuracao.Append(m_configuracoes.QualidadeMinimaCadastro);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_LUMINOSIDADE);
            configuracao.Append("[");

            switch (m_configuracoes.Luminosidade)
            {
                case GarvedexPrimmeAcessoConfiguracao.TipoLuminosidade.Interna:
                    configuracao.Append("I");
                    break;
                case GarvedexPrimmeAcessoConfiguracao.TipoLuminosidade.Externa:
                    configuracao.Append("E");
                    break;
            }

            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_AUTO_ON);
            configuracao.Append("[");
            configuracao.Append(BoolParaProtocolo(m_configuracoes.AutoOn));
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_1N);
            configuracao.Append("[");
            configuracao.Append(BoolParaProtocolo(m_configuracoes.Bio1N));
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_BIOMETRIA_ONLINE);
            configuracao.Append("[");
            configuracao.Append(BoolParaProtocolo(m_configuracoes.BiometriaOnline));
            configuracao.Append("]");

            TentarComunicacao(() =>
            {
                EnviarComandoPadrao(configuracao.ToString(), PC_CMD_ENVIAR_CONFIG, PC_ERRO_VAZIO);
            });

            // The date and time are sent after the configuration, with the same dadosEquipamento.
            EnviarDataHora(dadosEquipamento);
        }

        /// <summary>
        /// Asks for a list of keys separated by ']' and parses the KEY[value] answers into
        /// m_configuracoes. It then reads the date and daylight-saving dates and writes the whole
        /// configuration back into dadosEquipamento.Configuracao. Keys the device does not answer
        /// keep their previous values. Any parsing failure is reported as "Falha ao decodificar os
        /// dados".
        /// </summary>
        public void ReceberConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            var conversor = new GarvedexPrimmeAcessoConfiguracao();
            var configuracao = new StringBuilder();

            ValidarDadosEquipamento(dadosEquipamento);

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = conversor.ConverterConfiguracao(dadosEquipamento.Configuracao);

            // One converter per element type parses the reader, keyboard, biometric, relay and
            // sensor texts. The first three are told the model when MODELO arrives.
            var conversorLeitores = new GarvedexPrimmeAcessoConfiguracao.ConfiguracaoLeitor();
            var conversorTeclado = new GarvedexPrimmeAcessoConfiguracao.ConfiguracaoTeclado();
            var conversorBiometrico = new GarvedexPrimmeAcessoConfiguracao.ConfiguracaoModuloBiometrico();
            var conversorRele = new GarvedexPrimmeAcessoConfiguracao.ConfiguracaoRele();
            var conversorSensorEntradaDigital = new GarvedexPrimmeAcessoConfiguracao.ConfiguracaoSensor();

            configuracao.Append(PC_CONFIG_NR_EQUIP);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_VOLUME);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_MSG_DISPLAY);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_BEEP_TECLADO);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_GER_INTELIGENTE);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_SENHA_MENU);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_LAYOUT_TECLADO_USB);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_LEITOR_VERIFICA_DIGITAL);
            configuracao.Append("]");

            // MODELO and the version keys are requested ahead of the reader keys. Reader parsing
            // uses the model last given to the converters, and EhArgosVersao10026 uses the version
            // last stored.
            configuracao.Append(PC_CONFIG_MODELO);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_LEITOR_CARTAO);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_VERSAO_PRODUTO);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_VERSAO_PROTOCOLO);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_IP);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_MASC_SUBREDE);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_DNS);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_GATEWAY);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_MAC);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_PORTA_TCP);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_TIPO_COM);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_CON_SEGURA);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_IP_CON_SEGURA);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_TIPO_VALIDA);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_ARMAZENA_REGISTRO);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_VALIDACAO_OFF);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_TIMEOUT_ON);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_LATENCIA_OFF);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_TEMPO_PASSBACK);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_DIRECAO_PASSBACK);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_ACESSO_USUARIO);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_ATIVA_MASTER);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_VERIF_VALIDADE);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_VERIF_HORARIO);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_LEITOR_1);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_LEITOR_2);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_LEITOR_3);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_LEITOR_4);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_LEITOR_5);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_TECLADO);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_MODO_CADASTRO);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_DHCP);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_MODO_TCP);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_IP_SERVIDOR);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_SENSOR1);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_SENSOR2);
            configuracao.Append("]");

            // SENSOR3 and SENSOR4 are requested only from PRIMMESF, but they are parsed whenever
            // they appear in a reply.
            if (EhPrimmeSF)
            {
                configuracao.Append(PC_CONFIG_SENSOR3);
                configuracao.Append("]");
                configuracao.Append(PC_CONFIG_SENSOR4);
                configuracao.Append("]");
            }

            configuracao.Append(PC_CONFIG_RELE1);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_RELE2);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_RELE3);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_TAMPER_EXTERNO);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_DSP_SENSIBILIDADE);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_DSP_SEGURANCA);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_DSP_QLDE_IMG);
            configuracao.Append("]");
            configuracao.Append(EhPrimmeSF ? PC_CONFIG_DSP_QLDE_MIN : PC_CONFIG_MIN_BIO_QUALITY);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_LUMINOSIDADE);
            configuracao.Append("]");

            configuracao.Append(PC_CONFIG_AUTO_ON);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_1N);
            configuracao.Append("]");
            configuracao.Append(PC_CONFIG_BIOMETRIA_ONLINE);
            configuracao.Append("]");

            byte[] dadosLeitura = null;

            TentarComunicacao(() =>
            {
                dadosLeitura = EnviarComandoPadrao(configuracao.ToString(), PC_CMD_RECEBER_CONFIG, PC_ERRO_VAZIO);
            });

            try
            {
                configuracao.Clear();

                for (int i = 0; i <= dadosLeitura.Length - 3; i++)
                {
                    configuracao.Append(ModuloGeral.Chr(dadosLeitura[i]));
                }

                string[] strConfiguracoes = configuracao.ToString().Split(']');
                string[] valoresConfiguracoes = null;

                for (int i = 0; i <= strConfiguracoes.Length - 1; i++)
                {
                    // Each answer is KEY[value]. The chained ifs compare the key and move to the
                    // next answer on the first match.
                    valoresConfiguracoes = strConfiguracoes[i].Split('[');

                    if (valoresConfiguracoes[0] == PC_CONFIG_VOLUME)
                    {
                        int.TryParse(valoresConfiguracoes[1], out int volume);
                        m_configuracoes.Volume = volume;
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_MSG_DISPLAY)
                    {
                        m_configuracoes.MensagemDisplay = valoresConfiguracoes[1];
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_BEEP_TECLADO)
                    {
                        // Boolean settings come back as "H" for on; anything else is read as off.
                        m_configuracoes.EmitirSom = valoresConfiguracoes[1] == "H";
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_SENHA_MENU)
                    {
                        // An empty menu password turns password protection off, and the password
                        // text is stored either way.
                        if (string.IsNullOrEmpty(valoresConfiguracoes[1]))
                        {
                            m_configuracoes.HabilitarSenhaAcesso = false;
                        }
                        else
                        {
                            m_configuracoes.HabilitarSenhaAcesso = true;
                        }
                        m_configuracoes.SenhaAcesso = valoresConfiguracoes[1];
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_LAYOUT_TECLADO_USB)
                    {
                        switch (valoresConfiguracoes[1])
                        {
                            case "A":
                                m_configuracoes.LayoutTeclado = GarvedexPrimmeAcessoConfiguracao.TipoLayoutTeclado.ABNT2;
                                break;
                            case "U":
                                m_configuracoes.LayoutTeclado = GarvedexPrimmeAcessoConfiguracao.TipoLayoutTeclado.USA;
                                break;
                        }
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_LEITOR_VERIFICA_DIGITAL)
                    {
                        m_configuracoes.LeitorasVerificamDigital = (valoresConfiguracoes[1] == "H");
                        continue;
                    }

                    // ACESSO and CONTROLE both map to PRIMMESF, and unknown names keep the
                    // previous model. The converters are told the result before any later reader
                    // key is parsed.
                    if (valoresConfiguracoes[0] == PC_CONFIG_MODELO)
                    {
                        switch (valoresConfiguracoes[1].ToUpper())
                        {
                            case "PRIMMEACESSO":
                                m_configuracoes.Modelo = TipoModelo.PRIMMEACESSO;
                                break;

                            case "PRIMME":
                                m_configuracoes.Modelo = TipoModelo.PRIMME;
                                break;

                            case "PRIMME2":
                                m_configuracoes.Modelo = TipoModelo.PRIMME2;
                                break;

                            case "ARGOS":
                                m_configuracoes.Modelo = TipoModelo.ARGOS;
                                break;

                            case "PRISMA2":
                                m_configuracoes.Modelo = TipoModelo.PRISMA2;
                                break;

                            case "ACESSO":
                            case "CONTROLE":
                                m_configuracoes.Modelo = TipoModelo.PRIMMESF;
                                break;

                            default:
                                break;
                        }

                        conversorLeitores.InformarModeloEquipamento(m_configuracoes.Modelo);
                        conversorTeclado.InformarModeloEquipamento(m_configuracoes.Modelo);
                        conversorBiometrico.InformarModeloEquipamento(m_configuracoes.Modelo);
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_VERSAO_PRODUTO)
                    {
                        m_configuracoes.VersaoProduto = valoresConfiguracoes[1];
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_VERSAO_PROTOCOLO)
                    {
                        m_configuracoes.VersaoProtocolo = valoresConfiguracoes[1];
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_IP)
                    {
                        m_configuracoes.Ip = valoresConfiguracoes[1];
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_MASC_SUBREDE)
                    {
                        m_configuracoes.MascaraSubRede = valoresConfiguracoes[1];
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_DHCP)
                    {
                        m_configuracoes.UtilizandoDHCP = (valoresConfiguracoes[1] == "H");
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_DNS)
                    {
                        m_configuracoes.DNS = valoresConfiguracoes[1];
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_GATEWAY)
                    {
                        m_configuracoes.Gateway = valoresConfiguracoes[1];
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_MAC)
                    {
                        m_configuracoes.MAC = valoresConfiguracoes[1];
                        continue;
                    }

                    // The port is taken from the device only in server mode; in client mode the
                    // configured listening port is kept. MODE is parsed after this key, so the
                    // decision uses the mode stored before this call.
                    if (valoresConfiguracoes[0] == PC_CONFIG_PORTA_TCP)
                    {
                        if (m_configuracoes.ModoTcp == GarvedexPrimmeAcessoConfiguracao.TipoModoTcp.Servidor)
                        {
                            int.TryParse(valoresConfiguracoes[1], out int porta);
                            m_configuracoes.PortaTcp = porta;
                        }
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_CON_SEGURA)
                    {
                        m_configuracoes.HabilitarConexaoSegura = valoresConfiguracoes[1] == "H";
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_IP_CON_SEGURA)
                    {
                        m_configuracoes.IpConexaoSegura = valoresConfiguracoes[1];
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_LEITOR_1)
                    {
                        m_configuracoes.Leitor1 = conversorLeitores.Parse(valoresConfiguracoes[1].ToString());
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_LEITOR_2)
                    {
                        if (EhArgosVersao10026())
                        {
                            m_configuracoes.ModuloBiometrico = conversorBiometrico.Parse(valoresConfiguracoes[1].ToString());
                        }
                        else
                        {
                            m_configuracoes.Leitor2 = conversorLeitores.Parse(valoresConfiguracoes[1].ToString());
                        }
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_LEITOR_3)
                    {
                        if (EhArgosVersao10026())
                        {
                            m_configuracoes.Leitor2 = conversorLeitores.Parse(valoresConfiguracoes[1].ToString());
                        }
                        else
                        {
                            m_configuracoes.ModuloBiometrico = conversorBiometrico.Parse(valoresConfiguracoes[1].ToString());
                        }
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_LEITOR_4)
                    {
                        m_configuracoes.LeitorExterno = conversorLeitores.Parse(valoresConfiguracoes[1].ToString());
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_LEITOR_5)
                    {
                        m_configuracoes.Leitor5 = conversorLeitores.Parse(valoresConfiguracoes[1].ToString());
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_TECLADO)
                    {
                        m_configuracoes.Teclado = conversorTeclado.Parse(valoresConfiguracoes[1].ToString());
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_MODO_CADASTRO)
                    {
                        m_configuracoes.HabilitarCadastroAutomatico = valoresConfiguracoes[1] == "A";
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_MODO_TCP)
                    {
                        if (!string.IsNullOrWhiteSpace(valoresConfiguracoes[1]))
                        {
                            if (valoresConfiguracoes[1][0] == 'C')
                            {
                                m_configuracoes.ModoTcp = GarvedexPrimmeAcessoConfiguracao.TipoModoTcp.Cliente;
                            }
                            else
                            {
                                m_configuracoes.ModoTcp = GarvedexPrimmeAcessoConfiguracao.TipoModoTcp.Servidor;
                            }
                        }
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_IP_SERVIDOR)
                    {
                        if (!string.IsNullOrWhiteSpace(valoresConfiguracoes[1]))
                        {
                            m_configuracoes.IpServidor = valoresConfiguracoes[1];
                        }
                        else
                        {
                            m_configuracoes.IpServidor = string.Empty;
                        }
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_SENSOR1)
                    {
                        m_configuracoes.Sensor1 = conversorSensorEntradaDigital.Parse(valoresConfiguracoes[1].ToString());
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_SENSOR2)
                    {
                        m_configuracoes.Sensor2 = conversorSensorEntradaDigital.Parse(valoresConfiguracoes[1].ToString());
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_SENSOR3)
                    {
                        m_configuracoes.Sensor3 = conversorSensorEntradaDigital.Parse(valoresConfiguracoes[1].ToString());
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_SENSOR4)
                    {
                        m_configuracoes.Sensor4 = conversorSensorEntradaDigital.Parse(valoresConfiguracoes[1].ToString());
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_RELE1)
                    {
                        m_configuracoes.Rele1 = conversorRele.Parse(valoresConfiguracoes[1].ToString());
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_RELE2)
                    {
                        m_configuracoes.Rele2 = conversorRele.Parse(valoresConfiguracoes[1].ToString());
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_RELE3)
                    {
                        m_configuracoes.Rele3 = conversorRele.Parse(valoresConfiguracoes[1].ToString());
                        continue;
                    }

                    // An empty tamper value keeps the previous setting; otherwise only the first
                    // character decides.
                    if (valoresConfiguracoes[0] == PC_CONFIG_TAMPER_EXTERNO)
                    {
                        if (string.IsNullOrWhiteSpace(valoresConfiguracoes[1]))
                        {
                            continue;
                        }

                        switch (valoresConfiguracoes[1][0].ToString())
                        {
                            case "D":
                                m_configuracoes.Tamper = TipoTamper.Desativado;
                                break;
                            case "A":
                                m_configuracoes.Tamper = TipoTamper.Alerta;
                                break;
                            case "B":
                                m_configuracoes.Tamper = TipoTamper.Bloqueio;
                                break;
                            case "S":
                                m_configuracoes.Tamper = TipoTamper.AlertaMaisBloqueio;
                                break;
                        }
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_TIPO_VALIDA)
                    {
                        switch (valoresConfiguracoes[1])
                        {
                            case "F":
                                m_configuracoes.ModoComunicacao = TipoModoComunicacao.Offline;
                                break;
                            case "O":
                                m_configuracoes.ModoComunicacao = TipoModoComunicacao.Online;
                                break;
                            case "A":
                                m_configuracoes.ModoComunicacao = TipoModoComunicacao.OnOff;
                                break;
                            case "S":
                                m_configuracoes.ModoComunicacao = TipoModoComunicacao.ModoAcessoProx;
                                break;
                        }
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_ARMAZENA_REGISTRO)
                    {
                        switch (valoresConfiguracoes[1])
                        {
                            case "T":
                                m_configuracoes.GravacaoRegistros = TipoGravacaoRegistros.Todos;
                                break;
                            case "N":
                                m_configuracoes.GravacaoRegistros = TipoGravacaoRegistros.Nenhum;
                                break;
                            case "G":
                                m_configuracoes.GravacaoRegistros = TipoGravacaoRegistros.Negados;
                                break;
                            case "L":
                                m_configuracoes.GravacaoRegistros = TipoGravacaoRegistros.Liberados;
                                break;
                        }
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_VALIDACAO_OFF)
                    {
                        m_configuracoes.ValidacaoOff = (valoresConfiguracoes[1] == "H");
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_TIMEOUT_ON)
                    {
                        int.TryParse(valoresConfiguracoes[1], out int timeoutOnline);
                        m_configuracoes.TimeoutOnline = timeoutOnline;
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_LATENCIA_OFF)
                    {
                        int.TryParse(valoresConfiguracoes[1], out int latenciaOffline);
                        m_configuracoes.LatenciaOffline = latenciaOffline;
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_TEMPO_PASSBACK)
                    {
                        // Passback is enabled exactly when the time is above 0. An unparsable
                        // value reads as 0 and disables it.
                        uint.TryParse(valoresConfiguracoes[1], out uint tempoPassback);
                        m_configuracoes.TempoPassback = tempoPassback;

                        if (m_configuracoes.TempoPassback > 0)
                        {
                            m_configuracoes.HabilitarPassback = true;
                        }
                        else
                        {
                            m_configuracoes.HabilitarPassback = false;
                        }
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_DIRECAO_PASSBACK)
                    {
                        m_configuracoes.DirecaoPassback = (valoresConfiguracoes[1] == "H");
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_ACESSO_USUARIO)
                    {
                        switch (valoresConfiguracoes[1])
                        {
                            case "B":
                                m_configuracoes.GerenciamentoAcesso = TipoGerenciamentoAcesso.BloquearNaoCadastrados;
                                break;
                            case "V":
                                m_configuracoes.GerenciamentoAcesso = TipoGerenciamentoAcesso.LivreNaoCadastrados;
                                break;
                            case "L":
                                m_configuracoes.GerenciamentoAcesso = TipoGerenciamentoAcesso.LivreTodos;
                                break;
                        }
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_ATIVA_MASTER)
                    {
                        m_configuracoes.AtivarMaster = (valoresConfiguracoes[1] == "H");
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_VERIF_VALIDADE)
                    {
                        m_configuracoes.ControlarValidade = (valoresConfiguracoes[1] == "H");
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_VERIF_HORARIO)
                    {
                        m_configuracoes.ControlarHorarios = (valoresConfiguracoes[1] == "H");
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_DSP_SENSIBILIDADE)
                    {
                        // Biometric values are clamped: sensitivity to 48-55, security to 48-82
                        // and image quality to 48-51. For example, a sensitivity of 60 becomes 55,
                        // and an unparsable value, read as 0, becomes 48.
                        byte.TryParse(valoresConfiguracoes[1], out byte sensibilidade);
                        m_configuracoes.Sensibilidade = sensibilidade;

                        if (m_configuracoes.Sensibilidade < 48)
                        {
                            m_configuracoes.Sensibilidade = 48;
                        }
                        if (m_configuracoes.Sensibilidade > 55)
                        {
                            m_configuracoes.Sensibilidade = 55;
                        }
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_DSP_SEGURANCA)
                    {
                        byte.TryParse(valoresConfiguracoes[1], out byte seguranca);
                        m_configuracoes.Seguranca = seguranca;

                        if (m_configuracoes.Seguranca < 48)
                        {
                            m_configuracoes.Seguranca = 48;
                        }
                        if (m_configuracoes.Seguranca > 82)
                        {
                            m_configuracoes.Seguranca = 82;
                        }
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_DSP_QLDE_IMG)
                    {
                        byte.TryParse(valoresConfiguracoes[1], out byte qualidadeImagem);
                        m_configuracoes.QualidadeImagem = qualidadeImagem;

                        if (m_configuracoes.QualidadeImagem < 48)
                        {
                            m_configuracoes.QualidadeImagem = 48;
                        }
                        if (m_configuracoes.QualidadeImagem > 51)
                        {
                            m_configuracoes.QualidadeImagem = 51;
                        }
                        continue;
                    }

                    // The minimum enrolment quality is only capped at 90; lower values are kept.
                    if (valoresConfiguracoes[0] == PC_CONFIG_MIN_BIO_QUALITY || valoresConfiguracoes[0] == PC_CONFIG_DSP_QLDE_MIN)
                    {
                        byte.TryParse(valoresConfiguracoes[1], out byte qualidadeMinimaCadastro);
                        m_configuracoes.QualidadeMinimaCadastro = qualidadeMinimaCadastro;

                        if (m_configuracoes.QualidadeMinimaCadastro > 90)
                        {
                            m_configuracoes.QualidadeMinimaCadastro = 90;
                        }
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_LUMINOSIDADE)
                    {
                        switch (valoresConfiguracoes[1][0].ToString())
                        {
                            case "I":
                                m_configuracoes.Luminosidade = GarvedexPrimmeAcessoConfiguracao.TipoLuminosidade.Interna;
                                break;
                            case "E":
                                m_configuracoes.Luminosidade = GarvedexPrimmeAcessoConfiguracao.TipoLuminosidade.Externa;
                                break;
                        }
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_AUTO_ON)
                    {
                        m_configuracoes.AutoOn = (valoresConfiguracoes[1] == "H");
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_1N)
                    {
                        m_configuracoes.Bio1N = (valoresConfiguracoes[1] == "H");
                        continue;
                    }

                    if (valoresConfiguracoes[0] == PC_CONFIG_BIOMETRIA_ONLINE)
                    {
                        m_configuracoes.BiometriaOnline = (valoresConfiguracoes[1] == "H");
                    }

                }

                dadosLeitura = null;

                // The second request returns the date and time and the daylight-saving dates,
                // separated by ']', with fields 1 and 2 as start and end. Daylight saving counts
                // as enabled only when both dates parse; a date that fails to parse stays
                // MinValue.
                TentarComunicacao(() =>
                {
                    dadosLeitura = EnviarComandoPadrao(string.Empty, PC_CMD_RECEBER_DATA_HORA, PC_ERRO_VAZIO);
                });

                configuracao.Clear();

                for (int i = 0; i <= dadosLeitura.Length - 3; i++)
                {
                    configuracao.Append(ModuloGeral.Chr(dadosLeitura[i]));
                }

                valoresConfiguracoes = configuracao.ToString().Split(']');

                DateTime.TryParse(valoresConfiguracoes[1], out DateTime inicioVerao);
                DateTime.TryParse(valoresConfiguracoes[2], out DateTime fimVerao);

                m_configuracoes.HabilitarHorarioVerao = (inicioVerao != DateTime.MinValue && fimVerao != DateTime.MinValue);
                m_configuracoes.VeraoInicio = inicioVerao;
                m_configuracoes.VeraoFim = fimVerao;
            }
            catch (Exception)
            {
                throw new ComunicacaoException("Falha ao decodificar os dados");
            }

            // The write-back happens only after the whole parse succeeded; a failure leaves
            // dadosEquipamento.Configuracao untouched.
            dadosEquipamento.Configuracao = conversor.ConverterConfiguracao(m_configuracoes);
        }

        /// <summary>
        /// Returns the device's schedules in system form; ARGOS returns an empty list without
        /// asking. The hours are the HH:mm texts kept by ReceberPeriodos, and Id stays at its
        /// default because ReceberHorarios does not set it.
        /// </summary>
        public List<DadosHorario> ReceberDadosHorarios()
        {
            var listaDadosHorario = new List<DadosHorario>();

            if (EhArgos)
            {
                return listaDadosHorario;
            }

            var listaHorario = ReceberHorarios();

            foreach (var horario in listaHorario)
            {
                var dadosHorarioItem = new List<DadosHorarioItem>();

                foreach (var periodo in horario.Periodos)
                {
                    dadosHorarioItem.Add(new DadosHorarioItem
                    {
                        HoraInicio = periodo.HoraInicial,
                        HoraFim = periodo.HoraFinal,
                        Dom = periodo.Dias.Domingo,
                        Fer = periodo.Dias.Feriado,
                        Seg = periodo.Dias.Segunda,
                        Ter = periodo.Dias.Terca,
                        Qua = periodo.Dias.Quarta,
                        Qui = periodo.Dias.Quinta,
                        Sex = periodo.Dias.Sexta,
                        Sab = periodo.Dias.Sabado
                    });
                }

                var horarioDados = new DadosHorario
                {
                    Id = horario.Id,
                    Descricao = horario.Descricao,
                    Itens = dadosHorarioItem
                };

                listaDadosHorario.Add(horarioDados);
            }

            return listaDadosHorario;
        }

        /// <summary>
        /// Lists the people on the device in system form. Models other than ARGOS read users, or
        /// cards on PRIMMESF. Except on PRIMMESF, a second pass reads cards and replaces each
        /// person's card where the card number matches. For PorHorario people, schedule
        /// descriptions are looked up from the device schedules by index. ARGOS reads cards only
        /// and reports each one as Livre.
        /// </summary>
        public List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var conversor = new GarvedexPrimmeAcessoConfiguracao();
            var listaPessoas = new List<DadosPessoa>();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = conversor.ConverterConfiguracao(dadosEquipamento.Configuracao);

            if (!EhArgos)
            {
                var pessoasRecebidas = ReceberPessoasListaDividida(tarefa);

                if (!pessoasRecebidas.Any())
                {
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Não há pessoas no equipamento.", tarefa, MensagemComunicacao.TipoMensagem.Informacao), null);
                    return listaPessoas;
                }

                // On PRIMMESF the first read already returned cards, so the second pass is not
                // needed.
                if (!EhPrimmeSF)
                {
                    var cartoesPessoas = ReceberPessoasListaDividida(tarefa, true);

                    foreach (var pessoaEquipamento in pessoasRecebidas)
                    {
                        // A person with no matching card keeps the card read with the person record.
                        pessoaEquipamento.Cartao = cartoesPessoas.Select(x => x.Cartao).FirstOrDefault(x => x.NumeroCartao == pessoaEquipamento.Cartao.NumeroCartao) ?? pessoaEquipamento.Cartao;
                    }

                }

                // Schedules are read once, then looked up for each person by device index.
                var listaHorarioEquipamento = ReceberHorarios();

                foreach (var pessoa in pessoasRecebidas)
                {
                    int referenciaHorario;
                    // horario starts as an empty Horario, so people without a schedule get a null
                    // HorarioDescricao. A reference with no matching device schedule gives null
                    // from FirstOrDefault and no description.
                    Horario horario = new Horario();

                    if (pessoa.Cartao.Estado == DadosPessoa.EstadoPessoa.PorHorario & !string.IsNullOrEmpty(pessoa.Cartao.ReferenciasDeHorarios))
                    {
                        referenciaHorario = Convert.ToInt32(pessoa.Cartao.ReferenciasDeHorarios);
                        horario = listaHorarioEquipamento.FirstOrDefault(x => x.Indice == referenciaHorario);
                    }

                    DadosPessoa novaPessoa = new DadosPessoa
                    {
                        Nome = pessoa.Nome,
                        NumeroIdentificador = pessoa.Indice,
                        Estado = pessoa.Cartao.Estado,
                        VerificarBiometria = pessoa.Cartao.VerificarBiometria,
                    };

                    if (!string.IsNullOrWhiteSpace(pessoa.Cartao.Senha))
                    {
                        // Passwords are read back as numbers; a non-numeric password text throws
                        // here.
                        novaPessoa.Senha = Convert.ToInt32(pessoa.Cartao.Senha);
                    }

                    if (horario != null)
                    {
                        novaPessoa.HorarioDescricao = horario.Descricao;
                    }

                    listaPessoas.Add(novaPessoa);
                }
            }
            else
            {
                var pessoasRecebidas = ReceberPessoasListaDividida(tarefa);

                if (!pessoasRecebidas.Any())
                {
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Não há cartões no equipamento.", tarefa, MensagemComunicacao.TipoMensagem.Informacao), null);
                }

                foreach (var pessoa in pessoasRecebidas)
                {
                    // On ARGOS the name slot carries the card number (see ReceberCartoes), so
                    // leading zeros are stripped from it as well.
                    var dadosPessoa = new DadosPessoa
                    {
                        Nome = ModuloGeral.TirarZerosEsquerda(pessoa.Nome),
                        NumeroIdentificador = pessoa.Cartao.NumeroCartao,
                        VerificarBiometria = pessoa.Cartao.VerificarBiometria,
                        Estado = DadosPessoa.EstadoPessoa.Livre
                    };

                    listaPessoas.Add(dadosPessoa);
                }
            }

            return listaPessoas;
        }

        /// <summary>
        /// Full synchronisation; maintenance sends go through EnviarPessoasIndividual instead.
        /// Otherwise, except on ARGOS, the device periods and schedules are cleared and re-sent.
        /// All device people are then read, matched to the system list by card number, and the
        /// device leftovers deleted before the system list is sent. For example, with device cards
        /// 10 and 11 and system cards 10 and 12, card 10 becomes Alteracao with the device index,
        /// 11 is deleted, and 12 is sent with its own operation.
        /// </summary>
        public void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvioPessoas)
        {
            var conversor = new GarvedexPrimmeAcessoConfiguracao();

            m_dadosEquipamento = dadosEnvioPessoas.dadosEquipamento;
            m_configuracoes = conversor.ConverterConfiguracao(dadosEnvioPessoas.dadosEquipamento.Configuracao);

            var listaConvertidaHorarios = ConverterEstruturaHorario(dadosEnvioPessoas.listaHorarios);
            var listaPessoas = ConverterEstruturaListaPessoas(
                dadosEnvioPessoas.listaPessoas,
                listaConvertidaHorarios,
                dadosEnvioPessoas.listaNiveis,
                dadosEnvioPessoas.ehManutencaoPessoas,
                dadosEnvioPessoas.dadosEquipamento.Id);

            if (dadosEnvioPessoas.ehManutencaoPessoas)
            {
                EnviarPessoasIndividual(listaPessoas, listaConvertidaHorarios, dadosEnvioPessoas.tarefa);
                return;
            }

            // Schedules are cleared even when none are sent, so an empty system schedule list
            // leaves the device with none.
            if (!EhArgos)
            {
                LimparLista(PC_CMD_ENVIAR_PERIODO);
                LimparLista(PC_CMD_ENVIAR_HORARIO);

                if (dadosEnvioPessoas.listaHorarios.Count > 0)
                {
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Enviando {0} horário(s)...", dadosEnvioPessoas.tarefa, MensagemComunicacao.TipoMensagem.Atualizacao), dadosEnvioPessoas.listaHorarios.Count);
                    EnviarPeriodos(listaConvertidaHorarios);
                    EnviarHorarios(listaConvertidaHorarios);
                }
            }

            // Every person read from the device carries Exclusao, so any that stay unmatched can
            // be deleted as they are.
            var listaPessoasEquipamento = ReceberPessoasListaDividida(dadosEnvioPessoas.tarefa);

            if (listaPessoasEquipamento.Count > 0)
            {
                for (int indicePessoaAtual = 0; indicePessoaAtual <= listaPessoas.Count - 1; indicePessoaAtual++)
                {
                    int indiceEquipamento;

                    for (indiceEquipamento = 0; indiceEquipamento <= listaPessoasEquipamento.Count - 1; indiceEquipamento++)
                    {
                        if (listaPessoas[indicePessoaAtual].Cartao.NumeroCartao == listaPessoasEquipamento[indiceEquipamento].Cartao.NumeroCartao)
                        {
                            break;
                        }
                    }

                    // A match takes the device's index for both the person and the card, and
                    // removes the device entry. Two system people with the same card number
                    // therefore cannot both claim it.
                    if (indiceEquipamento != listaPessoasEquipamento.Count)
                    {
                        var pessoaAux = listaPessoas[indicePessoaAtual];
                        pessoaAux.Cartao.Indice = listaPessoasEquipamento[indiceEquipamento].Indice;
                        pessoaAux.Indice = listaPessoasEquipamento[indiceEquipamento].Indice;
                        pessoaAux.Operacao = TipoOperacao.Alteracao;
                        listaPessoas[indicePessoaAtual] = pessoaAux;

                        listaPessoasEquipamento.RemoveAt(indiceEquipamento);
                    }
                }

                // Taking device indexes can make a person's index equal another person's; this
                // renumbers until all live indexes are distinct.
                CorrigirIndicesDuplicados(listaPessoas);
            }


            // Only device people left unmatched remain here.
            if (listaPessoasEquipamento.Count > 0)
            {
                ApagarPessoasListaDividida(listaPessoasEquipamento, dadosEnvioPessoas.tarefa);
            }

            // The message is informational only. The send below still runs, and any deletions in
            // the list go out with it.
            if (!listaPessoas.Any(x => x.Operacao != TipoOperacao.Exclusao))
            {
                Mensagem?.Invoke(dadosEnvioPessoas.dadosEquipamento.Id, new MensagemComunicacao("Não há pessoas para enviar.", dadosEnvioPessoas.tarefa, MensagemComunicacao.TipoMensagem.Informacao), null);
            }

            EnviarPessoasListaDividida(listaPessoas, dadosEnvioPessoas.tarefa);
        }

        /// <summary>
        /// Corrige se em algum momento o algoritmo colocou o mesmo Indice na lista de pessoas
        /// </summary>
        private void CorrigirIndicesDuplicados(List<Pessoa> listaPessoas)
        {
            // Each pass gives the first person of the first duplicate group an index one above the
            // highest in the whole list, deleted entries included, and updates the card index to
            // match. For example, live indexes 7, 7 and 9 turn the first 7 into 10, and the next
            // pass finds no duplicates. Indexes are compared as decimal because identifiers may
            // have 20 digits.
            while (true)
            {
                var itensComMesmoIndice = listaPessoas
                                            .Where(x => x.Operacao != TipoOperacao.Exclusao)
                                            .GroupBy(x => Convert.ToDecimal(x.Indice))
                                            .Where(x => x.Count() > 1);

                if (itensComMesmoIndice.Count() == 0)
                {
                    break;
                }

                var pessoa = itensComMesmoIndice.First().First();

                pessoa.Indice = (listaPessoas.Max(x => Convert.ToDecimal(x.Indice)) + 1).ToString();
                pessoa.Cartao.Indice = pessoa.Indice;
            }
        }

        /// <summary>
        /// Collects all pending records into m_registrosOffline and saves where reading stopped.
        /// PRIMMEACESSO first asks how many records are uncollected and stops at once when there
        /// are none. Each successful batch leaves indiceInicial at its last NSR, and the increment
        /// makes the next batch start after it.
        /// </summary>
        public void ReceberRegistros(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var conversor = new GarvedexPrimmeAcessoConfiguracao();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = conversor.ConverterConfiguracao(dadosEquipamento.Configuracao);

            // PRIMMESF starts from 1 when nothing is stored, so a stored 0 reads NSR 1 to 20 first
            // and then moves on to 21. Other models use the stored value as it is.
            long indiceInicial = EhPrimmeSF
                ? m_configuracoes.UltimoIndiceBatidas == 0 ? 1 : m_configuracoes.UltimoIndiceBatidas
                : m_configuracoes.UltimoIndiceBatidas;
            int eventosParaReceber = 0;

            // Only PRIMMEACESSO queries the uncollected count; for other models eventosParaReceber
            // stays 0 and no progress total is shown.
            if (EhPrimmeAcesso)
            {
                int.TryParse(ReceberStatusInterno(TipoStatus.QuantidadeRegistrosNaoColetados), out eventosParaReceber);
            }

            if (EhPrimmeAcesso && eventosParaReceber == 0)
            {
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há registros a receber.", tarefa, MensagemComunicacao.TipoMensagem.Informacao), null);
                return;
            }

            if (EhPrimmeAcesso)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Listando {0} evento(s)...", tarefa, MensagemComunicacao.TipoMensagem.Informacao), eventosParaReceber);
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, eventosParaReceber), 0, eventosParaReceber);
            }

            try
            {
                while (LerRegistrosOffline(dadosEquipamento, ref indiceInicial))
                {
                    if (EhPrimmeAcesso)
                    {
                        Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, m_registrosOffline.Count, eventosParaReceber), m_registrosOffline.Count, eventosParaReceber);
                    }

                    // The next batch starts right after the last NSR that was read.
                    indiceInicial++;
                }

                if (m_registrosOffline.Count == 0)
                {
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há registros a receber.", tarefa, MensagemComunicacao.TipoMensagem.Informacao), null);
                }
            }
            catch (Exception)
            {
                throw;
            }
            finally
            {
                // Runs even when a batch fails, so the next call resumes from the last NSR read.
                m_configuracoes.UltimoIndiceBatidas = indiceInicial;
                dadosEquipamento.Configuracao = conversor.ConverterConfiguracao(m_configuracoes);

                if (m_registrosOffline.Count > 0)
                {
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} registros recebido(s).", tarefa, MensagemComunicacao.TipoMensagem.Informacao), m_registrosOffline.Count);
                }
            }
        }

        /// <summary>
        /// Returns the field itself, not a copy, so later reads and LimparListaRegistrosOffline
        /// change what the caller holds.
        /// </summary>
        public List<DadosRegistroOffline> BuscarListaRegistros()
        {
            return m_registrosOffline;
        }

        /// <summary>
        /// Deletes people by identifier, using minimal records marked Exclusao, and then deletes
        /// their templates.
        /// </summary>
        public void ApagarPessoas(DadosEquipamento dadosEquipamento, List<string> listaNumeroIdentificador, TipoTarefa tarefa)
        {
            var conversor = new GarvedexPrimmeAcessoConfiguracao();
            var listaPessoasApagar = new List<Pessoa>();

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = conversor.ConverterConfiguracao(dadosEquipamento.Configuracao);

            foreach (var numeroIdentificador in listaNumeroIdentificador)
            {
                var pessoa = new Pessoa
                {
                    Nome = string.Empty,
                    Indice = numeroIdentificador,
                    Operacao = TipoOperacao.Exclusao,
                };

                pessoa.Cartao.Indice = numeroIdentificador;
                pessoa.Cartao.NumeroCartao = numeroIdentificador;
                pessoa.Cartao.Operacao = TipoOperacao.Exclusao;

                listaPessoasApagar.Add(pessoa);
            }

            // An empty identifier list returns before touching the device, so no template deletion
            // happens either.
            if (listaPessoasApagar.Count == 0)
            {
                return;
            }

            ApagarPessoasListaDividida(listaPessoasApagar, tarefa);
            ApagarDigitais(dadosEquipamento, listaNumeroIdentificador, tarefa);
        }

        #region Digitais

        /// <summary>
        /// Reads templates for the given people that the device reports as having them, in the
        /// format of the configured module. It throws when the module is inactive. The reply format
        /// depends on the module type: extended modules are read finger by finger, the facial
        /// module returns one template, and standard modules return all fingers in one reply. The
        /// listaPessoas argument is read but not changed.
        /// </summary>
        public List<DadosPessoaBiometria> ReceberDigitais(DadosEquipamento dadosEquipamento, ref List<DadosPessoa> listaPessoas, TipoTarefa tarefa)
        {

            var templates = new List<DadosPessoaBiometria>();
            var conversor = new GarvedexPrimmeAcessoConfiguracao();

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = conversor.ConverterConfiguracao(dadosEquipamento.Configuracao);

            if (!m_configuracoes.ModuloBiometrico.Ativado)
            {
                throw new ComunicacaoException("Não foi possível receber digitais pois o módulo biométrico está desativado.");
            }

            var listaPessoasBiometria = ListarPessoasComDigitais(dadosEquipamento, tarefa);

            // Only people the device reports as having templates are queried; the match is on
            // NumeroIdentificador exactly as given.
            var pessoasParaReceberTemplate = listaPessoas.Where(fonte => listaPessoasBiometria.Contains(fonte.NumeroIdentificador));

            if (pessoasParaReceberTemplate.Count() == 0)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Não há digitais a receber.", tarefa, MensagemComunicacao.TipoMensagem.Informacao), null);
                return templates;
            }

            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Recebendo digitais de {0} pessoas...", tarefa, MensagemComunicacao.TipoMensagem.Informacao), pessoasParaReceberTemplate.Count());
            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, pessoasParaReceberTemplate.Count()), 0, pessoasParaReceberTemplate.Count());

            string formatoConvertido = RetornarTipoFormatoTemplate(m_configuracoes.ModuloBiometrico.TipoBiometria);

            int contador = 0;
            foreach (var pessoa in pessoasParaReceberTemplate)
            {
                contador++;
                // Standard modules ask D]id, extended ones ask G]id, which returns a finger count,
                // and the facial one asks T]id}format}0.
                string comandoReceber = "D";
                string complemento = ModuloGeral.TirarZerosEsquerda(pessoa.NumeroIdentificador);

                if (EhBiometriaEstendida())
                {
                    comandoReceber = "G";
                }

                if (EhBiometriaFacial())
                {
                    comandoReceber = "T";
                    complemento = complemento + "}" + formatoConvertido + "}0";
                }

                byte[] dados = null;

                TentarComunicacao(() =>
                {
                    dados = EnviarComandoPadrao(comandoReceber + "]" + complemento, PC_CMD_RECEBER_BIOMETRIA, PC_ERRO_VAZIO);
                });

                try
                {
                    var comando = new StringBuilder();
                    for (int i = 0; i <= dados.Length - 3; i++)
                    {
                        comando.Append(ModuloGeral.Chr(dados[i]));
                    }

                    // An empty reply ends the whole method and returns only what earlier people
                    // produced.
                    if (comando.Length == 0)
                    {
                        Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Não há digitais a receber.", tarefa, MensagemComunicacao.TipoMensagem.Informacao), null);
                        return templates;
                    }

                    // The last character of the count reply is the number of fingers. Each finger
                    // is then fetched with T]id}format}finger.
                    if (EhBiometriaEstendida())
                    {
                        int quantidadeDigitalEncontrada = Convert.ToInt32(comando.ToString().Substring(comando.Length - 1, 1)) - 1;

                        for (int dedo = 0; dedo <= quantidadeDigitalEncontrada; dedo++)
                        {
                            comando.Clear();
                            comando.Append("T]");
                            comando.Append(ModuloGeral.TirarZerosEsquerda(pessoa.NumeroIdentificador));
                            comando.Append("}");
                            comando.Append(formatoConvertido);
                            comando.Append("}");
                            comando.Append(dedo);

                            dados = null;

                            TentarComunicacao(() =>
                            {
                                dados = EnviarComandoPadrao(comando.ToString(), PC_CMD_RECEBER_BIOMETRIA, PC_ERRO_VAZIO);
                            });

                            comando.Clear();
                            for (int i = 0; i <= dados.Length - 3; i++)
                            {
                                comando.Append(ModuloGeral.Chr(dados[i]));
                            }

                            // In each finger reply, the five characters before '{' give the
                            // template length, and the template is the last that many characters;
                            // "00400{" means 400 bytes.
                            int quantidadeBytesDigital = Convert.ToInt32(comando.ToString().Substring(comando.ToString().IndexOf("{") - 5, 5));
                            string digital = comando.ToString().Substring(comando.Length - quantidadeBytesDigital);


                            // quantidadeBytesDigital - 1 + 1 is simply the template length.
                            byte[] templateEncontrado = new byte[quantidadeBytesDigital - 1 + 1];

                            for (int i = 0; i <= templateEncontrado.Length - 1; i++)
                            {
                                templateEncontrado[i] = Convert.ToByte(ModuloGeral.Asc(digital[i]));
                            }

                            var biometria = new DadosPessoaBiometria
                            {
                                Tipo = m_configuracoes.ModuloBiometrico.TipoBiometria,
                                Template = templateEncontrado,
                                PessoaId = pessoa.Id,
                                Dedo = (TipoDedo)dedo,
                                TemplateCodigo = $"{pessoa.NumeroIdentificador}-{dedo.ToString()}"
                            };

                            templates.Add(biometria);
                        }
                    }
                    else if (EhBiometriaFacial())
                    {
                        // A facial template is the text after '{', turned back into bytes with
                        // code page 1252 and always stored as finger 10.
                        string template = comando.ToString().Substring(comando.ToString().IndexOf("{") + 1);
                        var biometria = new DadosPessoaBiometria
                        {
                            Tipo = m_configuracoes.ModuloBiometrico.TipoBiometria,
                            Template = Encoding.GetEncoding(1252).GetBytes(template),
                            PessoaId = pessoa.Id,
                            Dedo = (TipoDedo)(ushort)10,
                            TemplateCodigo = $"{pessoa.NumeroIdentificador}-0"
                        };

                        templates.Add(biometria);
                    }

                    else
                    {
                        // The standard reply is cut into 386-character chunks while more than
                        // TAMANHO_TEMPLATE characters remain. In each chunk the first character is
                        // the finger number, and the 383 bytes starting at offset 2 form the
                        // template. For example, 772 characters give two chunks and leave nothing
                        // over.
                        string digitalInteira = comando.ToString().Substring(comando.ToString().IndexOf("{") - 1);

                        while (digitalInteira.Length > TAMANHO_TEMPLATE)
                        {
                            int tamanhoTemplate = 386;
                            string digital = digitalInteira.Substring(0, tamanhoTemplate);
                            digitalInteira = digitalInteira.Remove(0, tamanhoTemplate);

                            byte[] templateEncontrado = new byte[383];
                            for (int i = 0; i <= templateEncontrado.Length - 1; i++)
                            {
                                templateEncontrado[i] = Convert.ToByte(ModuloGeral.Asc(digital[i + 2]));
                            }

                            // An unparsable finger character reads as finger 0.
                            int.TryParse(digital.Substring(0, 1), out int numeroDedo);

                            var biometria = new DadosPessoaBiometria
                            {
                                Tipo = m_configuracoes.ModuloBiometrico.TipoBiometria,
                                Template = templateEncontrado,
                                PessoaId = pessoa.Id,
                                Dedo = (TipoDedo)numeroDedo,
                                TemplateCodigo = $"{pessoa.NumeroIdentificador}-{numeroDedo.ToString()}"
                            };

                            templates.Add(biometria);
                        }
                    }

                    if (templates.Count == 0)
                    {
                        Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Não há digitais a receber.", tarefa, MensagemComunicacao.TipoMensagem.Informacao), null);
                    }
                }
                catch (Exception)
                {
                    throw new ComunicacaoException("Houve um erro ao decodificar dados.");
                }

                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, contador, pessoasParaReceberTemplate.Count()), contador, pessoasParaReceberTemplate.Count());
            }

            return templates;
        }

        /// <summary>
        /// Replaces the given people's templates on the device, one command per template. It
        /// returns early when the module is inactive or there is nothing to send. Blocked ARGOS
        /// people are skipped and not counted. Automatic sends show only a final total instead of
        /// the opening messages.
        /// </summary>
        public void EnviarDigitais(DadosEquipamento dadosEquipamento, List<DadosPessoa> pessoas, TipoTarefa tarefa)
        {
            var conversor = new GarvedexPrimmeAcessoConfiguracao();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = conversor.ConverterConfiguracao(dadosEquipamento.Configuracao);

            if (!m_configuracoes.ModuloBiometrico.Ativado)
            {
                return;
            }

            // Existing templates of these people are deleted before any are sent.
            List<string> pessoasParaApagarDigitais = pessoas.Select(x => x.NumeroIdentificador).ToList();

            ApagarDigitais(dadosEquipamento, pessoasParaApagarDigitais, tarefa);

            TipoBiometria tipoBiometria = m_configuracoes.ModuloBiometrico.TipoBiometria;


            // A projection keeps only templates of the configured type; the caller's list and
            // objects are not changed.
            pessoas = pessoas.Select(x => new DadosPessoa
            {
                NumeroIdentificador = x.NumeroIdentificador,
                Estado = x.Estado,
                Nome = x.Nome,
                Pis = x.Pis,
                Biometrias = x.Biometrias.Where(y => y.Tipo == tipoBiometria).ToList()
            }).ToList();

            // On ARGOS the total leaves out blocked people, matching the skip in the loop below.
            int quantidadeDigitaisParaEnviar = EhArgos
                ? pessoas
                    .Where(x => x.Estado != DadosPessoa.EstadoPessoa.Bloqueado)
                    .Sum(b => b.Biometrias.Count())
                : pessoas.Sum(b => b.Biometrias.Count());


            if (quantidadeDigitaisParaEnviar == 0)
            {
                return;
            }

            if (tarefa != TipoTarefa.EnvioAutomaticoBiometrias)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Enviando {0} digitais...", tarefa, MensagemComunicacao.TipoMensagem.Informacao), quantidadeDigitaisParaEnviar);
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, quantidadeDigitaisParaEnviar), 0, quantidadeDigitaisParaEnviar);
            }

            int contador = 0;

            foreach (var pessoa in pessoas)
            {
                if (EhArgos && pessoa.Estado == DadosPessoa.EstadoPessoa.Bloqueado)
                {
                    continue;
                }

                for (int digitalAtual = 0; digitalAtual < pessoa.Biometrias.Count; digitalAtual++)
                {
                    contador++;
                    var comando = new StringBuilder();

                    // Each record is T (extended or facial) or D, ']', the identifier, '}', the
                    // template format or "1", '}', and the position in the filtered list. For T a
                    // '}' and the character count follow, and finally '{' and the template. For
                    // example: T]123}<fmt>}0}400{... for the first extended template. The finger
                    // number written is the list position, not the template's Dedo.
                    comando.Append((EhBiometriaEstendida() || EhBiometriaFacial()) ? "T" : "D");
                    comando.Append("]");
                    comando.Append(ModuloGeral.TirarZerosEsquerda(pessoa.NumeroIdentificador));
                    comando.Append("}");
                    comando.Append((EhBiometriaEstendida() || EhBiometriaFacial()) ? RetornarTipoFormatoTemplate(tipoBiometria) : "1");
                    comando.Append("}");
                    comando.Append(digitalAtual);

                    // Template bytes become characters through Windows-1252 before they are
                    // appended to the payload.
                    char[] digital = ModuloGeral.ENCODING_WINDOWS_1252.GetChars(pessoa.Biometrias[digitalAtual].Template);

                    if (EhBiometriaEstendida() || EhBiometriaFacial())
                    {
                        comando.Append("}");
                        comando.Append(digital.Length);
                    }

                    comando.Append("{");
                    comando.Append(digital);

                    TentarComunicacao(() =>
                    {
                        EnviarComandoPadrao(comando.ToString(), PC_CMD_ENVIAR_BIOMETRIA, PC_ERRO_VAZIO);
                    });

                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, contador, quantidadeDigitaisParaEnviar), contador, quantidadeDigitaisParaEnviar);
                }
            }

            if (tarefa == TipoTarefa.EnvioAutomaticoBiometrias)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} biometria(s) enviada(s).", tarefa, MensagemComunicacao.TipoMensagem.Informacao), contador);
            }
        }

        /// <summary>
        /// Deletes templates only for identifiers the device reports as having them, each with its
        /// own E]id command. Nothing happens when the module is inactive or no identifier matches.
        /// </summary>
        public void ApagarDigitais(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            var conversor = new GarvedexPrimmeAcessoConfiguracao();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = conversor.ConverterConfiguracao(dadosEquipamento.Configuracao);

            if (!m_configuracoes.ModuloBiometrico.Ativado)
            {
                return;
            }

            var pessoasComBiometria = ListarPessoasComDigitais(dadosEquipamento, tarefa);

            // Intersect also removes duplicate identifiers, so each one is deleted once.
            var pessoasParaApagarDigitais = listaIdentificadores.Intersect(pessoasComBiometria);

            if (pessoasParaApagarDigitais.Count() == 0)
            {
                return;
            }

            int quantidadeApagada = 0;

            if (tarefa != TipoTarefa.EnvioAutomaticoBiometrias)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Apagando digitais de {0} pessoa(s)...", tarefa, MensagemComunicacao.TipoMensagem.Informacao), pessoasParaApagarDigitais.Count());
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, pessoasParaApagarDigitais.Count()), 0, pessoasParaApagarDigitais.Count());
            }

            foreach (var numeroIdentificador in pessoasParaApagarDigitais)
            {
                var configuracao = new StringBuilder();
                configuracao.Append("E]");
                configuracao.Append(numeroIdentificador);

                TentarComunicacao(() =>
                {
                    EnviarComandoPadrao(configuracao.ToString(), PC_CMD_ENVIAR_BIOMETRIA, PC_ERRO_VAZIO);
                });

                quantidadeApagada++;

                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, quantidadeApagada, pessoasParaApagarDigitais.Count()), quantidadeApagada, pessoasParaApagarDigitais.Count());
            }

            if (tarefa == TipoTarefa.EnvioAutomaticoBiometrias)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Biometrias de {0} pessoa(s) apagada(s).", tarefa, MensagemComunicacao.TipoMensagem.Informacao), quantidadeApagada);
            }
        }

        #endregion

        /// <summary>
        /// Runs one extra operation and returns its name/value pairs; sending the standard messages
        /// returns an empty list.
        /// </summary>
        public List<KeyValuePair<string, string>> EnviarReceberConfiguracoesAdicionais(DadosEquipamento dadosEquipamento, DadosConfiguracoesAdicionais dados)
        {
            var conversor = new GarvedexPrimmeAcessoConfiguracao();
            var listaConfiguracao = new List<KeyValuePair<string, string>>();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = conversor.ConverterConfiguracao(dadosEquipamento.Configuracao);

            switch (dados.Operacao)
            {
                case DadosConfiguracoesAdicionais.OperacaoAdicional.ReceberStatusEquipamento:
                    listaConfiguracao = ReceberStatus();
                    break;
                case DadosConfiguracoesAdicionais.OperacaoAdicional.EnviarMensagensPadrao:
                    EnviarMensagensPadrao();
                    break;
                case DadosConfiguracoesAdicionais.OperacaoAdicional.ReceberMensagensPadrao:
                    listaConfiguracao = ReceberMensagensPadrao(dadosEquipamento);
                    break;
            }

            return listaConfiguracao;
        }

        /// <summary>
        /// Sets m_cancelar, which ContinuarComunicacao clears again.
        /// </summary>
        public void Cancelar()
        {
            m_cancelar = true;
        }

        /// <summary>
        /// Reads the type from the configuration text only, without any device request.
        /// </summary>
        public TipoBiometria BuscarTipoBiometria(DadosEquipamento dadosEquipamento)
        {
            var conversor = new GarvedexPrimmeAcessoConfiguracao();
            return conversor.ConverterConfiguracao(dadosEquipamento.Configuracao).ModuloBiometrico.TipoBiometria;
        }

        /// <summary>
        /// Stores indice + 1 so the next read starts after the given record, so 41 stores 42. It
        /// returns the new configuration text and leaves dadosEquipamento unchanged.
        /// </summary>
        public string AtualizarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento, int indice)
        {
            var conversor = new GarvedexPrimmeAcessoConfiguracao();
            var configuracao = conversor.ConverterConfiguracao(dadosEquipamento.Configuracao);
            configuracao.UltimoIndiceBatidas = indice + 1;
            return conversor.ConverterConfiguracao(configuracao);
        }

        /// <summary>
        /// Reads the stored position without contacting the device.
        /// </summary>
        public long BuscarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento)
        {
            var conversor = new GarvedexPrimmeAcessoConfiguracao();
            var configuracao = conversor.ConverterConfiguracao(dadosEquipamento.Configuracao);
            return configuracao.UltimoIndiceBatidas;
        }

        /// <summary>
        /// Always throws NotSupportedException.
        /// </summary>
        public string BuscarNumeroSerial(DadosEquipamento dadosEquipamento)
        {
            throw new NotSupportedException();
        }

        #endregion
    }
}
