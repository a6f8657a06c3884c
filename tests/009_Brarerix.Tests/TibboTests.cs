/*
 * Drives the Tibbo client against one-shot UDP modules on loopback. Each test checks two things:
 * the single-letter request each call sends, and how each reply becomes a result. ModuloUdp binds
 * a socket and starts one background receive when it is built. It optionally sleeps, answers once
 * with the given text, and keeps the request it got, which Pedido then hands to the test. Each
 * Tibbo is built with a module's port, so the module must exist before the Tibbo call. One helper
 * leaves a late answer from another address in a Tibbo's socket, so a later call can be checked
 * for ignoring it.
 */
using System;
using System.Diagnostics;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using Brarerix.Net;
using Xunit;

namespace Brarerix.Tests
{
    /// <summary>A module on 127.0.0.1 that answers one UDP request (unicast only, never broadcast).</summary>
    internal sealed class ModuloUdp : IDisposable
    {
        /// <summary>
        /// Bound in the constructor, so the port is known before any request is sent.
        /// </summary>
        private readonly UdpClient udp;
        private readonly Task<string> pedido;

        /// <summary>
        /// With porta 0 the system picks a free port. This reads back the port actually bound,
        /// which the tests pass to Tibbo.
        /// </summary>
        public int Porta { get { return ((IPEndPoint)udp.Client.LocalEndPoint).Port; } }

        /// <param name="atraso">ms before answering, e.g. after the asker gave up waiting.</param>
        public ModuloUdp(string resposta, int porta = 0, string ip = "127.0.0.1", int atraso = 0)
        {
            udp = new UdpClient(new IPEndPoint(IPAddress.Parse(ip), porta));
            // The background exchange blocks until exactly one datagram arrives, so a second
            // request to the same module gets no answer.
            pedido = Task.Run(() =>
            {
                IPEndPoint origem = null;
                byte[] recebido = udp.Receive(ref origem);
                // With atraso 300 and an asker that waits only 100 ms, the answer arrives after
                // the asker has already returned.
                Thread.Sleep(atraso);
                // A null resposta makes a module that receives but never answers, used for the
                // no-answer cases.
                if (resposta != null)
                {
                    byte[] b = Encoding.ASCII.GetBytes(resposta);
                    // Answers to the sender's own endpoint, which is the Tibbo's socket.
                    udp.Send(b, b.Length, origem);
                }
                return Encoding.ASCII.GetString(recebido);
            });
        }

        /// <summary>
        /// Waits up to 5 s for the whole exchange, delay and answer included. After this returns,
        /// any answer has already been sent.
        /// </summary>
        public string Pedido { get { Assert.True(pedido.Wait(5000)); return pedido.Result; } }

        public void Dispose() { udp.Close(); }
    }

    public class TibboTests
    {
        [Fact]
        public void BuscaModulo_NoHost_EnviaXEMontaTibboInfoDaResposta()
        {
            using (var modulo = new ModuloUdp("A0.36.119.0.0.1/1001/N*-IC/0/12/34"))
            {
                TibboInfo info;
                // 3000 is the wait in ms, and a return of 0 means a module answered.
                int ret = new Tibbo(modulo.Porta).BuscaModulo("127.0.0.1", 3000, out info);

                Assert.Equal(0, ret);
                Assert.Equal("X", modulo.Pedido);
                Assert.Equal("127.0.0.1", info.IP);
                Assert.Equal(1001, info.Porta);
                // The last two fields of the reply, "12" and "34", are joined into the equipment
                // number "1234".
                Assert.Equal("1234", info.NumeroEquipamento);
                Assert.Equal("DHCP ativo", info.StatusIP);
                Assert.Equal("Aberta", info.StatusConexao);
                Assert.Equal("Normal", info.ModoOperacao);
            }
        }

        [Fact]
        public void TibboInfo_CamposDeStatusPorPosicao()
        {
            var ep = new IPEndPoint(IPAddress.Loopback, 1);
            // Only the third field changes between these replies, so the asserted pairs pin which
            // status each character position gives.
            var atualizacao = new TibboInfo(ep, "A/1/A*-MN/0/0/1");
            Assert.Equal("Modo de Atualização", atualizacao.ModoOperacao);
            Assert.Equal("IP fixo", atualizacao.StatusIP);
            Assert.Equal("Fechada", atualizacao.StatusConexao);

            var erro = new TibboInfo(ep, "A/1/N*E-C/0/0/1");
            Assert.Equal("Modo de Erro", erro.ModoOperacao);
            Assert.Equal("Não obtido", erro.StatusIP);

            Assert.Equal("Modo de Configuração", new TibboInfo(ep, "A/1/N--IC/0/0/1").ModoOperacao);
        }

        [Fact]
        public void ObterStatusConexaoModulo_AbertaPelaRespostaESemRespostaNoTimeout()
        {
            using (var modulo = new ModuloUdp("A0.0.0.0/1001/N*-IC/0/12/34"))
                Assert.Equal(StatusConexaoTibbo.Aberta, new Tibbo(modulo.Porta).ObterStatusConexaoModulo("127.0.0.1", 3000));

            using (var mudo = new ModuloUdp(null))
            {
                // With no answer, a 300 ms wait gives SemResposta, yet the module still received
                // "X".
                Assert.Equal(StatusConexaoTibbo.SemResposta, new Tibbo(mudo.Porta).ObterStatusConexaoModulo("127.0.0.1", 300));
                Assert.Equal("X", mudo.Pedido);
            }
        }

        /// <summary>Leaves in the Tibbo's socket the late answer ("A…", connection open) of a module on 127.0.0.2.</summary>
        private static Tibbo ComRespostaAtrasadaDeOutroModulo(out int porta)
        {
            using (var outro = new ModuloUdp("A0.0.0.0/1001/N*-IC/0/56/78", 0, "127.0.0.2", 300))
            {
                porta = outro.Porta;
                var tibbo = new Tibbo(porta);
                TibboInfo info;
                Assert.Equal(1, tibbo.BuscaModulo("127.0.0.2", 100, out info));
                // Pedido blocks until the late answer has been sent, so that answer is waiting in
                // the Tibbo's socket when the Tibbo is returned.
                Assert.Equal("X", outro.Pedido);
                return tibbo;
            }
        }

        [Fact]
        public void RespostaAtrasadaDeOutroModulo_NaoEhTomadaPelaDoModuloPedido()
        {
            int porta;
            Tibbo tibbo = ComRespostaAtrasadaDeOutroModulo(out porta);
            using (var modulo = new ModuloUdp("A0.0.0.0/1001/N*-IF/0/12/34", porta))
                Assert.Equal(StatusConexaoTibbo.Fechada, tibbo.ObterStatusConexaoModulo("127.0.0.1", 3000));

            tibbo = ComRespostaAtrasadaDeOutroModulo(out porta);
            // The stale reply starts with "A", which Login maps to OK. Getting SenhaInvalida shows
            // the "D" from the module asked was the one used.
            using (var modulo = new ModuloUdp("D", porta))
                Assert.Equal(RetornoLoginTibbo.SenhaInvalida, tibbo.Login("127.0.0.1", "senha1", 3000));
        }

        [Fact]
        public void ObterIPModuloConectado_EnviaUERetornaPrimeiroCampoSemOCodigo()
        {
            using (var modulo = new ModuloUdp("A127.0.0.9/1001"))
            {
                Assert.Equal("127.0.0.9", new Tibbo(modulo.Porta).ObterIPModuloConectado("127.0.0.1", 3000));
                Assert.Equal("U", modulo.Pedido);
            }
        }

        [Theory]
        [InlineData("A", RetornoLoginTibbo.OK)]
        [InlineData("R", RetornoLoginTibbo.Ocupado)]
        [InlineData("D", RetornoLoginTibbo.SenhaInvalida)]
        public void Login_EnviaLMaisSenha_MapeiaPrimeiroCaractere(string resposta, RetornoLoginTibbo esperado)
        {
            using (var modulo = new ModuloUdp(resposta))
            {
                Assert.Equal(esperado, new Tibbo(modulo.Porta).Login("127.0.0.1", "senha1", 3000));
                Assert.Equal("Lsenha1", modulo.Pedido);
            }
        }

        [Theory]
        [InlineData("A", RetornoLogoutTibbo.OK)]
        [InlineData("D", RetornoLogoutTibbo.Rejeitado)]
        [InlineData("Z", RetornoLogoutTibbo.SemResposta)]
        public void Logout_EnviaO_RespostaDesconhecidaEncerraNaHora(string resposta, RetornoLogoutTibbo esperado)
        {
            using (var modulo = new ModuloUdp(resposta))
            {
                var sw = Stopwatch.StartNew();
                Assert.Equal(esperado, new Tibbo(modulo.Porta).Logout("127.0.0.1", 5000));
                // The timeout is 5000 ms, but an unknown "Z" must end the call in under 4000 ms.
                // The Reboot test below gets the same answer with only a 500 ms timeout.
                Assert.True(sw.ElapsedMilliseconds < 4000);
                Assert.Equal("O", modulo.Pedido);
            }
        }

        [Theory]
        [InlineData("A", RetornoRebootTibbo.OK)]
        [InlineData("D", RetornoRebootTibbo.Rejeitado)]
        [InlineData("Z", RetornoRebootTibbo.SemResposta)]
        public void Reboot_EnviaE_RespostaDesconhecidaEsperaOTimeout(string resposta, RetornoRebootTibbo esperado)
        {
            using (var modulo = new ModuloUdp(resposta))
            {
                Assert.Equal(esperado, new Tibbo(modulo.Porta).Reboot("127.0.0.1", 500));
                Assert.Equal("E", modulo.Pedido);
            }
        }
    }
}
