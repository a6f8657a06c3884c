/*
 * Wraps one device's WebSocket connection and exchanges JSON objects named by "cmd", or by "ret"
 * in some replies. A request is sent, then AguardarMensagem registers a callback under the command
 * name and polls until HandleMessage invokes and removes that callback, or until timeout or
 * cancellation. Unsolicited "reg" messages fill in the device details, are acknowledged and raise
 * Conectou. "sendlog" pushes are acknowledged. Close raises Desconectou only for registered
 * devices. Only one pending wait per command name is allowed.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Diagnostics;
using System.Linq;
using System.Text;
using System.Threading;
using WebSocketSharp;

namespace Evo
{
    public class EvoSocket
    {
        private readonly WebSocket m_webSocket;
        /// <summary>
        /// Command name to callback for its expected reply; an entry's removal signals the waiting
        /// thread that the reply arrived.
        /// </summary>
        private readonly ConcurrentDictionary<string, Action<JObject>> m_mensagensAguardando = new ConcurrentDictionary<string, Action<JObject>>();
        /// <summary>
        /// Static and shared across all sockets; a cancelling AguardarMensagem clears it and
        /// EvoServer's flag.
        /// </summary>
        public static bool ProcessoCancelado;
        /// <summary>
        /// Null until a "reg" message arrives, then the upper-cased "sn" value.
        /// </summary>
        public string NumeroSerial { get; set; }
        public string Modelo { get; set; }
        public string Firmware { get; set; }
        public string AlgoritmoDigitais { get; set; }
        public string Mac { get; set; }

        public event EventHandler<EvoConectouEventArgs> Conectou;
        public event EventHandler<EvoDesconectouEventArgs> Desconectou;

        public EvoSocket()
        {

        }

        /// <summary>
        /// Handlers run on the library's receive threads, while the public methods block their
        /// caller polling for replies.
        /// </summary>
        public EvoSocket(WebSocket webSocket)
        {
            webSocket.OnMessage += new EventHandler<MessageEventArgs>((sender, e) =>
            {
                HandleMessage(e.Data);
            });

            webSocket.OnClose += new EventHandler<CloseEventArgs>((sender, e) =>
            {
                HandleClose();
            });

            m_webSocket = webSocket;
        }

        /// <summary>
        /// Sends the local current time and waits up to 10 s for the settime reply. The wait throws
        /// on timeout. A reply whose "result" is not true throws EvoException.
        /// </summary>
        public void EnviarDataHora()
        {
            var enviarDataHora = new
            {
                cmd = ConstantesComunicacao.COMANDO_ENVIAR_DATA_HORA,
                datetime = DateTime.Now.ToString(ConstantesComunicacao.FORMATO_DATA_HORA)
            };
            EnviarMensagem(enviarDataHora);
            var enviouDataHora = false;
            AguardarMensagem(ConstantesComunicacao.COMANDO_ENVIAR_DATA_HORA, json =>
            {
                enviouDataHora = json.Value<bool>("result");
            }, ConstantesComunicacao.TIMEOUT_ENVIAR_DATA_HORA);

            if (!enviouDataHora)
            {
                throw new EvoException("Houve um erro ao enviar Data e Hora.");
            }
        }

        /// <summary>
        /// Processes employees one at a time, sending setuserinfo and waiting up to 15 s for each.
        /// The first invalid entry, rejection or timeout throws, leaving the employees already sent
        /// on the device.
        /// </summary>
        public void EnviarFuncionarios(List<DadosFuncionario> funcionarios)
        {
            var enviouPessoa = false;
            foreach (var funcionario in funcionarios)
            {
                // Must parse as uint, so "0012" becomes 12, while "-1" or "abc" throws.
                if (!uint.TryParse(funcionario.NumeroIdentificador, out var idPessoa))
                {
                    throw new EvoException($"O funcionario {funcionario.Nome} possui o Número Identificador inválido: {funcionario.NumeroIdentificador}");
                }

                // An empty or null provisional number is accepted and leaves numeroProvisorio at
                // 0; a non-empty value must parse.
                if (!uint.TryParse(funcionario.NumeroProvisorio, out var numeroProvisorio) &&
                    !string.IsNullOrEmpty(funcionario.NumeroProvisorio))

                {
                    throw new EvoException($"O funcionario {funcionario.Nome} possui o Número Provisório inválido: {funcionario.NumeroProvisorio}");
                }

                var request = new
                {
                    cmd = ConstantesComunicacao.COMANDO_ENVIAR_PESSOA,
                    enrollid = idPessoa,
                    name = funcionario.Nome,
                    admin = funcionario.Master != false ? 1 : 0,
                    record = numeroProvisorio == 0 ? idPessoa : numeroProvisorio,
                    pass = funcionario.Senha ?? 0,
                    privilege = 1
                };

                EnviarMensagem(request);

                // A fresh builder for each employee. The callback writes into it only on
                // rejection, so a non-empty builder after the wait means failure; the message uses
                // the enrollid echoed by the device.
                var mensagemRetorno = new StringBuilder();
                AguardarMensagem(ConstantesComunicacao.COMANDO_ENVIAR_PESSOA, json =>
                {
                    enviouPessoa = json.Value<bool>("result");

                    if (!enviouPessoa)
                    {
                        mensagemRetorno.Append("Falha ao enviar funcionário");
                        mensagemRetorno.Append(" ");
                        mensagemRetorno.Append(json.Value<uint>("enrollid"));
                        mensagemRetorno.Append(".");
                    }
                }, ConstantesComunicacao.TIMEOUT_ENVIAR_PESSOA);

                if (mensagemRetorno.Length > 0)
                {
                    throw new EvoException(mensagemRetorno.ToString());
                }
            }
        }

        /// <summary>
        /// Deletes all data (backupnum 13) for each number in turn and stops at the first rejection
        /// or timeout. uint.Parse throws FormatException, not EvoException, for a non-numeric
        /// entry.
        /// </summary>
        public void ApagarFuncionarios(List<string> funcionariosNumeros)
        {
            var apagouPessoa = false;
            foreach (var numero in funcionariosNumeros)
            {
                var request = new
                {
                    cmd = ConstantesComunicacao.COMANDO_APAGAR_PESSOA,
                    enrollid = uint.Parse(numero),
                    backupnum = (byte)BackupNum.TodosDados
                };

                EnviarMensagem(request);

                var mensagemRetorno = new StringBuilder();
                AguardarMensagem(ConstantesComunicacao.COMANDO_APAGAR_PESSOA, json =>
                {
                    apagouPessoa = json.Value<bool>("result");

                    if (!apagouPessoa)
                    {
                        mensagemRetorno.Append("Falha ao apagar funcionário com o número identificador");
                        mensagemRetorno.Append(" ");
                        mensagemRetorno.Append(numero);
                        mensagemRetorno.Append(".");
                    }
                }, ConstantesComunicacao.TIMEOUT_APAGAR_PESSOA);

                if (mensagemRetorno.Length > 0)
                {
                    throw new EvoException(mensagemRetorno.ToString());
                }
            }
        }

        /// <summary>
        /// Requests the user list with reload true, then waits up to 60 s per batch and hands each
        /// batch to the service, which fills pessoasEquipamento. After each batch it asks for the
        /// next with reload false. It stops once a batch reports count 0. The request sent in the
        /// final pass is not awaited.
        /// </summary>
        public List<string> LerFuncionariosEquipamento(EnvioFuncionarioService envioFuncionarioService)
        {
            var pessoasEquipamento = new List<string>();
            var totalFuncionarios = 0;
            var timeout = 60;
            var request = new
            {
                cmd = ConstantesComunicacao.COMANDO_BUSCAR_TODAS_PESSOAS,
                reload = true
            };

            EnviarMensagem(request);

            do
            {
                AguardarMensagem(ConstantesComunicacao.COMANDO_BUSCAR_TODAS_PESSOAS, json =>
                {
                    totalFuncionarios = json.Value<int>("count");
                    envioFuncionarioService.ProcessarFuncionariosLidosEquipamento(json, pessoasEquipamento);
                }, timeout);

                var  request2 = new
                {
                    cmd = ConstantesComunicacao.COMANDO_BUSCAR_TODAS_PESSOAS,
                    reload = false
                };
                
                EnviarMensagem(request2);
            }
            while (totalFuncionarios > 0);

            return pessoasEquipamento;
        }

        /// <summary>
        /// Requests new records, then waits up to 60 s per batch with cancellation ignored inside
        /// the wait. The service appends each batch's records to registros, and follow-up requests
        /// use newonly false. The loop ends when the list size equals the device's reported count.
        /// For example, count 250 arriving as 100, 100 and 50 ends after the third batch.
        /// </summary>
        public List<DadosRegistro> ReceberRegistros(RecebimentoRegistroService recebimentoRegistroService)
        {
            var registros = new List<DadosRegistro>();
            var totalRegistros = 0;
            int timeout = 60;

            var request = new
            {
                cmd = ConstantesComunicacao.COMANDO_RECEBER_NOVOS_REGISTROS,
                newonly = true
            };

            EnviarMensagem(request);

            do
            {
                AguardarMensagem(ConstantesComunicacao.COMANDO_RECEBER_NOVOS_REGISTROS, json =>
                {
                    totalRegistros = json.Value<int>("count");
                    recebimentoRegistroService.ProcessarRegistrosRecebidos(json, registros);
                }, timeout, true);
                // Cancellation is checked only between batches; it returns the records gathered so
                // far without clearing the flag.
                if (ProcessoCancelado)
                {
                    return registros;
                }

                // Reassignment compiles because an anonymous type with the same property names,
                // types and order is the same type.
                request = new
                {
                    cmd = ConstantesComunicacao.COMANDO_RECEBER_NOVOS_REGISTROS,
                    newonly = false
                };

                EnviarMensagem(request);
            }
            while (totalRegistros != registros.Count);

            return registros;
        }

        /// <summary>
        /// Parses the message and keys it by "cmd", falling back to "ret". A pending waiter's
        /// callback runs before its entry is removed, so the waiting thread sees the callback's
        /// results once it resumes. Unmatched messages fall through to the registration and
        /// log-push handling.
        /// </summary>
        protected void HandleMessage(string data)
        {
            var json = (JObject)JsonConvert.DeserializeObject(data);

            var mensagem = json.Value<string>("cmd") ?? json.Value<string>("ret");

            if (m_mensagensAguardando.TryGetValue(mensagem, out var action))
            {
                action(json);
                m_mensagensAguardando.TryRemove(mensagem, out _);
                return;
            }

            switch (mensagem)
            {
                case ConstantesComunicacao.COMANDO_REGISTRAR_CONEXAO:
                    // Upper-cased so it matches EvoServer.BuscarSocket, which upper-cases the
                    // serial it looks up.
                    NumeroSerial = json.Value<string>("sn").ToUpper();

                    var devInfo = json["devinfo"].ToObject<JObject>();
                    Modelo = devInfo["modelname"].Value<string>();
                    Firmware = devInfo["firmware"].Value<string>();
                    AlgoritmoDigitais = devInfo["fpalgo"].Value<string>();
                    Mac = devInfo["mac"].Value<string>();

                    // The acknowledgement is sent before Conectou is raised; Conectou makes the
                    // server store this socket.
                    EnviarMensagem(new
                    {
                        cmd = "reg",
                        ret = true,
                        result = true
                    });
                    OnConectou(new EvoConectouEventArgs
                    {
                        NumeroSerial = NumeroSerial
                    });

                    break;

                case ConstantesComunicacao.COMANDO_ENVIAR_REGISTRO:
                    // Acknowledges a pushed log batch by echoing its count and logindex with the
                    // current time; the pushed records themselves are not kept here.
                    EnviarMensagem(new
                    {
                        cmd = ConstantesComunicacao.COMANDO_ENVIAR_REGISTRO,
                        result = true,
                        count = json.Value<int>("count"),
                        logindex = json.Value<int>("logindex"),
                        datetime = DateTime.Now.ToString(ConstantesComunicacao.FORMATO_DATA_HORA)
                    });
                    break;
            }
        }

        /// <summary>
        /// A connection that never registered has no serial and was never stored by the server, so
        /// no event is raised.
        /// </summary>
        protected void HandleClose()
        {
            if (string.IsNullOrEmpty(NumeroSerial))
            {
                return;
            }

            OnDesconectou(new EvoDesconectouEventArgs
            {
                NumeroSerial = NumeroSerial
            });
        }

        protected void OnConectou(EvoConectouEventArgs e)
        {
            Conectou?.Invoke(this, e);
        }

        protected void OnDesconectou(EvoDesconectouEventArgs e)
        {
            Desconectou?.Invoke(this, e);
        }

        /// <summary>
        /// Drops the message without error when the socket is not open; the wait that follows then
        /// ends by timeout.
        /// </summary>
        private void EnviarMensagem(object mensagem)
        {
            if (m_webSocket.ReadyState == WebSocketState.Open)
            {
                m_webSocket.Send(JsonConvert.SerializeObject(mensagem));
            }
        }

        /// <summary>
        /// Registering fails with EvoException if a wait for the same command is already pending.
        /// It then polls every 10 ms, and a 15 s timeout gives roughly 1500 checks. Unless
        /// ignoraCancelamento is set, a raised flag clears both classes' flags, drops the entry and
        /// throws EvoCancellationException. Completion is detected by the entry's absence. On
        /// timeout the entry is removed and EvoException is thrown.
        /// </summary>
        private void AguardarMensagem(string mensagem, Action<JObject> callback, int timeoutSegundos = 10, bool ignoraCancelamento = false)
        {
            if (!m_mensagensAguardando.TryAdd(mensagem, callback))
            {
                throw new EvoException("Falha ao receber mensagem do equipamento.");
            }

            var stopWatch = Stopwatch.StartNew();
            var timeout = TimeSpan.FromSeconds(timeoutSegundos);
            while (stopWatch.Elapsed < timeout)
            {
                if (ProcessoCancelado&& !ignoraCancelamento)
                {
                    EvoSocket.ProcessoCancelado = false;
                    EvoServer.ProcessoCancelado = false;
                    m_mensagensAguardando.TryRemove(mensagem, out _);
                    throw new EvoCancellationException();
                }
                if (!m_mensagensAguardando.ContainsKey(mensagem))
                {
                    return;
                }
                Thread.Sleep(10);
            }
            m_mensagensAguardando.TryRemove(mensagem, out _);
            throw new EvoException("Tempo limite excedido.");
        }

        private enum BackupNum : byte
        {
            Digital1 = 0,
            Digital2 = 1,
            Digital3 = 2,
            Digital4 = 3,
            Digital5 = 4,
            Digital6 = 5,
            Digital7 = 6,
            Digital8 = 7,
            Digital9 = 8,
            Digital10 = 9,
            Senha = 10,
            Cartao = 11,
            TodasDigitais = 12,
            TodosDados = 13,
            FaceEstatica1 = 20,
            FaceEstatica2 = 21,
            FaceEstatica3 = 22,
            FaceEstatica4 = 23,
            FaceEstatica5 = 24,
            FaceEstatica6 = 25,
            FaceEstatica7 = 26,
            FaceEstatica8 = 27,
            Palma1 = 30,
            Palma2 = 31,
            Palma3 = 32,
            Palma4 = 33,
            Palma5 = 34,
            Palma6 = 35,
            Palma7 = 36,
            Palma8 = 37,
            Face = 50,
        }
    }
}
