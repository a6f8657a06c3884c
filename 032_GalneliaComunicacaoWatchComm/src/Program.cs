/*
 * Runs one equipment communication job for another process over a named pipe, taking the pipe name
 * from the first argument. It connects, reads a single request whose Type picks the
 * WatchCommComunicacao operation to run, and answers with a FINALIZAR_COMUNICACAO message that
 * carries any result. While the operation runs, each progress event is forwarded over the pipe and
 * a reply is read back, so the other side can cancel partway through. Failures are reported as the
 * same finishing message with an Erro field, and the pipe, once created, is closed on every path.
 */
using Galnelia.Comunicacao.Pipes;
using System;
using System.Collections.Generic;

namespace Galnelia.Comunicacao.WatchComm
{
    class Program
    {
        static void Main(string[] args)
        {
            // Without a pipe name there is no one to report to, so the process exits before any
            // pipe is created.
            if (args.Length == 0)
                return;

            // Slashes are removed from the argument, so "/pipe1" becomes "pipe1".
            string pipeName = args[0].Replace("/", "");

            // The pipe is created outside the try block so that the catch and finally blocks can
            // use it; an exception from this constructor leaves Main unreported.
            PipeClient pipe = new PipeClient(pipeName);
            try
            {
                WatchCommComunicacao watchComm = new WatchCommComunicacao();

                pipe.Connect();

                // Each progress event sends a message and then blocks on ReadMessage, so the other
                // side must answer every PROGRESSO_COMUNICACAO or the running operation stalls.
                // Any reply whose Type is not CANCELAR_COMUNICACAO lets the operation go on.
                watchComm.Mensagem += (equipamentoId, mensagem, arguments) =>
                {
                    pipe.SendMessage(new
                    {
                        Type = "PROGRESSO_COMUNICACAO",
                        EquipamentoId = equipamentoId,
                        Mensagem = mensagem,
                        Arguments = arguments
                    });
                    var json = pipe.ReadMessage();
                    if (json.Value<string>("Type") == "CANCELAR_COMUNICACAO")
                    {
                        // Asks watchComm to cancel; the handler then returns to the operation that
                        // raised the event.
                        watchComm.CancelarComunicacao();
                    }
                };

                // Exactly one request is handled per process run; after its reply the process
                // ends.
                var mensagem = pipe.ReadMessage();

                // DadosEquipamento is read before the switch for every Type, so every request must
                // carry it, even the two that never pass it on. A missing field makes GetValue
                // return null, ToObject then throws, and the catch block sends the error reply.
                var DadosEquipamento = mensagem.GetValue("DadosEquipamento").ToObject<DadosEquipamento>();

                // A Type that matches no case sends no FINALIZAR_COMUNICACAO; the pipe is simply
                // closed in finally.
                switch (mensagem.Value<string>("Type"))
                {
                    case "ENVIAR_DATA_HORA":
                        {
                            watchComm.EnviarDataHora(DadosEquipamento);
                            pipe.SendMessage(new
                            {
                                Type = "FINALIZAR_COMUNICACAO"
                            });
                        }
                        break;
                    case "ENVIAR_CONFIGURACOES":
                        {
                            // DadosAntigo is a second equipment snapshot sent along with the
                            // current one.
                            var DadosAntigo = mensagem.GetValue("DadosAntigo").ToObject<DadosEquipamento>();

                            watchComm.EnviarConfiguracoes(DadosEquipamento, DadosAntigo);
                            pipe.SendMessage(new
                            {
                                Type = "FINALIZAR_COMUNICACAO"
                            });
                        }
                        break;
                    case "ENVIAR_EMPREGADOR":
                        {
                            var DadosEmpregador = mensagem.GetValue("DadosEmpregador").ToObject<DadosEmpregador>();

                            watchComm.EnviarEmpregador(DadosEquipamento, DadosEmpregador);
                            pipe.SendMessage(new
                            {
                                Type = "FINALIZAR_COMUNICACAO"
                            });
                        }
                        break;
                    case "ENVIAR_DIGITAIS":
                        {
                            // Tarefa is converted from its JSON value to TipoTarefa and passed
                            // with the person list.
                            var Tarefa = mensagem.GetValue("Tarefa").ToObject<TipoTarefa>();
                            var ListaPessoas = mensagem.GetValue("ListaPessoas").ToObject<List<DadosPessoa>>();

                            watchComm.EnviarDigitais(DadosEquipamento, ListaPessoas, Tarefa);
                            pipe.SendMessage(new
                            {
                                Type = "FINALIZAR_COMUNICACAO"
                            });
                        }
                        break;
                    case "ENVIAR_PESSOAS_HORARIOS":
                        {
                            // This case and ENVIAR_DADOS_AUTOMATICO take all their input from
                            // their own field; the equipment data read above is not passed on.
                            var DadosEnvioPessoas = mensagem.GetValue("DadosEnvioPessoas").ToObject<DadosEnvioPessoas>();

                            watchComm.EnviarPessoasHorarios(DadosEnvioPessoas);
                            pipe.SendMessage(new
                            {
                                Type = "FINALIZAR_COMUNICACAO"
                            });
                        }
                        break;
                    case "ENVIAR_DADOS_AUTOMATICO":
                        {
                            var DadosEnvio = mensagem.GetValue("DadosEnvio").ToObject<DadosEnvioAutomaticoGeral>();

                            watchComm.ProcessarListaEnvioAutomatico(DadosEnvio);
                            pipe.SendMessage(new
                            {
                                Type = "FINALIZAR_COMUNICACAO"
                            });
                        }
                        break;
                    case "RECEBER_DIGITAIS":
                        {
                            var Tarefa = mensagem.GetValue("Tarefa").ToObject<TipoTarefa>();
                            var ListaPessoas = mensagem.GetValue("ListaPessoas").ToObject<List<DadosPessoa>>();

                            // ListaPessoas is passed by ref, so ReceberDigitais may replace it,
                            // but only the returned DigitaisRecebidas list goes back in the reply.
                            List<DadosPessoaBiometria> DigitaisRecebidas = watchComm.ReceberDigitais(DadosEquipamento, ref ListaPessoas, Tarefa);
                            pipe.SendMessage(new
                            {
                                Type = "FINALIZAR_COMUNICACAO",
                                DigitaisRecebidas = DigitaisRecebidas,
                            });
                        }
                        break;
                    case "RECEBER_STATUS":
                        {
                            var DadosAdicionais = mensagem.GetValue("DadosAdicionais").ToObject<DadosConfiguracoesAdicionais>();

                            // DadosAdicionais is sent to the equipment and the returned
                            // configuration is a list of key/value pairs, serialized as such into
                            // Configuracoes.
                            List<KeyValuePair<string, string>> ConfiguracoesEquipamento = watchComm.EnviarReceberConfiguracoesAdicionais(DadosEquipamento, DadosAdicionais);

                            pipe.SendMessage(new
                            {
                                Type = "FINALIZAR_COMUNICACAO",
                                Configuracoes = ConfiguracoesEquipamento,
                            });
                        }
                        break;
                    case "RECEBER_STATUS_BOBINA":
                        {
                            // The bobina status comes back as a single string and is returned as
                            // StatusBobina.
                            string statusBobinta = watchComm.ReceberStatusBobina(DadosEquipamento);
                            pipe.SendMessage(new
                            {
                                Type = "FINALIZAR_COMUNICACAO",
                                StatusBobina = statusBobinta,
                            });
                        }
                        break;
                    case "RECEBER_CONFIGURACOES":
                        {
                            // Nothing is returned here; the reply is taken from
                            // DadosEquipamento.Configuracao after the call, so the result is
                            // expected to be written into the object passed in.
                            watchComm.ReceberConfiguracoes(DadosEquipamento);
                            pipe.SendMessage(new
                            {
                                Type = "FINALIZAR_COMUNICACAO",
                                Configuracoes = DadosEquipamento.Configuracao,
                            });
                        }
                        break;
                    case "RECEBER_EMPREGADOR":
                        {
                            // The employer data read from the equipment is returned whole as
                            // DadosEmpregador.
                            DadosEmpregador DadosEmpregador = watchComm.ReceberEmpregador(DadosEquipamento);
                            pipe.SendMessage(new
                            {
                                Type = "FINALIZAR_COMUNICACAO",
                                DadosEmpregador = DadosEmpregador,
                            });
                        }
                        break;
                    case "RECEBER_REGISTROS":
                        {
                            var Tarefa = mensagem.GetValue("Tarefa").ToObject<TipoTarefa>();
                            // The offline records read from the equipment are serialized into
                            // Registros.
                            List<DadosRegistroOffline> Registros = watchComm.ReceberRegistros(DadosEquipamento, Tarefa);
                            pipe.SendMessage(new
                            {
                                Type = "FINALIZAR_COMUNICACAO",
                                Registros = Registros,
                            });
                        }
                        break;
                    case "LISTAR_PESSOAS":
                        {
                            var Tarefa = mensagem.GetValue("Tarefa").ToObject<TipoTarefa>();
                            // The person list read from the equipment is returned as ListaPessoas.
                            List<DadosPessoa> ListaPessoas = watchComm.ListarPessoas(DadosEquipamento, Tarefa);
                            pipe.SendMessage(new
                            {
                                Type = "FINALIZAR_COMUNICACAO",
                                ListaPessoas = ListaPessoas,
                            });
                        }
                        break;
                    case "APAGAR_PESSOAS":
                        {
                            var Tarefa = mensagem.GetValue("Tarefa").ToObject<TipoTarefa>();
                            // People are chosen by string identifiers, deserialized from
                            // ListaIdentificadores.
                            var ListaIdentificadores = mensagem.GetValue("ListaIdentificadores").ToObject<List<string>>();
                            watchComm.ApagarPessoas(DadosEquipamento, ListaIdentificadores, Tarefa);
                            pipe.SendMessage(new
                            {
                                Type = "FINALIZAR_COMUNICACAO"
                            });
                        }
                        break;
                    case "APAGAR_DIGITAIS":
                        {
                            var Tarefa = mensagem.GetValue("Tarefa").ToObject<TipoTarefa>();
                            // Fingerprints are chosen the same way, by the string identifiers in
                            // ListaIdentificadores.
                            var ListaIdentificadores = mensagem.GetValue("ListaIdentificadores").ToObject<List<string>>();
                            watchComm.ApagarDigitais(DadosEquipamento, ListaIdentificadores, Tarefa);
                            pipe.SendMessage(new
                            {
                                Type = "FINALIZAR_COMUNICACAO"
                            });
                        }
                        break;
                }

            }
            catch (Exception ex)
            {
                // ComunicacaoException and PessoasException are not passed to GravarErro; every
                // other exception is recorded there, and all of them are still reported over the
                // pipe.
                if (!(ex is ComunicacaoException) && !(ex is PessoasException))
                {
                    ModuloGeral.GravarErro(ex, null);
                }
                // The error reply uses the same Type as a normal finish, so the other side stops
                // waiting the same way and finds the message in Erro.
                pipe.SendMessage(new
                {
                    Type = "FINALIZAR_COMUNICACAO",
                    Erro = ex.Message
                });
            }
            finally
            {
                // Runs after success, failure or an unmatched Type, so the pipe is always released
                // before the process ends.
                pipe.Close();
            }
        }
    }
}
