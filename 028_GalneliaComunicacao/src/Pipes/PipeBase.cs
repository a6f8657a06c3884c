using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.IO.Pipes;
using System.Linq;
using System.Text;
using System.Threading;

namespace Galnelia.Comunicacao.Pipes
{
    public abstract class PipeBase
    {
        /// <summary>
        /// All times are in milliseconds; PackageSize is also the largest message ReadMessage can
        /// return in one read.
        /// </summary>
        public int ConnectTimeout { get; set; } = 10000; //10 segundos
        public int ReadTimeout { get; set; } = 1800000; //30 minutos
        public int WriteTimeout { get; set; } = 120000; //2 minutos
        public int PackageSize { get; set; } = 4194304; //4MB
        protected CancellationToken CancellationToken { get; set; }
        protected PipeStream PipeStream { get; set; }
        protected bool CloseConnection { get; set; }

        public PipeBase(CancellationToken cancellationToken)
        {
            this.CancellationToken = cancellationToken;
        }

        /// <summary>
        /// Envia os dados do Objeto
        /// </summary>
        /// <param name="data">Objeto</param>
        public void SendMessage(object data)
        {
            if (!this.PipeStream.IsConnected)
                return;

            string jsonData = JsonConvert.SerializeObject(data, Formatting.None);
            byte[] bytes = Encoding.UTF8.GetBytes(jsonData);

            using (ManualResetEventSlim manualEvent = new ManualResetEventSlim())
            {
                this.BeginWrite(bytes, manualEvent);

                // Wait throws OperationCanceledException when the token is cancelled; a false
                // return means the write timeout expired.
                if (!manualEvent.Wait(this.WriteTimeout, this.CancellationToken))
                    throw new TimeoutException("Falha ao enviar dados");
            }
        }

        /// <summary>
        /// Lê os dados enviados pelo Servidor/Cliente
        /// </summary>
        public JObject ReadMessage()
        {
            if (!this.PipeStream.IsConnected)
                return null;

            byte[] package = null;

            using (ManualResetEventSlim manualEvent = new ManualResetEventSlim())
            {
                // One BeginRead fills at most PackageSize bytes. In Message mode, a longer message
                // is cut off here and the JSON parse fails.
                this.BeginRead(manualEvent, bytes =>
                {
                    package = bytes;
                });

                if (!manualEvent.Wait(this.ReadTimeout, this.CancellationToken))
                    throw new TimeoutException("Falha ao receber dados");
            }

            // package stays null when the peer closed the pipe (0 bytes read); the callback then
            // closes this side.
            if (package == null)
                return null;

            var obj = Encoding.UTF8.GetString(package, 0, package.Length);

            return JsonConvert.DeserializeObject<JObject>(obj);
        }

        private void BeginWrite(byte[] data, ManualResetEventSlim manualEvent)
        {
            this.PipeStream.BeginWrite(data, 0, data.Length, new AsyncCallback(result =>
            {
                this.PipeStream.EndWrite(result);
                this.PipeStream.Flush();

                manualEvent.Set();

            }), null);
        }

        private void BeginRead(ManualResetEventSlim manualEvent, Action<byte[]> callback)
        {
            byte[] buffer = new byte[this.PackageSize];

            this.PipeStream.BeginRead(buffer, 0, buffer.Length, new AsyncCallback(result =>
            {
                int bytesRead = this.PipeStream.EndRead(result);

                if (bytesRead > 0)
                    callback.Invoke(buffer.Take(bytesRead).ToArray());
                else
                    this.Close();

                manualEvent.Set();

            }), null);
        }

        /// <summary>
        /// Fecha o Pipe
        /// </summary>
        public void Close()
        {
            this.CloseConnection = true;

            this.PipeStream.Close();
            this.PipeStream.Dispose();
        }
    }
}
