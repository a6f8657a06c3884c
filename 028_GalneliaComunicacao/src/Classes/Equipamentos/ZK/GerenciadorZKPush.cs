/*
 * Runs an HTTP server that devices push data to. Iniciar starts a dedicated thread that opens an
 * HttpListener and loops accepting requests. Each request is routed by its SN query value to the
 * managed ZKSpeedFace device whose configured serial matches. A matching request is handed to that
 * device's communication instance on a pool task, so the accept loop goes straight on to the next
 * request. Parar sets the shared stop flag, stops the listener and waits up to five seconds for
 * the thread. Errors from both sides are raised through ServidorErro and not thrown to the caller.
 */
using System;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;
using Galnelia.Comunicacao.Interfaces;

namespace Galnelia.Comunicacao.Classes.Equipamentos.ZK
{
    public class GerenciadorZKPush : IServidorEquipamento
    {
        private readonly GerenciamentoComunicacao m_gerenciamentoComunicacao;

        /// <summary>
        /// Read by the accept loop before each wait for a request, and written by Iniciar and Parar
        /// from the caller's thread.
        /// </summary>
        private bool m_stopListener = false;
        private Thread m_threadServidor;
        private System.Net.HttpListener m_httpListener;

        public event Action<Exception> ServidorErro;

        public GerenciadorZKPush(GerenciamentoComunicacao gerenciamentoComunicacao)
        {
            this.m_gerenciamentoComunicacao = gerenciamentoComunicacao;
        }

        public void Iniciar()
        {
            m_stopListener = false;

            m_threadServidor = new Thread(IniciarServidorAsync);
            m_threadServidor.Name = "GerenciadorZKPush";
            m_threadServidor.Start();
        }

        public void Parar()
        {
            m_stopListener = true;

            try
            {
                // Stopping the listener ends the pending GetContextAsync; the stop flag alone is
                // only read once that wait returns.
                if (m_httpListener.IsListening)
                    m_httpListener.Stop();

                if (!m_threadServidor.Join(TimeSpan.FromSeconds(5)))
                {
                    m_threadServidor.Abort();
                }
            }
            catch (Exception e)
            {
                ServidorErro?.Invoke(e);
            }
        }

        private async void IniciarServidorAsync()
        {
            try
            {
                m_httpListener = new System.Net.HttpListener();
                // The wildcard host binds port 8083 for whatever host name a request uses.
                m_httpListener.Prefixes.Add("http://*:8083/");
                m_httpListener.Start();
                await ListenAsync();
            }
            catch (Exception ex)
            {
                ServidorErro?.Invoke(ex);
            }
        }

        private async Task ListenAsync()
        {
            while (!m_stopListener)
            {
                try
                {

                    var contexto = await m_httpListener.GetContextAsync();
                    var numeroSerial = contexto.Request.QueryString["SN"];
                    // A request without a serial is closed at once, because no device can be
                    // chosen for it.
                    if (string.IsNullOrWhiteSpace(numeroSerial))
                    {
                        contexto.Response.Close();
                        continue;
                    }

                    foreach (DadosEquipamento equipamento in m_gerenciamentoComunicacao.ListaEquipamentosGerenciados)
                    {
                        // The serial match ignores case, so "abc" and "ABC" select the same
                        // device. Each device's configuration is parsed again on every request.
                        if (equipamento.Tipo == EquipamentoModelo.TipoEquipamento.ZKSpeedFace &&
                            ZKPushConfiguracao.ConverterConfiguracao(equipamento.Configuracao).NumeroSerial.Equals(numeroSerial, StringComparison.OrdinalIgnoreCase))
                        {
                            var instanciaEquipamento = m_gerenciamentoComunicacao.BuscarInstanciaEquipamento(equipamento);

                            var zkPush = (ZKPushComunicacao)instanciaEquipamento;
                            // This task is not awaited, so a slow device response does not hold up
                            // the accept loop.
                            Task.Run(() => zkPush.ProcessarPedido(contexto));
                        }
                    }
                }
                catch (System.Net.HttpListenerException e) when (e.ErrorCode == 995)
                {
                    // With this error code the loop ends for good. Any other exception is
                    // reported, and the loop goes back to waiting for the next request.
                    break;
                }
                catch (Exception e)
                {
                    ServidorErro?.Invoke(e);
                }
            }
        }
    }
}
