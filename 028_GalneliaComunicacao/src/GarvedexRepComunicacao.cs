/*
 * Drives a REP time clock over TCP with framed text requests. Each public operation first loads
 * the equipment's configuration through Carregar, which drops the open connection only when the
 * address or port changes. It then calls Enviar, which connects on demand, sends "66+CMD+..." and
 * reads frames until the answer to that command arrives, turning a nonzero error code into a
 * ComunicacaoException. A background loop started by IniciarComunicacao reads the paper roll every
 * 30 s on the same stream and raises the connection and roll events. PausarComunicacao holds that
 * loop off before other work shares the stream, and ContinuarComunicacao releases it. People,
 * templates and punch records move in packets, and the highest NSR received is written back into
 * the equipment's configuration text.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using static Galnelia.Comunicacao.Garvedex8xConfiguracaoBase;

namespace Galnelia.Comunicacao
{
    /// <summary>
    /// Driver for the Garvedex REP models over the 8x protocol of Garvedex8xComunicacaoBase, the one
    /// GarvedexPrimmeAcessoComunicacao speaks: "66+CMD+VV[+data]" requests, answered by
    /// "66+CMD+EE[+data]" with EE the error code. People and templates are keyed by PIS (CPF on the
    /// Portaria 671 models), punch records are read by NSR, and the employer, the serial and the
    /// paper roll are the REP's own.
    /// </summary>
    public class GarvedexRepComunicacao : Garvedex8xComunicacaoBase, IEquipamentoRep, IEquipamentoBiometrico, IEquipamentoRepP
    {
        /// <summary>
        /// Carries progress ("{0} de {1}" with done and total) and informational messages from the
        /// people, template and record methods.
        /// </summary>
        public event EquipamentoMensagemEventHandler Mensagem;
        /// <summary>
        /// Raised only from the monitor loop, and only when the connected state differs from the
        /// one last reported.
        /// </summary>
        public event EquipamentoEstadoConexaoEventHandler EstadoConexao;
        /// <summary>
        /// Raised after each successful roll read, with text such as "350 tickets restantes".
        /// </summary>
        public event EquipamentoEstadoBobinaEventHandler EstadoBobina;

        /// <summary>
        /// Prefix of every request, and part of the prefix Enviar uses to recognise the answer to
        /// its own command.
        /// </summary>
        private const string INDICE_MENSAGEM = "66";
        /// <summary>
        /// Accepted by ReceberEmpregador, so a terminal without an employer yields a short field
        /// list instead of an exception from Enviar.
        /// </summary>
        private const string ERRO_NAO_EXISTE = "242";
        private const string STATUS_BOBINA = "BOB";
        private const string STATUS_SERIAL = "NS";
        /// <summary>
        /// Attempts per request in Enviar, with 500 ms between them and a fresh connection for
        /// each.
        /// </summary>
        private const int N_TENTATIVAS = 3;
        /// <summary>
        /// Users asked per page in LerPessoas and records per packet in EnviarRegistrosPessoas.
        /// </summary>
        private const int PACOTE_PESSOAS = 20;
        /// <summary>
        /// Records asked per page in ReceberRegistros; a page with no records ends the read.
        /// </summary>
        private const int PACOTE_REGISTROS = 50;
        /// <summary>
        /// Seconds between roll reads in MonitorarEquipamento.
        /// </summary>
        private const int INTERVALO_MONITORAMENTO = 30;
        /// <summary>
        /// Seconds to reach a terminal in server mode; in client mode it has TIMEOUT to dial in.
        /// </summary>
        private const int TEMPO_CONEXAO = 5;
        /// <summary>
        /// The configuration keeps no time zone; this is the default id of the other REP-P
        /// configurations (ControliD, RW, Inner).
        /// </summary>
        private const int FUSO_HORARIO_PADRAO = ModuloGeral.ID_FUSO_HORARIO_BRASILIA;

        /// <summary>
        /// Code page 28591 (ISO-8859-1) maps each byte 0–255 to the char of the same value and
        /// back. Template bytes therefore travel as text one char per byte, and a string's length
        /// equals its byte count.
        /// </summary>
        private static readonly Encoding BYTES = Encoding.GetEncoding(28591);

        /// <summary>
        /// Configuration of the equipment loaded last; Eh671, Conectar and Documento read it, so
        /// each public entry point calls Carregar before anything else.
        /// </summary>
        private GarvedexRepConfiguracao m_configuracoes;

        /// <summary>
        /// The settings sent (and read back) by name, with their text in the protocol.
        /// </summary>
        private static readonly List<Tuple<string, Func<GarvedexRepConfiguracao, string>, Action<GarvedexRepConfiguracao, string>>> s_ajustes =
            new List<Tuple<string, Func<GarvedexRepConfiguracao, string>, Action<GarvedexRepConfiguracao, string>>>
        {
            Ajuste(PC_CONFIG_MSG_DISPLAY, c => c.MensagemDisplay, (c, v) => c.MensagemDisplay = v),
            Ajuste(PC_CONFIG_VOLUME, c => c.Volume.ToString(), (c, v) => c.Volume = int.Parse(v)),
            Ajuste(PC_CONFIG_BEEP_TECLADO, c => Protocolo(c.EmitirSom), (c, v) => c.EmitirSom = v == "H"),
            Ajuste(PC_CONFIG_SENHA_MENU, c => c.SenhaMenu, (c, v) => c.SenhaMenu = v),
            Ajuste(PC_CONFIG_LAYOUT_TECLADO_USB, c => c.LayoutTeclado == TipoLayoutTeclado.USA ? "U" : "A", (c, v) => c.LayoutTeclado = v == "U" ? TipoLayoutTeclado.USA : TipoLayoutTeclado.ABNT2),
            Ajuste(PC_CONFIG_LEITOR_CARTAO, c => c.LeitoraPadrao.ToString(), (c, v) => c.LeitoraPadrao = GarvedexRepConfiguracao.ConfiguracaoLeitoraPadrao.Parse(v)),
            Ajuste(PC_CONFIG_TIPO_COM, c => ((byte)c.Comunicacao).ToString(), (c, v) => c.Comunicacao = (GarvedexRepConfiguracao.TipoComunicacao)byte.Parse(v)),
            Ajuste(PC_CONFIG_CON_SEGURA, c => Protocolo(c.HabilitarConexaoSegura), (c, v) => c.HabilitarConexaoSegura = v == "H"),
            Ajuste(PC_CONFIG_IP_CON_SEGURA, c => c.IpConexaoSegura, (c, v) => c.IpConexaoSegura = v),
            Ajuste(PC_CONFIG_DSP_SENSIBILIDADE, c => c.Sensibilidade.ToString(), (c, v) => c.Sensibilidade = byte.Parse(v)),
            Ajuste(PC_CONFIG_DSP_SEGURANCA, c => c.Seguranca.ToString(), (c, v) => c.Seguranca = byte.Parse(v)),
            Ajuste(PC_CONFIG_DSP_QLDE_IMG, c => c.QualidadeImagem.ToString(), (c, v) => c.QualidadeImagem = byte.Parse(v)),
            Ajuste(PC_CONFIG_DSP_QLDE_MIN, c => c.QualidadeMinimaCadastro.ToString(), (c, v) => c.QualidadeMinimaCadastro = byte.Parse(v)),
            Ajuste(PC_CONFIG_LUMINOSIDADE, c => c.Luminosidade == TipoLuminosidade.Interna ? "I" : "E", (c, v) => c.Luminosidade = v == "I" ? TipoLuminosidade.Interna : TipoLuminosidade.Externa),
            Ajuste(PC_CONFIG_AUTO_ON, c => Protocolo(c.AutoOn), (c, v) => c.AutoOn = v == "H"),
            Ajuste(PC_CONFIG_1N, c => Protocolo(c.Bio1N), (c, v) => c.Bio1N = v == "H"),
            Ajuste(PC_CONFIG_BIOMETRIA_ONLINE, c => Protocolo(c.BiometriaOnline), (c, v) => c.BiometriaOnline = v == "H")
        };

        /// <summary>
        /// Read back only: the network the terminal is on.
        /// </summary>
        private static readonly Dictionary<string, Action<GarvedexRepConfiguracao, string>> s_rede = new Dictionary<string, Action<GarvedexRepConfiguracao, string>>
        {
            [PC_CONFIG_MASC_SUBREDE] = (c, v) => c.MascaraSubRede = v,
            [PC_CONFIG_GATEWAY] = (c, v) => c.Gateway = v,
            [PC_CONFIG_DNS] = (c, v) => c.DNS = v,
            [PC_CONFIG_MAC] = (c, v) => c.MAC = v
        };

        /// <summary>
        /// Builds one (name, reader, writer) entry, so the settings table reads as a list of
        /// records.
        /// </summary>
        private static Tuple<string, Func<GarvedexRepConfiguracao, string>, Action<GarvedexRepConfiguracao, string>> Ajuste(string nome, Func<GarvedexRepConfiguracao, string> ler, Action<GarvedexRepConfiguracao, string> gravar) =>
            Tuple.Create(nome, ler, gravar);

        /// <summary>
        /// Booleans travel as "H" or "D"; the readers in s_ajustes test only for "H", so any other
        /// value reads back as disabled.
        /// </summary>
        private static string Protocolo(bool habilitado) => habilitado ? "H" : "D";

        /// <summary>
        /// On these three models people and records are keyed by CPF instead of PIS; every key
        /// choice in the class follows this property.
        /// </summary>
        private bool Eh671 =>
            m_configuracoes.ModeloEquipamento == GarvedexRepConfiguracao.TipoModelo.PrismaSFAdvanced671 ||
            m_configuracoes.ModeloEquipamento == GarvedexRepConfiguracao.TipoModelo.HexaAdvanced671 ||
            m_configuracoes.ModeloEquipamento == GarvedexRepConfiguracao.TipoModelo.PrimmePontoSF671;

        /// <summary>
        /// A job for another address drops the connection of the previous one.
        /// </summary>
        private GarvedexRepConfiguracao Carregar(DadosEquipamento dadosEquipamento)
        {
            // The configuration is parsed anew on every call, so changes made by the caller
            // between operations take effect.
            var configuracao = new GarvedexRepConfiguracao().ConverterConfiguracao(dadosEquipamento.Configuracao, dadosEquipamento.Tipo);
            // A new IP or port closes the current connection; the same address keeps it open for
            // the next request.
            if (m_dadosEquipamento != null && (m_dadosEquipamento.Ip != dadosEquipamento.Ip || m_configuracoes?.PortaTcp != configuracao.PortaTcp))
                Desconectar();

            // Stored before any request, because Conectar reads the IP from m_dadosEquipamento.
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = configuracao;
            return configuracao;
        }

        /// <summary>
        /// The person's key on the terminal: the PIS, or the CPF on the 671 models.
        /// </summary>
        private string Documento(DadosPessoa pessoa) => ModuloGeral.RetornarSomenteNumeros(Eh671 ? pessoa.Cpf : pessoa.Pis);

        #region Comunicação

        /// <summary>
        /// In server mode this side dials the terminal; in client mode the terminal dials in, so
        /// this side listens on PortaTcp.
        /// </summary>
        private void Conectar()
        {
            // An empty or blank IP fails before any socket or listener is created, in both modes.
            if (string.IsNullOrWhiteSpace(m_dadosEquipamento.Ip))
                throw new ComunicacaoException("IP não informado");

            // Closes any stream or listener left from an earlier attempt, so the listening port is
            // free again.
            Desconectar();
            try
            {
                Task<TcpClient> conexao;
                if (m_configuracoes.ModoTcp == TipoModoTcp.Cliente)
                {
                    // Listens on every interface; the first incoming connection is taken as the
                    // terminal.
                    m_tcpListener = new TcpListener(IPAddress.Any, m_configuracoes.PortaTcp);
                    m_tcpListener.Start();
                    conexao = m_tcpListener.AcceptTcpClientAsync();
                }
                else
                {
                    // A failed ping aborts unless DesativarICMP is set; the exception is caught
                    // below and wrapped.
                    if (!m_configuracoes.DesativarICMP && !ModuloGeral.Pingar(m_dadosEquipamento.Ip))
                        throw new ComunicacaoException("Não foi possível conectar com o equipamento");

                    var cliente = new TcpClient();
                    // The continuation's t.Wait() rethrows a failed connect, so the failure
                    // surfaces through the wait and Result below; otherwise it hands back the
                    // connected client.
                    conexao = cliente.ConnectAsync(m_dadosEquipamento.Ip, m_configuracoes.PortaTcp).ContinueWith(t => { t.Wait(); return cliente; });
                }

                // Client mode waits TIMEOUT seconds for the terminal to dial in; server mode
                // allows TEMPO_CONEXAO (5 s) to reach it.
                if (!conexao.Wait(TimeSpan.FromSeconds(m_configuracoes.ModoTcp == TipoModoTcp.Cliente ? TIMEOUT : TEMPO_CONEXAO)))
                    throw new ComunicacaoException("Não foi possível conectar com o equipamento");

                m_tcpClient = conexao.Result;
                m_networkStream = m_tcpClient.GetStream();
                // A terminal that stays silent for 10 s makes Read throw, and Enviar counts that
                // as a failed attempt.
                m_networkStream.ReadTimeout = 10000;
                m_networkStream.WriteTimeout = 10000;
                m_estaConectado = true;
            }
            catch (Exception ex)
            {
                // Any failure, including the checks above, releases the listener and client and is
                // wrapped in a new ComunicacaoException.
                Desconectar();
                throw new ComunicacaoException("Não foi possível conectar com o equipamento", ex);
            }
        }

        private void Desconectar()
        {
            // Cleared first, so the next Enviar reconnects even if closing throws.
            m_estaConectado = false;
            try
            {
                m_networkStream?.Close();
                m_tcpClient?.Close();
                m_tcpListener?.Stop();
            }
            catch (Exception)
            { }

            // Nulled so the null-conditional closes above skip them on the next call.
            m_networkStream = null;
            m_tcpClient = null;
            m_tcpListener = null;
        }

        private byte[] Ler(int quantidade)
        {
            var buffer = new byte[quantidade];
            // Read may return fewer bytes than asked, so the loop continues until the buffer is
            // full; a return of 0 means the peer closed the connection.
            for (int lidos = 0, n; lidos < quantidade; lidos += n)
                if ((n = m_networkStream.Read(buffer, lidos, quantidade - lidos)) <= 0)
                    throw new IOException("Conexão encerrada pelo equipamento.");
            return buffer;
        }

        /// <summary>
        /// Reads one frame (STX, length low and high, payload, XOR of length and payload, ETX) and
        /// returns its payload.
        /// </summary>
        private string LerQuadro()
        {
            int inicio;
            // Bytes before the start byte are discarded; end of stream (-1) raises an IOException
            // instead.
            while ((inicio = m_networkStream.ReadByte()) != PC_STARTER_BYTE)
                if (inicio < 0)
                    throw new IOException("Conexão encerrada pelo equipamento.");

            // The length is little-endian: bytes 0x2C, 0x01 give 44 + 1·256 = 300 payload bytes.
            byte[] tamanho = Ler(2);
            // Two more bytes than the payload are read: the checksum and the end byte.
            byte[] resto = Ler(tamanho[0] + tamanho[1] * 256 + 2);
            // The checksum covers the two length bytes plus the payload; a mismatch or a wrong
            // last byte rejects the frame.
            if (CheckSum(tamanho.Concat(resto.Take(resto.Length - 2)).ToArray()) != resto[resto.Length - 2] || resto[resto.Length - 1] != PC_ENDER_BYTE)
                throw new ComunicacaoException("Resposta de comunicação inválida.");

            return BYTES.GetString(resto, 0, resto.Length - 2);
        }

        /// <summary>
        /// Sends one request and returns the data of its answer. A transport failure is retried on
        /// a new connection; an error code from the terminal is not, and reaches the caller as a
        /// ComunicacaoException unless it is among errosAceitos.
        /// </summary>
        private string Enviar(string comando, string dados, params string[] errosAceitos)
        {
            // The loop ends when a matching answer is in hand; tentativa counts attempts for the
            // limit in the catch.
            string resposta = null;
            for (int tentativa = 1; resposta == null; tentativa++)
            {
                // Runs before every attempt, retries included.
                VerificarCancelamento();
                try
                {
                    if (!m_estaConectado)
                        Conectar();

                    // Command "X" with data "a" gives "66+X+" + PC_ERRO_VAZIO + "+a"; empty data
                    // adds no trailing "+".
                    var quadro = new List<byte>(BYTES.GetBytes(INDICE_MENSAGEM + "+" + comando + "+" + PC_ERRO_VAZIO + (dados.Length > 0 ? "+" + dados : "")));
                    CriarFimBuffer(quadro);
                    m_networkStream.Write(quadro.ToArray(), 0, quadro.Count);

                    // Frames that answer another request are skipped.
                    do
                        resposta = LerQuadro();
                    while (!resposta.StartsWith(INDICE_MENSAGEM + "+" + comando + "+"));
                }
                catch (Exception ex)
                {
                    // Reset so the loop runs again. Disconnecting forces the next attempt to open
                    // a new connection.
                    resposta = null;
                    Desconectar();
                    // After the third failure a ComunicacaoException passes through as it is, and
                    // any other exception is wrapped with the original as inner exception.
                    if (tentativa >= N_TENTATIVAS)
                        throw ex as ComunicacaoException ?? new ComunicacaoException("Falha ao receber dados.", ex);
                    Thread.Sleep(500);
                }
            }

            // The limit of 4 keeps a '+' inside the data intact: "66+X+000+a+b" splits into "66",
            // "X", "000" and "a+b".
            var partes = resposta.Split(new[] { '+' }, 4);
            // Stored with leading zeros removed; a code that comes out empty counts as success,
            // and a nonzero code not in errosAceitos throws.
            m_ultimoCodigoErroRecebido = ModuloGeral.TirarZerosEsquerda(partes[2]);
            if (m_ultimoCodigoErroRecebido.Length > 0 && !errosAceitos.Contains(m_ultimoCodigoErroRecebido))
                throw new ComunicacaoException(BuscarMensagemErro(m_ultimoCodigoErroRecebido));

            // An answer without a data part returns "".
            return partes.Length > 3 ? partes[3] : "";
        }

        /// <summary>
        /// The 8x error codes are those of GarvedexPrimmeAcessoComunicacao.EventoCodigoErro.
        /// </summary>
        private static string BuscarMensagemErro(string codigo)
        {
            // Only codes defined in the enum get its description; a non-numeric or unknown code
            // gets the generic message.
            if (int.TryParse(codigo, out int numero) && Enum.IsDefined(typeof(GarvedexPrimmeAcessoComunicacao.EventoCodigoErro), numero))
                return ModuloGeral.RetornarDescricaoValorEnum((GarvedexPrimmeAcessoComunicacao.EventoCodigoErro)numero);

            return "Houve um erro na comunicação";
        }

        /// <summary>
        /// One counter: "X" is answered by "X]value".
        /// </summary>
        private string Status(string item)
        {
            // Status("U") sends "U" and, for the answer "U]12", returns "12"; an answer for
            // another item throws.
            string resposta = Enviar(PC_CMD_RECEBER_STATUS, item);
            if (!resposta.StartsWith(item + "]"))
                throw new ComunicacaoException("Resposta de comunicação inválida.");
            return resposta.Substring(item.Length + 1);
        }

        /// <summary>
        /// Only the text before the first '[' is kept: "350[..." becomes "350 tickets restantes".
        /// </summary>
        private string ReceberStatusBobina() => Status(STATUS_BOBINA).Split('[')[0] + " tickets restantes";

        /// <summary>
        /// Every 30 s (the first pass at once) reads the paper roll on the open connection; a
        /// failure drops it. The connection state is reported only when it changes.
        /// </summary>
        private void MonitorarEquipamento()
        {
            // MinValue makes the first pass run at once.
            var ultimaVerificacao = DateTime.MinValue;
            bool informado = false;

            while (!m_pararComunicacaoEquipamento)
            {
                // The 100 ms tick is how quickly a stop or pause request is noticed.
                Thread.Sleep(100);

                if (m_pausarComunicacao)
                {
                    // Acknowledges the pause; PausarComunicacao waits for this flag before it
                    // returns.
                    m_comunicacaoParado = true;
                    continue;
                }

                if (DateTime.Now.Subtract(ultimaVerificacao).TotalSeconds < INTERVALO_MONITORAMENTO)
                    continue;

                ultimaVerificacao = DateTime.Now;
                string bobina = null;
                try
                {
                    // The read goes through Enviar, so a dropped connection is reopened on the
                    // next pass.
                    bobina = ReceberStatusBobina();
                }
                catch (Exception)
                {
                    // A failed read leaves the connection closed, so the check below reports it as
                    // lost.
                    Desconectar();
                }

                // informado starts false, so no event is raised until the first successful
                // connection.
                if (informado != m_estaConectado)
                {
                    informado = m_estaConectado;
                    EstadoConexao?.Invoke(m_dadosEquipamento.Id, informado);
                }

                if (bobina != null)
                    EstadoBobina?.Invoke(m_dadosEquipamento.Id, bobina);
            }

            // The connection is released when the loop ends.
            Desconectar();
        }

        #endregion

        #region Gerenciamento

        public void IniciarComunicacao(DadosEquipamento dadosEquipamento)
        {
            // The configuration and address must be loaded before the loop starts, because the
            // loop reads m_dadosEquipamento.
            Carregar(dadosEquipamento);
            m_pararComunicacaoEquipamento = false;
            // The loop runs on a pool thread and shares the stream with the caller's operations.
            m_tarefaComunicacao = Task.Run(() => MonitorarEquipamento());
        }

        public void PararComunicacao()
        {
            m_pararComunicacaoEquipamento = true;
            // Returns after at most 5 s, even if the loop has not finished yet.
            m_tarefaComunicacao?.Wait(TimeSpan.FromSeconds(5));
        }

        /// <summary>
        /// Returns once the monitor loop has stopped touching the connection.
        /// </summary>
        public void PausarComunicacao()
        {
            // The wait ends only when the monitor loop sets m_comunicacaoParado, so it needs a
            // running loop started by IniciarComunicacao.
            m_pausarComunicacao = true;
            while (!m_comunicacaoParado)
                Thread.Sleep(100);
        }

        public void ContinuarComunicacao()
        {
            // The acknowledgement is cleared before the pause is released, and the cancel flag
            // too, so the next operation does not start cancelled.
            m_comunicacaoParado = false;
            m_pausarComunicacao = false;
            m_cancelar = false;
        }

        public void Cancelar()
        {
            // Stays set until ContinuarComunicacao clears it.
            m_cancelar = true;
        }

        #endregion

        #region Data, hora e configurações

        public void EnviarDataHora(DadosEquipamento dadosEquipamento)
        {
            EnviarDataHora(dadosEquipamento, DateTime.Now);
        }

        /// <summary>
        /// "dd/MM/yy HH:mm:ss]daylight-saving start]end", with "00/00/00" for both when it is off.
        /// </summary>
        public void EnviarDataHora(DadosEquipamento dadosEquipamento, DateTime dataHora)
        {
            var configuracao = Carregar(dadosEquipamento);
            // With daylight saving off, both dates go as "00/00/00"; otherwise the start and end
            // dates use the same "dd/MM/yy" format as the clock.
            string verao = configuracao.HabilitarHorarioVerao
                ? configuracao.VeraoInicio.ToString("dd/MM/yy", CultureInfo.InvariantCulture) + "]" + configuracao.VeraoFim.ToString("dd/MM/yy", CultureInfo.InvariantCulture)
                : "00/00/00]00/00/00";

            // InvariantCulture keeps '/' and ':' as written, whatever the machine's culture is.
            Enviar(PC_CMD_ENVIAR_DATA_HORA, dataHora.ToString("dd/MM/yy HH:mm:ss", CultureInfo.InvariantCulture) + "]" + verao);
        }

        public DateTime ReceberDataHora(DadosEquipamento dadosEquipamento)
        {
            Carregar(dadosEquipamento);
            string resposta = Enviar(PC_CMD_RECEBER_DATA_HORA, "");
            // Only the text before the first ']' is parsed. With "yy" the invariant calendar maps
            // "99" to 1999, which the next line moves to 2099.
            var dataHora = DateTime.ParseExact(resposta.Split(']')[0], "dd/MM/yy HH:mm:ss", CultureInfo.InvariantCulture);
            // The year has two digits; the terminal's clock is never before 2000.
            return dataHora.Year < 2000 ? dataHora.AddYears(100) : dataHora;
        }

        public int BuscarFusoHorarioId(string configuracao)
        {
            // The configuration text is ignored; every equipment gets the same default time zone.
            return FUSO_HORARIO_PADRAO;
        }

        /// <summary>
        /// Sends every setting as "NAME[value]" items, after the configuration's own checks.
        /// </summary>
        public void EnviarConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            var configuracao = Carregar(dadosEquipamento);
            // The first error from the configuration's own checks aborts the operation before
            // anything is sent.
            var erro = configuracao.ConsistirDados(configuracao).FirstOrDefault();
            if (erro != null)
                throw new ComunicacaoException(erro.Mensagem);

            // Sends the 17 entries of s_ajustes as concatenated "NAME[value]" items. The network
            // items in s_rede are only read back, never sent.
            Enviar(PC_CMD_ENVIAR_CONFIG, string.Concat(s_ajustes.Select(x => x.Item1 + "[" + RemoverCaracteresReservados(x.Item2(configuracao)) + "]")));
        }

        /// <summary>
        /// Asks the settings by name ("NAME]NAME]..."), answered "NAME[value]..."; those the terminal
        /// holds, and its serial, go back into the configuration line.
        /// </summary>
        public void ReceberConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            var configuracao = Carregar(dadosEquipamento);
            // Asks for the 17 settings followed by the 4 network names, all joined by ']'.
            string resposta = Enviar(PC_CMD_RECEBER_CONFIG, string.Join("]", s_ajustes.Select(x => x.Item1).Concat(s_rede.Keys)));

            // Items without '[' carry no value and are skipped.
            foreach (var item in resposta.Split(new[] { ']' }, StringSplitOptions.RemoveEmptyEntries).Where(x => x.Contains("[")))
            {
                // The split is at the first '[', so a value containing '[' keeps the rest intact.
                string nome = item.Substring(0, item.IndexOf('[')), valor = item.Substring(item.IndexOf('[') + 1);
                // Unknown names are ignored; a value that fails to parse (int.Parse, byte.Parse)
                // throws and stops the read.
                s_ajustes.FirstOrDefault(x => x.Item1 == nome)?.Item3(configuracao, valor);
                if (s_rede.TryGetValue(nome, out var gravar))
                    gravar(configuracao, valor);
            }

            // The serial is asked separately through the "NS" status item.
            configuracao.NumeroSerial = Status(STATUS_SERIAL);
            // The result is written into the caller's DadosEquipamento, not sent anywhere.
            dadosEquipamento.Configuracao = configuracao.ConverterConfiguracao(configuracao);
        }

        public List<KeyValuePair<string, string>> EnviarReceberConfiguracoesAdicionais(DadosEquipamento dadosEquipamento, DadosConfiguracoesAdicionais dados)
        {
            var lista = new List<KeyValuePair<string, string>>();
            // Only the equipment status operation is handled; any other operation returns an empty
            // list without contacting the terminal.
            if (dados.Operacao != DadosConfiguracoesAdicionais.OperacaoAdicional.ReceberStatusEquipamento)
                return lista;

            Carregar(dadosEquipamento);
            // The status items "D", "U" and "R" are asked one request each, followed by the roll.
            lista.Add(new KeyValuePair<string, string>("Quantidade de Digitais", Status("D")));
            lista.Add(new KeyValuePair<string, string>("Quantidade de Usuários", Status("U")));
            lista.Add(new KeyValuePair<string, string>("Quantidade de Registros", Status("R")));
            lista.Add(new KeyValuePair<string, string>("Bobina", ReceberStatusBobina()));
            return lista;
        }

        #endregion

        #region Empregador e serial

        /// <summary>
        /// "type[document[CEI[company name[place", type 1 for CNPJ and 2 for CPF.
        /// </summary>
        public void EnviarEmpregador(DadosEquipamento dadosEquipamento, DadosEmpregador dadosEmpregador)
        {
            Carregar(dadosEquipamento);
            // Validation runs after the configuration is loaded and before anything is sent.
            ValidacaoRep.ConsistirEmpregador(dadosEmpregador);

            // A CNPJ employer without CEI goes out as "1[digits[[name[place", with accents
            // stripped from the last two fields.
            Enviar(PC_CMD_ENVIAR_EMPREGADOR, string.Join("[",
                dadosEmpregador.TipoDeDocumento == DadosEmpregador.TipoDocumento.CNPJ ? "1" : "2",
                ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Documento),
                string.IsNullOrWhiteSpace(dadosEmpregador.Cei) ? "" : ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Cei),
                RemoverCaracteresReservados(ModuloGeral.TirarAcentos(dadosEmpregador.RazaoSocial)),
                RemoverCaracteresReservados(ModuloGeral.TirarAcentos(dadosEmpregador.Local ?? ""))));
        }

        public DadosEmpregador ReceberEmpregador(DadosEquipamento dadosEquipamento)
        {
            Carregar(dadosEquipamento);
            // A missing employer answers with ERRO_NAO_EXISTE; it is accepted here so that the
            // field check below can report it in its own words.
            var campos = Enviar(PC_CMD_RECEBER_EMPREGADOR, "", ERRO_NAO_EXISTE).Split('[');
            if (campos.Length < 5)
                throw new ComunicacaoException("Não há empregador cadastrado no equipamento.");

            return new DadosEmpregador
            {
                EquipamentoId = dadosEquipamento.Id,
                TipoDeDocumento = campos[0] == "1" ? DadosEmpregador.TipoDocumento.CNPJ : DadosEmpregador.TipoDocumento.CPF,
                Documento = campos[1],
                Cei = campos[2],
                RazaoSocial = campos[3],
                Local = campos[4]
            };
        }

        /// <summary>
        /// The serial of the configuration, or the terminal's own when none was received yet.
        /// </summary>
        public string BuscarNumeroSerial(DadosEquipamento dadosEquipamento)
        {
            var configuracao = Carregar(dadosEquipamento);
            // The serial read from the terminal here is returned but not stored;
            // ReceberConfiguracoes is what stores it.
            return string.IsNullOrEmpty(configuracao.NumeroSerial) ? Status(STATUS_SERIAL) : configuracao.NumeroSerial;
        }

        public int BuscarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento)
        {
            // Parses the configuration only; the terminal is not contacted.
            return new GarvedexRepConfiguracao().ConverterConfiguracao(dadosEquipamento.Configuracao, dadosEquipamento.Tipo).UltimoNSRColetado;
        }

        public string AtualizarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento, int ultimoNSR)
        {
            // Returns the new configuration text; the caller must store it, since dadosEquipamento
            // itself is left unchanged.
            var configuracao = new GarvedexRepConfiguracao().ConverterConfiguracao(dadosEquipamento.Configuracao, dadosEquipamento.Tipo);
            configuracao.UltimoNSRColetado = ultimoNSR;
            return configuracao.ConverterConfiguracao(configuracao);
        }

        #endregion

        #region Pessoas

        /// <summary>
        /// Pages through the users: "count]first", answered "N+" and records "key[name[[refs count[badge" joined by ']'.
        /// </summary>
        private List<DadosPessoa> LerPessoas()
        {
            var pessoas = new List<DadosPessoa>();
            // A count that fails to parse leaves total at 0, so no pages are asked.
            int.TryParse(Status("U"), out int total);

            // With 45 users, pages start at 0, 20 and 40.
            for (int inicio = 0; inicio < total; inicio += PACOTE_PESSOAS)
            {
                string resposta = Enviar(PC_CMD_RECEBER_USUARIO, PACOTE_PESSOAS + "]" + inicio);
                // The "N+" prefix is skipped; with no '+' present, IndexOf returns -1 and the
                // whole text is kept. Records with fewer than 5 fields are dropped.
                foreach (var campos in resposta.Substring(resposta.IndexOf('+') + 1).Split(']').Select(x => x.Split('[')).Where(x => x.Length >= 5))
                {
                    pessoas.Add(new DadosPessoa
                    {
                        Pis = Eh671 ? "" : campos[0],
                        Cpf = Eh671 ? campos[0].PadLeft(11, '0') : "",
                        Nome = campos[1],
                        NumeroIdentificador = campos[4],
                        Estado = DadosPessoa.EstadoPessoa.Livre
                    });
                }
            }

            return pessoas;
        }

        /// <summary>
        /// Sends "N+" and records "op key[name[[refs count[badge" joined by ']', in packets; the
        /// terminal answers one status a record, "0" for done.
        /// </summary>
        private void EnviarRegistrosPessoas(List<Tuple<string, string>> registros, TipoTarefa tarefa)
        {
            // Item1 of each record is the label listed on failure, and Item2 is the protocol text.
            var falhas = new List<string>();
            int enviados = 0;

            foreach (var pacote in registros.DividirLista(PACOTE_PESSOAS))
            {
                // A packet of three records goes out as "3+rec]rec]rec".
                string resposta = Enviar(PC_CMD_ENVIAR_USUARIO, pacote.Count + "+" + string.Join("]", pacote.Select(x => x.Item2)));
                var status = resposta.Substring(resposta.IndexOf('+') + 1).Split(']');
                // A record fails when its status is not "0" or the answer has too few statuses:
                // for "0]5" and three records, the second and third fail.
                falhas.AddRange(pacote.Where((x, i) => i >= status.Length || status[i] != "0").Select(x => x.Item1));

                enviados += pacote.Count;
                // Progress counts records sent, not records accepted.
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, enviados, registros.Count), enviados, registros.Count);
            }

            // Failures are reported only after every packet has been sent.
            if (falhas.Count == 0)
                return;

            string mensagem = "Falha ao processar pessoas: " + string.Join(", ", falhas);
            // Automatic sends report failures as an information message; every other task throws
            // PessoasException.
            if (tarefa != TipoTarefa.EnviarAutomaticoPessoas)
                throw new PessoasException(mensagem);

            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao(mensagem, TipoTarefa.Erro, MensagemComunicacao.TipoMensagem.Informacao), null);
        }

        /// <summary>
        /// People already on the terminal are changed, the others included; blocked people on the
        /// terminal are excluded.
        /// </summary>
        public void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvio)
        {
            Carregar(dadosEnvio.dadosEquipamento);
            // The documents are validated against the PIS or CPF rule of the model before the
            // terminal is read.
            ValidacaoRep.ConsistirDocumentos(dadosEnvio.listaPessoas, Eh671);

            // Keys are compared without leading zeros, so a padded CPF read from the terminal
            // matches the caller's unpadded one.
            var existentes = LerPessoas().Select(x => ModuloGeral.TirarZerosEsquerda(Eh671 ? x.Cpf : x.Pis)).ToList();
            var registros = new List<Tuple<string, string>>();

            foreach (var pessoa in dadosEnvio.listaPessoas)
            {
                string chave = Documento(pessoa);
                bool existe = existentes.Contains(ModuloGeral.TirarZerosEsquerda(chave));
                string cartao = string.IsNullOrWhiteSpace(pessoa.NumeroIdentificador) ? "" : ModuloGeral.RetornarSomenteNumeros(pessoa.NumeroIdentificador);

                // Blocked or excluded people produce an exclusion only when they are on the
                // terminal; otherwise nothing is sent for them.
                if (pessoa.Estado == DadosPessoa.EstadoPessoa.Bloqueado || pessoa.Excluido)
                {
                    if (existe)
                        registros.Add(Tuple.Create(pessoa.Nome, ObterTipoOperacaoProtocolo(TipoOperacao.Exclusao) + chave + "[[[0["));
                }
                else
                {
                    // Builds "op key[name[[1[badge", or "op key[name[[0[" when there is no badge;
                    // the operation is a change when the key already exists.
                    registros.Add(Tuple.Create(pessoa.Nome, ObterTipoOperacaoProtocolo(existe ? TipoOperacao.Alteracao : TipoOperacao.Inclusao) + chave + "[" +
                        RemoverCaracteresReservados(ModuloGeral.TirarAcentos(pessoa.Nome)) + "[[" + (cartao.Length > 0 ? "1" : "0") + "[" + cartao));
                }
            }

            EnviarRegistrosPessoas(registros, dadosEnvio.tarefa);
        }

        public List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            Carregar(dadosEquipamento);
            var pessoas = LerPessoas();
            // An empty terminal is reported as a message, and the empty list is still returned.
            if (pessoas.Count == 0)
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há pessoas no equipamento.", tarefa, MensagemComunicacao.TipoMensagem.Informacao), null);
            return pessoas;
        }

        /// <summary>
        /// The identifiers are PIS numbers (CPF on the 671 models). People not on the terminal are
        /// skipped; the others leave with their templates.
        /// </summary>
        public void ApagarPessoas(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            Carregar(dadosEquipamento);
            // The keys are kept in the terminal's own form, with a CPF padded to 11 digits.
            var existentes = LerPessoas().Select(x => Eh671 ? x.Cpf : x.Pis).ToList();
            // A requested identifier matches when its digits, without leading zeros, equal the
            // stored key without leading zeros.
            var apagar = existentes.Where(x => listaIdentificadores.Any(y => ModuloGeral.TirarZerosEsquerda(ModuloGeral.RetornarSomenteNumeros(y)) == ModuloGeral.TirarZerosEsquerda(x))).ToList();
            if (apagar.Count == 0)
                return;

            EnviarRegistrosPessoas(apagar.Select(x => Tuple.Create(x, ObterTipoOperacaoProtocolo(TipoOperacao.Exclusao) + x + "[[[0[")).ToList(), tarefa);
            // Templates are deleted after the users; ApagarDigitais does nothing when the
            // biometric module is disabled.
            ApagarDigitais(dadosEquipamento, apagar, tarefa);
        }

        public List<DadosHorario> ReceberDadosHorarios()
        {
            // No schedules are read; the list is always empty.
            return new List<DadosHorario>();
        }

        /// <summary>
        /// Queued people go out as in a normal send, and queued templates after them; excluded
        /// people, and the PIS a person had before (ChaveAnterior), leave the terminal.
        /// </summary>
        public void ProcessarListaEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvio)
        {
            var dados = dadosEnvio.dadosEquipamento;
            Carregar(dados);
            // Entries without a Pessoa are ignored in both lists.
            var pessoas = dadosEnvio.listaEnvios.Where(x => x.Tipo == DadosEnvioAutomatico.TipoTarefa.Pessoa && x.Pessoa != null).ToList();
            var biometrias = dadosEnvio.listaEnvios.Where(x => x.Tipo == DadosEnvioAutomatico.TipoTarefa.Biometria && x.Pessoa != null).ToList();

            // Excluded people are deleted, and so is the previous key of a changed person, unless
            // another queued person still uses that key. If A's key changed to B, A is deleted and
            // B is sent in the step below.
            var apagar = pessoas.Where(x => x.Excluido).Select(x => Documento(x.Pessoa))
                .Concat(pessoas.Where(x => !x.Excluido && !string.IsNullOrEmpty(x.ChaveAnterior)).Select(x => ModuloGeral.RetornarPisChaveAnterior(x.ChaveAnterior))
                    .Where(x => !pessoas.Any(y => !y.Excluido && Documento(y.Pessoa) == ModuloGeral.RetornarSomenteNumeros(x))))
                .ToList();
            // Deletions run before sends; ApagarPessoas skips keys that are not on the terminal.
            if (apagar.Count > 0)
                ApagarPessoas(dados, apagar, TipoTarefa.EnviarAutomaticoPessoas);

            var enviar = pessoas.Where(x => !x.Excluido).Select(x => x.Pessoa).ToList();
            if (enviar.Count > 0)
                EnviarPessoasHorarios(new DadosEnvioPessoas { dadosEquipamento = dados, listaPessoas = enviar, tarefa = TipoTarefa.EnviarAutomaticoPessoas });

            // Template exclusions delete all templates of that person's key.
            var semDigitais = biometrias.Where(x => x.Excluido).Select(x => Documento(x.Pessoa)).ToList();
            if (semDigitais.Count > 0)
                ApagarDigitais(dados, semDigitais, TipoTarefa.EnvioAutomaticoBiometrias);

            var comDigitais = biometrias.Where(x => !x.Excluido).Select(x => x.Pessoa).ToList();
            // EnviarDigitais deletes the person's current templates before sending the queued
            // ones.
            if (comDigitais.Count > 0)
                EnviarDigitais(dados, comDigitais, TipoTarefa.EnvioAutomaticoBiometrias);
        }

        #endregion

        #region Registros

        /// <summary>
        /// Reads "T]count]NSR" pages from the NSR after the last one received; each record is
        /// "NSR[event[key[dd/MM/yyyy HH:mm:ss[...". The highest NSR read goes back into the
        /// configuration, also when the read stops midway.
        /// </summary>
        public void ReceberRegistros(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var configuracao = Carregar(dadosEquipamento);
            // Reading starts just after the last NSR collected: a stored 150 asks from 151.
            long proximo = configuracao.UltimoNSRColetado + 1;

            try
            {
                while (true)
                {
                    // Each page is requested as "T]50]next NSR".
                    var registros = Enviar(PC_CMD_RECEBER_REGISTRO, "T]" + PACOTE_REGISTROS + "]" + proximo)
                        .Split(new[] { ']' }, StringSplitOptions.RemoveEmptyEntries).Select(x => x.Split('[')).Where(x => x.Length >= 4).ToList();
                    if (registros.Count == 0)
                        break;

                    foreach (var campos in registros)
                    {
                        long nsr = long.Parse(campos[0]);
                        // The next page starts after the highest NSR seen: a page ending at NSR
                        // 200 leads to a request from 201.
                        proximo = Math.Max(proximo, nsr + 1);
                        // The list is kept across calls until LimparListaRegistrosOffline, so an
                        // NSR already held is not added twice.
                        if (m_registrosOffline.Any(x => x.Nsr == nsr))
                            continue;

                        m_registrosOffline.Add(new DadosRegistroOffline
                        {
                            Nsr = nsr,
                            DataHora = DateTime.ParseExact(campos[3], "dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture),
                            PIS = Eh671 ? null : campos[2],
                            CPF = Eh671 ? campos[2].PadLeft(11, '0') : null,
                            EquipamentoId = dadosEquipamento.Id,
                            RegistroPortaria671 = Eh671,
                            FusoHorarioId = Eh671 ? FUSO_HORARIO_PADRAO : (int?)null
                        });
                    }
                }
            }
            finally
            {
                // The finally block also runs when a page fails, so the NSR of records already
                // read is saved.
                if (m_registrosOffline.Count == 0)
                {
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há registros para receber.", tarefa, MensagemComunicacao.TipoMensagem.Informacao), null);
                }
                else
                {
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} registros recebido(s).", tarefa, MensagemComunicacao.TipoMensagem.Informacao), m_registrosOffline.Count);
                    // The stored NSR never moves backward; the highest NSR held is cast to int.
                    configuracao.UltimoNSRColetado = Math.Max(configuracao.UltimoNSRColetado, (int)m_registrosOffline.Max(x => x.Nsr));
                    dadosEquipamento.Configuracao = configuracao.ConverterConfiguracao(configuracao);
                }
            }
        }

        public List<DadosRegistroOffline> BuscarListaRegistros()
        {
            // Returns the list itself, so later reads and LimparListaRegistrosOffline change what
            // the caller holds.
            return m_registrosOffline;
        }

        public void LimparListaRegistrosOffline()
        {
            m_registrosOffline.Clear();
        }

        #endregion

        #region Digitais

        public TipoBiometria BuscarTipoBiometria(DadosEquipamento dadosEquipamento)
        {
            // Parses the configuration only; a disabled module reports no biometry.
            var modulo = new GarvedexRepConfiguracao().ConverterConfiguracao(dadosEquipamento.Configuracao, dadosEquipamento.Tipo).ModuloBiometrico;
            return modulo.Ativado ? modulo.TipoBiometria : TipoBiometria.Nenhum;
        }

        /// <summary>
        /// "L]max}first" lists the keys with templates: "0" for none, else "N+" and keys joined
        /// by ']'.
        /// </summary>
        private List<string> ListarChavesComDigitais()
        {
            // Asks for up to 10000 keys, starting at position 0.
            string resposta = Enviar(PC_CMD_RECEBER_BIOMETRIA, "L]10000}0");
            if (resposta == "0")
                return new List<string>();

            // Keys are stripped of leading zeros so they compare with Documento stripped the same
            // way.
            return resposta.Substring(resposta.IndexOf('+') + 1).Split(']').Select(x => ModuloGeral.TirarZerosEsquerda(x)).ToList();
        }

        /// <summary>
        /// Each template goes as "T]key}format}finger}length{template", bytes one char each; the
        /// person's templates on the terminal are deleted first, so it ends with those sent.
        /// </summary>
        public void EnviarDigitais(DadosEquipamento dadosEquipamento, List<DadosPessoa> pessoas, TipoTarefa tarefa)
        {
            var configuracao = Carregar(dadosEquipamento);
            // A disabled module returns without any request.
            if (!configuracao.ModuloBiometrico.Ativado)
                return;

            var tipo = configuracao.ModuloBiometrico.TipoBiometria;
            // Blocked people and people without templates are skipped, and only templates of the
            // configured type are sent; a person with none of that type still has their templates
            // deleted.
            var envios = pessoas.Where(x => x.Estado != DadosPessoa.EstadoPessoa.Bloqueado && x.Biometrias != null)
                .Select(x => Tuple.Create(Documento(x), x.Biometrias.Where(y => y.Tipo == tipo).ToList())).ToList();

            // The deletion comes first, so each person ends up with exactly the templates sent
            // here.
            ApagarDigitais(dadosEquipamento, envios.Select(x => x.Item1).ToList(), tarefa);

            int total = envios.Sum(x => x.Item2.Count), enviadas = 0;
            foreach (var envio in envios)
            {
                // The finger number sent is the template's position in the list, not its stored
                // finger.
                for (int dedo = 0; dedo < envio.Item2.Count; dedo++)
                {
                    string template = BYTES.GetString(envio.Item2[dedo].Template);
                    // A 498-byte template goes as "T]key}format}0}498{" followed by 498 chars, one
                    // per byte.
                    Enviar(PC_CMD_ENVIAR_BIOMETRIA, "T]" + envio.Item1 + "}" + RetornarTipoFormatoTemplate(tipo) + "}" + dedo + "}" + template.Length + "{" + template);
                    enviadas++;
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, enviadas, total), enviadas, total);
                }
            }
        }

        /// <summary>
        /// "G]key" gives the finger count, then "T]key}format}finger" each template as its 5-digit
        /// length, '{' and the template.
        /// </summary>
        public List<DadosPessoaBiometria> ReceberDigitais(DadosEquipamento dadosEquipamento, ref List<DadosPessoa> listaPessoas, TipoTarefa tarefa)
        {
            var configuracao = Carregar(dadosEquipamento);
            if (!configuracao.ModuloBiometrico.Ativado)
                throw new ComunicacaoException("Não foi possível receber digitais pois o módulo biométrico está desativado.");

            var tipo = configuracao.ModuloBiometrico.TipoBiometria;
            var chaves = ListarChavesComDigitais();
            var templates = new List<DadosPessoaBiometria>();

            // Only people in the caller's list whose key has templates on the terminal are asked.
            foreach (var pessoa in listaPessoas.Where(x => chaves.Contains(ModuloGeral.TirarZerosEsquerda(Documento(x)))))
            {
                string chave = Documento(pessoa);
                string quantidade = Enviar(PC_CMD_RECEBER_BIOMETRIA, "G]" + chave);
                // The count is the text after the first ']' of the "G" answer, for example 3 for
                // "...]3".
                for (int dedo = 0; dedo < int.Parse(quantidade.Substring(quantidade.IndexOf(']') + 1)); dedo++)
                {
                    string resposta = Enviar(PC_CMD_RECEBER_BIOMETRIA, "T]" + chave + "}" + RetornarTipoFormatoTemplate(tipo) + "}" + dedo);
                    // The template follows the first '{', and its length is the 5 characters
                    // before it: "...}00498{" gives 498.
                    int inicio = resposta.IndexOf('{');
                    templates.Add(new DadosPessoaBiometria
                    {
                        Tipo = tipo,
                        Template = BYTES.GetBytes(resposta.Substring(inicio + 1, int.Parse(resposta.Substring(inicio - 5, 5)))),
                        PessoaId = pessoa.Id,
                        Dedo = (TipoDedo)dedo,
                        TemplateCodigo = chave + "-" + dedo
                    });
                }
            }

            if (templates.Count == 0)
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há digitais a receber.", tarefa, MensagemComunicacao.TipoMensagem.Informacao), null);
            // The caller's list is not changed; only the templates read are returned.
            return templates;
        }

        /// <summary>
        /// "E]key" deletes all of a person's templates; people without any are skipped.
        /// </summary>
        public void ApagarDigitais(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            var configuracao = Carregar(dadosEquipamento);
            // A disabled module returns without any request.
            if (!configuracao.ModuloBiometrico.Ativado)
                return;

            // One listing per call decides which keys are worth a deletion request.
            var chaves = ListarChavesComDigitais();
            // Identifiers are reduced to digits and matched without leading zeros; the request
            // uses the digits as given.
            foreach (var chave in listaIdentificadores.Select(x => ModuloGeral.RetornarSomenteNumeros(x)).Where(x => chaves.Contains(ModuloGeral.TirarZerosEsquerda(x))))
                Enviar(PC_CMD_ENVIAR_BIOMETRIA, "E]" + chave);
        }

        #endregion
    }
}
