/*
 * Drives an InnerRep time clock through a separate helper process that it talks to over a named
 * pipe. Every device operation reads the serial from the stored configuration and starts the
 * helper for that serial. It then sends one JSON message tagged with a tipo string, reads and
 * validates the reply, and always closes the pipe and the helper in a finally block. A background
 * thread started by IniciarComunicacao keeps the device in sync and raises EstadoConexao and
 * EstadoBobina when those states change. PausarComunicacao and ContinuarComunicacao pause and
 * resume that thread through shared boolean flags.
 */
using System;
using System.Collections.Generic;
using System.Threading;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Galnelia.Comunicacao.Pipes;

namespace Galnelia.Comunicacao
{
    public class InnerRepPipe : PipeManager, IEquipamentoRep, IEquipamentoBiometrico
    {
        /// <summary>
        /// Registers gathered by ReceberRegistros pile up here across calls until
        /// LimparListaRegistrosOffline clears them.
        /// </summary>
        readonly List<DadosRegistroOffline> m_registrosOffline = new List<DadosRegistroOffline>();

        /// <summary>
        /// Flags shared between the caller and the monitoring thread. m_pausarComunicacao asks the
        /// loop to pause, and m_comunicacaoParado is the loop's answer that it has paused.
        /// </summary>
        bool m_pararComunicacao;
        bool m_pausarComunicacao;
        bool m_comunicacaoParado;

        Thread m_threadComunicacao;

        DadosEquipamento m_dadosEquipamento;

        /// <summary>
        /// The base class receives the helper executable name that ExecutarPrograma uses for every
        /// operation.
        /// </summary>
        public InnerRepPipe() : base("Galnelia.Comunicacao.InnerRep.exe")
        {
        }

        /// <summary>
        /// The stored equipment data is used by the monitoring thread for the whole run. The thread
        /// name carries the equipment Id.
        /// </summary>
        public void IniciarComunicacao(DadosEquipamento dadosEquipamento)
        {
            m_dadosEquipamento = dadosEquipamento;

            m_pararComunicacao = false;
            m_threadComunicacao = new Thread(MonitorarComunicacao)
            {
                Name = $"Inner Rep: {dadosEquipamento.Id}"
            };
            m_threadComunicacao.Start();
        }

        /// <summary>
        /// Requires a prior IniciarComunicacao, because it joins the thread created there. The loop
        /// is given 5 seconds to see the flag before Abort is used, and the base CancellationToken
        /// is cancelled afterwards.
        /// </summary>
        public void PararComunicacao()
        {
            m_pararComunicacao = true;

            if (!m_threadComunicacao.Join(TimeSpan.FromSeconds(5)))
            {
                m_threadComunicacao.Abort();
            }

            CancellationToken?.Cancel();
        }

        /// <summary>
        /// Blocks until the loop confirms the pause, polling every 100 ms. If the loop has not
        /// confirmed after 45 seconds, it throws ComunicacaoException.
        /// </summary>
        public void PausarComunicacao()
        {
            m_pausarComunicacao = true;

            var inicio = DateTime.Now;
            while (!m_comunicacaoParado)
            {
                if ((DateTime.Now - inicio).TotalSeconds > 45)
                {
                    throw new ComunicacaoException("Não foi possível pausar a comunicação com o equipamento.");
                }

                Thread.Sleep(100);
            }
        }

        /// <summary>
        /// Only sets the base CancelarComunicacao flag, and ContinuarComunicacao resets it.
        /// </summary>
        public void Cancelar()
        {
            CancelarComunicacao = true;
        }

        /// <summary>
        /// Clears the pause handshake and the cancel flag so the loop resumes on its next 100 ms
        /// tick.
        /// </summary>
        public void ContinuarComunicacao()
        {
            m_comunicacaoParado = false;
            m_pausarComunicacao = false;
            CancelarComunicacao = false;
        }

        /// <summary>
        /// Runs until m_pararComunicacao is set. While disconnected, each pass tries
        /// EnviarDataHora. Once that succeeds, it pings every 3 seconds and asks for paper status
        /// every 5 minutes. Any exception drops back to the disconnected state, so the next pass
        /// retries the date/time send.
        /// </summary>
        void MonitorarComunicacao()
        {
            var estado = false;
            var comunicando = false;
            string estadoBobina = string.Empty;
            string bobinaAnterior = string.Empty;
            DateTime ultimoPing = default(DateTime);
            DateTime ultimoStatusBobina = default(DateTime);

            // The configuration is parsed once when the thread starts, so later changes to
            // m_dadosEquipamento.Configuracao do not reach this loop.
            var config = new InnerRepConfiguracao().ConverterConfiguracao(m_dadosEquipamento.Configuracao, m_dadosEquipamento.Tipo);

            while (!m_pararComunicacao)
            {
                try
                {
                    Thread.Sleep(100);

                    if (m_pausarComunicacao)
                    {
                        // While paused, the loop keeps confirming the pause and skips all device
                        // traffic. The state events are also skipped because of the continue.
                        m_comunicacaoParado = true;
                        continue;
                    }

                    if (comunicando)
                    {
                        // Ping checks apply only when the computer opens the connection and ICMP
                        // is not turned off. A failed ping marks the device as disconnected
                        // without an exception.
                        if (config.ModoConexao == InnerRepConfiguracao.TipoModoConexao.ComputadorIniciaConexao
                            && !config.DesativarICMP)
                        {
                            if (DateTime.Now.Subtract(ultimoPing).TotalSeconds > 3)
                            {
                                if (!ModuloGeral.Pingar(m_dadosEquipamento.Ip))
                                {
                                    comunicando = false;
                                }

                                ultimoPing = DateTime.Now;
                            }
                        }

                        // ultimoStatusBobina is set at connect time, so the first paper-status
                        // query comes about 5 minutes after connecting.
                        if (DateTime.Now.Subtract(ultimoStatusBobina).TotalMinutes > 5)
                        {
                            estadoBobina = ReceberStatusBobina(m_dadosEquipamento);
                            ultimoStatusBobina = DateTime.Now;
                        }
                    }
                    else
                    {
                        // A successful date/time send counts as connected. If it throws, the catch
                        // below keeps comunicando false.
                        EnviarDataHora(m_dadosEquipamento);
                        ultimoStatusBobina = DateTime.Now;
                        comunicando = true;
                    }

                    // estadoBobina starts empty, so EstadoBobina fires only once a status differs
                    // from the last one reported.
                    if (bobinaAnterior != estadoBobina)
                    {
                        EstadoBobina?.Invoke(m_dadosEquipamento.Id, estadoBobina);
                        bobinaAnterior = estadoBobina;
                    }
                }
                catch (Exception)
                {
                    comunicando = false;
                }

                // EstadoConexao is raised only on transitions, for example false→true right after
                // the first successful EnviarDataHora.
                if (estado != comunicando)
                {
                    EstadoConexao?.Invoke(m_dadosEquipamento.Id, comunicando);
                    estado = comunicando;
                }
            }
        }

        #region IEquipamentoRep Members

        /// <summary>
        /// Uses a direct ReadMessage, whereas the longer operations read their reply through
        /// ControlarProgresso.
        /// </summary>
        public void EnviarDataHora(DadosEquipamento dadosEquipamento)
        {
            var serial = BuscarNumeroSerial(dadosEquipamento);

            var process = ExecutarPrograma(serial);
            var pipe = CriarPipeServer(serial);

            try
            {
                pipe.Start();

                pipe.SendMessage(new { tipo = "ENVIAR_DATA_HORA", dadosEquipamento });

                var result = pipe.ReadMessage();

                ValidarResposta(result);
            }
            finally
            {
                pipe.Close();
                FecharPrograma(process);
            }
        }

        public void EnviarConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            throw new NotImplementedException();
        }

        public void ReceberConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            throw new NotImplementedException();
        }

        public List<KeyValuePair<string, string>> EnviarReceberConfiguracoesAdicionais(DadosEquipamento dadosEquipamento, DadosConfiguracoesAdicionais dados)
        {
            throw new NotImplementedException();
        }

        public void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvio)
        {
            var serial = BuscarNumeroSerial(dadosEnvio.dadosEquipamento);

            var process = ExecutarPrograma(serial);
            var pipe = CriarPipeServer(serial);

            try
            {
                pipe.Start();

                pipe.SendMessage(new { tipo = "ENVIAR_PESSOAS_HORARIOS", dadosEnvio.dadosEquipamento, dados = dadosEnvio });

                var result = ControlarProgresso(pipe);

                ValidarResposta(result);
            }
            finally
            {
                pipe.Close();
                FecharPrograma(process);
            }
        }

        public List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var serial = BuscarNumeroSerial(dadosEquipamento);

            var process = ExecutarPrograma(serial);
            var pipe = CriarPipeServer(serial);

            try
            {
                pipe.Start();

                pipe.SendMessage(new { tipo = "LISTAR_PESSOAS", dadosEquipamento, tarefa });

                var result = ControlarProgresso(pipe);

                ValidarResposta(result);

                // The reply must carry a ListaPessoas property, which is deserialized into the
                // returned list.
                return result.GetValue("ListaPessoas").ToObject<List<DadosPessoa>>();
            }
            finally
            {
                pipe.Close();
                FecharPrograma(process);
            }
        }

        public void ApagarPessoas(DadosExclusaoPessoas dadosExclusao)
        {
            var serial = BuscarNumeroSerial(dadosExclusao.DadosEquipamento);

            var process = ExecutarPrograma(serial);
            var pipe = CriarPipeServer(serial);

            try
            {
                pipe.Start();

                pipe.SendMessage(new { tipo = "APAGAR_PESSOAS", dadosExclusao.DadosEquipamento, dados = dadosExclusao });

                var result = ControlarProgresso(pipe);

                ValidarResposta(result);
            }
            finally
            {
                pipe.Close();
                FecharPrograma(process);
            }
        }

        public void ApagarPessoas(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            throw new NotImplementedException();
        }

        /// <summary>
        /// Always returns a new empty list.
        /// </summary>
        public List<DadosHorario> ReceberDadosHorarios()
        {
            return new List<DadosHorario>();
        }

        public void EnviarDigitais(DadosEquipamento dadosEquipamento, List<DadosPessoa> listaPessoas, TipoTarefa tarefa)
        {
            var serial = BuscarNumeroSerial(dadosEquipamento);

            var process = ExecutarPrograma(serial);
            var pipe = CriarPipeServer(serial);

            try
            {
                pipe.Start();

                pipe.SendMessage(new { tipo = "ENVIAR_DIGITAIS", dadosEquipamento, listaPessoas, tarefa });

                var result = ControlarProgresso(pipe);

                ValidarResposta(result);
            }
            finally
            {
                pipe.Close();
                FecharPrograma(process);
            }
        }

        public List<DadosPessoaBiometria> ReceberDigitais(DadosEquipamento dadosEquipamento, ref List<DadosPessoa> listaPessoas, TipoTarefa tarefa)
        {
            var serial = BuscarNumeroSerial(dadosEquipamento);

            var process = ExecutarPrograma(serial);
            var pipe = CriarPipeServer(serial);

            try
            {
                pipe.Start();

                pipe.SendMessage(new { tipo = "RECEBER_DIGITAIS", dadosEquipamento, listaPessoas, tarefa });

                var result = ControlarProgresso(pipe);

                ValidarResposta(result);

                return result.GetValue("ListaBiometrias").ToObject<List<DadosPessoaBiometria>>();
            }
            finally
            {
                pipe.Close();
                FecharPrograma(process);
            }
        }

        public void ApagarDigitais(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            var serial = BuscarNumeroSerial(dadosEquipamento);

            var process = ExecutarPrograma(serial);
            var pipe = CriarPipeServer(serial);

            try
            {
                pipe.Start();

                pipe.SendMessage(new { tipo = "APAGAR_DIGITAIS", dadosEquipamento, listaIdentificadores, tarefa });

                var result = ControlarProgresso(pipe);

                ValidarResposta(result);
            }
            finally
            {
                pipe.Close();
                FecharPrograma(process);
            }
        }

        /// <summary>
        /// The equipment type passed is fixed here, but it only affects the default
        /// ModeloEquipamento. A blank configuration still yields the default TipoBiometria, Nitgen.
        /// </summary>
        public TipoBiometria BuscarTipoBiometria(DadosEquipamento dadosEquipamento)
        {
            return new InnerRepConfiguracao().ConverterConfiguracao(dadosEquipamento.Configuracao, EquipamentoModelo.TipoEquipamento.TopdataInnerRep).TipoBiometria;
        }

        public DadosEmpregador ReceberEmpregador(DadosEquipamento dadosEquipamento)
        {
            throw new NotImplementedException();
        }

        public void EnviarEmpregador(DadosEquipamento dadosEquipamento, DadosEmpregador dadosEmpregador)
        {
            throw new NotImplementedException();
        }

        public void ReceberRegistros(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var serial = BuscarNumeroSerial(dadosEquipamento);

            var process = ExecutarPrograma(serial);
            var pipe = CriarPipeServer(serial);

            try
            {
                pipe.Start();

                pipe.SendMessage(new { tipo = "RECEBER_REGISTROS", dadosEquipamento, tarefa });

                var result = ControlarProgresso(pipe);

                ValidarResposta(result);

                var lista = result.GetValue("ListaRegistros").ToObject<List<DadosRegistroOffline>>();
                // The helper hands back the configuration with the last NSR it read.
                dadosEquipamento.Configuracao = result.GetValue("DadosEquipamento").Value<string>("Configuracao");

                // Records are appended rather than replaced, so repeated calls accumulate until
                // LimparListaRegistrosOffline.
                m_registrosOffline.AddRange(lista);
            }
            finally
            {
                pipe.Close();
                FecharPrograma(process);
            }
        }

        /// <summary>
        /// Returns the live list itself, so a later clear or append is visible to whoever holds it.
        /// </summary>
        public List<DadosRegistroOffline> BuscarListaRegistros()
        {
            return m_registrosOffline;
        }

        /// <summary>
        /// Returns the re-serialized text with the new NSR and does not change
        /// dadosEquipamento.Configuracao. Storing the result is the caller's job.
        /// </summary>
        public string AtualizarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento, int ultimoNSR)
        {
            var originalConversor = new InnerRepConfiguracao();
            var config = originalConversor.ConverterConfiguracao(dadosEquipamento.Configuracao, dadosEquipamento.Tipo);
            config.UltimoNSRLido = ultimoNSR;
            return originalConversor.ConverterConfiguracao(config);
        }

        public int BuscarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento)
        {
            return new InnerRepConfiguracao().ConverterConfiguracao(dadosEquipamento.Configuracao, dadosEquipamento.Tipo).UltimoNSRLido;
        }

        public void LimparListaRegistrosOffline()
        {
            m_registrosOffline.Clear();
        }

        public void ProcessarListaEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvio)
        {
            var serial = BuscarNumeroSerial(dadosEnvio.dadosEquipamento);

            var process = ExecutarPrograma(serial);
            var pipe = CriarPipeServer(serial);

            try
            {
                pipe.Start();

                pipe.SendMessage(new { tipo = "ENVIAR_DADOS_AUTOMATICO", dadosEquipamento = dadosEnvio.dadosEquipamento, dados = dadosEnvio });

                var result = ControlarProgresso(pipe);

                ValidarResposta(result);
            }
            finally
            {
                pipe.Close();
                FecharPrograma(process);
            }
        }

        #endregion

        #region IEquipamentoBiometrico Members

        /// <summary>
        /// A blank configuration parses to defaults, whose serial is an empty string.
        /// </summary>
        public string BuscarNumeroSerial(DadosEquipamento dadosEquipamento)
        {
            var originalConversor = new InnerRepConfiguracao();
            var config = originalConversor.ConverterConfiguracao(dadosEquipamento.Configuracao, dadosEquipamento.Tipo);
            return config.NumeroSerial;
        }

        /// <summary>
        /// Called only from the monitoring loop. The reply must carry StatusBobina, and its string
        /// becomes the state compared for the EstadoBobina event.
        /// </summary>
        string ReceberStatusBobina(DadosEquipamento dadosEquipamento)
        {
            var serial = BuscarNumeroSerial(dadosEquipamento);

            var process = ExecutarPrograma(serial);
            var pipe = CriarPipeServer(serial);

            try
            {
                pipe.Start();

                pipe.SendMessage(new { tipo = "RECEBER_STATUS_BOBINA", dadosEquipamento });

                var result = pipe.ReadMessage();

                ValidarResposta(result);

                return result.Value<string>("StatusBobina");
            }
            finally
            {
                pipe.Close();
                FecharPrograma(process);
            }
        }

        public event EquipamentoEstadoBobinaEventHandler EstadoBobina;

        public event EquipamentoEstadoConexaoEventHandler EstadoConexao;

        #endregion
    }
}
