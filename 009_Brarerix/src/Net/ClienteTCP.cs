/*
 * Opens a TCP connection with a timeout while keeping the Windows Forms message loop running. It
 * then starts a background thread that polls the stream and raises OnRecebeDados with each chunk
 * it reads. conexaoAberta is shared between threads: Conectar sets it, Desconectar and the receive
 * loop clear it, and Enviar checks it. When the loop sees the flag cleared it closes the stream
 * and the client. OnRecebeDados runs on the receive thread itself, while OnExcecao and
 * OnDesconecta are raised asynchronously through BeginInvoke. Enviar uses its own mutex so that
 * concurrent sends do not interleave.
 */
using System;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using System.Windows.Forms;

using UtlTimeCount = Brarerix.Util.TimeCount;

namespace Brarerix.Net
{
    public class ClienteTCP
    {
        public bool ConexaoAberta { get { return conexaoAberta; } }

        /// <summary>
        /// Written by Conectar, Desconectar and the receive thread, and read by the loop and by
        /// Enviar.
        /// </summary>
        private bool conexaoAberta;
        private TcpClient cliente;
        private NetworkStream streamDados;
        private Thread conThread;
        private Mutex mtxEnvio;

        public event RecebeDadosDelegate OnRecebeDados;
        public event ExcecaoDelegate OnExcecao;
        public event DesconectaDelegate OnDesconecta;


        public ClienteTCP()
        {
            mtxEnvio = new Mutex();
            conexaoAberta = false;
        }

        /// <summary>
        /// Treats the connection as lost when the client reports it is not connected, or when the
        /// socket's local address is 0.0.0.0. The loop calls this only while it is idle, and it
        /// exits right after the flag drops, so OnDesconecta is raised once per detected loss.
        /// </summary>
        protected void VerificaConexao()
        {
            if (cliente.Connected == false)
            {
                conexaoAberta = false;
            }
            else if (string.Equals(((IPEndPoint)cliente.Client.LocalEndPoint).Address.ToString(), "0.0.0.0"))
            {
                conexaoAberta = false;
            }

            if (conexaoAberta == false)
            {
                if (OnDesconecta != null) foreach (DesconectaDelegate chamada in OnDesconecta.GetInvocationList()) chamada.BeginInvoke(null, null);
            }
        }

        /// <summary>
        /// Runs on the background thread for as long as conexaoAberta is true. While data is
        /// waiting it fills the 200-byte buffer until the stream is empty or the buffer is full.
        /// For example, 450 waiting bytes are delivered as 200, 200 and 50. While idle it checks
        /// the connection and sleeps 1 ms per pass.
        /// </summary>
        protected void VerificarRecebimentoDados()
        {
            byte[] dados = new byte[200];
            int inPointer = 0;

            try
            {
                while (conexaoAberta == true)
                {
                    if (streamDados.DataAvailable == true)
                    {
                        while ((streamDados.DataAvailable == true) && (inPointer < dados.Length))
                        {
                            inPointer += streamDados.Read(dados, inPointer, dados.Length - inPointer);
                        }

                        if (OnRecebeDados != null)
                        {
                            // Each event gets its own copy of the 200-byte buffer that the next read
                            // reuses. It is raised on this thread, so the pieces of a split message
                            // reach the handler in the order they arrived.
                            byte[] dadosRecebidos = new byte[inPointer];
                            Array.Copy(dados, dadosRecebidos, inPointer);

                            OnRecebeDados(dadosRecebidos);
                        }

                        inPointer = 0;
                    }
                    else
                    {
                        VerificaConexao();

                        // The 1 ms sleep keeps the idle loop from spinning a CPU core.
                        Thread.Sleep(1);
                    }
                }

                // Stream and client are closed only when the loop exits normally. On an exception
                // they stay open, and OnExcecao and then OnDesconecta are raised.
                if (streamDados != null)
                    streamDados.Close();

                if (cliente != null)
                    cliente.Close();
            }


            catch(Exception excecao)
            {
                // Clearing the flag makes later Enviar calls throw ClienteTCPException instead of
                // writing to a broken stream.
                conexaoAberta = false;

                if (OnExcecao != null)
                {
                    foreach (ExcecaoDelegate chamada in OnExcecao.GetInvocationList()) chamada.BeginInvoke(excecao.GetType().FullName, excecao.Message, null, null);
                }

                if (OnDesconecta != null) foreach (DesconectaDelegate chamada in OnDesconecta.GetInvocationList()) chamada.BeginInvoke(null, null);
            }
        }

        /// <summary>
        /// Tempo em milisegundos.
        /// </summary>
        public void Conectar(string host, int porta, int timeOut)
        {
            // IPAddress.Parse means host must be an IP literal, not a name. The wait polls
            // TimeCount, which sleeps 1 ms per check, and runs Application.DoEvents between checks
            // so a UI thread keeps processing messages. On timeout, or if the attempt completes
            // without connecting, ClienteTCPException is thrown and no thread is started.
            UtlTimeCount tmCount = new UtlTimeCount();
            bool novaTentativa = false;

            try
            {
                cliente = new TcpClient();
                cliente.ReceiveBufferSize = 16128;

                IAsyncResult asyncResult = cliente.BeginConnect(IPAddress.Parse(host), porta, null, null);

                tmCount.Inicializar();

                while ((asyncResult.IsCompleted == false) && (novaTentativa == false))
                {
                    novaTentativa = tmCount.VerificarTimeOut(timeOut);
                    Application.DoEvents();
                }

                if (novaTentativa == true)
                {
                    ClienteTCPException excecao = new ClienteTCPException(string.Format("Não foi possível estabelecer a conexão com {0}:{1}. Tempo de conexão excedido.", host, porta));
                    throw excecao;
                }

                if (cliente.Connected == false)
                {
                    ClienteTCPException excecao = new ClienteTCPException(string.Format("A conexão com {0}:{1} não pode ser estabelecida.", host, porta));
                    throw excecao;
                }

                streamDados = cliente.GetStream();

                conThread = new Thread(VerificarRecebimentoDados);
                conThread.IsBackground = true;
                conThread.Name = string.Format("Conexão com: {0}:{1}", host, porta);

                // Must be set before Start. Otherwise the loop condition would be false at once,
                // and the thread would close the stream and end.
                conexaoAberta = true;

                conThread.Start();
            }

                //Se ocorrer erro a exceção deve ser lançada para o procedimento que tentou conectar tomar providêncais
            catch(Exception excecao)
            {
                throw excecao;
            }
        }

        public void Desconectar()
        {
            conexaoAberta = false;
        }

        /// <summary>
        /// Writes the first qtd bytes of dados. The mutex keeps concurrent callers from
        /// interleaving their bytes, and the finally releases it even when the send is refused or
        /// the write throws.
        /// </summary>
        public void Enviar(byte[] dados, int qtd)
        {
            mtxEnvio.WaitOne();

            try
            {
                if ((conexaoAberta == false) || (streamDados == null))
                {
                    ClienteTCPException excecao = new ClienteTCPException("Não é possível enviar os dados pois a conexão não foi estabelecida");

                    throw excecao;
                }

                try
                {
                    streamDados.Write(dados, 0, qtd);
                }

                    //Caso ocorra erro a exceção deve ser lançada para o procedimento que tentou enviar tomar providências 

                catch(Exception)
                {
                    throw;
                }
            }

            finally
            {
                mtxEnvio.ReleaseMutex();
            }
        }

        /// <summary>
        /// ASCIIEncoding replaces every character above 127 with '?', so non-ASCII text is not sent
        /// as typed.
        /// </summary>
        public void Enviar(string dados)
        {
            try
            {
                System.Text.ASCIIEncoding encoding = new System.Text.ASCIIEncoding();
                byte[] _dados = encoding.GetBytes(dados);
                Enviar(_dados, _dados.Length);
            }

            catch(Exception)
            {
                throw;
            }
        }
    }
}
