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
        /// All times are in milliseconds; PackageSize is the most ReadMessage asks of the pipe in one
        /// read, and a longer message is read in several.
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
            // Byte mode keeps no message boundaries, so each message goes out behind its length.
            bytes = BitConverter.GetBytes(bytes.Length).Concat(bytes).ToArray();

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

        /// <summary>
        /// Reads the length that SendMessage puts in front of each message, then the message
        /// whole, however many reads it takes.
        /// </summary>
        private void BeginRead(ManualResetEventSlim manualEvent, Action<byte[]> callback)
        {
            ThreadPool.QueueUserWorkItem(estado =>
            {
                byte[] bytes = null;
                try
                {
                    byte[] tamanho = LerBytes(sizeof(int));
                    bytes = tamanho == null ? null : LerBytes(BitConverter.ToInt32(tamanho, 0));
                }
                catch (Exception)
                {
                    bytes = null;
                }

                if (bytes != null)
                    callback.Invoke(bytes);
                else if (!this.CloseConnection)
                    this.Close();

                try { manualEvent.Set(); } catch (ObjectDisposedException) { }
            });
        }

        private byte[] LerBytes(int quantidade)
        {
            byte[] buffer = new byte[quantidade];
            int lidos = 0;

            while (lidos < quantidade)
            {
                int bytesRead = this.PipeStream.Read(buffer, lidos, Math.Min(quantidade - lidos, this.PackageSize));
                if (bytesRead == 0)
                    return null;
                lidos += bytesRead;
            }

            return buffer;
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
