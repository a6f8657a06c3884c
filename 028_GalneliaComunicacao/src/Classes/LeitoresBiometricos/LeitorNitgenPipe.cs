/*
 * Talks to a Nitgen fingerprint reader through a separate helper program. Each operation launches
 * the program, opens a server pipe with a fixed name, sends one JSON command, reads one reply and
 * then closes both. CapturarDigital sends the templates to compare and returns the capture data
 * from the reply. A background loop sends a connection check every half second and raises
 * EstadoConexao only when the result changes. The loop can be paused so that a capture does not
 * run alongside a check, and it can be stopped; the flags it reads are volatile because they are
 * set from other threads.
 */
using Galnelia.Comunicacao.Pipes;
using Newtonsoft.Json.Linq;
using System;
using System.Threading;
using System.Threading.Tasks;

namespace Galnelia.Comunicacao.Classes.LeitoresBiometricos
{
    public class LeitorNitgenPipe : PipeManager, ILeitorBiometrico
    {
        //Eventos publicos

        public event LeitorBiometricoEstadoConexaoEventHandler EstadoConexao;

        //Propriedades privadas

        private Task m_tarefaComunicacao;

        private volatile bool m_pausarVerificacaoEstado;
        private volatile bool m_pararVerificacao;
        private volatile bool m_verificacaoPausado;

        /// <summary>
        /// Holds the last state raised through EstadoConexao. It starts false, so no event fires
        /// until the reader is first seen connected.
        /// </summary>
        private volatile bool m_ultimoEstado;

        private bool m_conectado;
        private string m_nome;

        //Nome do pipe que sera criado

        const string PIPE_NITGEN = "COMUNICACAO_HAMSTER_NITGEN";

        public LeitorNitgenPipe() : base("Galnelia.Comunicacao.Nitgen.exe")
        {
        }

        public DadosPessoaBiometria CapturarDigital(params byte[][] templateComparar)
        {
            // The program is started before the pipe server is created, and in finally the pipe is
            // closed before the program. A failed exchange therefore still tears down both.
            var programa = ExecutarPrograma(PIPE_NITGEN);
            var pipe = CriarPipeServer(PIPE_NITGEN);

            try
            {
                pipe.Start();
                pipe.SendMessage(new
                {
                    Codigo = "CAPTURAR_DIGITAL",
                    Dados = templateComparar
                });

                var resposta = pipe.ReadMessage();
                ValidarResposta(resposta);

                // The reply object holds the result under the property named DadosPessoaBiometria.
                return resposta.GetValue(nameof(DadosPessoaBiometria)).ToObject<DadosPessoaBiometria>();
            }
            finally
            {
                pipe.Close();
                FecharPrograma(programa);
            }
        }

        public void MonitorarEstadoLeitorBiometrico()
        {
            while (!m_pararVerificacao)
            {
                Thread.Sleep(500);

                // Setting m_verificacaoPausado here, at the top of a cycle, tells
                // PausarVerificacaoEstadoLeitorBiometrico that no check is in progress.
                if (m_pausarVerificacaoEstado)
                {
                    m_verificacaoPausado = true;
                    continue;
                }

                bool conectadoHamster;
                try
                {
                    conectadoHamster = RetornarEstadoConexaoHamster();
                }
                catch (Exception)
                {
                    // Any failure to reach the helper program counts as disconnected, so the loop
                    // keeps running.
                    conectadoHamster = false;
                }

                if (conectadoHamster)
                {
                    m_nome = "NITGEN USB";
                    m_conectado = true;
                }
                else
                {
                    m_nome = string.Empty;
                    m_conectado = false;
                }

                if (m_conectado != m_ultimoEstado)
                {
                    m_ultimoEstado = m_conectado;
                    EstadoConexao?.Invoke(TipoBiometria.Nitgen, m_conectado, m_nome);
                }
            }

            // On stop, a reader last seen connected is reported once as disconnected.
            if (m_conectado)
            {
                EstadoConexao?.Invoke(TipoBiometria.Nitgen, false, "");
            }
        }

        public bool ConsultarEstadoLeitorBiometrico()
        {
            return m_conectado;
        }
        public string ConsultarNomeLeitorBiometrico()
        {
            return m_nome;
        }

        public void ContinuarVerificacaoEstadoLeitorBiometrico()
        {
            m_pausarVerificacaoEstado = false;
            // Cleared so that a later pause waits for the loop to reach its pause check again.
            m_verificacaoPausado = false;
        }

        public void IniciarVerificacaoEstadoLeitorBiometrico()
        {
            m_pararVerificacao = false;
            m_tarefaComunicacao = Task.Run(() => MonitorarEstadoLeitorBiometrico());
        }

        public void PararVerificacaoEstadoLeitorBiometrico()
        {
            m_pararVerificacao = true;
            // Waits at most five seconds; the method returns after that even if the loop is still
            // inside a check.
            m_tarefaComunicacao.Wait(TimeSpan.FromSeconds(5));
        }

        public void PausarVerificacaoEstadoLeitorBiometrico()
        {
            m_pausarVerificacaoEstado = true;
            // Requires the monitoring loop to be running, since only that loop sets the flag this
            // waits on.
            while (!m_verificacaoPausado)
                Thread.Sleep(100);
        }

        private bool RetornarEstadoConexaoHamster()
        {
            var programa = ExecutarPrograma(PIPE_NITGEN);
            var pipe = CriarPipeServer(PIPE_NITGEN);

            try
            {
                pipe.Start();
                pipe.SendMessage(new
                {
                    Codigo = "CONECTAR_HAMSTER"
                });

                var resposta = pipe.ReadMessage();
                ValidarResposta(resposta);

                return resposta.Value<bool>("EstadoConexaoHamster");
            }
            finally
            {
                pipe.Close();
                FecharPrograma(programa);
            }
        }
    }
}
