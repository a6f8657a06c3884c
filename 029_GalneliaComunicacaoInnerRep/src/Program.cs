/*
 * Runs one equipment communication job for a parent process over a named pipe. It connects as a
 * pipe client and reads one JSON request that holds the equipment data and a "tipo" operation
 * name. It then runs the matching InnerRepComunicacao call and replies with a
 * FINALIZAR_COMUNICACAO message carrying any results. While the job runs, each progress event is
 * forwarded as PROGRESSO_COMUNICACAO, and the process waits for a reply that can cancel the job.
 * Failures are reported on the same pipe, and once the pipe is created it is closed after success
 * or failure.
 */
using Newtonsoft.Json.Linq;
using Galnelia.Comunicacao.Pipes;
using System;
using System.Collections.Generic;

namespace Galnelia.Comunicacao.InnerRep
{
    public class Program
    {
        public static void Main(string[] args)
        {
            // With no arguments there is no pipe name, so the process exits without connecting or
            // replying.
            if (args.Length == 0) return;

            // Slashes are stripped from the first argument, so "/repPipe" becomes the pipe name
            // "repPipe".
            var pipeName = args[0].Replace("/", "");
            var pipe = new PipeClient(pipeName);

            try
            {
                pipe.Connect();

                var message = pipe.ReadMessage();
                // This key is looked up case-insensitively, while "tipo", "dados", "tarefa" and
                // the list keys below must match exactly. If the key is absent, GetValue yields
                // null, ToObject throws, and the catch block reports the error.
                var dadosEquipamento = message.GetValue("DadosEquipamento", StringComparison.OrdinalIgnoreCase).ToObject<DadosEquipamento>();

                var rep = new InnerRepComunicacao(dadosEquipamento);
                // The handler is attached before the switch so that progress from any operation
                // reaches the parent. Each progress message is a request and response pair: the
                // handler blocks on ReadMessage, so the parent must answer every
                // PROGRESSO_COMUNICACAO or the operation stalls. Any reply type other than
                // CANCELAR_COMUNICACAO lets the operation continue.
                rep.Mensagem += (equipamentoId, mensagem, arguments) =>
                {
                    pipe.SendMessage(new
                    {
                        Type = "PROGRESSO_COMUNICACAO",
                        EquipamentoId = equipamentoId,
                        Mensagem = mensagem,
                        Arguments = arguments
                    });

                    var reply = pipe.ReadMessage();
                    if(reply.Value<string>("Type") == "CANCELAR_COMUNICACAO")
                    {
                        rep.CancelarComunicacao();
                    }
                };

                // A missing or unrecognised "tipo" matches no case, so no FINALIZAR_COMUNICACAO is
                // sent and the pipe is simply closed.
                switch (message.Value<string>("tipo"))
                {
                    case "ENVIAR_DATA_HORA":
                        rep.EnviarDataHora();
                        pipe.SendMessage(new
                        {
                            Type = "FINALIZAR_COMUNICACAO"
                        });
                        break;
                    case "ENVIAR_PESSOAS_HORARIOS":
                        var dadosEnvioPessoas = message.GetValue("dados").ToObject<DadosEnvioPessoas>();
                        rep.EnviarPessoasHorarios(dadosEnvioPessoas);
                        pipe.SendMessage(new
                        {
                            Type = "FINALIZAR_COMUNICACAO"
                        });
                        break;
                    case "RECEBER_REGISTROS":
                        var tarefa = message.GetValue("tarefa").ToObject<TipoTarefa>();
                        var dadosRegistros = rep.ReceberRegistros(tarefa);
                        // Besides the records, this reply echoes back the equipment data read from
                        // the request.
                        pipe.SendMessage(new
                        {
                            Type = "FINALIZAR_COMUNICACAO",
                            ListaRegistros = dadosRegistros,
                            DadosEquipamento = dadosEquipamento
                        });

                        break;
                    case "LISTAR_PESSOAS":
                        tarefa = message.GetValue("tarefa").ToObject<TipoTarefa>();
                        var pessoas = rep.ListarPessoas(tarefa);

                        pipe.SendMessage(new
                        {
                            Type = "FINALIZAR_COMUNICACAO",
                            ListaPessoas = pessoas
                        });
                        break;
                    case "APAGAR_PESSOAS":
                        var dadosExclusaoPessoas = message.GetValue("dados").ToObject<DadosExclusaoPessoas>();
                        rep.ApagarPessoas(dadosExclusaoPessoas);
                        pipe.SendMessage(new
                        {
                            Type = "FINALIZAR_COMUNICACAO",
                        });
                        break;
                    case "ENVIAR_DIGITAIS":
                        pessoas = message.GetValue("listaPessoas").ToObject<List<DadosPessoa>>();
                        tarefa = message.GetValue("tarefa").ToObject<TipoTarefa>();
                        rep.EnviarDigitais(pessoas, tarefa);
                        pipe.SendMessage(new
                        {
                            Type = "FINALIZAR_COMUNICACAO",
                        });
                        break;
                    case "RECEBER_DIGITAIS":
                        pessoas = message.GetValue("listaPessoas").ToObject<List<DadosPessoa>>();
                        tarefa = message.GetValue("tarefa").ToObject<TipoTarefa>();
                        // The list is passed by ref, so ReceberDigitais may replace it, but only
                        // the returned biometrics are sent back.
                        var ListaDigitais = rep.ReceberDigitais(ref pessoas, tarefa);
                        pipe.SendMessage(new
                        {
                            Type = "FINALIZAR_COMUNICACAO",
                            ListaBiometrias = ListaDigitais
                        });
                        break;
                    case "RECEBER_STATUS_BOBINA":
                        var Bobina = rep.ReceberStatusBobina();

                        pipe.SendMessage(new
                        {
                            Type = "FINALIZAR_COMUNICACAO",
                            StatusBobina = Bobina
                        });

                        break;
                    case "APAGAR_DIGITAIS":
                        tarefa = message.GetValue("tarefa").ToObject<TipoTarefa>();
                        rep.ApagarDigitaisPessoas(message.GetValue("listaIdentificadores").ToObject<List<string>>(), tarefa);
                        pipe.SendMessage(new { Type = "FINALIZAR_COMUNICACAO" });
                        break;
                    case "ENVIAR_DADOS_AUTOMATICO":
                        rep.ProcessarListaEnvioAutomatico(message.GetValue("dados").ToObject<DadosEnvioAutomaticoGeral>());
                        pipe.SendMessage(new { Type = "FINALIZAR_COMUNICACAO" });
                        break;
                }
            }
            catch (Exception ex)
            {
                // Only exceptions outside these two types are logged through GravarErro, yet every
                // caught exception is still reported to the parent below.
                if (!(ex is ComunicacaoException) && !(ex is PessoasException))
                {
                    ModuloGeral.GravarErro(ex, null);
                }

                // Errors use the same closing type as success, with ErrorMessage added, so the
                // parent sees one final message either way.
                pipe.SendMessage(new
                {
                    Type = "FINALIZAR_COMUNICACAO",
                    ErrorMessage = ex.Message
                });
            }
            finally
            {
                // This runs after both success and failure, so the pipe is released whichever path
                // was taken.
                pipe.Close();
            }
        }
    }
}
