/*
 * Drives a networked time-clock device over TCP. Most public operations follow the same path:
 * parse the stored configuration into m_configuracoes, open a socket with Conectar, exchange
 * encrypted packets through EnviarDados and LerDados, and close with Desconectar in a finally
 * block. Replies are read as a 23-byte header (ToRwPackage), sometimes followed by a data frame.
 * Transfers of several records move forward by echoing PROXIMO_PACOTE flags and end with
 * EnviarPacoteConfirmacao. A background task started by IniciarComunicacao pings the device, polls
 * its paper status and raises events, and it uses the same client, stream and configuration fields
 * as the foreground operations. Device error flags travel as RWiComunicacaoException, and most
 * public methods rethrow them as ComunicacaoException.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Net.Sockets;
using System.Diagnostics;
using System.Threading;
using System.Threading.Tasks;

namespace Galnelia.Comunicacao
{
    /// <summary>
    /// Serves one device at a time. The fields below describe whichever device the last public call
    /// set up, so calls for different devices on the same instance replace each other's connection
    /// and configuration.
    /// </summary>
    public class RWiComunicacao : IEquipamentoRep, IEquipamento, IEquipamentoBiometrico
    {
        /// <summary>
        /// Current TCP connection. Conectar creates it, and Desconectar closes it and sets it to
        /// null. LerDados uses its Available count to know when reply bytes have arrived.
        /// </summary>
        private TcpClient m_tcpClient;
        /// <summary>
        /// Stream of m_tcpClient. Only the ConnectAsync continuation assigns it, so AguardarConexao
        /// treats a non-null value as the sign of a completed connection. Every write and read goes
        /// through it.
        /// </summary>
        private NetworkStream m_stream;
        /// <summary>
        /// Parsed configuration: TCP port, communication key, CPF, model, last NSR and the other
        /// options. Most public methods reparse it from DadosEquipamento.Configuracao on entry.
        /// EnviarDigitais, ReceberDigitais and ReceberStatusBobina use whatever an earlier call
        /// left here.
        /// </summary>
        private RWiConfiguracao m_configuracoes;
        /// <summary>
        /// Device whose Ip is used for connecting and whose Id goes into event arguments.
        /// IniciarComunicacao and most public methods replace it.
        /// </summary>
        private DadosEquipamento m_dadosEquipamento;
        /// <summary>
        /// Background task running MonitorarEquipamento. PararComunicacao waits on it.
        /// </summary>
        private Task m_tarefaComunicacao;
        /// <summary>
        /// Exit flag for the monitor loop. PararComunicacao sets it and IniciarComunicacao clears
        /// it.
        /// </summary>
        private bool m_pararComunicacaoEquipamento;
        /// <summary>
        /// User cancellation flag. Cancelar sets it and only ContinuarComunicacao clears it, so
        /// once it is set, every later VerificarCancelamento call throws until then.
        /// </summary>
        private bool m_cancelar;
        /// <summary>
        /// The ConnectAsync continuation sets this to true. Desconectar leaves it unchanged; only
        /// the monitor loop sets it back to false, when a ping fails or an exception is caught. The
        /// loop reports changes of this flag through EstadoConexao.
        /// </summary>
        private bool m_estaConectado;
        /// <summary>
        /// Pause request read by the monitor loop. PausarComunicacao sets it and
        /// ContinuarComunicacao clears it.
        /// </summary>
        private bool m_pausarComunicacao;
        /// <summary>
        /// Acknowledgement from the monitor loop that it has seen the pause request.
        /// PausarComunicacao spins until this becomes true.
        /// </summary>
        private bool m_comunicacaoParado;
        /// <summary>
        /// Seconds allowed both for the connection wait in AguardarConexao and for each reply wait
        /// in LerDados.
        /// </summary>
        private const int TEMPO_MAX_ESPERA_SEGUNDOS_TIMEOUT = 20;
        /// <summary>
        /// Non-null only while Conectar is running. AguardarConexao cancels it on timeout or
        /// cancellation, so a continuation that has not started yet no longer installs a stream
        /// afterwards.
        /// </summary>
        private CancellationTokenSource m_cancellationTokenSourceConexao;
        /// <summary>
        /// Punch records gathered by ReceberRegistros. ReceberRegistros never clears it, so it
        /// grows across calls until LimparListaRegistrosOffline runs. It also serves as the
        /// duplicate filter by NSR.
        /// </summary>
        private List<DadosRegistroOffline> m_registrosOffline = new List<DadosRegistroOffline>();
        #region Eventos
        /// <summary>
        /// Raised from the monitor loop with the device Id whenever m_estaConectado differs from
        /// the value last reported.
        /// </summary>
        public event EquipamentoEstadoConexaoEventHandler EstadoConexao;
        /// <summary>
        /// Progress and result messages. The arguments are a format text followed by its values in
        /// the object array.
        /// </summary>
        public event EquipamentoMensagemEventHandler Mensagem;
        /// <summary>
        /// Raised by the monitor loop with the text built by ReceberStatusBobina, at most once a
        /// minute while the device answers pings.
        /// </summary>
        public event EquipamentoEstadoBobinaEventHandler EstadoBobina;
        #endregion

        #region Métodos Privados
        /// <summary>
        /// Carries a device error flag from a reply header as a readable message. Public methods
        /// catch it and rethrow its message as ComunicacaoException.
        /// </summary>
        public class RWiComunicacaoException : Exception
        {
            public RWiComunicacaoException(string message)
                : base(message) { }
            /// <summary>
            /// Builds the message from a reply flag. Flags not listed in ObterMensagem give "Erro
            /// Desconhecido".
            /// </summary>
            public RWiComunicacaoException(RWiPackage.Flags erro) :
                base(ObterMensagem(erro))
            {
            }

            /// <summary>
            /// Maps the known error flags to Portuguese messages. Any other value falls to the
            /// default, including a success flag passed in because a reply carried an unexpected
            /// flag.
            /// </summary>
            private static string ObterMensagem(RWiPackage.Flags erro)
            {
                switch (erro)
                {
                    case RWiPackage.Flags.ERRO_BCC:
                        return "Erro no BCC";
                    case RWiPackage.Flags.ERRO_EXECUCAO:
                        return "Erro de Execução";
                    case RWiPackage.Flags.HORA_INVALIDA:
                        return "Hora Inválida";
                    case RWiPackage.Flags.ERRO_DADOS:
                        return "Erro no envio de dados";
                    case RWiPackage.Flags.ESPACO_INSUFICIENTE:
                        return "Espaço insuficiente";
                    case RWiPackage.Flags.IDENTIFICADOR_INCONSISTENTE:
                        return "Identificador Inconsistente";
                    case RWiPackage.Flags.DOCUMENTO_NAO_ENCONTRADO:
                        return "Documento não encontrado";
                    default:
                        return "Erro Desconhecido";
                }
            }
        }

        /// <summary>
        /// Opens the TCP connection synchronously. It starts ConnectAsync, whose continuation
        /// stores the stream and sets m_estaConectado. It then blocks in AguardarConexao until the
        /// stream appears, 20 seconds pass or the user cancels. Any exception inside, including the
        /// IP and port checks, is replaced by one ComunicacaoException with a generic message.
        /// </summary>
        private void Conectar()
        {
            try
            {
                // Checked before anything else, so a missing address fails without touching the
                // current connection.
                if (string.IsNullOrWhiteSpace(m_dadosEquipamento.Ip))
                {
                    throw new ComunicacaoException("IP não informado");
                }
                if (m_configuracoes.PortaTcp <= 0)
                {
                    throw new ComunicacaoException("Porta não informada");
                }

                // A non-null token source means a connection attempt is under way, so this call
                // returns at once. The finally block below still runs on that return and clears
                // the field.
                if (m_cancellationTokenSourceConexao != null)
                {
                    return;
                }

                // Any leftover client, stream or connected flag closes the old connection first,
                // so each operation starts from a new socket. This is also what releases a
                // connection left open by EnviarDigitais or ReceberDigitais.
                if (m_estaConectado ||
                    m_tcpClient != null ||
                    m_stream != null)
                {
                    Desconectar();
                }

                m_cancellationTokenSourceConexao = new CancellationTokenSource();

                // SendTimeout bounds blocking writes at 5000 ms. Reads are bounded separately by
                // the polling in LerDados.
                m_tcpClient = new TcpClient { SendTimeout = 5000 };

                // The continuation stores the stream only when ConnectAsync does not fault. A
                // refused or unreachable connection leaves m_stream null, so that failure shows up
                // as the 20-second timeout in AguardarConexao.
                m_tcpClient.ConnectAsync(
                    m_dadosEquipamento.Ip,
                    m_configuracoes.PortaTcp).ContinueWith(result =>
                    {
                        if (!result.IsFaulted)
                        {
                            m_stream = m_tcpClient.GetStream();
                            m_estaConectado = true;
                        }
                    }, m_cancellationTokenSourceConexao.Token);


                // Blocks the calling thread. When it returns, m_stream is set.
                AguardarConexao();
            }
            catch (Exception)
            {
                throw new ComunicacaoException("Não foi possível conectar com o equipamento");
            }
            finally
            {
                // Cleared on every exit path, so the next Conectar call is not stopped by the
                // guard above.
                m_cancellationTokenSourceConexao = null;
            }
        }

        /// <summary>
        /// Polls every 50 ms for the stream set by the continuation in Conectar. Elapsed time is
        /// measured with DateTime.Now, that is, against the wall clock.
        /// </summary>
        private void AguardarConexao()
        {
            DateTime TempoInicio = DateTime.Now;
            while (m_stream == null)
            {
                Thread.Sleep(50);
                try
                {
                    TimeSpan TempoEspera = DateTime.Now.Subtract(TempoInicio);
                    // After 20 seconds without a stream, the wait gives up with TimeoutException,
                    // which Conectar turns into its generic message.
                    if (TempoEspera.TotalSeconds >= TEMPO_MAX_ESPERA_SEGUNDOS_TIMEOUT)
                    {
                        throw new TimeoutException();
                    }
                    // Cancellation is checked on each pass, so Cancelar ends a connection wait
                    // within about 50 ms.
                    VerificarCancelamento();
                }
                catch
                {
                    // Runs only when the wait gives up, so the token is cancelled on timeout or
                    // user cancellation.
                    m_cancellationTokenSourceConexao.Cancel();
                    throw;
                }
            }
        }

        /// <summary>
        /// Closes and forgets the stream and the client. Exceptions during close are swallowed, so
        /// it can run from finally blocks and catch handlers. It does nothing when both are already
        /// null, and it does not reset m_estaConectado.
        /// </summary>
        private void Desconectar()
        {
            try
            {
                if (m_stream != null)
                {
                    m_stream.Close();
                    m_stream.Dispose();
                }
                if (m_tcpClient != null)
                {
                    m_tcpClient.Close();
                }
                // Nulling both is what lets the leftover check in Conectar and the null test in
                // AguardarConexao work on the next call.
                m_stream = null;
                m_tcpClient = null;
            }
            catch (Exception)
            { }
        }

        /// <summary>
        /// Background loop started by IniciarComunicacao. Every 500 ms it checks for a pause.
        /// Otherwise it pings the device at most every three seconds. While pings succeed, it opens
        /// a connection once a minute, reads the paper status, raises EstadoBobina and disconnects.
        /// Any exception marks the device as disconnected. After each pass it raises EstadoConexao
        /// if m_estaConectado changed since the last report.
        /// </summary>
        private void MonitorarEquipamento()
        {
            // Holds the time of the last status read. Starting at the default DateTime, which is
            // MinValue, makes the first online pass read at once.
            DateTime hoje = new DateTime();
            // The same default start forces a ping on the first pass.
            DateTime ultimoPing = new DateTime();
            // Last connection state reported through EstadoConexao. Starting at false means
            // nothing is raised until a first successful connection.
            bool mudouStatus = false;
            bool equipamentoOnline = false;
            RWiConfiguracao rWiConfiguracao = new RWiConfiguracao();
            // The loop parses the configuration once. Later public calls replace m_configuracoes,
            // and each pass reads whatever is current.
            m_configuracoes = rWiConfiguracao.ConverterConfiguracao(m_dadosEquipamento.Configuracao);

            while (!m_pararComunicacaoEquipamento)
            {
                try
                {
                    System.Threading.Thread.Sleep(500);

                    // While paused, the loop only acknowledges the pause and refreshes hoje, so
                    // after ContinuarComunicacao the next status read waits a full minute. The
                    // continue also skips the EstadoConexao check below, so no connection events
                    // are raised while paused.
                    if (m_pausarComunicacao)
                    {
                        m_comunicacaoParado = true;
                        hoje = DateTime.Now;
                        continue;
                    }
                    else
                    {
                        // The ping result is cached for three seconds. Between pings,
                        // equipamentoOnline keeps the previous result.
                        if (DateTime.Now.Subtract(ultimoPing).TotalSeconds > 3)
                        {
                            equipamentoOnline = ModuloGeral.Pingar(m_dadosEquipamento.Ip);
                            ultimoPing = DateTime.Now;
                        }

                        if (equipamentoOnline)
                        {
                            // Example: after a read at 10:00:00, the next read happens on the
                            // first 500 ms pass after 10:01:00, as long as the device stays
                            // online.
                            if (DateTime.Now.Subtract(hoje).TotalSeconds > 60)
                            {
                                // On success Conectar sets m_estaConectado to true, and that is
                                // what the change check below reports as online.
                                Conectar();

                                EstadoBobina?.Invoke(m_dadosEquipamento.Id, ReceberStatusBobina());

                                // hoje is refreshed only after a successful read. If any step
                                // throws, the catch below runs, and the next online pass, 500 ms
                                // later, tries again.
                                Desconectar();
                                hoje = DateTime.Now;
                            }
                        }
                        else
                        {
                            // A failed ping marks the device offline without touching the socket,
                            // which is closed after each read in any case.
                            m_estaConectado = false;
                        }
                    }
                }
                catch
                {
                    // Catches ComunicacaoException from Conectar and failures in
                    // ReceberStatusBobina. The loop keeps running afterwards.
                    m_estaConectado = false;
                    Desconectar();
                }

                // The event fires only when the state flips, not on every pass.
                if (mudouStatus != m_estaConectado)
                {
                    EstadoConexao?.Invoke(m_dadosEquipamento.Id, m_estaConectado);
                    mudouStatus = m_estaConectado;
                }
            }

            // Runs once the stop flag has ended the loop.
            Desconectar();
        }

        /// <summary>
        /// Turns the cancellation flag into an exception at loop points. The flag stays set, so
        /// retries and later checks throw again until ContinuarComunicacao clears it.
        /// </summary>
        private void VerificarCancelamento()
        {
            if (m_cancelar)
            {
                throw new ComunicacaoException("Comunicação cancelada pelo usuário.");
            }
        }

        /// <summary>
        /// Encrypts the serialized fingerprint frame with the configured key, writes it and waits
        /// for the reply through LerDados. The returned bytes are already decrypted.
        /// </summary>
        private byte[] EnviarDados(RWiFrameDigital pacote)
        {
            byte[] dados = pacote.ToByteArray().Criptografar(m_configuracoes.ChaveComunicacao);
            // Blocking write, bounded by the client's 5000 ms SendTimeout.
            m_stream.Write(dados, 0, dados.Length);
            return LerDados();
        }

        /// <summary>
        /// The same write-and-wait step for a header-only packet. Callers parse the first 23 bytes
        /// of the reply with ToRwPackage.
        /// </summary>
        private byte[] EnviarDados(RWiPackage pacote)
        {
            byte[] dados = pacote.ToByteArray().Criptografar(m_configuracoes.ChaveComunicacao);
            m_stream.Write(dados, 0, dados.Length);
            return LerDados();
        }

        /// <summary>
        /// Sends a header followed by a data frame in one write. The frame is extended with six
        /// bytes of the BCD-encoded configured CPF and then a checksum byte. Header and frame are
        /// encrypted separately before being joined. Callers set the header's Tamanho to the frame
        /// length plus 6.
        /// </summary>
        private byte[] EnviarDados(RWiPackage dados, RWiFrame frame)
        {
            byte[] bytesPacoteInicial = dados.ToByteArray();
            byte[] bytesFrame = frame.ToByteArray();
            // On a little-endian host, GetBytes yields the BCD value low byte first. Take(6) keeps
            // its six low bytes, and Reverse puts them most significant first.
            bytesFrame = bytesFrame.Concat(BitConverter.GetBytes(m_configuracoes.Cpf.ToBcd(false)).Take(6).Reverse().ToArray()).ToArray();
            // The checksum covers the extended frame plus the header's own CheckSum and End bytes,
            // so the header must be fully built before this call.
            byte CheckSum = bytesFrame.Concat(new byte[] { dados.CheckSum, dados.End }).ToArray().CheckSum();
            bytesFrame = bytesFrame.Concat(new byte[] { CheckSum }).ToArray();

            // Each part is encrypted on its own, in the same way single packets are encrypted in
            // the other overloads.
            byte[] dadosComunicacao = bytesPacoteInicial.Criptografar(m_configuracoes.ChaveComunicacao).Concat(
                bytesFrame.Criptografar(m_configuracoes.ChaveComunicacao)).ToArray();
            m_stream.Write(dadosComunicacao, 0, dadosComunicacao.Length);
            return LerDados();
        }

        /// <summary>
        /// Polls every 100 ms for up to 20 seconds and returns, decrypted, whatever bytes are
        /// available the first time any arrive. Replies are not reassembled here, so callers work
        /// with what came in that one read. If nothing arrives, it throws ComunicacaoException,
        /// which TentarComunicacao may retry.
        /// </summary>
        private byte[] LerDados()
        {
            var chrono = Stopwatch.StartNew();
            while (chrono.Elapsed.TotalSeconds < TEMPO_MAX_ESPERA_SEGUNDOS_TIMEOUT)
            {
                if (m_tcpClient.Available > 0)
                {
                    var data = new Byte[m_tcpClient.Available];
                    m_stream.Read(data, 0, m_tcpClient.Available);
                    chrono.Stop();
                    return data.Descriptografar(m_configuracoes.ChaveComunicacao);
                }
                Thread.Sleep(100);
            }
            chrono.Stop();
            throw new ComunicacaoException("Houve um erro ao receber dados");
        }

        /// <summary>
        /// Turns application people into device employee frames, choosing the document, card and
        /// code from the configured model and options. For the card, later rules override earlier
        /// ones: NumeroIdentificador first, then NumeroProvisorio in identifier-code mode, then the
        /// proximity conversion when that option is on.
        /// </summary>
        private List<RWiFrameFuncionario> ConverterEstruturaColaborador(List<DadosPessoa> listaPessoas)
        {
            List<RWiFrameFuncionario> listaColaboradores = new List<RWiFrameFuncionario>();
            foreach (DadosPessoa colaborador in listaPessoas)
            {
                // BLUE671 devices are keyed by CPF digits without leading zeros, other models by
                // PIS. A null Senha becomes 0, names are cut to 52 characters, and the biometric
                // check flag is set only for model V1.
                RWiFrameFuncionario colaboradorEquipamento = new RWiFrameFuncionario()
                {
                    Documento = EhBlue671() ? ModuloGeral.TirarZerosEsquerda(ModuloGeral.RetornarSomenteNumeros(colaborador.Cpf)).ToBcd(false) : colaborador.Pis.ToBcd(false),
                    Nome = ModuloGeral.Left(colaborador.Nome, 52),
                    Cartao = colaborador.NumeroIdentificador,
                    Senha = (int?)colaborador.Senha?.ToString().ToBcd(false) ?? 0,
                    Mestre = colaborador.Master,
                    VerificarDigital = m_configuracoes.ModeloEquipamento == RWiConfiguracao.ModeloDeEquipamento.V1 && colaborador.VerificarBiometria
                };
                RWiFrameFuncionario pessoaFinal = colaboradorEquipamento;
                // Blocked people become deletions. EnviarPessoasHorarios keeps only the Inclusao
                // frames from this list and deletes blocked people separately.
                if (colaborador.Estado == DadosPessoa.EstadoPessoa.Bloqueado)
                {
                    pessoaFinal.Operacao = RWiFrameFuncionario.TipoOperacao.Exclusao;
                }

                // In identifier-code mode, the employee code comes from NumeroIdentificador. A
                // non-numeric or empty value leaves the TryParse result, which is 0.
                if (m_configuracoes.CodigoFuncionario == RWiConfiguracao.TipoCodigoFuncionario.NumeroIdentificador)
                {
                    int numerodoEquipamento;
                    int.TryParse(colaborador.NumeroIdentificador, out numerodoEquipamento);
                    pessoaFinal.Codigo = numerodoEquipamento;

                    if (!string.IsNullOrWhiteSpace(colaborador.NumeroProvisorio))
                    {
                        pessoaFinal.Cartao = colaborador.NumeroProvisorio;
                    }
                }

                // On BLUE671 the provisional number goes through ConverterParaRfid. Example for
                // other models: "00AB12CD" keeps "AB12CD", which is read as hex 0xAB12CD and gives
                // the card "11211469".
                if (m_configuracoes.UsarNumeroProvisorioParaCadastroDeProximidade &&
                    !string.IsNullOrWhiteSpace(colaborador.NumeroProvisorio))
                {
                    pessoaFinal.Cartao = EhBlue671() ?
                             ConverterParaRfid(colaborador.NumeroProvisorio) :
                             ConverterUltimos6DigitosHexaParaDecimal(colaborador.NumeroProvisorio).ToString();
                }

                listaColaboradores.Add(pessoaFinal);
            }
            return listaColaboradores;
        }

        /// <summary>
        /// Model test used wherever BLUE671 switches the person key from PIS to CPF.
        /// </summary>
        private bool EhBlue671()
        {
            return m_configuracoes.ModeloEquipamento == RWiConfiguracao.ModeloDeEquipamento.BLUE671;
        }

        /// <summary>
        /// Parses the rightmost six characters as hexadecimal. Anything that is not valid hex
        /// yields 0, because the TryParse result is returned either way.
        /// </summary>
        private long ConverterUltimos6DigitosHexaParaDecimal(string numeroHexa)
        {
            long.TryParse(ModuloGeral.Right(numeroHexa, 6),
                System.Globalization.NumberStyles.HexNumber, null, out long numeroConvertido);
            return numeroConvertido;
        }

        /// <summary>
        /// Converts a "high,low" pair to one number, high × 65536 + low, computed in long so it
        /// cannot overflow int. Example: "123,4567" gives 123 × 65536 + 4567 = 8065495. A value
        /// without a comma is returned unchanged. If either part fails to parse, both stay 0 and
        /// the result is "0". With more than one comma, only the first two parts are used.
        /// </summary>
        private string ConverterParaRfid(string numero)
        {
            if (numero.Contains(",") == false)
            {
                return numero;
            }

            int numeroInt = 0;
            int complemento = 0;
            var split = numero.Split(',');
            int intNumero;
            int intComp;

            if (int.TryParse(split[0], out intNumero) && int.TryParse(split[1], out intComp))
            {
                numeroInt = intNumero;
                complemento = intComp;
            }

            return (numeroInt * 65536L + complemento).ToString();
        }

        /// <summary>
        /// Sends each frame as an add-or-replace or a delete, depending on operacao, with a start
        /// message and a per-item "n de total" progress message. Count() and ElementAt(i)
        /// re-enumerate the sequence on every pass. A Where over an existing list therefore keeps
        /// its frame objects, while a Select that builds frames produces new ones each time.
        /// </summary>
        private void EnviarListaColaboradores(IEnumerable<RWiFrameFuncionario> listaColaboradores, RWiFrameFuncionario.TipoOperacao operacao, TipoTarefa tarefa)
        {
            string mensagem = operacao == RWiFrameFuncionario.TipoOperacao.Inclusao ? "Enviando" : "Apagando";
            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao(mensagem + " {0} pessoa(s)...", tarefa, MensagemComunicacao.TipoMensagem.Normal), new object[] { listaColaboradores.Count() });
            for (int i = 0; i < listaColaboradores.Count(); i++)
            {
                // Checked before every person, so Cancelar stops the batch between sends. People
                // already sent stay on the device.
                VerificarCancelamento();
                RWiPackage.OperacaoFuncionario operacaoTipoEquipamento = operacao == RWiFrameFuncionario.TipoOperacao.Inclusao ? RWiPackage.OperacaoFuncionario.ADICIONAR_OU_SUBSTITUIR : RWiPackage.OperacaoFuncionario.EXCLUIR;
                EnviarColaborador(listaColaboradores.ElementAt(i), operacaoTipoEquipamento);
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, i + 1, listaColaboradores.Count()), new object[] { i + 1, listaColaboradores.Count() });
            }
        }

        /// <summary>
        /// Validates people before any connection is made. It checks the model's key field (CPF for
        /// BLUE671, PIS otherwise), then NumeroIdentificador, then Senha length. Blocked people are
        /// exempt from the first two checks but not from the password check.
        /// MontarMensagemConsistencia throws on the first group that has entries, so only that
        /// group is reported and the later checks do not run.
        /// </summary>
        private void ConsistirDados(IEnumerable<DadosPessoa> listaColaboradores)
        {
            StringBuilder mensagem = new StringBuilder();

            if (EhBlue671())
            {
                var listaCpfInvalido = listaColaboradores.Where(x => ModuloGeral.ValidarCpf(x.Cpf.ToString()) == false && x.Estado != DadosPessoa.EstadoPessoa.Bloqueado);
                if (listaCpfInvalido.Any())
                {
                    mensagem.AppendLine("Pessoas com CPF inválido ou inexistente:");
                    MontarMensagemConsistencia(listaCpfInvalido, mensagem);
                }
            }
            else
            {
                var listaPisInvalido = listaColaboradores.Where(x => ModuloGeral.ValidarPis(x.Pis.ToString()) == false && x.Estado != DadosPessoa.EstadoPessoa.Bloqueado);
                if (listaPisInvalido.Any())
                {
                    mensagem.AppendLine("Pessoas com PIS inválido ou inexistente:");
                    MontarMensagemConsistencia(listaPisInvalido, mensagem);
                }
            }

            var listaNumeroIdentificadorInvalido = listaColaboradores.Where(fonte => string.IsNullOrEmpty(fonte.NumeroIdentificador) && fonte.Estado != DadosPessoa.EstadoPessoa.Bloqueado);
            if (listaNumeroIdentificadorInvalido.Any())
            {
                mensagem.AppendLine("Pessoas com Nº Identificador inexistente:");
                MontarMensagemConsistencia(listaNumeroIdentificadorInvalido, mensagem);
            }

            // The length is taken from the text form, so a Senha of 12345 fails with five
            // characters and 9999 passes.
            var listaNumeroSenhaInvalido = listaColaboradores.Where(fonte => fonte.Senha.ToString().Length > 4);
            if (listaNumeroSenhaInvalido.Any())
            {
                mensagem.AppendLine("Pessoas com campo Senha maior que 4 dígitos:");
                MontarMensagemConsistencia(listaNumeroSenhaInvalido, mensagem);
            }
        }

        /// <summary>
        /// Runs action up to five times. Attempts 1 and 2 are retried at once. When
        /// tentarReconectar is true, a failure of attempt 3 or 4 closes the connection, sleeps one
        /// second and reconnects before the next attempt. The failure of attempt 5 is rethrown.
        /// </summary>
        private void TentarComunicacao(Action action, bool tentarReconectar = true)
        {
            const int numeroTentativas = 5;
            int cont;
            for (cont = 1; cont <= numeroTentativas; cont++)
            {
                try
                {
                    action.Invoke();
                    break;
                }
                catch (Exception exception)
                {
                    // Runs inside the catch, so a pending cancellation replaces the caught
                    // exception and stops the retries.
                    VerificarCancelamento();
                    if (cont == numeroTentativas)
                    {
                        throw exception;
                    }

                    if (tentarReconectar && cont >= 3)
                    {
                        Desconectar();
                        Thread.Sleep(1000);
                        // If Conectar fails here, its own ComunicacaoException leaves the loop.
                        Conectar();
                    }
                }
            }
        }
        /// <summary>
        /// Appends one name per line and throws PessoasException whenever the list has entries,
        /// naming at most eleven people. Reaching the eleventh name appends "Entre outros..." even
        /// if that name was the last one. An empty list does nothing.
        /// </summary>
        private void MontarMensagemConsistencia(IEnumerable<DadosPessoa> listaColaboradores, StringBuilder mensagem)
        {
            if (listaColaboradores.Any())
            {
                for (int pos = 0; pos <= listaColaboradores.Count() - 1; pos++)
                {
                    var colaborador = listaColaboradores.ElementAt(pos);
                    mensagem.AppendLine(colaborador.Nome);
                    if (pos >= 10)
                    {
                        mensagem.Append("Entre outros...");
                        break;
                    }
                }
                throw new PessoasException(mensagem.ToString());
            }
        }

        /// <summary>
        /// Uploads one employee in two exchanges. The first is a header announcing the operation,
        /// with Parametro 1 and the operation in Flag. The second reuses the same header object
        /// with PROXIMO_PACOTE, a size of the frame length plus 6 and Parametro 0x10001, and sends
        /// it together with the frame. Only the second reply is checked.
        /// </summary>
        private void EnviarColaborador(RWiFrameFuncionario colaborador, RWiPackage.OperacaoFuncionario operacao)
        {
            try
            {
                RWiPackage pacote = new RWiPackage { Comando = (byte)RWiPackage.Comandos.ENVIAR_FUNCIONARIO, Cpf = m_configuracoes.Cpf.ToBcd(false), Flag = (byte)operacao, Parametro = 1 };
                byte[] buffer = null;
                TentarComunicacao(() =>
                {
                    buffer = EnviarDados(pacote);
                });

                // The extra 6 covers the CPF bytes that EnviarDados appends to the frame.
                pacote.Tamanho = colaborador.ToByteArray().Length + 6;
                pacote.Parametro = 0x10001;
                pacote.Flag = (byte)RWiPackage.Flags.PROXIMO_PACOTE;

                TentarComunicacao(() =>
                {
                    buffer = EnviarDados(pacote, colaborador);

                });
                // The first 23 bytes of the reply hold the header whose Flag reports the result.
                // Any flag other than PROXIMO_PACOTE becomes an error carrying that flag.
                RWiPackage pacoteRecebido = buffer.Take(23).ToArray().ToRwPackage();
                if (pacoteRecebido.Flag != (byte)RWiPackage.Flags.PROXIMO_PACOTE)
                {
                    throw new RWiComunicacaoException((RWiPackage.Flags)pacoteRecebido.Flag);
                }
            }
            catch (RWiComunicacaoException RWiEx)
            {
                // Converts only device-flag errors. Other exceptions pass through unchanged.
                throw new ComunicacaoException(RWiEx.Message);
            }
        }

        /// <summary>
        /// Reads employee frames from the device. For models V2, BLUE and BLUE671, or when no
        /// document list is given, it asks for the whole list and pulls the records one by one. For
        /// other models with a list, it queries each document separately. In both modes, each
        /// record read is followed by EnviarPacoteConfirmacao with the counts so far.
        /// </summary>
        private List<RWiFrameFuncionario> ReceberColaboradores(TipoTarefa tarefa, List<string> listaDocumentos = null)
        {
            List<RWiFrameFuncionario> listaFuncionarios = new List<RWiFrameFuncionario>();
            int quantidade = 0;
            int recebidos = 0;
            // The start message appears only for a non-empty document list.
            if (listaDocumentos?.Count > 0)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Conferindo lista de pessoas ({0}) ...", tarefa, MensagemComunicacao.TipoMensagem.Normal), new object[] { listaDocumentos.Count });
            }

            // On the full-list path, a document list that was passed in is not used as a filter,
            // so every record on the device is returned.
            if (m_configuracoes.ModeloEquipamento == RWiConfiguracao.ModeloDeEquipamento.V2 || m_configuracoes.ModeloEquipamento == RWiConfiguracao.ModeloDeEquipamento.BLUE || m_configuracoes.ModeloEquipamento == RWiConfiguracao.ModeloDeEquipamento.BLUE671 || listaDocumentos == null)
            {
                RWiPackage pacote = new RWiPackage { Comando = (byte)RWiPackage.Comandos.RECEBER_FUNCIONARIO, Cpf = m_configuracoes.Cpf.ToBcd(false) };
                byte[] buffer = null;
                TentarComunicacao(() =>
                {
                    buffer = EnviarDados(pacote);

                });

                // Parametro of the first reply header is the number of records the device will
                // send. A value of 0 ends the read with an empty list.
                quantidade = buffer.Take(23).ToArray().ToRwPackage().Parametro;
                while (quantidade > recebidos)
                {
                    // Cancellation is not checked inside the record loop for BLUE models, so a
                    // full read on them runs to the end.
                    if (m_configuracoes.ModeloEquipamento != RWiConfiguracao.ModeloDeEquipamento.BLUE && m_configuracoes.ModeloEquipamento != RWiConfiguracao.ModeloDeEquipamento.BLUE671)
                    {
                        VerificarCancelamento();
                    }

                    // buffer is replaced by the reply to the next-record request, and the next
                    // pass parses it.
                    buffer = LerRespostaEquipamento(pacote, buffer, quantidade, listaFuncionarios, ref recebidos);
                    EnviarPacoteConfirmacao(pacote.Comando, recebidos, quantidade);
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, recebidos, quantidade), new object[] { recebidos, quantidade });
                }
            }
            else
            {
                foreach (var documento in listaDocumentos)
                {
                    VerificarCancelamento();

                    // Convert.ToInt64 requires the document to be all digits. An empty or
                    // non-numeric text throws FormatException here.
                    RWiPackage pacote = MontaPacoteFiltroDocumento(Convert.ToInt64(documento));
                    pacote.Comando = (byte)RWiPackage.Comandos.RECEBER_FUNCIONARIO;
                    byte[] buffer = null;
                    TentarComunicacao(() =>
                    {
                        buffer = EnviarDados(pacote);
                    });
                    var pacoteRecebido = buffer.Take(23).ToArray().ToRwPackage();
                    // A reply that is not valid for this command is skipped without error, so
                    // people missing from the device simply do not appear in the result.
                    if (pacoteRecebido.IsValid(RWiPackage.Comandos.RECEBER_FUNCIONARIO))
                    {
                        quantidade = pacoteRecebido.Parametro;
                        // recebidos restarts for each document, so a document's record is read
                        // whenever the device reports one.
                        recebidos = 0;
                        if (quantidade > recebidos)
                        {
                            buffer = LerRespostaEquipamento(pacote, buffer, quantidade, listaFuncionarios, ref recebidos);
                        }

                        EnviarPacoteConfirmacao(pacote.Comando, recebidos, quantidade);
                        Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, recebidos, quantidade), new object[] { recebidos, quantidade });
                    }
                }
            }
            return listaFuncionarios;
        }

        /// <summary>
        /// Packs a numeric document into Parametro and Tamanho of a request header. The eight bytes
        /// of the BCD value are put most significant first (on a little-endian host). Bytes 2–5 go
        /// into Parametro and bytes 6–7 into Tamanho. The top two bytes are dropped, so they must
        /// be zero for the whole document to be sent.
        /// </summary>
        private RWiPackage MontaPacoteFiltroDocumento(long documento)
        {
            RWiPackage pacote = new RWiPackage();
            var documentoBuffer = BitConverter.GetBytes(documento.ToString().ToBcd(false)).Reverse();
            var parametroBuffer = documentoBuffer.Skip(2).Take(4).ToArray();
            var tamanhoBuffer = documentoBuffer.Skip(6).Take(2).Concat(new byte[2]).ToArray();
            // Reversing before ToInt32 makes Parametro read bytes 2–5 as a big-endian number.
            // Tamanho gets bytes 6 and 7 in its two high bytes, and its two low bytes are zero.
            pacote.Tamanho = BitConverter.ToInt32(tamanhoBuffer.ToArray().Reverse().ToArray(), 0);
            pacote.Parametro = BitConverter.ToInt32(parametroBuffer.ToArray().Reverse().ToArray(), 0);

            return pacote;
        }

        /// <summary>
        /// Extracts one employee frame from buffer and, if more are expected, requests the next one
        /// and returns that reply for the next call. On the first record (recebidos 0), the 23-byte
        /// reply header is skipped first; on later calls the buffer begins with the next-record
        /// reply itself. Leading FF padding is skipped before the record's own 23-byte header. That
        /// header's Tamanho bounds the data, and its Parametro is echoed in the next request.
        /// </summary>
        private byte[] LerRespostaEquipamento(RWiPackage pacote, byte[] buffer, int quantidade, List<RWiFrameFuncionario> listaFuncionarios, ref int recebidos)
        {
            int comecoRespostaPacote = recebidos == 0 ? 23 : 0;
            var bufferTratado = buffer.Skip(comecoRespostaPacote).SkipWhile(x => x == (byte)RWiPackage.Flags.FF).ToArray();
            RWiPackage pacoteResposta = bufferTratado.Take(23).ToArray().ToRwPackage();
            int parametroResposta = pacoteResposta.Parametro;
            var dadosResposta = bufferTratado.Skip(23).Take(pacoteResposta.Tamanho).ToArray();
            // Employee frames are parsed from a fixed 91-byte slice, even when Tamanho is larger.
            int tamanho = 91;
            RWiFrameFuncionario funcionario = dadosResposta.Take(tamanho).ToArray().ToRwFrameFuncionario();
            // recebidos is passed by ref, so the caller's count and the offset choice above stay
            // in step.
            recebidos++;
            listaFuncionarios.Add(funcionario);
            // No request follows the last record. The caller's confirmation packet closes the
            // transfer.
            if (recebidos < quantidade)
            {
                pacote.Parametro = parametroResposta;
                pacote.Flag = (byte)RWiPackage.Flags.PROXIMO_PACOTE;
                TentarComunicacao(() =>
                {
                    buffer = EnviarDados(pacote);
                });
                RWiPackage pacoteRecebido = buffer.Take(23).ToArray().ToRwPackage();
                // A reply without PROXIMO_PACOTE aborts the whole read with the device's error
                // flag.
                if (pacoteRecebido.Flag != (byte)RWiPackage.Flags.PROXIMO_PACOTE)
                {
                    throw new RWiComunicacaoException((RWiPackage.Flags)pacoteRecebido.Flag);
                }

            }
            return buffer;
        }

        /// <summary>
        /// Writes an acknowledgement with the current and total counts packed into Parametro,
        /// without waiting for a reply. On a little-endian host the bytes are total low, total
        /// high, current low, current high, so Parametro = total + current × 65536. Example: 3 of
        /// 10 gives 10 + 3 × 65536 = 196618. Only the low 16 bits of each count are sent.
        /// </summary>
        private void EnviarPacoteConfirmacao(byte comando, int qntAtual, int qntTotal)
        {
            byte[] qntAtualBuffer = BitConverter.GetBytes(qntAtual);
            byte[] qntTotalBytes = BitConverter.GetBytes(qntTotal);
            RWiPackage pacoteConfirmacao = new RWiPackage();
            pacoteConfirmacao.Comando = comando;
            pacoteConfirmacao.Flag = (byte)RWiPackage.Flags.PROXIMO_PACOTE;
            pacoteConfirmacao.Parametro = BitConverter.ToInt32(new byte[] { qntTotalBytes[0], qntTotalBytes[1], qntAtualBuffer[0], qntAtualBuffer[1] }, 0);
            byte[] buffer = pacoteConfirmacao.ToByteArray().Criptografar(m_configuracoes.ChaveComunicacao);
            m_stream.Write(buffer, 0, buffer.Length);
        }

        /// <summary>
        /// Maps employee code to document for records already on the device, ignoring codes of 0 or
        /// below. When a code repeats, the first record wins.
        /// </summary>
        private Dictionary<int, long> MontarReferenciaDocumentoCodigo(IEnumerable<RWiFrameFuncionario> listaEquipamento)
        {
            var referencias = new Dictionary<int, long>();
            foreach (var func in listaEquipamento)
            {
                if (func.Codigo > 0)
                {
                    if (!referencias.ContainsKey(func.Codigo))
                    {
                        referencias.Add(func.Codigo, func.Documento);
                    }
                }
            }
            return referencias;
        }

        /// <summary>
        /// Assigns employee codes to the frames about to be sent. A person whose document is
        /// already on the device reuses that code. Otherwise, Linear mode picks the smallest
        /// positive code not in use, and other modes keep the code set by
        /// ConverterEstruturaColaborador. Each new pair is added to the map, so later people see
        /// the codes already given out. A code that is already a key makes Dictionary.Add throw
        /// ArgumentException.
        /// </summary>
        private void VincularFuncionariosCodigos(IEnumerable<RWiFrameFuncionario> listaEnvio, Dictionary<int, long> referencia)
        {
            foreach (RWiFrameFuncionario item in listaEnvio)
            {
                if (referencia.ContainsValue(item.Documento))
                {
                    // ContainsValue and this search both scan the whole map, so each person costs
                    // a pass over all codes.
                    item.Codigo = referencia.FirstOrDefault(x => x.Value == item.Documento).Key;
                }
                else
                {
                    if (m_configuracoes.CodigoFuncionario == RWiConfiguracao.TipoCodigoFuncionario.Linear)
                    {
                        // Example: with codes 1, 2 and 4 taken, the first new person gets 3 and
                        // the next one gets 5.
                        item.Codigo = Enumerable.Range(1, int.MaxValue).Except(referencia.Keys).FirstOrDefault();
                    }
                    referencia.Add(item.Codigo, item.Documento);
                }
            }
        }
        #endregion

        #region IEquipamentoRep
        /// <summary>
        /// Stores the device and starts the monitor loop on a thread-pool task. The call returns
        /// immediately.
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
        /// Blocks until the monitor loop has seen the pause, which takes up to one 500 ms pass. It
        /// depends on the loop running: only MonitorarEquipamento sets m_comunicacaoParado, so
        /// without a running loop this call does not return.
        /// </summary>
        public void PausarComunicacao()
        {
            m_pausarComunicacao = true;
            while (!m_comunicacaoParado)
            {
                Task.Delay(100).Wait();
            }
        }

        /// <summary>
        /// Resets the pause handshake and also clears any pending cancellation, so later operations
        /// can run again.
        /// </summary>
        public void ContinuarComunicacao()
        {
            m_comunicacaoParado = false;
            m_pausarComunicacao = false;
            m_cancelar = false;
        }

        /// <summary>
        /// Asks the loop to exit and waits up to five seconds. If the loop is still busy, for
        /// example inside a 20-second connection wait, this call returns while the loop is still
        /// running.
        /// </summary>
        public void PararComunicacao()
        {
            m_pararComunicacaoEquipamento = true;
            m_tarefaComunicacao.Wait(TimeSpan.FromSeconds(5));
        }

        /// <summary>
        /// Only sets the flag. Work stops at the next VerificarCancelamento, which runs in
        /// connection waits, retries and per-item loops.
        /// </summary>
        public void Cancelar()
        {
            m_cancelar = true;
        }

        /// <summary>
        /// Reads the device's daylight-saving period and writes it back, serialized, into
        /// dadosEquipamento.Configuracao. A Parametro or Tamanho equal to 0xFFF marks the period
        /// disabled. Otherwise both are decoded as the start and end dates.
        /// </summary>
        public void ReceberConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            RWiConfiguracao rWiConfiguracao = new RWiConfiguracao();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = rWiConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao);
            try
            {
                Conectar();
                RWiPackage pacote = new RWiPackage { Comando = (byte)RWiPackage.Comandos.RECEBER_HORARIO_VERAO, Cpf = m_configuracoes.Cpf.ToBcd(false) };
                byte[] buffer = null;
                TentarComunicacao(() =>
                {
                    buffer = EnviarDados(pacote);
                });
                RWiPackage respostaPacote = buffer.Take(23).ToArray().ToRwPackage();
                if (!respostaPacote.IsValid(RWiPackage.Comandos.RECEBER_HORARIO_VERAO))
                {
                    throw new RWiComunicacaoException((RWiPackage.Flags)respostaPacote.Flag);
                }

                if (respostaPacote.Parametro == 0xFFF || respostaPacote.Tamanho == 0xFFF)
                {
                    m_configuracoes.HabilitarHorarioVerao = false;
                }
                else
                {
                    m_configuracoes.HabilitarHorarioVerao = true;
                    m_configuracoes.VeraoInicio = respostaPacote.Parametro.FromRwDateTime();
                    m_configuracoes.VeraoFim = respostaPacote.Tamanho.FromRwDateTime();
                }
                // The caller's object is updated in place, and only a successful read reaches this
                // line.
                dadosEquipamento.Configuracao = rWiConfiguracao.ConverterConfiguracao(m_configuracoes);
            }
            catch (RWiComunicacaoException rWiED)
            {
                throw new ComunicacaoException(rWiED.Message);
            }
            finally
            {
                Desconectar();
            }

        }

        /// <summary>
        /// Sends the daylight-saving period from the stored configuration. When it is disabled,
        /// both fields carry the encoding of the date built below instead.
        /// </summary>
        public void EnviarConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            // Date with year 0xFFF, used as the value for both ends of a disabled period.
            DateTime dataZerada = new DateTime(0xFFF, 1, 1);
            RWiConfiguracao rWiConfiguracao = new RWiConfiguracao();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = rWiConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao);
            try
            {
                Conectar();
                RWiPackage pacote = new RWiPackage { Comando = (byte)RWiPackage.Comandos.ENVIAR_HORARIO_VERAO, Cpf = m_configuracoes.Cpf.ToBcd(false) };
                if (m_configuracoes.HabilitarHorarioVerao)
                {
                    pacote.Parametro = m_configuracoes.VeraoInicio.ToRwDateTime();
                    pacote.Tamanho = m_configuracoes.VeraoFim.ToRwDateTime();
                }
                else
                {
                    pacote.Parametro = dataZerada.ToRwDateTime();
                    pacote.Tamanho = dataZerada.ToRwDateTime();
                }
                byte[] buffer = null;
                TentarComunicacao(() =>
                {
                    buffer = EnviarDados(pacote);
                });
                RWiPackage respostaPacote = buffer.Take(23).ToArray().ToRwPackage();
                if (!respostaPacote.IsValid(RWiPackage.Comandos.ENVIAR_HORARIO_VERAO))
                {
                    throw new RWiComunicacaoException((RWiPackage.Flags)respostaPacote.Flag);
                }
            }
            catch (RWiComunicacaoException rWiED)
            {
                throw new ComunicacaoException(rWiED.Message);
            }
            finally
            {
                Desconectar();
            }
        }

        /// <summary>
        /// Returns an empty list without contacting the device.
        /// </summary>
        public List<KeyValuePair<string, string>> EnviarReceberConfiguracoesAdicionais(DadosEquipamento dadosEquipamento, DadosConfiguracoesAdicionais dados)
        {
            return new List<KeyValuePair<string, string>>();
        }

        /// <summary>
        /// Reads the serial number from the stored configuration. No connection is made.
        /// </summary>
        public string BuscarNumeroSerial(DadosEquipamento dadosEquipamento)
        {
            RWiConfiguracao rwiConfiguracao = new RWiConfiguracao();
            return rwiConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao).NumeroSerial;
        }

        /// <summary>
        /// Returns the stored last NSR. Convert.ToInt32 gives 0 for a null text and throws
        /// FormatException for non-numeric text.
        /// </summary>
        public int BuscarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento)
        {
            RWiConfiguracao rwiConfiguracao = new RWiConfiguracao();
            RWiConfiguracao configuracao = rwiConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao);

            return Convert.ToInt32(configuracao.UltimoNsr);
        }

        /// <summary>
        /// Returns the configuration text with UltimoNsr replaced. dadosEquipamento itself is not
        /// modified, so the caller must store the result.
        /// </summary>
        public string AtualizarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento, int ultimoNSR)
        {
            RWiConfiguracao rwiConfiguracao = new RWiConfiguracao();
            RWiConfiguracao configuracao = rwiConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao);
            configuracao.UltimoNsr = ultimoNSR.ToString();

            return rwiConfiguracao.ConverterConfiguracao(configuracao);
        }

        /// <summary>
        /// Sets the device clock to this machine's local time. Date and time are captured when the
        /// packet is built, before Conectar, so a slow connection of up to 20 seconds is not
        /// reflected in the value sent.
        /// </summary>
        public void EnviarDataHora(DadosEquipamento dadosEquipamento)
        {
            try
            {
                RWiConfiguracao rWiConfiguracao = new RWiConfiguracao();
                m_dadosEquipamento = dadosEquipamento;
                m_configuracoes = rWiConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao);
                RWiPackage pacote = new RWiPackage { Comando = (byte)RWiPackage.Comandos.ENVIAR_DATA_HORA, Cpf = m_configuracoes.Cpf.ToBcd(false), Parametro = DateTime.Now.ToRwDate(), Tamanho = DateTime.Now.ToRwTime() };
                Conectar();
                byte[] buffer = null;
                TentarComunicacao(() =>
                {
                    buffer = EnviarDados(pacote);
                });
                RWiPackage respostaPacote = buffer.Take(23).ToArray().ToRwPackage();
                if (!respostaPacote.IsValid(RWiPackage.Comandos.ENVIAR_DATA_HORA))
                {
                    throw new RWiComunicacaoException((RWiPackage.Flags)respostaPacote.Flag);
                }
            }
            catch (RWiComunicacaoException rWiED)
            {
                throw new ComunicacaoException(rWiED.Message);
            }
            finally
            {
                Desconectar();
            }
        }

        /// <summary>
        /// Uploads employer data in two exchanges. First an announcement header, whose reply must
        /// be valid for ENVIAR_EMPREGADOR. Then a header with PROXIMO_PACOTE plus the employer
        /// frame, whose reply must carry PROXIMO_PACOTE.
        /// </summary>
        public void EnviarEmpregador(DadosEquipamento dadosEquipamento, DadosEmpregador dadosEmpregador)
        {
            RWiConfiguracao rWiConfiguracao = new RWiConfiguracao();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = rWiConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao);
            try
            {
                Conectar();
                RWiPackage pacote = new RWiPackage
                {
                    Comando = (byte)RWiPackage.Comandos.ENVIAR_EMPREGADOR,
                    Cpf = m_configuracoes.Cpf.ToBcd(false),
                    Parametro = 1,
                    Flag = 0x57
                };

                byte[] buffer = null;
                TentarComunicacao(() =>
                {
                    buffer = EnviarDados(pacote);
                });
                RWiPackage respostaPacote = buffer.Take(23).ToArray().ToRwPackage();
                if (!respostaPacote.IsValid(RWiPackage.Comandos.ENVIAR_EMPREGADOR))
                {
                    throw new RWiComunicacaoException((RWiPackage.Flags)respostaPacote.Flag);
                }

                // A blank CEI becomes 0. The document keeps only digits, and long.Parse throws
                // FormatException when none remain. The document type is stored shifted by one,
                // which ReceberEmpregador undoes. Accents and special characters are removed from
                // the place and company name.
                RWiFrameEmpregador frame = new RWiFrameEmpregador
                {
                    Cei = string.IsNullOrWhiteSpace(dadosEmpregador.Cei) ? 0 : long.Parse(dadosEmpregador.Cei),
                    Identificador = long.Parse(ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Documento)),
                    TipoIdentificador = (byte)((byte)dadosEmpregador.TipoDeDocumento + 1),
                    Local = ModuloGeral.RemoverCaracteresEspeciais(ModuloGeral.TirarAcentos(dadosEmpregador.Local)),
                    RazaoSocial = ModuloGeral.RemoverCaracteresEspeciais(ModuloGeral.TirarAcentos(dadosEmpregador.RazaoSocial))
                };

                // A new header object for the frame. Its size covers the frame plus the six CPF
                // bytes that EnviarDados appends.
                RWiPackage pacoteCabecalho = new RWiPackage
                {
                    Comando = (byte)RWiPackage.Comandos.ENVIAR_EMPREGADOR,
                    Flag = (byte)RWiPackage.Flags.PROXIMO_PACOTE,
                    Parametro = 0x10001,
                    Tamanho = frame.ToByteArray().Length + 6
                };

                TentarComunicacao(() =>
                {
                    buffer = EnviarDados(pacoteCabecalho, frame);
                });
                respostaPacote = buffer.Take(23).ToArray().ToRwPackage();
                if (respostaPacote.Flag != (byte)RWiPackage.Flags.PROXIMO_PACOTE)
                {
                    throw new RWiComunicacaoException((RWiPackage.Flags)respostaPacote.Flag);
                }
            }
            catch (RWiComunicacaoException rWiED)
            {
                throw new ComunicacaoException(rWiED.Message);
            }
            finally
            {
                Desconectar();
            }
        }

        /// <summary>
        /// Requests the employer record and decodes the frame that follows the first reply header
        /// in the same read.
        /// </summary>
        public DadosEmpregador ReceberEmpregador(DadosEquipamento dadosEquipamento)
        {
            RWiConfiguracao rWiConfiguracao = new RWiConfiguracao();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = rWiConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao);
            try
            {
                Conectar();
                RWiPackage pacote = new RWiPackage { Comando = (byte)RWiPackage.Comandos.RECEBER_EMPREGADOR, Cpf = m_configuracoes.Cpf.ToBcd(false) };
                byte[] buffer = null;
                TentarComunicacao(() =>
                {
                    buffer = EnviarDados(pacote);
                });

                RWiPackage respostaPacote = buffer.Take(23).ToArray().ToRwPackage();
                if (!respostaPacote.IsValid(RWiPackage.Comandos.RECEBER_EMPREGADOR))
                {
                    throw new RWiComunicacaoException((RWiPackage.Flags)respostaPacote.Flag);
                }

                // Skips the 23-byte reply header and any FF padding to reach the frame's own
                // header. That header's Tamanho bounds the data slice.
                var bufferTratado = buffer.Skip(23).SkipWhile(x => x == (byte)RWiPackage.Flags.FF).ToArray();
                RWiPackage pacoteResposta = bufferTratado.Take(23).ToArray().ToRwPackage();
                var dadosResposta = bufferTratado.Skip(23).Take(pacoteResposta.Tamanho).ToArray();
                RWiFrameEmpregador respostaEmpregador = dadosResposta.Take(pacoteResposta.Tamanho).ToArray().ToRwFrameEmpregador();
                var tipoIdentificador = (DadosEmpregador.TipoDocumento)(respostaEmpregador.TipoIdentificador - 1);
                // Example: a CNPJ stored as 1234567000190 comes back as "01234567000190". Other
                // types are padded to 11 digits, and a CEI of 0 becomes an empty text.
                var tamanhoIdentificador = tipoIdentificador == DadosEmpregador.TipoDocumento.CNPJ ? 14 : 11;
                DadosEmpregador empregador = new DadosEmpregador
                {
                    EquipamentoId = dadosEquipamento.Id,
                    Cei = respostaEmpregador.Cei > 0 ? respostaEmpregador.Cei.ToString() : string.Empty,
                    Documento = respostaEmpregador.Identificador.ToString().PadLeft(tamanhoIdentificador, '0'),
                    TipoDeDocumento = tipoIdentificador,
                    Local = respostaEmpregador.Local,
                    RazaoSocial = respostaEmpregador.RazaoSocial
                };
                return empregador;
            }
            catch (RWiComunicacaoException rWiED)
            {
                throw new ComunicacaoException(rWiED.Message);
            }
            finally
            {
                Desconectar();
            }
        }

        /// <summary>
        /// Synchronizes people with the device. It validates the input, reads the matching
        /// employees from the device and deletes blocked people found there. Then it works out
        /// employee codes and sends every non-blocked person as add-or-replace. Validation runs
        /// before Conectar, so invalid data throws PessoasException without any network traffic.
        /// </summary>
        public void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvio)
        {
            RWiConfiguracao rWiConfiguracao = new RWiConfiguracao();
            m_dadosEquipamento = dadosEnvio.dadosEquipamento;
            m_configuracoes = rWiConfiguracao.ConverterConfiguracao(m_dadosEquipamento.Configuracao);

            ConsistirDados(dadosEnvio.listaPessoas);

            try
            {
                Conectar();
                var ehBlue671 = EhBlue671();
                // The keys used to query the device follow the same rule as the frame Documento in
                // ConverterEstruturaColaborador: CPF digits without leading zeros on BLUE671, PIS
                // otherwise.
                var listaDocumentos = dadosEnvio.listaPessoas.Select(x => ehBlue671 ? ModuloGeral.TirarZerosEsquerda(ModuloGeral.RetornarSomenteNumeros(x.Cpf)) : x.Pis).ToList();
                var listaColaboradores = ReceberColaboradores(dadosEnvio.tarefa, listaDocumentos);
                // Documents read back are re-encoded with ToBcd, so they compare equal to the
                // ToBcd values built for the deletion list and for the outgoing frames.
                listaColaboradores.ForEach(x => x.Documento = x.Documento.ToString().ToBcd(false));
                var listaDocumentosExclusao = dadosEnvio.listaPessoas.Where(x => x.Estado == DadosPessoa.EstadoPessoa.Bloqueado).Select(x => (ehBlue671 ? ModuloGeral.TirarZerosEsquerda(ModuloGeral.RetornarSomenteNumeros(x.Cpf)) : x.Pis).ToBcd(false)).ToList();
                // Only blocked people actually found on the device are sent as deletions.
                var listaEquipamentoExclusao = listaColaboradores.Where(x => listaDocumentosExclusao.Contains(x.Documento)).ToList();
                if (listaEquipamentoExclusao.Any())
                {
                    EnviarListaColaboradores(listaEquipamentoExclusao, RWiFrameFuncionario.TipoOperacao.Exclusao, dadosEnvio.tarefa);
                }

                // Built from the list read before the deletions, so codes of people just removed
                // still count as taken when new codes are chosen.
                var listaReferencia = MontarReferenciaDocumentoCodigo(listaColaboradores);

                // The Where filters a list that is already built, so the codes set by
                // VincularFuncionariosCodigos stay on the same frame objects when
                // EnviarListaColaboradores enumerates it again.
                var listaEnvio = ConverterEstruturaColaborador(dadosEnvio.listaPessoas).Where(y => y.Operacao == RWiFrameFuncionario.TipoOperacao.Inclusao);
                if (listaEnvio.Any())
                {
                    VincularFuncionariosCodigos(listaEnvio, listaReferencia);
                    EnviarListaColaboradores(listaEnvio, RWiFrameFuncionario.TipoOperacao.Inclusao, dadosEnvio.tarefa);
                }
            }
            catch (RWiComunicacaoException rWiED)
            {
                // Unlike the other methods, this one keeps the device exception as the inner
                // exception.
                throw new ComunicacaoException(rWiED.Message, rWiED);
            }
            finally
            {
                Desconectar();
            }
        }

        /// <summary>
        /// Deletes people by raw document number. Each text is BCD-encoded as given, with no digit
        /// extraction and no leading-zero removal. Exceptions are not rewrapped here.
        /// </summary>
        public void ApagarPessoas(DadosEquipamento dadosEquipamento, List<string> listaNumeros, TipoTarefa tarefa)
        {
            RWiConfiguracao rWiConfiguracao = new RWiConfiguracao();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = rWiConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao);
            try
            {
                Conectar();
                IEnumerable<RWiFrameFuncionario> listaEnvio = listaNumeros.Select(x => new RWiFrameFuncionario { Documento = x.ToBcd(false), Operacao = RWiFrameFuncionario.TipoOperacao.Exclusao });
                EnviarListaColaboradores(listaEnvio, RWiFrameFuncionario.TipoOperacao.Exclusao, tarefa);
            }
            finally
            {
                Desconectar();
            }
        }

        /// <summary>
        /// Reads every employee from the device and maps each to a person with state Livre. BLUE671
        /// records fill Cpf, padded to 11 digits, and other models fill Pis. NumeroIdentificador is
        /// the employee code in identifier-code mode and the card number otherwise.
        /// </summary>
        public List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            RWiConfiguracao rWiConfiguracao = new RWiConfiguracao();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = rWiConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao);

            List<DadosPessoa> listaFunc = new List<DadosPessoa>();
            try
            {
                Conectar();
                var ehBlue671 = EhBlue671();
                var listaEquipamento = ReceberColaboradores(tarefa);
                // An empty device still raises a message. The finally block closes the connection
                // on this early return too.
                if (listaEquipamento.Count == 0)
                {
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há pessoas no equipamento.", tarefa, MensagemComunicacao.TipoMensagem.Normal), null);
                    return listaFunc;
                }

                // Read once, so every person is mapped under the same rule.
                bool codigoIdentificadorConfigurado = m_configuracoes.CodigoFuncionario == RWiConfiguracao.TipoCodigoFuncionario.NumeroIdentificador;

                foreach (RWiFrameFuncionario func in listaEquipamento)
                {
                    listaFunc.Add(new DadosPessoa
                    {
                        Pis = ehBlue671 ? "" : func.Documento.ToString(),
                        Cpf = ehBlue671 ? func.Documento.ToString().PadLeft(11, '0') : "",
                        Nome = func.Nome,
                        Senha = func.Senha,
                        Estado = DadosPessoa.EstadoPessoa.Livre,
                        NumeroIdentificador = codigoIdentificadorConfigurado ? func.Codigo.ToString() : func.Cartao
                    });
                }
                return listaFunc;
            }
            finally
            {
                Desconectar();
            }
        }

        /// <summary>
        /// Downloads punch records newer than the stored last NSR into m_registrosOffline. It
        /// requests from UltimoNsr + 1 and reads batches of fixed-size records. It keeps only
        /// non-zero records with an NSR above the stored value and not already held. It asks for
        /// the next batch while the device's second count is below its first. The finally block
        /// reports the result and, if any records are held, stores the highest NSR back into the
        /// configuration.
        /// </summary>
        public void ReceberRegistros(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            RWiConfiguracao rWiConfiguracao = new RWiConfiguracao();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = rWiConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao);
            try
            {
                Conectar();
                // Example: UltimoNsr "120" asks from NSR 121. Tamanho is 10 on this first request
                // and 0 on next-batch requests.
                RWiPackage pacote = new RWiPackage { Comando = (byte)RWiPackage.Comandos.RECEBER_MARCACOES, Parametro = Convert.ToInt32(m_configuracoes.UltimoNsr) + 1, Tamanho = 10 };
                byte[] buffer = null;
                TentarComunicacao(() =>
                {
                    buffer = EnviarDados(pacote);
                });
                RWiPackage respostaPacote = buffer.Take(23).ToArray().ToRwPackage();
                // Nothing to read: an end-of-records or not-available flag, or a zero Parametro,
                // returns early. The finally block still runs.
                if (respostaPacote.Flag == (byte)RWiPackage.Flags.FIM_RECEBIMENTO_MARCACOES || respostaPacote.Flag == (byte)RWiPackage.Flags.NAO_DISPONIVEL || respostaPacote.Parametro == 0)
                {
                    return;
                }

                if (!respostaPacote.IsValid(RWiPackage.Comandos.RECEBER_MARCACOES))
                {
                    throw new RWiComunicacaoException((RWiPackage.Flags)respostaPacote.Flag);
                }

                int recebidos = 0;
                int parametroResposta = 0;
                bool jaRecebeu = false;
                int tamMarcacao = 0;
                while (!jaRecebeu)
                {
                    VerificarCancelamento();
                    // The offset depends on recebidos, the count of records accepted so far. While
                    // it is 0, the 23-byte reply header is skipped; after that, the buffer starts
                    // at the batch header.
                    int comeco = recebidos == 0 ? 23 : 0;
                    var bufferTratado = buffer.Skip(comeco).SkipWhile(x => x == (byte)RWiPackage.Flags.FF).ToArray();
                    RWiPackage pacoteResposta = bufferTratado.Take(23).ToArray().ToRwPackage();
                    parametroResposta = pacoteResposta.Parametro;
                    // Bytes 6–7 and 8–9 of the batch header are read as big-endian 16-bit counts.
                    // Both are echoed in the final confirmation.
                    tamMarcacao = BitConverter.ToInt16(bufferTratado.Skip(6).Take(2).Reverse().ToArray(), 0);
                    short totalRegistrar = BitConverter.ToInt16(bufferTratado.Skip(8).Take(2).Reverse().ToArray(), 0);
                    var dadosResposta = bufferTratado.Skip(23).Take(pacoteResposta.Tamanho).ToArray();
                    // The record size comes from RWiFrameMarcacao. The integer division drops any
                    // trailing partial record in the data.
                    int valorNaoEncontrado = new RWiFrameMarcacao().Tamanho;
                    int totalMarcacoes = dadosResposta.Length / valorNaoEncontrado;
                    var listaRegistros = new List<RWiFrameMarcacao>();
                    for (int i = 0; i < totalMarcacoes; i++)
                    {
                        var dadosMarcacao = dadosResposta.Skip(valorNaoEncontrado * i).Take(valorNaoEncontrado).ToArray();
                        // All-zero slots are padding, not records.
                        if (dadosMarcacao.All(x => x == 0))
                        {
                            continue;
                        }
                        RWiFrameMarcacao marcacao = dadosMarcacao.ToRwFrameMarcacao();
                        // Three filters: the NSR is not already held from this or an earlier call,
                        // is not repeated in this batch, and is greater than the stored last NSR.
                        if (!m_registrosOffline.Any(x => x.Nsr == marcacao.Nsr) && !listaRegistros.Any(x => x.Nsr == marcacao.Nsr) && marcacao.Nsr > Convert.ToInt32(m_configuracoes.UltimoNsr))
                        {
                            listaRegistros.Add(marcacao);
                        }
                    }
                    foreach (var registroRecebido in listaRegistros)
                    {
                        // BLUE671 records carry the CPF, the portaria flag and the time zone.
                        // Other models carry the PIS.
                        if (EhBlue671())
                        {
                            m_registrosOffline.Add(new DadosRegistroOffline
                            {
                                DataHora = registroRecebido.DataHora,
                                Nsr = registroRecebido.Nsr,
                                CPF = registroRecebido.Documento.ToString(),
                                EquipamentoId = m_dadosEquipamento.Id,
                                RegistroPortaria671 = true,
                                FusoHorarioId = m_configuracoes.FusoHorarioId
                            });
                        }
                        else
                        {
                            m_registrosOffline.Add(new DadosRegistroOffline
                            {
                                DataHora = registroRecebido.DataHora,
                                Nsr = registroRecebido.Nsr,
                                PIS = registroRecebido.Documento.ToString(),
                                EquipamentoId = m_dadosEquipamento.Id
                            });
                        }
                    }
                    recebidos += listaRegistros.Count;

                    // The batch header's Parametro is echoed, so the device continues from where
                    // this batch ended.
                    pacote.Parametro = parametroResposta;
                    // Example: counts of 10 and 10 end the loop, while 4 and 10 request another
                    // batch.
                    if (totalRegistrar < tamMarcacao)
                    {
                        pacote.Flag = (byte)RWiPackage.Flags.PROXIMO_PACOTE;
                        pacote.Tamanho = 0;
                        TentarComunicacao(() =>
                        {
                            buffer = EnviarDados(pacote);
                        });
                        respostaPacote = buffer.Take(23).ToArray().ToRwPackage();
                        if (respostaPacote.Flag != (byte)RWiPackage.Flags.PROXIMO_PACOTE)
                        {
                            throw new RWiComunicacaoException((RWiPackage.Flags)respostaPacote.Flag);
                        }
                    }
                    else
                    {
                        // Final batch: acknowledge with the two counts and leave the loop.
                        EnviarPacoteConfirmacao(pacote.Comando, totalRegistrar, tamMarcacao);
                        jaRecebeu = true;
                    }
                }
            }
            finally
            {
                Desconectar();
                // The count and the maximum cover the whole list, which can include records from
                // earlier calls not yet cleared. The new UltimoNsr is written into
                // m_dadosEquipamento.Configuracao, which is the same object the caller passed in.
                if (m_registrosOffline.Count == 0)
                {
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há registros para receber.", tarefa, MensagemComunicacao.TipoMensagem.Normal), null);
                }
                else
                {
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} registros recebido(s).", tarefa, MensagemComunicacao.TipoMensagem.Normal), new object[] { m_registrosOffline.Count });
                    m_configuracoes.UltimoNsr = m_registrosOffline.Max(x => Convert.ToInt32(x.Nsr)).ToString();
                    m_dadosEquipamento.Configuracao = m_configuracoes.ConverterConfiguracao(m_configuracoes);
                }
            }
        }

        /// <summary>
        /// Returns the internal list itself, so changes made by the caller affect the records held
        /// here.
        /// </summary>
        public List<DadosRegistroOffline> BuscarListaRegistros()
        {
            return m_registrosOffline;
        }

        /// <summary>
        /// Empties the list. The next ReceberRegistros then reports only its own records and
        /// filters duplicates only against the stored last NSR.
        /// </summary>
        public void LimparListaRegistrosOffline()
        {
            m_registrosOffline.Clear();
        }

        /// <summary>
        /// Needs an open connection and a current m_configuracoes, because it does not connect by
        /// itself; the monitor loop calls it between Conectar and Desconectar. It asks for the
        /// current paper amount and the low-paper threshold, and builds a status text from them.
        /// </summary>
        public string ReceberStatusBobina()
        {
            try
            {
                var pacote = new RWiPackage { Comando = (byte)RWiPackage.Comandos.RECEBER_QUANTIDADE_PAPEL, Cpf = m_configuracoes.Cpf.ToBcd(false) };
                byte[] buffer = null;
                TentarComunicacao(() =>
                {
                    buffer = EnviarDados(pacote);
                });
                RWiPackage respostaQuantidadePapel = buffer.Take(23).ToArray().ToRwPackage();
                if (!respostaQuantidadePapel.IsValid(RWiPackage.Comandos.RECEBER_QUANTIDADE_PAPEL))
                {
                    throw new RWiComunicacaoException((RWiPackage.Flags)respostaQuantidadePapel.Flag);
                }

                // The same packet object is reused with only the command changed.
                pacote.Comando = (byte)RWiPackage.Comandos.RECEBER_QUANTIDADE_POUCO_PAPEL;
                TentarComunicacao(() =>
                {
                    buffer = EnviarDados(pacote);
                });
                RWiPackage respostaQuantidadePouPapel = buffer.Take(23).ToArray().ToRwPackage();
                if (!respostaQuantidadePouPapel.IsValid(RWiPackage.Comandos.RECEBER_QUANTIDADE_POUCO_PAPEL))
                {
                    throw new RWiComunicacaoException((RWiPackage.Flags)respostaQuantidadePouPapel.Flag);
                }

                StringBuilder mensagem = new StringBuilder();
                // Example: a current amount of 36000 with a threshold of 5000 gives "Normal,
                // Atual: 36m. - 500 tickets restantes". Both figures are integer divisions of the
                // current amount.
                mensagem.Append(respostaQuantidadePapel.Parametro >= respostaQuantidadePouPapel.Parametro ? "Normal" : "Pouco Papel");
                mensagem.Append(", Atual: ");
                mensagem.Append(respostaQuantidadePapel.Parametro / 1000);
                mensagem.Append("m. - ");
                mensagem.Append(respostaQuantidadePapel.Parametro / 72);
                mensagem.Append(" tickets restantes");
                return mensagem.ToString();
            }
            catch (RWiComunicacaoException rWiED)
            {
                throw new ComunicacaoException(rWiED.Message);
            }
        }

        /// <summary>
        /// Returns an empty list. No schedules are read.
        /// </summary>
        public List<DadosHorario> ReceberDadosHorarios()
        {
            return new List<DadosHorario>();
        }

        /// <summary>
        /// Does nothing.
        /// </summary>
        public void ProcessarListaEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvio)
        {
        }

        /// <summary>
        /// Uploads one fingerprint per person. It uses m_dadosEquipamento and m_configuracoes from
        /// an earlier call, and the parameter only supplies the Id of the first message. It opens a
        /// connection that it does not close; the next Conectar closes it. For each person, an
        /// announcement header is sent first, then the first biometric template, if any, is sent as
        /// a fingerprint frame.
        /// </summary>
        public void EnviarDigitais(DadosEquipamento dadosEquipamento, List<DadosPessoa> pessoas, TipoTarefa tarefa)
        {
            int qntEnviada = 0;
            try
            {
                System.Threading.Thread.Sleep(500);
                Conectar();
                int qntTotal = pessoas.Count;
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Enviando {0} digitais...", tarefa, MensagemComunicacao.TipoMensagem.Normal), new object[] { qntTotal });
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, qntTotal), new object[] { 0, qntTotal });
                var ehBlue671 = EhBlue671();
                foreach (var pessoa in pessoas)
                {
                    // Same key rule as elsewhere: CPF digits without leading zeros on BLUE671, PIS
                    // otherwise. The key is then left-padded to 12 digits before BCD encoding.
                    var documento = ehBlue671 ? ModuloGeral.TirarZerosEsquerda(ModuloGeral.RetornarSomenteNumeros(pessoa.Cpf)) : pessoa.Pis;
                    // Always 1, so the first branch of the Flag expression below is the one used.
                    var numeroDigitais = 1;
                    // Counts people processed, including those without a template.
                    qntEnviada += numeroDigitais;
                    RWiPackage envio = new RWiPackage
                    {
                        Parametro = numeroDigitais,
                        Cpf = documento.PadLeft(12, '0').ToBcd(true),
                        Comando = (byte)RWiPackage.Comandos.ENVIAR_DIGITAL,
                        Flag = numeroDigitais == 1 ? (byte)RWiPackage.Flags.ESPACO_INSUFICIENTE : (byte)RWiPackage.Flags.PERMISSAO_NEGADA
                    };
                    byte[] buffer = null;
                    TentarComunicacao(() =>
                    {
                        buffer = EnviarDados(envio);
                    });

                    RWiPackage resposta = buffer.Take(23).ToArray().ToRwPackage();
                    // This reply must carry ALTERADO_COM_SUCESSO before any template is sent.
                    // Anything else stops the whole upload.
                    if (resposta.Flag != (byte)RWiPackage.Flags.ALTERADO_COM_SUCESSO)
                    {
                        throw new RWiComunicacaoException((RWiPackage.Flags)resposta.Flag);
                    }

                    // A person without templates still gets the announcement exchange but no
                    // frame.
                    DadosPessoaBiometria bio = pessoa.Biometrias.FirstOrDefault();
                    if (bio != null)
                    {
                        byte[] bytesParametros = new byte[4];
                        bytesParametros[0] = 0x00;
                        bytesParametros[1] = 0x01;
                        bytesParametros[2] = 0x00;
                        bytesParametros[3] = 0x01;
                        RWiFrameDigital frame = new RWiFrameDigital
                        {
                            Flag = (byte)RWiPackage.Flags.PROXIMO_PACOTE,
                            Comando = (byte)RWiPackage.Comandos.ENVIAR_DIGITAL,
                            Parametro = bytesParametros,
                            Tamanho = 0x0323,
                            Digital = bio.Template
                        };
                        // Sends the frame up to three times while the device answers AVISO.
                        // PROXIMO_PACOTE or ALTERADO_COM_SUCESSO end the loop, and any other flag
                        // throws. After three AVISO replies, the loop ends without an error.
                        for (int i = 0; i < 3; i++)
                        {
                            TentarComunicacao(() =>
                            {
                                buffer = EnviarDados(frame);
                            });

                            RWiPackage respostaFrame = buffer.Take(23).ToArray().ToRwPackage();

                            if (respostaFrame.Flag != (byte)RWiPackage.Flags.AVISO)
                            {
                                if (respostaFrame.Flag == (byte)RWiPackage.Flags.PROXIMO_PACOTE || respostaFrame.Flag == (byte)RWiPackage.Flags.ALTERADO_COM_SUCESSO)
                                {
                                    break;
                                }
                                throw new RWiComunicacaoException((RWiPackage.Flags)respostaFrame.Flag);
                            }
                        }
                    }
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, qntEnviada, qntTotal), new object[] { qntEnviada, qntTotal });
                }

                // Only the first template of each person was sent, so people with more than one
                // template get this notice.
                if (pessoas.Any(p => p.Biometrias.Count > 1))
                {
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Alguns funcionários possuem duas digitais cadastradas, mas apenas uma das biometrias foi enviada para o equipamento.", TipoTarefa.Ajuste, MensagemComunicacao.TipoMensagem.Normal), null);
                }
            }
            catch (RWiComunicacaoException rwiException)
            {
                throw new ComunicacaoException(rwiException.Message);
            }
        }

        /// <summary>
        /// Downloads fingerprints for each person. Like EnviarDigitais, it uses configuration from
        /// an earlier call and leaves the connection open. listaPessoas is only read. Each person's
        /// first frame comes from the reply to a document-filtered request. Further frames are
        /// requested by position up to TotalDigital, and the transfer is closed with a
        /// PROXIMO_PACOTE packet.
        /// </summary>
        public List<DadosPessoaBiometria> ReceberDigitais(DadosEquipamento dadosEquipamento, ref List<DadosPessoa> listaPessoas, TipoTarefa tarefa)
        {
            try
            {
                List<DadosPessoaBiometria> listaDigitais = new List<DadosPessoaBiometria>();
                int qntRecebida = 0;
                Conectar();
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Recebendo digitais de {0} pessoas...", tarefa, MensagemComunicacao.TipoMensagem.Normal), new object[] { listaPessoas.Count });
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, listaPessoas.Count), new object[] { 0, listaPessoas.Count });
                var ehBlue671 = EhBlue671();
                foreach (var pessoa in listaPessoas)
                {
                    long documento = Convert.ToInt64(ehBlue671 ? ModuloGeral.TirarZerosEsquerda(ModuloGeral.RetornarSomenteNumeros(pessoa.Cpf)) : pessoa.Pis);
                    RWiPackage pacote = MontaPacoteFiltroDocumento(Convert.ToInt64(documento));
                    pacote.Comando = (byte)RWiPackage.Comandos.RECEBE_DIGITAL;
                    byte[] buffer = null;
                    TentarComunicacao(() =>
                    {
                        buffer = EnviarDados(pacote);
                    });
                    RWiFrameDigital digital = null;
                    // A reply shorter than 32 bytes counts as no fingerprint: the person is
                    // counted in the progress and skipped.
                    if (buffer.Length < 32)
                    {
                        qntRecebida++;
                        Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, qntRecebida, listaPessoas.Count), new object[] { qntRecebida, listaPessoas.Count });
                        continue;
                    }
                    // The first frame starts 32 bytes into the reply.
                    digital = buffer.Skip(32).ToArray().ToRwFrameDigitais();
                    if (!digital.IsValid(RWiPackage.Comandos.RECEBE_DIGITAL))
                    {
                        throw new RWiComunicacaoException((RWiPackage.Flags)digital.Flag);
                    }

                    // The first template is stored with code suffix 0 and the default finger.
                    // Later templates use their position as both suffix and finger.
                    int pos = digital.NumeroDigital;
                    listaDigitais.Add(new DadosPessoaBiometria
                    {
                        Tipo = ehBlue671 ? TipoBiometria.RWTechBlue671 : TipoBiometria.RWTech,
                        Template = digital.Digital,
                        PessoaId = pessoa.Id,
                        TemplateCodigo = $"{pessoa.NumeroIdentificador}-{0}",
                        Dedo = default(TipoDedo)
                    });
                    // Example: NumeroDigital 1 and TotalDigital 3 request positions 1 and 2. A
                    // short or invalid reply ends this person's requests without an error.
                    for (; pos < digital.TotalDigital; pos++)
                    {
                        // The position is encoded as one BCD byte and the total as a plain byte
                        // inside Parametro.
                        RWiPackage envio = new RWiPackage
                        {
                            Comando = (byte)RWiPackage.Comandos.RECEBE_DIGITAL,
                            Parametro = BitConverter.ToInt32(new byte[] { Convert.ToByte(pos.ToString().ToBcd(false)), 0x00, (byte)digital.TotalDigital, 0x00 }, 0),
                            Tamanho = BitConverter.ToInt32(new byte[] { 0x00, 0x00, 0x00, 0x00 }, 0),
                            Flag = 0x45
                        };

                        TentarComunicacao(() =>
                        {
                            buffer = EnviarDados(envio);
                        });

                        RWiFrameDigital resposta = null;
                        if (buffer.Length <= 23)
                        {
                            break;
                        }
                        resposta = buffer.ToArray().ToRwFrameDigitais();
                        if (!resposta.IsValid(RWiPackage.Comandos.RECEBE_DIGITAL))
                        {
                            break;
                        }
                        else
                        {
                            listaDigitais.Add(new DadosPessoaBiometria
                            {
                                Tipo = ehBlue671 ? TipoBiometria.RWTechBlue671 : TipoBiometria.RWTech,
                                Template = resposta.Digital,
                                PessoaId = pessoa.Id,
                                TemplateCodigo = $"{pessoa.NumeroIdentificador}-{pos}",
                                Dedo = (TipoDedo)pos
                            });
                        }
                    }

                    pacote = new RWiPackage { Comando = (byte)RWiPackage.Comandos.RECEBE_DIGITAL, Flag = (byte)RWiPackage.Flags.PROXIMO_PACOTE, Parametro = 0x10001 };
                    TentarComunicacao(() =>
                    {
                        buffer = EnviarDados(pacote);
                    });

                    // This check uses the first frame's flag, and it runs after the closing packet
                    // has already been sent.
                    if (digital.Flag != (byte)RWiPackage.Flags.PROXIMO_PACOTE)
                    {
                        throw new RWiComunicacaoException((RWiPackage.Flags)digital.Flag);
                    }

                    qntRecebida++;
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, qntRecebida, listaPessoas.Count), new object[] { qntRecebida, listaPessoas.Count });
                }
                return listaDigitais;
            }
            catch (RWiComunicacaoException rWiED)
            {
                throw new ComunicacaoException(rWiED.Message);
            }
        }

        /// <summary>
        /// Deleting fingerprints is not supported by this class.
        /// </summary>
        public void ApagarDigitais(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            throw new NotSupportedException();
        }

        /// <summary>
        /// Chosen from the device type alone. No connection is made.
        /// </summary>
        public TipoBiometria BuscarTipoBiometria(DadosEquipamento dadosEquipamento)
        {
            return dadosEquipamento.Tipo == EquipamentoModelo.TipoEquipamento.RWBlue671 ? TipoBiometria.RWTechBlue671 : TipoBiometria.RWTech;
        }
        #endregion
    }
}
