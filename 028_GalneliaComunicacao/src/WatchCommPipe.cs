/*
 * Runs every device operation in a separate helper process reached over a named pipe through
 * PipeManager, so this class only builds JSON requests and unpacks replies. Each Executar call
 * starts the helper and opens a pipe server named WatchComm plus the device Id. It then sends one
 * message, waits through ControlarProgresso for the final reply, and closes both. A dedicated
 * thread started by IniciarComunicacao uses the same path to send the time and poll the paper
 * roll, turning results into EstadoConexao and EstadoBobina events. Serial, last NSR and biometric
 * type are read from the stored configuration without a helper run.
 */
using System;
using System.Collections.Generic;
using System.Threading;
using Newtonsoft.Json.Linq;
using Galnelia.Comunicacao.Pipes;

namespace Galnelia.Comunicacao.Classes.Equipamentos.WatchComm
{
    /// <summary>
    /// The WatchComm clocks (Madis and Dimep models). Each operation starts the helper Galnelia.Comunicacao.WatchComm.exe
    /// on a pipe named after the device Id, sends one request with the keys the helper reads (Type, DadosEquipamento and
    /// the operation's data), answers its progress reports and reads its FINALIZAR_COMUNICACAO reply, whose Erro field
    /// carries a failure.
    /// </summary>
    public class WatchCommPipe : PipeManager, IEquipamentoRep, IEquipamentoBiometrico
    {
        /// <summary>
        /// Accumulates across ReceberRegistros calls, and BuscarListaRegistros hands out this same
        /// instance.
        /// </summary>
        readonly List<DadosRegistroOffline> m_registrosOffline = new List<DadosRegistroOffline>();

        /// <summary>
        /// Set by callers and read by the monitor thread.
        /// </summary>
        bool m_pararComunicacao;
        bool m_pausarComunicacao;
        /// <summary>
        /// The loop's answer to m_pausarComunicacao; ContinuarComunicacao resets it.
        /// </summary>
        bool m_comunicacaoParado;

        Thread m_threadComunicacao;

        /// <summary>
        /// The device the monitor thread talks to, set only by IniciarComunicacao.
        /// </summary>
        DadosEquipamento m_dadosEquipamento;

        public event EquipamentoEstadoBobinaEventHandler EstadoBobina;

        public event EquipamentoEstadoConexaoEventHandler EstadoConexao;

        /// <summary>
        /// The helper executable name given to PipeManager, which starts the helper for each
        /// operation.
        /// </summary>
        public WatchCommPipe() : base("Galnelia.Comunicacao.WatchComm.exe")
        {
        }

        public void IniciarComunicacao(DadosEquipamento dadosEquipamento)
        {
            m_dadosEquipamento = dadosEquipamento;

            m_pararComunicacao = false;
            // IsBackground is not set, so a running loop keeps the process alive until
            // PararComunicacao.
            m_threadComunicacao = new Thread(MonitorarComunicacao)
            {
                Name = $"WatchComm: {dadosEquipamento.Id}"
            };
            m_threadComunicacao.Start();
        }

        public void PararComunicacao()
        {
            m_pararComunicacao = true;

            // Waits 5 s for the loop; if it is still inside a helper call, the thread is aborted.
            if (!m_threadComunicacao.Join(TimeSpan.FromSeconds(5)))
            {
                m_threadComunicacao.Abort();
            }

            // Then cancels the pipe operation in progress through the inherited CancellationToken,
            // when one is set.
            CancellationToken?.Cancel();
        }

        /// <summary>
        /// Blocks until the monitoring loop has stopped, or throws after 45 seconds.
        /// </summary>
        public void PausarComunicacao()
        {
            m_pausarComunicacao = true;

            var inicio = DateTime.Now;
            // The loop answers only at the top of a pass, so a time send or paper check already
            // running must end first. The 45 s limit bounds that wait.
            while (!m_comunicacaoParado)
            {
                if ((DateTime.Now - inicio).TotalSeconds > 45)
                {
                    throw new ComunicacaoException("Não foi possível pausar a comunicação com o equipamento.");
                }

                Thread.Sleep(100);
            }
        }

        public void ContinuarComunicacao()
        {
            m_comunicacaoParado = false;
            m_pausarComunicacao = false;
            // Clears the inherited cancel flag so an earlier Cancelar does not cancel the next
            // operation.
            CancelarComunicacao = false;
        }

        public void Cancelar()
        {
            // Only sets the inherited CancelarComunicacao; this class does not read the flag
            // itself.
            CancelarComunicacao = true;
        }

        /// <summary>
        /// While not paused: a clock not yet reached gets the date and time (at most every 30 s); a successful send counts
        /// as connected and is followed by a paper-roll check, repeated every 5 minutes while connected. Any failure marks
        /// the link down.
        /// </summary>
        void MonitorarComunicacao()
        {
            // estado is the last reported link state, while comunicando is the current one.
            var estado = false;
            var comunicando = false;
            string estadoBobina = string.Empty;
            string bobinaAnterior = string.Empty;
            // default(DateTime) makes the first unconnected pass try at once.
            DateTime ultimaTentativa = default(DateTime);
            DateTime ultimoStatusBobina = default(DateTime);

            while (!m_pararComunicacao)
            {
                try
                {
                    Thread.Sleep(100);

                    if (m_pausarComunicacao)
                    {
                        m_comunicacaoParado = true;
                        continue;
                    }

                    if (comunicando)
                    {
                        // While connected, only the paper status is polled, once more than 5
                        // minutes have passed.
                        if (DateTime.Now.Subtract(ultimoStatusBobina).TotalMinutes > 5)
                        {
                            estadoBobina = ReceberStatusBobina(m_dadosEquipamento);
                            ultimoStatusBobina = DateTime.Now;
                        }
                    }
                    else if (DateTime.Now.Subtract(ultimaTentativa).TotalSeconds > 30)
                    {
                        ultimaTentativa = DateTime.Now;
                        // Sending the time is the connection test. If it throws, comunicando stays
                        // false and the paper read is skipped.
                        EnviarDataHora(m_dadosEquipamento);
                        estadoBobina = ReceberStatusBobina(m_dadosEquipamento);
                        ultimoStatusBobina = DateTime.Now;
                        comunicando = true;
                    }

                    // Both strings start empty, so the first successful read raises EstadoBobina
                    // unless the status returned is empty.
                    if (bobinaAnterior != estadoBobina)
                    {
                        EstadoBobina?.Invoke(m_dadosEquipamento.Id, estadoBobina);
                        bobinaAnterior = estadoBobina;
                    }
                }
                catch (Exception)
                {
                    // Any failure, including a paper poll while connected, marks the link down.
                    // The next attempt then follows the 30 s rule, measured from the last attempt.
                    comunicando = false;
                }

                // Kept outside the try so a failure is reported on the same pass.
                if (estado != comunicando)
                {
                    EstadoConexao?.Invoke(m_dadosEquipamento.Id, comunicando);
                    estado = comunicando;
                }
            }
        }

        /// <summary>
        /// Runs one operation of the helper: Type and DadosEquipamento plus the given fields, progress answered until
        /// the final reply, which is returned. A reply with Erro throws it as a ComunicacaoException.
        /// </summary>
        JObject Executar(string tipo, DadosEquipamento dadosEquipamento, object dados = null)
        {
            // The operation's fields come from the anonymous object's properties. AddFirst is
            // called for DadosEquipamento and then for Type, so the message starts with Type, then
            // DadosEquipamento.
            var mensagem = dados == null ? new JObject() : JObject.FromObject(dados);
            mensagem.AddFirst(new JProperty("DadosEquipamento", JObject.FromObject(dadosEquipamento)));
            mensagem.AddFirst(new JProperty("Type", tipo));

            // The same name is used for every operation on a device, including those made by the
            // monitor loop.
            var nomePipe = $"WatchComm{dadosEquipamento.Id}";
            // The helper is started before the server is created, and the finally block ends it
            // whatever the outcome.
            var process = ExecutarPrograma(nomePipe);
            var pipe = CriarPipeServer(nomePipe);

            try
            {
                pipe.Start();

                pipe.SendMessage(mensagem);

                // Blocks through the progress exchanges until the final reply arrives.
                var result = ControlarProgresso(pipe);

                string erro = result.Value<string>("Erro");
                if (!string.IsNullOrEmpty(erro))
                {
                    // The finally block still closes the pipe and ends the helper before this
                    // exception reaches the caller.
                    throw new ComunicacaoException(erro);
                }

                return result;
            }
            finally
            {
                pipe.Close();
                FecharPrograma(process);
            }
        }

        WatchCommConfiguracao Configuracao(DadosEquipamento dadosEquipamento)
        {
            // Parsing depends on the device Tipo as well as the string.
            return new WatchCommConfiguracao().ConverterConfiguracao(dadosEquipamento.Configuracao, dadosEquipamento.Tipo);
        }

        #region IEquipamento

        public void EnviarDataHora(DadosEquipamento dadosEquipamento)
        {
            Executar(PipeConstants.ENVIAR_DATA_HORA, dadosEquipamento);
        }

        /// <summary>
        /// The helper compares the settings with the ones the clock has now (read first) and sends all of them when an
        /// access setting changed, otherwise only daylight saving, print advance and paper cut.
        /// </summary>
        public void EnviarConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            // A JSON round trip gives a separate copy, so reading the clock's current settings
            // into it leaves dadosEquipamento's configuration untouched.
            var dadosAntigo = JObject.FromObject(dadosEquipamento).ToObject<DadosEquipamento>();
            // This read is a helper run of its own, made before the send.
            ReceberConfiguracoes(dadosAntigo);

            Executar(PipeConstants.ENVIAR_CONFIGURACOES, dadosEquipamento, new { DadosAntigo = dadosAntigo });
        }

        public void ReceberConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            // Replaces the stored configuration string with the one the helper returns.
            dadosEquipamento.Configuracao = Executar(PipeConstants.RECEBER_CONFIGURACOES, dadosEquipamento).Value<string>("Configuracoes");
        }

        public List<KeyValuePair<string, string>> EnviarReceberConfiguracoesAdicionais(DadosEquipamento dadosEquipamento, DadosConfiguracoesAdicionais dados)
        {
            // Uses the RECEBER_STATUS operation carrying the extra data; the reply's Configuracoes
            // field is read as name/value pairs.
            return Executar(PipeConstants.RECEBER_STATUS, dadosEquipamento, new { DadosAdicionais = dados })
                .GetValue("Configuracoes").ToObject<List<KeyValuePair<string, string>>>();
        }

        public void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvio)
        {
            Executar(PipeConstants.ENVIAR_PESSOAS_HORARIOS, dadosEnvio.dadosEquipamento, new { DadosEnvioPessoas = dadosEnvio });
        }

        public void ProcessarListaEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvio)
        {
            // The helper processes the whole automatic batch in one run.
            Executar(PipeConstants.ENVIAR_DADOS_AUTOMATICO, dadosEnvio.dadosEquipamento, new { DadosEnvio = dadosEnvio });
        }

        public List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            return Executar(PipeConstants.LISTAR_PESSOAS, dadosEquipamento, new { Tarefa = tarefa })
                .GetValue("ListaPessoas").ToObject<List<DadosPessoa>>();
        }

        /// <summary>
        /// listaIdentificadores holds the PIS of each person to delete.
        /// </summary>
        public void ApagarPessoas(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            Executar(PipeConstants.APAGAR_PESSOAS, dadosEquipamento, new { Tarefa = tarefa, ListaIdentificadores = listaIdentificadores });
        }

        /// <summary>
        /// Records are appended until LimparListaRegistrosOffline; the clock itself keeps which ones were collected.
        /// </summary>
        public void ReceberRegistros(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            // Records are appended as returned, with no duplicate check here.
            m_registrosOffline.AddRange(Executar(PipeConstants.RECEBER_REGISTROS, dadosEquipamento, new { Tarefa = tarefa })
                .GetValue("Registros").ToObject<List<DadosRegistroOffline>>());
        }

        public List<DadosRegistroOffline> BuscarListaRegistros()
        {
            return m_registrosOffline;
        }

        public void LimparListaRegistrosOffline()
        {
            m_registrosOffline.Clear();
        }

        public List<DadosHorario> ReceberDadosHorarios()
        {
            return new List<DadosHorario>();
        }

        #endregion

        #region IEquipamentoRep

        public void EnviarEmpregador(DadosEquipamento dadosEquipamento, DadosEmpregador dadosEmpregador)
        {
            Executar(PipeConstants.ENVIAR_EMPREGADOR, dadosEquipamento, new { DadosEmpregador = dadosEmpregador });
        }

        public DadosEmpregador ReceberEmpregador(DadosEquipamento dadosEquipamento)
        {
            return Executar(PipeConstants.RECEBER_EMPREGADOR, dadosEquipamento).GetValue("DadosEmpregador").ToObject<DadosEmpregador>();
        }

        public string BuscarNumeroSerial(DadosEquipamento dadosEquipamento)
        {
            // Read from the stored configuration only; no helper run.
            return Configuracao(dadosEquipamento).NumeroSerial;
        }

        public int BuscarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento)
        {
            return Configuracao(dadosEquipamento).UltimoNSRLido;
        }

        public string AtualizarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento, int ultimoNSR)
        {
            var config = Configuracao(dadosEquipamento);
            config.UltimoNSRLido = ultimoNSR;
            // Returns the new string without assigning it to the device.
            return new WatchCommConfiguracao().ConverterConfiguracao(config);
        }

        string ReceberStatusBobina(DadosEquipamento dadosEquipamento)
        {
            // Also called by the monitor loop on its paper checks.
            return Executar(PipeConstants.RECEBER_STATUS_BOBINA, dadosEquipamento).Value<string>("StatusBobina");
        }

        #endregion

        #region IEquipamentoBiometrico

        public void EnviarDigitais(DadosEquipamento dadosEquipamento, List<DadosPessoa> pessoas, TipoTarefa tarefa)
        {
            Executar(PipeConstants.ENVIAR_DIGITAIS, dadosEquipamento, new { Tarefa = tarefa, ListaPessoas = pessoas });
        }

        public List<DadosPessoaBiometria> ReceberDigitais(DadosEquipamento dadosEquipamento, ref List<DadosPessoa> listaPessoas, TipoTarefa tarefa)
        {
            // listaPessoas is passed by ref but only sent; the reference is not changed here.
            return Executar(PipeConstants.RECEBER_DIGITAIS, dadosEquipamento, new { Tarefa = tarefa, ListaPessoas = listaPessoas })
                .GetValue("DigitaisRecebidas").ToObject<List<DadosPessoaBiometria>>();
        }

        /// <summary>
        /// listaIdentificadores holds the PIS of each person whose templates are deleted.
        /// </summary>
        public void ApagarDigitais(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            Executar(PipeConstants.APAGAR_DIGITAIS, dadosEquipamento, new { Tarefa = tarefa, ListaIdentificadores = listaIdentificadores });
        }

        public TipoBiometria BuscarTipoBiometria(DadosEquipamento dadosEquipamento)
        {
            // Read from the stored configuration, with no helper run.
            return Configuracao(dadosEquipamento).TipoBiometria;
        }

        #endregion
    }
}
