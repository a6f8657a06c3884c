/*
 * Hosts a WebSocket server on the configured port at /pub/chat and wraps every new connection in
 * an EvoSocket. A socket enters the lookup table only after the device sends its registration
 * message and raises Conectou. It leaves the table on close, and only if it is still the entry for
 * its serial. Callers poll BuscarSocket to obtain a device's socket by serial. The static
 * ProcessoCancelado flag aborts that polling, and Parar resets both classes' flags.
 */
using System;
using System.Collections.Concurrent;
using System.Net;
using System.Threading;
using WebSocketSharp;
using WebSocketSharp.Server;
using System.Diagnostics;
using System.Text;

namespace Evo
{
    public class EvoServer
    {
        private WebSocketServer m_webSocketServer;
        private readonly int m_porta;
        /// <summary>
        /// Keyed by the upper-cased serial set in EvoSocket; a reconnect with the same serial
        /// replaces the older socket.
        /// </summary>
        private readonly ConcurrentDictionary<string, EvoSocket> m_socketsConectados = new ConcurrentDictionary<string, EvoSocket>();
        /// <summary>
        /// Static and shared by every instance; BuscarSocket throws when it is set but does not
        /// clear it.
        /// </summary>
        public static bool ProcessoCancelado;
        public EvoServer(EvoServerOptions options)
        {
            m_porta = options.Porta;
        }

        public void Iniciar()
        {
            m_webSocketServer = new WebSocketServer(IPAddress.Any, m_porta);
            // The library creates an EvoBehavior per connection; this initializer hands each one a
            // reference back to this server.
            m_webSocketServer.AddWebSocketService<EvoBehavior>("/pub/chat", b =>
            {
                b.Server = this;
            });

            m_webSocketServer.Start();
        }

        public void Parar()
        {
            // Both flags are cleared so the next run does not start already cancelled.
            EvoServer.ProcessoCancelado = false;
            EvoSocket.ProcessoCancelado = false;
            m_webSocketServer?.Stop();
            m_webSocketServer = null;
        }

        /// <summary>
        /// Checks the table every 10 ms until timeoutSegundos elapse, so the default 15 gives
        /// roughly 1500 checks. The serial is upper-cased to match the stored keys. It throws
        /// EvoCancellationException when the flag is set and EvoException on timeout.
        /// </summary>
        public EvoSocket BuscarSocket(string numeroSerial, int timeoutSegundos = 15)
        {
            var stopWatch = Stopwatch.StartNew();
            var timeout = TimeSpan.FromSeconds(timeoutSegundos);
            while (stopWatch.Elapsed < timeout)
            {
                if (ProcessoCancelado)
                {
                    throw new EvoCancellationException();
                }
                if (m_socketsConectados.TryGetValue(numeroSerial.ToUpper(), out EvoSocket socket))
                {
                    return socket;
                }
                Thread.Sleep(10);
            }

            var sb = new StringBuilder().AppendLine("Tempo limite de conexão excedido. ");
            sb.Append("Verifique as conexões com o equipamento e tente novamente em alguns instantes.");
            throw new EvoException(sb.ToString());
        }

        /// <summary>
        /// Only subscribes; the socket is stored later, when its Conectou event fires after
        /// registration.
        /// </summary>
        public void AdicionarSocket(EvoSocket socket)
        {
            socket.Conectou += Socket_Conectou;
            socket.Desconectou += Socket_Desconectou;
        }

        private void Socket_Conectou(object sender, EvoConectouEventArgs e)
        {
            EvoSocket socket = sender as EvoSocket;
            // The indexer overwrites, so the newest connection for a serial wins.
            m_socketsConectados[e.NumeroSerial] = socket;
        }

        private void Socket_Desconectou(object sender, EvoDesconectouEventArgs e)
        {
            EvoSocket socket = sender as EvoSocket;
            EvoSocket socketRemovido = null;
            // The lookup, comparison and removal run under one lock. The reference check keeps a
            // stale socket's close from evicting a newer connection registered under the same
            // serial.
            lock (m_socketsConectados)
            {
                if (m_socketsConectados.TryGetValue(socket.NumeroSerial, out socketRemovido))
                {
                    if (socketRemovido == socket)
                    {
                        m_socketsConectados.TryRemove(socket.NumeroSerial, out socketRemovido);
                    }
                }
            }
        }

        /// <summary>
        /// Per-connection behavior whose only job is to create an EvoSocket when a client opens a
        /// connection.
        /// </summary>
        class EvoBehavior : WebSocketBehavior
        {
            public EvoServer Server { get; set; }

            protected override void OnOpen()
            {
                EvoSocket socket = new EvoSocket(Context.WebSocket);
                Server.AdicionarSocket(socket);
            }
        }
    }
}
