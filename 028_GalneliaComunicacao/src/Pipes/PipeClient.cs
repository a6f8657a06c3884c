/*
 * Client end of a named pipe: it opens the local pipe by name and, after Connect, exchanges
 * length-prefixed JSON messages through PipeBase.
 */
using System;
using System.IO.Pipes;

namespace Galnelia.Comunicacao.Pipes
{
    public class PipeClient : PipeBase
    {
        private NamedPipeClientStream ClientStream { get; set; }

        /// <summary>
        /// The default token means PipeBase waits can only end by timeout, never by cancellation.
        /// </summary>
        public PipeClient(string pipeName) : base(default(System.Threading.CancellationToken))
        {
            this.ClientStream = new NamedPipeClientStream(pipeName);
            this.PipeStream = this.ClientStream;
        }

        /// <summary>
        /// Cria a conexao entre o Cliente e o Servidor
        /// </summary>
        public void Connect()
        {
            this.ClientStream.Connect(this.ConnectTimeout);

            if (!this.ClientStream.IsConnected)
                throw new TimeoutException("Não foi possível conectar ao servidor");
        }
    }
}
