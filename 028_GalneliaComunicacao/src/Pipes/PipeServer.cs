/*
 * Server end of the named pipe, accepting a single client. Start begins an asynchronous wait and
 * blocks until the callback signals a connection, until ConnectTimeout passes (TimeoutException),
 * or until the token is cancelled (OperationCanceledException from the wait).
 */
using System;
using System.IO.Pipes;
using System.Threading;

namespace Galnelia.Comunicacao.Pipes
{
    public class PipeServer : PipeBase
    {
        private NamedPipeServerStream ServerStream { get; set; }

        public PipeServer(string pipeName, CancellationToken cancellationToken) : base(cancellationToken)
        {
            // Only one instance is allowed; Byte mode (Message mode is Windows-only) with async I/O
            // for BeginWrite and BeginWait.
            this.ServerStream = new NamedPipeServerStream(pipeName, PipeDirection.InOut, 1, PipeTransmissionMode.Byte, PipeOptions.Asynchronous);
            // Must be false before Start, or WaitForConnectionCallback skips EndWaitForConnection
            // and Start times out.
            this.CloseConnection = false;

            this.PipeStream = this.ServerStream;
            this.CancellationToken = cancellationToken;
        }

        /// <summary>
        /// Inicia o Servidor e aguarda a conexão com o Cliente
        /// </summary>
        public void Start()
        {
            using (ManualResetEventSlim connectionEvent = new ManualResetEventSlim())
            {
                this.ServerStream.BeginWaitForConnection(result =>
                {
                    WaitForConnectionCallback(result, connectionEvent);
                }, null);

                if (!connectionEvent.Wait(this.ConnectTimeout, CancellationToken))
                    throw new TimeoutException("Comunicador não conectou ao servidor");
            }
        }

        private void WaitForConnectionCallback(IAsyncResult result, ManualResetEventSlim manualEvent)
        {
            // After Close, the callback leaves the event unset and does not end the wait.
            if (!this.CloseConnection)
            {
                this.ServerStream.EndWaitForConnection(result);
                manualEvent.Set();
            }
        }
    }
}
