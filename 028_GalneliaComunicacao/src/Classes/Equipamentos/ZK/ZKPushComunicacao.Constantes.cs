/*
 * Serves the HTTP side of the ZK push exchange and turns each outgoing command into a request that
 * blocks until the device answers. A caller's EnviarComando puts the command text into the single
 * PedidoComunicacao slot and then waits in AguardarResposta. While it waits, ProcessarPedido
 * answers the device's polls: /iclock/getrequest hands the command over, /iclock/querydata adds
 * returned rows to DadosResposta, and /iclock/devicecmd stores the result line and marks the
 * request Concluido. AguardarResposta then reads each Return code and throws on a negative one.
 * The splitting helpers turn line, '&', tab and '=' separated text into dictionaries for the rest
 * of the class.
 */
using System;
using System.Collections.Generic;
using System.Net;
using System.Text;
using System.Threading;

namespace Galnelia.Comunicacao.Classes.Equipamentos.ZK
{
    partial class ZKPushComunicacao
    {
        /// <summary>
        /// Start of the current wait. AguardarResposta sets it, and /iclock/ping and
        /// /iclock/querydata move it forward, so a device that keeps sending data or pings extends
        /// the 10-second timeout.
        /// </summary>
        private DateTime TempoAguardar { get; set; }

        /// <summary>
        /// The one command currently in flight. Each EnviarComando replaces it, so only one command
        /// at a time can be pending or answered.
        /// </summary>
        private ZKPushPedido PedidoComunicacao { get; set; }

        /// <summary>
        /// State of one command as it moves between the caller thread and the HTTP handler. Comando
        /// is sent to the device, ComandoResposta holds the device's result text, and DadosResposta
        /// gathers the data rows.
        /// </summary>
        public class ZKPushPedido
        {
            public string Comando { get; set; }

            public TComandoEstado ComandoEstado { get; set; }

            public string ComandoResposta { get; set; }

            public string DadosResposta { get; set; }

            /// <summary>
            /// Moves forward only: AguardandoEnvio when created, Enviado once getrequest has handed
            /// it out, and Concluido when devicecmd posts the result.
            /// </summary>
            public enum TComandoEstado
            {
                AguardandoEnvio,
                Enviado,
                Concluido,
            }
        }

        /// <summary>
        /// Batch sizes that DividirLista uses to split bulk person and template operations into
        /// separate round trips.
        /// </summary>
        public class Constantes
        {
            public const int PACOTE_PESSOAS = 50;
            public const int PACOTE_PESSOAS_EXCLUSAO = 25;
            public const int PACOTE_DIGITAIS_EXCLUSAO = 10;
        }

        /// <summary>
        /// Joins several commands into one getrequest reply, and separates data chunks when several
        /// querydata posts add to DadosResposta.
        /// </summary>
        private const string LINE_BREAK = "\r\n";

        /// <summary>
        /// Serializes device requests so that only one HTTP request at a time reads or changes
        /// PedidoComunicacao and TempoAguardar.
        /// </summary>
        private readonly object m_lockPedido = new object();

        /// <summary>
        /// Entry point for each HTTP request the device makes. It reads the body, picks a reply
        /// from the URL path and updates the pending command. Every request, whatever its path,
        /// refreshes m_ultimaComunicacao, which MonitorarComunicacao uses to decide whether the
        /// device is connected.
        /// </summary>
        public void ProcessarPedido(HttpListenerContext contexto)
        {
            m_ultimaComunicacao = DateTime.Now;

            var request = contexto.Request;

            // The body is read into a fixed 262,144-byte buffer. Reading stops when the buffer is
            // full, so any bytes past that size are never read.
            byte[] inputBuffer = new byte[262_144]; //256 KB
            int inputCount = 0, lidos;
            // Stream.Read may return fewer bytes than asked, so the loop keeps reading until it
            // gets 0 (end of body) or the buffer is full.
            while (inputCount < inputBuffer.Length && (lidos = request.InputStream.Read(inputBuffer, inputCount, inputBuffer.Length - inputCount)) > 0)
            {
                inputCount += lidos;
            }
            // The body is decoded as ASCII, so any byte above 127 becomes '?'. Templates and rows
            // arrive as base64 or plain text.
            var inputData = Encoding.ASCII.GetString(inputBuffer, 0, inputCount);

            var url = request.RawUrl;

            // The URL checks run in this order and the first substring match wins. A URL that
            // matches none of them gets "OK".
            lock (m_lockPedido)
            {
                if (url.Contains("/iclock/registry"))
                {
                    // The registry code is the local time formatted as month, day, hour, minute
                    // and second, so it is ten digits long.
                    var codigo = DateTime.Now.ToString("MMddHHmmss");
                    ResponderPedido(contexto, "RegistryCode=" + codigo);
                    return;
                }

                if (url.Contains("/iclock/push"))
                {
                    var dados = ConfigurarParametrosPush();
                    ResponderPedido(contexto, dados);
                    return;
                }

                // Delivers the pending command at most once. Setting Enviado before replying makes
                // later polls get "OK" until a new command is queued.
                if (url.Contains("/iclock/getrequest"))
                {
                    if (PedidoComunicacao?.ComandoEstado == ZKPushPedido.TComandoEstado.AguardandoEnvio)
                    {
                        PedidoComunicacao.ComandoEstado = ZKPushPedido.TComandoEstado.Enviado;
                        ResponderPedido(contexto, PedidoComunicacao.Comando);
                    }
                    else
                    {
                        ResponderPedido(contexto, "OK");
                    }
                    return;
                }

                // A ping while a command is pending pushes the timeout back in AguardarResposta.
                if (url.Contains("/iclock/ping"))
                {
                    TempoAguardar = DateTime.Now;
                    ResponderPedido(contexto, "OK");
                    return;
                }

                // Completion signal: the body holds one or more result lines with &-separated
                // fields, such as Return=..., which AguardarResposta checks. Without a pending
                // request the body is thrown away.
                if (url.Contains("/iclock/devicecmd"))
                {
                    if (PedidoComunicacao != null)
                    {
                        PedidoComunicacao.ComandoEstado = ZKPushPedido.TComandoEstado.Concluido;
                        PedidoComunicacao.ComandoResposta = inputData;
                    }
                    ResponderPedido(contexto, "OK");
                    return;
                }

                // Large query results may come in several posts. Each post is appended to
                // DadosResposta, and every post also resets the timeout window.
                if (url.Contains("/iclock/querydata"))
                {
                    TempoAguardar = DateTime.Now;
                    if (PedidoComunicacao != null)
                    {
                        if (!string.IsNullOrEmpty(PedidoComunicacao.DadosResposta))
                        {
                            // CRLF goes only between chunks, so the first chunk gets no leading
                            // line break. DividirTexto later splits on CR and LF anyway.
                            PedidoComunicacao.DadosResposta += LINE_BREAK;
                        }

                        PedidoComunicacao.DadosResposta += inputData;
                    }
                    ResponderPedido(contexto, "OK");
                    return;
                }

                // Time-sync request. The reply carries the current UTC time in the device's packed
                // seconds format from RetornarDataHoraEmSegundos.
                if (url.Contains("type=time"))
                {
                    ResponderPedido(contexto, $"DateTime={RetornarDataHoraEmSegundos()}");
                    return;
                }

                // Unknown paths still get a 200 response with "OK", so the device is not left
                // waiting.
                ResponderPedido(contexto, "OK");
            }
        }

        /// <summary>
        /// Writes the reply as UTF-8 with an exact Content-Length. Closing OutputStream finishes
        /// the HttpListener response, so this must be called once per request.
        /// </summary>
        private void ResponderPedido(HttpListenerContext contexto, string dados)
        {
            byte[] buffer = Encoding.UTF8.GetBytes(dados);
            var response = contexto.Response;
            // Asks the device to drop the connection after each reply, so every poll opens a new
            // request.
            response.Headers.Add("Connection", "close");
            response.ContentType = "text/plain;charset=UTF-8";
            response.ContentLength64 = buffer.Length;
            response.OutputStream.Write(buffer, 0, buffer.Length);
            response.OutputStream.Close();
        }

        /// <summary>
        /// Builds the option block returned to /iclock/push, one Key=Value per line using
        /// Environment.NewLine. All values are fixed in code.
        /// </summary>
        public string ConfigurarParametrosPush()
        {
            var data = new StringBuilder();
            data.AppendLine("ServerVersion=3.0.1");
            data.AppendLine("ServerName=ADMS");
            data.AppendLine("PushVersion=3.0.1");
            data.AppendLine("ErrorDelay=15");
            data.AppendLine("RequestDelay=1");
            data.AppendLine("TransInterval=1");
            data.AppendLine("TransTables=Transaction");
            data.AppendLine("TimeZone=-3");

            data.AppendLine("RealTime=1");
            data.AppendLine("TimeoutSec=10"); //Timeout para todos os comandos
            return data.ToString();
        }

        /// <summary>
        /// Queues a command and blocks the calling thread until the device finishes it or the wait
        /// times out. If a callback is given, it runs once for each non-empty line of the collected
        /// data, in the order received. A failed wait throws from AguardarResposta before any
        /// callback runs.
        /// </summary>
        private void EnviarComando(string comando, Action<string> resposta = null)
        {
            // The new request starts as AguardandoEnvio with no data. This replaces any earlier
            // request, so results from a previous command do not carry over.
            PedidoComunicacao = new ZKPushPedido { Comando = comando };
            AguardarResposta();

            // When there is no callback, the caller reads PedidoComunicacao.DadosResposta directly
            // after this returns.
            if (resposta != null)
            {
                if (PedidoComunicacao.DadosResposta != null)
                {
                    foreach (var item in DividirTexto(PedidoComunicacao.DadosResposta))
                    {
                        resposta(item);
                    }
                }
            }
        }

        /// <summary>
        /// Numbers each command in list order, starting at 1, and sends them all as one batch. For
        /// example, ["A","B"] becomes "C:1:A\r\nC:2:B". Single commands elsewhere write their own
        /// "C:1:" prefix.
        /// </summary>
        private void EnviarListaComandos(List<string> listaComandos, Action<string> resposta = null)
        {
            var lista = new List<string>();
            var count = 0;
            foreach (var item in listaComandos)
            {
                count++;
                lista.Add($"C:{count}:{item}");
            }
            var comando = String.Join(LINE_BREAK, lista);

            EnviarComando(comando, resposta);
        }

        /// <summary>
        /// Polls every 100 ms until ProcessarPedido marks the request Concluido. It throws
        /// ComunicacaoException if 10 seconds pass with no ping or querydata, or if any result line
        /// has a negative Return.
        /// </summary>
        private void AguardarResposta()
        {
            // Turns a device return code into a Portuguese message. Codes without a case return
            // the numeric code in the text.
            string GetErrorString(int errorCode)
            {
                switch (errorCode)
                {
                    case -1: return "Envio falhou";
                    case -2: return "Sem resposta";
                    case -3: return "Erro de memória";
                    case -4: return "Falhou extração";
                    case -5: return "Erro de tamanho de dados";
                    case -6: return "Tamanho de extração diferente do tamanho real";
                    case -7: return "Comando repetido";
                    case -8: return "Conexão não autorizada";
                    case -9: return "Erro de paridade (CRC)";
                    case -10: return "Dados da API incorretos";
                    case -11: return "Parâmetro incorreto";
                    case -12: return "Erro execução do comando";
                    case -13: return "Erro comando incorreto";
                    case -14: return "Password incorreta";
                    case -15: return "Erro de escrita";
                    case -16: return "Erro de leitura";
                    case -17: return "Arquivo inexistente";
                    case -18: return "Falta de memória";
                    case -19: return "Erro de paridade";
                    case -20: return "Tamanho de dados recebidos incorreto";
                    case -21: return "Dispositivo sem informação de plataforma";
                    case -22: return "Atualize o firmware, plataforma incorreta";
                    case -23: return "Instale versão anterior de firmware";
                    case -24: return "Erro de ponteiro de arquivo";
                    case -25: return "Nome do arquivo ´deve ser emfw.cfg";
                    case -26: return "Template imp digital tamanho é zero";
                    case -27: return "Digital sem PIN";
                    case -28: return "Commmand open door em horário normal";
                    case -100: return "Estrutura de tabela inexistente";
                    case -101: return "Tabela sem segmento de condição";
                    case -102: return "Campo de soma da tabela incorreto";
                    case -103: return "Seqência de campos da tabela incorreta";
                    case -104: return "Dados de tempo real incorretos";
                    case -105: return "Erro de separação de dados";
                    case -106: return "Dados maiores que 4 MB";
                    case -107: return "Erro estrutura de dados";
                    case -108: return "Opção inválida";
                    case -201: return "Erro leitura biblioteca";
                    case -202: return "Erro chamada interface";
                    case -203: return "Erro inicialização comunicação";
                    case -206: return "Erro partida serial";
                    case -301: return "Versão TCP/IP falhou";
                    case -601: return "Reervado para firmware";
                    case -603: return "Ponteiro inválido";
                    case -604: return "Falta memória";
                    case -609: return "Ponteiro inválido";
                    case -612: return "Falha salvar parãmetro";
                    case -614: return "Falhacancelamento remoto de alarme";
                    case -615: return "Falha de reboot remoto";
                    case -616: return "Abertura remota falhou";
                    case -618: return "Erro formato URL";
                    case -619: return "Erro de firmware, parâmetro nulo";
                    case -620: return "Dados do servidor em formato oncorreto";
                    case -621: return "Campo não implementado";
                    case -628: return "Falha carregamento template";
                    case -629: return "Nome de tabela incorreto";
                    case -630: return "Erro execução comando";
                    case -631: return "Erro tamanho base64";
                    case -632: return "Erro nome arquivo";
                    case -708: return "Comando não implementado";
                    case -709: return "Erro de opções";
                    case -720: return "Erro atualização firmware";
                    case -722: return "Erro de carregamento de dados";
                    case -723: return "Reservado";
                    case -724: return "Reservado";
                    case -725: return "Final tempo espera";
                    case -726: return "Servidor envia HTTP inválido";
                    case -727: return "Reservado";
                    case -728: return "Contagem de dados incorreta";
                    case -729: return "Reservado";
                    case -730: return "Servidor não responde";
                    case -731: return "Erro de dados do servidor";
                    case -732: return "Reservado";
                    case -801: return "Formato incorreto de comando";
                    default: return $"Código Erro: {errorCode}";
                }
            }

            TempoAguardar = DateTime.Now;
            // TempoAguardar can be moved forward by the HTTP thread while this loop runs, so the
            // 10-second limit counts from the most recent ping or data post.
            while (PedidoComunicacao.ComandoEstado != ZKPushPedido.TComandoEstado.Concluido && DateTime.Now.Subtract(TempoAguardar).TotalSeconds < 10)
            {
                Thread.Sleep(100);                
            }

            // Still not Concluido means the device never posted to devicecmd within the window.
            if (PedidoComunicacao.ComandoEstado != ZKPushPedido.TComandoEstado.Concluido)
            {
                throw new ComunicacaoException("Não foi possível conectar com o equipamento");
            }

            // One dictionary per result line, so a multi-command batch is checked line by line.
            // The first negative Return stops the check by throwing.
            foreach (var comandoResposta in TratarComandoResposta(PedidoComunicacao.ComandoResposta))
            {
                var retorno = Convert.ToInt32(comandoResposta["Return"]);
                if (retorno < 0)
                {
                    throw new ComunicacaoException(GetErrorString(retorno));
                }
            }
        }

        /// <summary>
        /// Splits text into lines and each line into '&amp;'-separated Key=Value pairs. For
        /// example, "ID=1&amp;Return=0" gives {ID:"1", Return:"0"}.
        /// </summary>
        private List<Dictionary<string, string>> TratarComandoResposta(string texto)
        {
            var lista = new List<Dictionary<string, string>>();
            foreach (var linha in DividirTexto(texto))
            {
                var divisao = linha.Split('&');
                lista.Add(TratarListaChaveValor(divisao));
            }
            return lista;
        }

        /// <summary>
        /// Parses one data row whose fields are tab-separated Key=Value pairs.
        /// </summary>
        private Dictionary<string, string> TratarDadosRecebidos(string texto)
        {
            var dados = texto.Split('\t');
            var dicionario = TratarListaChaveValor(dados);
            return dicionario;
        }

        /// <summary>
        /// Builds a dictionary from Key=Value strings. A string with no '=' maps to an empty value.
        /// Dictionary.Add throws ArgumentException if the same key appears twice in one row.
        /// </summary>
        private Dictionary<string, string> TratarListaChaveValor(string[] listaChaveValor)
        {
            var dicionario = new Dictionary<string, string>();
            foreach (var linha in listaChaveValor)
            {
                // Splits only at the first '=', so a value keeps any later '=' characters, such as
                // base64 padding: "Template=QUJD==" keeps "QUJD==".
                var chaveValor = linha.Split(new[] { '=' }, 2);
                dicionario.Add(chaveValor[0], chaveValor.Length > 1 ? chaveValor[1] : string.Empty);
            }
            return dicionario;
        }

        /// <summary>
        /// CR and LF are separate delimiters and empty entries are dropped, so CRLF, bare LF and
        /// blank lines all give just the non-empty lines.
        /// </summary>
        private string[] DividirTexto(string texto)
        {
            return texto.Split(new[] { "\r", "\n" }, StringSplitOptions.RemoveEmptyEntries);
        }
    }
}
