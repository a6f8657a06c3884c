/*
 * Base for classes that run an external executable and talk to it through a PipeServer. The
 * expected order is CriarPipeServer, which creates a fresh CancellationTokenSource, then
 * ExecutarPrograma, which passes the pipe name as "/name", then the exchange through
 * ControlarProgresso and ValidarResposta, and finally FecharPrograma, which reads that token
 * source and so fails if CriarPipeServer was never called. ControlarProgresso hands each progress
 * message to the Mensagem event and returns the first message of any other type.
 */
using Newtonsoft.Json.Linq;
using System;
using System.Diagnostics;
using System.Threading;

namespace Galnelia.Comunicacao.Pipes
{
    public abstract class PipeManager
    {
        protected CancellationTokenSource CancellationToken { get; set; }
        protected bool CancelarComunicacao { get; set; }
        protected string ExecutableName { get; private set; }
        public event EquipamentoMensagemEventHandler Mensagem;

        public PipeManager(string executableName)
        {
            this.ExecutableName = executableName;
        }

        /// <summary>
        /// Cria o Servidor do Pipe
        /// </summary>
        protected PipeServer CriarPipeServer(string pipeName)
        {
            // A new source per server keeps a cancellation from an earlier run out of this one.
            this.CancellationToken = new CancellationTokenSource();
            return new PipeServer(pipeName, this.CancellationToken.Token);
        }

        /// <summary>
        /// Carrega e Executa o arquivo
        /// </summary>
        protected Process ExecutarPrograma(string pipeName)
        {
            var logStartInfo = new ProcessStartInfo(System.IO.Path.Combine(ModuloGeral.CaminhoApp, this.ExecutableName))
            {
                WorkingDirectory = ModuloGeral.CaminhoApp,
                Arguments = $"/{pipeName}"
            };

            Process processo = new Process() { StartInfo = logStartInfo };
            processo.Start();

            return processo;
        }

        /// <summary>
        /// Aguarda o encerramento do programa, finalizando-o caso necessário
        /// </summary>
        protected void FecharPrograma(Process processo)
        {
            if (this.CancellationToken.Token.IsCancellationRequested)
            {
                processo.Kill();
                throw new ComunicacaoException("Comunicação cancelada pelo usuário");
            }

            // Gives the program five seconds to exit on its own, then kills it and waits without
            // limit.
            if (!processo.WaitForExit(5000))
            {
                processo.Kill();
                processo.WaitForExit();
            }

            // A negative exit code is reported as a communication timeout.
            if (processo.ExitCode < 0)
                throw new ComunicacaoException("Timeout da comunicação excedido");
        }

        /// <summary>
        /// Validação se o Valor da variável ErrorMessage vindo do Json.
        /// </summary>
        protected void ValidarResposta(JObject msg)
        {
            string errorMessage = msg.Value<string>("ErrorMessage");

            if (!string.IsNullOrEmpty(errorMessage))
                throw new ComunicacaoException(errorMessage);
        }

        /// <summary>
        /// Valida quando procurar por mensagem de informação do progresso
        /// </summary>
        protected JObject ControlarProgresso(PipeServer pipe)
        {
            JObject msgJson;

            // Loops until a message whose Type is not PROGRESSO_COMUNICACAO arrives; every
            // progress message gets exactly one reply before the next read.
            do
            {
                msgJson = pipe.ReadMessage();
                string tipo = msgJson.Value<string>("Type");

                if (tipo != PipeConstants.PROGRESSO_COMUNICACAO)
                    break;

                Mensagem?.Invoke(msgJson.Value<int>("EquipamentoId"), msgJson.GetValue("Mensagem").ToObject<MensagemComunicacao>(), msgJson.GetValue("Arguments").ToObject<object[]>());

                // CancelarComunicacao is read again for each reply, so setting it mid-run cancels
                // at the next progress message.
                pipe.SendMessage(new
                {
                    Type = this.CancelarComunicacao ? PipeConstants.CANCELAR_COMUNICACAO : PipeConstants.CONTINUAR_COMUNICACAO
                });
            }
            while (true);

            return msgJson;
        }
    }
}
