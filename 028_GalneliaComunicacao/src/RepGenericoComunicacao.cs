/*
 * Implements the REP and equipment interfaces for a generic device that this class does not talk
 * to. The lifecycle methods do nothing, and most operations throw ComunicacaoException with one
 * fixed message. Only the last-NSR and serial-number calls do work, by parsing the stored
 * configuration string with RepGenericoConfiguracao, and the registry list is always empty.
 */
namespace Galnelia.Comunicacao
{
    public class RepGenericoComunicacao : IEquipamentoRep, IEquipamento
    {
        #region ## Eventos ##

        /// <summary>
        /// Declared to satisfy the interface; nothing in this class raises any of the three events.
        /// </summary>
        public event EquipamentoEstadoBobinaEventHandler EstadoBobina;

        public event EquipamentoMensagemEventHandler Mensagem;

        public event EquipamentoEstadoConexaoEventHandler EstadoConexao;

        #endregion

        #region ## Métodos ##

        /// <summary>
        /// Start, cancel, continue, stop and pause are no-ops, so callers can run the usual
        /// lifecycle without errors.
        /// </summary>
        public void IniciarComunicacao(DadosEquipamento dadosEquipamento)
        {

        }

        public void Cancelar()
        {

        }

        public void ContinuarComunicacao()
        {

        }

        public void PararComunicacao()
        {

        }

        public void PausarComunicacao()
        {

        }

        /// <summary>
        /// Shared message for every operation the generic device rejects.
        /// </summary>
        private const string MENSAGEM_OPERACAO_NAO_SUPORTADA = "Operação não suportada para este equipamento.";

        public void ReceberConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            throw new ComunicacaoException(MENSAGEM_OPERACAO_NAO_SUPORTADA);
        }

        public void EnviarConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            throw new ComunicacaoException(MENSAGEM_OPERACAO_NAO_SUPORTADA);
        }

        public System.Collections.Generic.List<System.Collections.Generic.KeyValuePair<string, string>> EnviarReceberConfiguracoesAdicionais(DadosEquipamento dadosEquipamento, DadosConfiguracoesAdicionais dados)
        {
            throw new ComunicacaoException(MENSAGEM_OPERACAO_NAO_SUPORTADA);
        }

        public void EnviarDataHora(DadosEquipamento dadosEquipamento)
        {
            throw new ComunicacaoException(MENSAGEM_OPERACAO_NAO_SUPORTADA);
        }

        /// <summary>
        /// Parses the stored configuration, sets the new NSR and returns the re-serialized string;
        /// dadosEquipamento.Configuracao itself is not changed, so the caller must store the
        /// result. A blank configuration yields a null serial, written as an empty first field.
        /// </summary>
        public string AtualizarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento, int ultimoNSR)
        {
            var gerenciadorConfiguracoes = new RepGenericoConfiguracao();
            var repConfiguracao = gerenciadorConfiguracoes.ConverterConfiguracao(dadosEquipamento.Configuracao);
            repConfiguracao.UltimoNsr = ultimoNSR;
            
            return gerenciadorConfiguracoes.ConverterConfiguracao(repConfiguracao);
        }

        /// <summary>
        /// A null or blank configuration returns the default NSR of 0.
        /// </summary>
        public int BuscarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento)
        {
            var gerenciadorConfiguracoes = new RepGenericoConfiguracao();
            return gerenciadorConfiguracoes.ConverterConfiguracao(dadosEquipamento.Configuracao).UltimoNsr;
        }

        /// <summary>
        /// Returns null for a null or blank configuration, since the default has no serial.
        /// </summary>
        public string BuscarNumeroSerial(DadosEquipamento dadosEquipamento)
        {
            var gerenciadorConfiguracoes = new RepGenericoConfiguracao();
            return gerenciadorConfiguracoes.ConverterConfiguracao(dadosEquipamento.Configuracao).NumeroSerial;
        }

        public System.Collections.Generic.List<DadosHorario> ReceberDadosHorarios()
        {
            throw new ComunicacaoException(MENSAGEM_OPERACAO_NAO_SUPORTADA);
        }

        public void ApagarPessoas(DadosEquipamento dadosEquipamento, System.Collections.Generic.List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            throw new ComunicacaoException(MENSAGEM_OPERACAO_NAO_SUPORTADA);
        }

        public void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvio)
        {
            throw new ComunicacaoException(MENSAGEM_OPERACAO_NAO_SUPORTADA);
        }

        public System.Collections.Generic.List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            throw new ComunicacaoException(MENSAGEM_OPERACAO_NAO_SUPORTADA);
        }

        public void EnviarEmpregador(DadosEquipamento dadosEquipamento, DadosEmpregador dadosEmpregador)
        {
            throw new ComunicacaoException(MENSAGEM_OPERACAO_NAO_SUPORTADA);
        }

        public DadosEmpregador ReceberEmpregador(DadosEquipamento dadosEquipamento)
        {
            throw new ComunicacaoException(MENSAGEM_OPERACAO_NAO_SUPORTADA);
        }

        public void ReceberRegistros(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            throw new ComunicacaoException(MENSAGEM_OPERACAO_NAO_SUPORTADA);
        }

        /// <summary>
        /// Returns a new empty list on each call; there are no offline records to hand back.
        /// </summary>
        public System.Collections.Generic.List<DadosRegistroOffline> BuscarListaRegistros()
        {
            return new System.Collections.Generic.List<DadosRegistroOffline>();
        }

        public void LimparListaRegistrosOffline()
        {

        }

        public void ProcessarListaEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvio)
        {
            throw new ComunicacaoException(MENSAGEM_OPERACAO_NAO_SUPORTADA);
        }

        #endregion
    }
}
