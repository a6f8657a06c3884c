using System;
using System.Collections.Generic;
using System.Linq;

namespace Galnelia.Comunicacao.Classes.Equipamentos.ControliD
{
    /// <summary>
    /// What the two Control iD REP drivers share, whatever reaches the clock (TSessao: the SDK's connection, or the
    /// function that posts inside an HTTP session): the configuration, the paper watch, the serial number, people and
    /// templates erased and templates sent one person at a time, and the last NSR received.
    /// </summary>
    public abstract class ControliDRepComunicacaoBase<TSessao> : RepComunicacaoBase
    {
        protected readonly object m_bloqueio = new object();

        protected ControliDRepComunicacaoBase(string nomeThread) : base(nomeThread)
        {
        }

        /// <summary>
        /// While running, the clock's status is read every 5 seconds: reaching it is the connection state, and a change
        /// of paper raises EstadoBobina.
        /// </summary>
        protected override void MonitorarComunicacao()
        {
            string bobinaAnterior = null;
            DateTime ultimaLeitura = default(DateTime);

            Monitorar(conectado =>
            {
                if (DateTime.Now.Subtract(ultimaLeitura).TotalSeconds < 5)
                    return conectado;

                ultimaLeitura = DateTime.Now;
                AvisarBobina(Executar(m_dadosEquipamento, (sessao, config) => LerPapel(sessao) ? "Com papel." : "Sem papel."), ref bobinaAnterior);
                return true;
            });
        }

        protected static ControliDRepConfiguracao Configuracao(DadosEquipamento dadosEquipamento) =>
            new ControliDRepConfiguracao().ConverterConfiguracao(dadosEquipamento.Configuracao, dadosEquipamento.Tipo);

        /// <summary>
        /// Reaches the clock, runs the operation and leaves it; one operation at a time per device.
        /// </summary>
        protected abstract T Executar<T>(DadosEquipamento dadosEquipamento, Func<TSessao, ControliDRepConfiguracao, T> operacao);

        protected void Executar(DadosEquipamento dadosEquipamento, Action<TSessao, ControliDRepConfiguracao> operacao) =>
            Executar(dadosEquipamento, (sessao, config) => { operacao(sessao, config); return true; });

        /// <summary>
        /// Whether the clock has paper.
        /// </summary>
        protected abstract bool LerPapel(TSessao sessao);

        protected abstract string LerNumeroSerial(TSessao sessao);

        protected abstract void RemoverPessoas(TSessao sessao, ControliDRepConfiguracao config, DadosEquipamento dadosEquipamento, List<string> listaIdentificadores);

        /// <summary>
        /// The templates (Base64) replace those the clock holds for the person.
        /// </summary>
        protected abstract void GravarDigitais(TSessao sessao, DadosEquipamento dadosEquipamento, DadosPessoa pessoa, IEnumerable<string> templates);

        protected abstract void RemoverDigitais(TSessao sessao, DadosEquipamento dadosEquipamento, string identificador);

        /// <summary>
        /// Reads the clock's serial number into the configuration; the NSR already received stays.
        /// </summary>
        public void ReceberConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            dadosEquipamento.Configuracao = Executar(dadosEquipamento, (sessao, config) =>
            {
                config.NumeroSerial = LerNumeroSerial(sessao);
                return config.ConverterConfiguracao(config);
            });
        }

        public string BuscarNumeroSerial(DadosEquipamento dadosEquipamento)
        {
            return Configuracao(dadosEquipamento).NumeroSerial;
        }

        public void ApagarPessoas(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            if (listaIdentificadores.Count == 0)
                return;
            Informar(dadosEquipamento, "Apagando {0} pessoa(s)...", tarefa, listaIdentificadores.Count);
            Executar(dadosEquipamento, (sessao, config) => RemoverPessoas(sessao, config, dadosEquipamento, listaIdentificadores));
        }

        public TipoBiometria BuscarTipoBiometria(DadosEquipamento dadosEquipamento)
        {
            return TipoBiometria.ControlId;
        }

        /// <summary>
        /// The Control iD templates of each person replace those the clock holds for that person.
        /// </summary>
        public override void EnviarDigitais(DadosEquipamento dadosEquipamento, List<DadosPessoa> pessoas, TipoTarefa tarefa)
        {
            var envio = pessoas.Where(x => !x.Excluido && x.Biometrias != null && x.Biometrias.Any(b => b.Tipo == TipoBiometria.ControlId)).ToList();
            if (envio.Count == 0)
                return;
            Informar(dadosEquipamento, "Enviando {0} digitais...", tarefa, envio.Sum(x => x.Biometrias.Count(b => b.Tipo == TipoBiometria.ControlId)));
            Executar(dadosEquipamento, (sessao, config) =>
            {
                foreach (var pessoa in envio)
                {
                    VerificarCancelamento();
                    GravarDigitais(sessao, dadosEquipamento, pessoa, pessoa.Biometrias.Where(b => b.Tipo == TipoBiometria.ControlId).Select(b => Convert.ToBase64String(b.Template)));
                }
            });
        }

        public void ApagarDigitais(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            if (listaIdentificadores.Count == 0)
                return;
            Informar(dadosEquipamento, "Apagando digitais de {0} pessoa(s)...", tarefa, listaIdentificadores.Count);
            Executar(dadosEquipamento, (sessao, config) => listaIdentificadores.ForEach(x => RemoverDigitais(sessao, dadosEquipamento, x)));
        }

        public int BuscarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento)
        {
            return Convert.ToInt32(Configuracao(dadosEquipamento).UltimoNsr);
        }

        public string AtualizarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento, int ultimoNSR)
        {
            var config = Configuracao(dadosEquipamento);
            config.UltimoNsr = ultimoNSR.ToString();
            return config.ConverterConfiguracao(config);
        }
    }
}
