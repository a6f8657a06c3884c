/*
 * Keeps at most one reader object per TipoBiometria in a dictionary. It creates the concrete
 * reader class for each type on demand and forwards that reader's connection-state events through
 * its own EstadoConexao. Starting a type recreates that type's reader and then starts state
 * monitoring on every registered reader. Callers can also pause, resume, query status and name, or
 * stop one or all readers. Stopping waits on the reader's monitor before the reader is removed and
 * unsubscribed. While starting, or while stopping all readers, exceptions go to ErroComunicacao
 * instead of propagating, so one failing reader does not block the rest.
 */
using System;
using System.Collections.Generic;
using System.Linq;


namespace Galnelia.Comunicacao.Classes.LeitoresBiometricos
{
    public class GerenciamentoLeitores
    {
        #region Eventos

        public delegate void EstadoConexaoEventHandler(TipoBiometria tipo, bool conectado, string nomeLeitor);
        public delegate void ErroComunicacaoEventHandler(Exception ex);

        /// <summary>
        /// For LeitorBioMiniAdv and LeitoriDBio this is raised from their Task.Run monitoring loop,
        /// so handlers run off the thread that started the monitoring.
        /// </summary>
        public event EstadoConexaoEventHandler EstadoConexao;
        /// <summary>
        /// Receives only the exceptions caught in IniciarGerenciamento and in the parameterless
        /// PararGerenciamento; the other methods let exceptions reach the caller.
        /// </summary>
        public event ErroComunicacaoEventHandler ErroComunicacao;

        #endregion


        #region Propriedades

        /// <summary>
        /// Returns the field itself behind a read-only interface, so it reflects later additions
        /// and removals.
        /// </summary>
        public IReadOnlyDictionary<TipoBiometria, ILeitorBiometrico> LeitoresGerenciados { get { return m_dicionarioInstanciaLeitores; } }

        #endregion


        #region Variáveis

        private readonly Dictionary<TipoBiometria, ILeitorBiometrico> m_dicionarioInstanciaLeitores = new Dictionary<TipoBiometria, ILeitorBiometrico>();

        #endregion


        #region Métodos Públicos

        /// <summary>
        /// Creates and registers the reader if absent but does not start its monitoring; an
        /// unsupported type throws ArgumentException from the factory before anything is
        /// registered.
        /// </summary>
        public ILeitorBiometrico BuscarInstanciaLeitor(TipoBiometria tipoBiometria)
        {
            if (!m_dicionarioInstanciaLeitores.ContainsKey(tipoBiometria))
                CriarGerenciamentoLeitor(tipoBiometria);

            return m_dicionarioInstanciaLeitores[tipoBiometria];
        }

        public void IniciarGerenciamento(TipoBiometria tipoBiometria)
        {
            // An existing reader of this type is stopped and removed first, so the Add in
            // CriarGerenciamentoLeitor never meets a duplicate key.
            if (m_dicionarioInstanciaLeitores.ContainsKey(tipoBiometria))
                PararGerenciamentoLeitor(tipoBiometria);

            CriarGerenciamentoLeitor(tipoBiometria);

            // Starts monitoring on every registered reader, not only the one just created; ToList
            // takes a snapshot of the values before the loop.
            foreach (ILeitorBiometrico leitor in m_dicionarioInstanciaLeitores.Values.ToList())
            {
                try
                {
                    leitor.IniciarVerificacaoEstadoLeitorBiometrico();
                }
                catch (Exception ex)
                {
                    ErroComunicacao?.Invoke(ex);
                }
            }
        }

        public void PararGerenciamento(TipoBiometria tipoBiometria)
        {
            // No try here, unlike the parameterless overload: exceptions from stopping reach the
            // caller.
            if (m_dicionarioInstanciaLeitores.Keys.Contains(tipoBiometria))
                PararGerenciamentoLeitor(tipoBiometria);
        }

        public void PararGerenciamento()
        {
            // The key snapshot is needed because PararGerenciamentoLeitor removes entries;
            // enumerating the live key collection would throw InvalidOperationException after the
            // first removal.
            foreach (var item in m_dicionarioInstanciaLeitores.Keys.ToList())
            {
                try
                {
                    PararGerenciamentoLeitor(item);
                }
                catch (Exception ex)
                {
                    ErroComunicacao?.Invoke(ex);
                }
            }
        }

        public void PausarVerificacao(TipoBiometria tipoBiometria)
        {
            if (m_dicionarioInstanciaLeitores.ContainsKey(tipoBiometria))
                m_dicionarioInstanciaLeitores[tipoBiometria].PausarVerificacaoEstadoLeitorBiometrico();
        }

        public void ContinuarVerificacao(TipoBiometria tipoBiometria)
        {
            if (m_dicionarioInstanciaLeitores.ContainsKey(tipoBiometria))
                m_dicionarioInstanciaLeitores[tipoBiometria].ContinuarVerificacaoEstadoLeitorBiometrico();
        }

        public bool ConsultarStatus(TipoBiometria tipoBiometria)
        {
            // Short-circuits to false for an unregistered type without creating a reader.
            return m_dicionarioInstanciaLeitores.ContainsKey(tipoBiometria) && m_dicionarioInstanciaLeitores[tipoBiometria].ConsultarEstadoLeitorBiometrico();
        }

        public string ConsultarNome(TipoBiometria tipoBiometria)
        {
            if (m_dicionarioInstanciaLeitores.ContainsKey(tipoBiometria))
                return m_dicionarioInstanciaLeitores[tipoBiometria].ConsultarNomeLeitorBiometrico();

            return string.Empty;
        }
        #endregion


        #region Métodos Privados

        private void CriarGerenciamentoLeitor(TipoBiometria tipoBiometria)
        {
            var instancia = CriarInstanciaComunicacaoLeitor(tipoBiometria);

            m_dicionarioInstanciaLeitores.Add(tipoBiometria, instancia);
            // The subscription is added after registration, and PararGerenciamentoLeitor removes
            // it, so each reader has one handler while it is in the dictionary.
            instancia.EstadoConexao += DispararMensagemMudancaEstado;
        }

        private void PararGerenciamentoLeitor(TipoBiometria tipoBiometria)
        {
            if (!m_dicionarioInstanciaLeitores.ContainsKey(tipoBiometria))
                return;

            var instancia = m_dicionarioInstanciaLeitores[tipoBiometria];

            // Stopping comes before removal and unsubscription because the shown readers raise a
            // final disconnected event when their loop ends; the reader waits up to 5 s, and that
            // event is still forwarded while subscribed.
            instancia.PararVerificacaoEstadoLeitorBiometrico();
            m_dicionarioInstanciaLeitores.Remove(tipoBiometria);

            instancia.EstadoConexao -= DispararMensagemMudancaEstado;
        }

        private ILeitorBiometrico CriarInstanciaComunicacaoLeitor(TipoBiometria tipoBiometria)
        {
            switch (tipoBiometria)
            {
                case TipoBiometria.Suprema:
                    return new LeitorSuprema();
                case TipoBiometria.SupremaVerde:
                    return new LeitorBioMiniAdv();
                case TipoBiometria.Innovatrics:
                    return new LeitoriDBio();
                case TipoBiometria.LC:
                    return new LeitorLC();
                case TipoBiometria.Nitgen:
                    return new LeitorNitgenPipe();
                default:
                    throw new ArgumentException("Leitor biométrico não suportado.", "tipo");
            }
        }

        private void DispararMensagemMudancaEstado(TipoBiometria tipo, bool conectado, string nomeScanner)
        {
            EstadoConexao?.Invoke(tipo, conectado, nomeScanner);
        }

        #endregion
    }
}
