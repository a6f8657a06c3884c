using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading;

namespace Galnelia.Comunicacao
{
    /// <summary>
    /// What the REP drivers that watch the clock from a thread of their own share: the events, starting, pausing,
    /// going on with and stopping that thread, cancelling an operation, the messages and the records received.
    /// </summary>
    public abstract class RepComunicacaoBase
    {
        protected readonly List<DadosRegistroOffline> m_registrosOffline = new List<DadosRegistroOffline>();
        protected DadosEquipamento m_dadosEquipamento;
        readonly string m_nomeThread;
        Thread m_threadComunicacao;
        volatile bool m_pararComunicacao, m_pausarComunicacao, m_comunicacaoParado, m_cancelar;

        public event EquipamentoMensagemEventHandler Mensagem;
        public event EquipamentoEstadoConexaoEventHandler EstadoConexao;
        public event EquipamentoEstadoBobinaEventHandler EstadoBobina;

        /// <param name="nomeThread">The start of the monitor thread's name; the device's id follows it.</param>
        protected RepComunicacaoBase(string nomeThread)
        {
            m_nomeThread = nomeThread;
        }

        #region Conexão

        public void IniciarComunicacao(DadosEquipamento dadosEquipamento)
        {
            m_dadosEquipamento = dadosEquipamento;
            m_pararComunicacao = false;
            m_threadComunicacao = new Thread(MonitorarComunicacao) { IsBackground = true, Name = $"{m_nomeThread}: {dadosEquipamento.Id}" };
            m_threadComunicacao.Start();
        }

        public void PararComunicacao()
        {
            m_pararComunicacao = true;
            m_threadComunicacao?.Join(TimeSpan.FromSeconds(5));
        }

        public void PausarComunicacao()
        {
            m_pausarComunicacao = true;
            var inicio = DateTime.Now;
            while (!m_comunicacaoParado)
            {
                if ((DateTime.Now - inicio).TotalSeconds > 45)
                    throw new ComunicacaoException("Não foi possível pausar a comunicação com o equipamento.");
                Thread.Sleep(100);
            }
        }

        public void ContinuarComunicacao()
        {
            m_comunicacaoParado = false;
            m_pausarComunicacao = false;
            m_cancelar = false;
        }

        public void Cancelar()
        {
            m_cancelar = true;
        }

        /// <summary>
        /// The body of the monitor thread; it calls Monitorar with the check of the clock.
        /// </summary>
        protected abstract void MonitorarComunicacao();

        /// <summary>
        /// Every 100 ms until stopped, unless paused: the check gets the last connection state and gives the new one
        /// (an exception means not connected); a change raises EstadoConexao.
        /// </summary>
        protected void Monitorar(Func<bool, bool> verificar)
        {
            bool estado = false, conectado = false;

            while (!m_pararComunicacao)
            {
                Thread.Sleep(100);
                if (m_pausarComunicacao)
                {
                    m_comunicacaoParado = true;
                    continue;
                }

                try
                {
                    conectado = verificar(conectado);
                }
                catch (Exception)
                {
                    conectado = false;
                }

                if (estado != conectado)
                {
                    EstadoConexao?.Invoke(m_dadosEquipamento.Id, conectado);
                    estado = conectado;
                }
            }
        }

        /// <summary>
        /// Raises EstadoBobina when the paper status read differs from the one before.
        /// </summary>
        protected void AvisarBobina(string bobina, ref string bobinaAnterior)
        {
            if (bobina != bobinaAnterior)
            {
                EstadoBobina?.Invoke(m_dadosEquipamento.Id, bobina);
                bobinaAnterior = bobina;
            }
        }

        protected void VerificarCancelamento()
        {
            if (m_cancelar)
                throw new ComunicacaoException("Comunicação cancelada pelo usuário.");
        }

        protected void Informar(DadosEquipamento dadosEquipamento, string mensagem, TipoTarefa tarefa, params object[] args) =>
            Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao(mensagem, tarefa, MensagemComunicacao.TipoMensagem.Mensagem), args);

        #endregion

        public List<KeyValuePair<string, string>> EnviarReceberConfiguracoesAdicionais(DadosEquipamento dadosEquipamento, DadosConfiguracoesAdicionais dados)
        {
            throw new NotSupportedException();
        }

        public abstract void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvio);

        public abstract void EnviarDigitais(DadosEquipamento dadosEquipamento, List<DadosPessoa> pessoas, TipoTarefa tarefa);

        /// <summary>
        /// The key the clock holds the person by: the PIS here.
        /// </summary>
        protected virtual string ChaveAtual(DadosEquipamento dadosEquipamento, DadosPessoa pessoa) => pessoa?.Pis;

        /// <summary>
        /// The person entries go out as one people send (a person deleted, or sent under another key, takes the earlier
        /// one off the clock); then the templates of the people sent.
        /// </summary>
        public void ProcessarListaEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvio)
        {
            var pessoas = new List<DadosPessoa>();
            foreach (var item in dadosEnvio.listaEnvios.Where(x => x.Tipo == DadosEnvioAutomatico.TipoTarefa.Pessoa))
            {
                var anterior = string.IsNullOrEmpty(item.ChaveAnterior) ? null : ModuloGeral.RetornarPisChaveAnterior(item.ChaveAnterior);
                if (anterior != null && (item.Excluido || anterior != ChaveAtual(dadosEnvio.dadosEquipamento, item.Pessoa)))
                    pessoas.Add(new DadosPessoa { Pis = anterior, Cpf = anterior, Nome = item.Pessoa?.Nome, Excluido = true });
                if (!item.Excluido && item.Pessoa != null)
                    pessoas.Add(item.Pessoa);
            }

            if (pessoas.Count > 0)
                EnviarPessoasHorarios(new DadosEnvioPessoas { dadosEquipamento = dadosEnvio.dadosEquipamento, dadosEmpregador = dadosEnvio.dadosEmpregador, listaPessoas = pessoas, tarefa = TipoTarefa.EnvioAutomaticoDados });

            var comDigitais = dadosEnvio.listaEnvios.Where(x => !x.Excluido && x.Pessoa?.Biometrias?.Count > 0).Select(x => x.Pessoa).ToList();
            if (comDigitais.Count > 0)
                EnviarDigitais(dadosEnvio.dadosEquipamento, comDigitais, TipoTarefa.EnvioAutomaticoBiometrias);
        }

        public List<DadosHorario> ReceberDadosHorarios()
        {
            return new List<DadosHorario>();
        }

        public List<DadosRegistroOffline> BuscarListaRegistros()
        {
            return m_registrosOffline;
        }

        public void LimparListaRegistrosOffline()
        {
            m_registrosOffline.Clear();
        }
    }
}
