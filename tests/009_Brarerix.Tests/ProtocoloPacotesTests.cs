/*
 * Tests ProtocoloPacotes and ClienteTCP against a loopback TcpListener on a free port that plays
 * the module. xUnit builds a new instance for each test, so the listener, the protocol and both
 * collections start fresh. The event handlers, which can fire on another thread, feed
 * BlockingCollections so each test can wait on them with a timeout.
 */
using System;
using System.Collections.Concurrent;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using Brarerix.Net;
using Brarerix.Net.Protocolo;
using Xunit;

namespace Brarerix.Tests
{
    public class ProtocoloPacotesTests : IDisposable
    {
        private readonly TcpListener servidor = new TcpListener(IPAddress.Loopback, 0);
        private readonly ProtocoloPacotes protocolo = new ProtocoloPacotes();
        private readonly BlockingCollection<Tuple<short, byte[]>> pacotes = new BlockingCollection<Tuple<short, byte[]>>();
        private readonly BlockingCollection<PacoteRetornos> retornos = new BlockingCollection<PacoteRetornos>();
        private TcpClient modulo;

        public ProtocoloPacotesTests()
        {
            servidor.Start();
            protocolo.OnRecebePacote += (p, d) => pacotes.Add(Tuple.Create(p, d));
            protocolo.OnRecebeRetorno += r => retornos.Add(r);
        }

        private NetworkStream Conectar()
        {
            // The accept is started before Conectar so the incoming connection is caught; the
            // accepted socket is kept in modulo so Dispose can close it.
            var aceite = servidor.AcceptTcpClientAsync();
            protocolo.Conectar("127.0.0.1", ((IPEndPoint)servidor.LocalEndpoint).Port, 3000);
            Assert.True(aceite.Wait(5000));
            modulo = aceite.Result;
            return modulo.GetStream();
        }

        private static byte[] Ler(NetworkStream s, int n)
        {
            s.ReadTimeout = 5000;
            byte[] b = new byte[n];
            // Read may return fewer bytes than asked, so the loop repeats until n bytes arrive;
            // ReadTimeout makes a missing byte throw instead of hang.
            for (int lido = 0; lido < n; ) lido += s.Read(b, lido, n - lido);
            return b;
        }

        public void Dispose()
        {
            protocolo.Desconectar();
            if (modulo != null) modulo.Close();
            servidor.Stop();
        }

        [Fact]
        public void EnviarPacote_EnquadraChaveProtocoloTamanhoDadosChave()
        {
            NetworkStream s = Conectar();
            byte[] dados = Enumerable.Range(0, 300).Select(i => (byte)i).ToArray();

            protocolo.EnviarPacote(0x21, dados);
            byte[] quadro = Ler(s, 305);
            // A frame is '{', the protocol byte, the data length as two bytes with the high byte
            // first (300 = 0x012C), the data, and '}' at index 4 + 300 = 304, giving 305 bytes.
            Assert.Equal(new byte[] { (byte)'{', 0x21, 0x01, 0x2C }, quadro.Take(4).ToArray());
            Assert.Equal(dados, quadro.Skip(4).Take(300).ToArray());
            Assert.Equal((byte)'}', quadro[304]);

            // Null data is sent as a length of zero, so the frame is only five bytes.
            protocolo.EnviarPacote(5, null);
            Assert.Equal(new byte[] { (byte)'{', 5, 0, 0, (byte)'}' }, Ler(s, 5));
        }

        [Fact]
        public void RecebePacote_EmDuasPartes_EntregaProtocoloEDadosEVoltaAosRetornos()
        {
            NetworkStream s = Conectar();
            // The frame is split: '{', protocol 7, length 3 and 'a' come first, and after a pause
            // 'b', 'c' and '}' follow, so the receiver must join the two reads.
            s.Write(new byte[] { (byte)'{', 0x07, 0x00, 0x03, (byte)'a' }, 0, 5);
            Thread.Sleep(300);
            // The 0x06 after the closing brace is read as an ACK return.
            s.Write(new byte[] { (byte)'b', (byte)'c', (byte)'}', 0x06 }, 0, 4);

            Tuple<short, byte[]> pacote;
            Assert.True(pacotes.TryTake(out pacote, 5000));
            Assert.Equal((short)7, pacote.Item1);
            Assert.Equal(new byte[] { (byte)'a', (byte)'b', (byte)'c' }, pacote.Item2);

            PacoteRetornos r;
            Assert.True(retornos.TryTake(out r, 5000));
            Assert.Equal(PacoteRetornos.ACK, r);
        }

        [Fact]
        public void RecebeRetornos_AckNakBsyDny_ByteDesconhecidoViraNak()
        {
            NetworkStream s = Conectar();
            // 0x41 is expected to come back as a second NAK. Sorting by enum value makes the check
            // independent of arrival order, and with no '{' no packet is raised.
            s.Write(new byte[] { 0x06, 0x15, 0x1A, 0x1C, 0x41 }, 0, 5);

            var recebidos = new PacoteRetornos[5];
            for (int i = 0; i < 5; i++) Assert.True(retornos.TryTake(out recebidos[i], 5000));
            Array.Sort(recebidos);
            Assert.Equal(new[] { PacoteRetornos.ACK, PacoteRetornos.NAK, PacoteRetornos.NAK, PacoteRetornos.BSY, PacoteRetornos.DNY }, recebidos);
            Assert.Empty(pacotes);
        }

        [Fact]
        public void ClienteTCP_ModuloCai_AvisaOsDoisAssinantesDeOnDesconecta()
        {
            var cliente = new ClienteTCP();
            var aviso1 = new ManualResetEventSlim();
            var aviso2 = new ManualResetEventSlim();
            cliente.OnDesconecta += () => aviso1.Set();
            cliente.OnDesconecta += () => aviso2.Set();
            var aceite = servidor.AcceptTcpClientAsync();
            cliente.Conectar("127.0.0.1", ((IPEndPoint)servidor.LocalEndpoint).Port, 3000);
            Assert.True(aceite.Wait(5000));
            modulo = aceite.Result;

            // A linger time of zero makes Close reset the connection at once rather than close it
            // gracefully.
            modulo.Client.LingerState = new LingerOption(true, 0);
            modulo.Close();
            // A write after a reset may fail only on a later send, so up to 50 sends are tried 100
            // ms apart; their exceptions are ignored because the test checks the event.
            try { for (int i = 0; i < 50; i++, Thread.Sleep(100)) cliente.Enviar("x"); }
            catch (Exception) { }

            Assert.True(aviso1.Wait(5000));
            Assert.True(aviso2.Wait(5000));
            Assert.False(cliente.ConexaoAberta);
        }

        [Fact]
        public void Conectar_Recusado_E_EnviarSemConexao_LancamClienteTCPException()
        {
            int porta = ((IPEndPoint)servidor.LocalEndpoint).Port;
            // With the listener stopped the connection is refused; the protocol then has no
            // connection, so sending also throws.
            servidor.Stop();
            Assert.Throws<ClienteTCPException>(() => protocolo.Conectar("127.0.0.1", porta, 3000));
            Assert.Throws<ClienteTCPException>(() => protocolo.EnviarPacote(1, new byte[] { 1 }));
        }
    }
}
