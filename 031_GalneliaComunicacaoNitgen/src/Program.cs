/*
 * Runs as a one-shot helper process. It connects to the named pipe given as its first argument,
 * reads one JSON request, calls LeitorNitgen according to the request's Codigo field, and answers
 * with one message of Type FINALIZAR_COMUNICACAO before closing the pipe.
 */
using Newtonsoft.Json.Linq;
using Galnelia.Comunicacao.Pipes;
using System;

namespace Galnelia.Comunicacao.Nitgen
{
    class Program
    {
        static void Main(string[] args)
        {
            // Without a pipe name there is no one to answer, so the process exits without output.
            if (args.Length == 0)
                return;

            PipeClient pipeClient = new PipeClient(args[0].Replace("/", "")); //No PowerShell ao utilizar o caracter '/' dá erro
            try
            {
                pipeClient.Connect();
                JObject requisicao = pipeClient.ReadMessage();

                LeitorNitgen leitorNitgen = new LeitorNitgen();

                // An unknown Codigo matches no case, so no reply is sent before the pipe is
                // closed.
                switch (requisicao.Value<string>("Codigo"))
                {
                    case "CONECTAR_HAMSTER":
                        bool conectado = leitorNitgen.BuscarEstadoConexaoHamster();
                        pipeClient.SendMessage(new { Type = "FINALIZAR_COMUNICACAO", EstadoConexaoHamster = conectado });
                        break;
                    case "CAPTURAR_DIGITAL":
                        // Throws when Dados is absent; that error reaches the generic handler and is
                        // logged.
                        Byte[][] templateComparar = requisicao.GetValue("Dados").ToObject<byte[][]>();
                        DadosPessoaBiometria resultadoDigital = leitorNitgen.CapturarDigital(templateComparar);
                        pipeClient.SendMessage(new { Type = "FINALIZAR_COMUNICACAO", DadosPessoaBiometria = resultadoDigital });
                        break;
                }
            }
            catch (LeitorBiometricoException ex)
            {
                // Reader errors reach the caller with their own message, while other exceptions
                // are logged and replaced by a generic message.
                pipeClient.SendMessage(new { Type = "FINALIZAR_COMUNICACAO", ErrorMessage = ex.Message });
            }
            catch (Exception ex)
            {
                ModuloGeral.GravarErro(ex, null);
                pipeClient.SendMessage(new { Type = "FINALIZAR_COMUNICACAO", ErrorMessage = "Não foi possivel comunicar com o hamster." });
            }
            finally
            {
                // Runs on every path, including after an error reply.
                pipeClient.Close();
            }
        }
    }
}
