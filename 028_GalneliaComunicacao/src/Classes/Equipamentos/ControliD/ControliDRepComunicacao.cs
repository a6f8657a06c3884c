using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading;
using Rep = RepCid.RepCid;

namespace Galnelia.Comunicacao.Classes.Equipamentos.ControliD
{
    /// <summary>
    /// Control iD REP iDX through the maker's REP SDK (RepCid): each operation connects to Ip:PortaTcp with the
    /// communication key of ControliDRepConfiguracao and disconnects at the end. Users are keyed by PIS; the bar code is
    /// the person's identifier, or the provisional number where the configuration sends it as bar code or RFID.
    /// </summary>
    public class ControliDRepComunicacao : IEquipamentoRep, IEquipamentoBiometrico
    {
        readonly List<DadosRegistroOffline> m_registrosOffline = new List<DadosRegistroOffline>();
        readonly object m_bloqueio = new object();
        DadosEquipamento m_dadosEquipamento;
        Thread m_threadComunicacao;
        volatile bool m_pararComunicacao, m_pausarComunicacao, m_comunicacaoParado, m_cancelar;

        public event EquipamentoMensagemEventHandler Mensagem;
        public event EquipamentoEstadoConexaoEventHandler EstadoConexao;
        public event EquipamentoEstadoBobinaEventHandler EstadoBobina;

        #region Conexão

        public void IniciarComunicacao(DadosEquipamento dadosEquipamento)
        {
            m_dadosEquipamento = dadosEquipamento;
            m_pararComunicacao = false;
            m_threadComunicacao = new Thread(MonitorarComunicacao) { IsBackground = true, Name = $"Control iD REP: {dadosEquipamento.Id}" };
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
        /// While running, the clock's status is read every 5 seconds: reaching it is the connection state, and a change
        /// of paper raises EstadoBobina.
        /// </summary>
        void MonitorarComunicacao()
        {
            bool estado = false, conectado = false;
            string bobinaAnterior = null;
            DateTime ultimaLeitura = default(DateTime);

            while (!m_pararComunicacao)
            {
                Thread.Sleep(100);
                if (m_pausarComunicacao)
                {
                    m_comunicacaoParado = true;
                    continue;
                }
                if (DateTime.Now.Subtract(ultimaLeitura).TotalSeconds < 5)
                    continue;

                ultimaLeitura = DateTime.Now;
                try
                {
                    var bobina = Executar(m_dadosEquipamento, (rep, config) =>
                    {
                        Validar(rep.LerInfo(out _, out _, out bool comPapel), "Falha ao ler o estado do equipamento.");
                        return comPapel ? "Com papel." : "Sem papel.";
                    });
                    conectado = true;
                    if (bobina != bobinaAnterior)
                    {
                        EstadoBobina?.Invoke(m_dadosEquipamento.Id, bobina);
                        bobinaAnterior = bobina;
                    }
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

        static ControliDRepConfiguracao Configuracao(DadosEquipamento dadosEquipamento) =>
            new ControliDRepConfiguracao().ConverterConfiguracao(dadosEquipamento.Configuracao, dadosEquipamento.Tipo);

        /// <summary>
        /// Connects, runs the operation and disconnects; one operation at a time per device.
        /// </summary>
        T Executar<T>(DadosEquipamento dadosEquipamento, Func<Rep, ControliDRepConfiguracao, T> operacao)
        {
            var config = Configuracao(dadosEquipamento);
            if (!uint.TryParse(config.ChaveComunicacao, out var chave))
                throw new ComunicacaoException("Chave de comunicação inválida.");

            lock (m_bloqueio)
            {
                var rep = new Rep();
                var retorno = rep.Conectar(dadosEquipamento.Ip, config.PortaTcp, chave);
                if (retorno == Rep.ErrosRep.ErroAutenticacao)
                    throw new ComunicacaoException("Chave de comunicação incorreta.");
                Validar(retorno, "Não foi possível conectar com o equipamento.");
                try
                {
                    return operacao(rep, config);
                }
                finally
                {
                    rep.Desconectar();
                }
            }
        }

        void Executar(DadosEquipamento dadosEquipamento, Action<Rep, ControliDRepConfiguracao> operacao) =>
            Executar(dadosEquipamento, (rep, config) => { operacao(rep, config); return true; });

        static void Validar(Rep.ErrosRep retorno, string mensagem)
        {
            if (retorno != Rep.ErrosRep.OK)
                throw new ComunicacaoException(mensagem);
        }

        void VerificarCancelamento()
        {
            if (m_cancelar)
                throw new ComunicacaoException("Comunicação cancelada pelo usuário.");
        }

        void Informar(DadosEquipamento dadosEquipamento, string mensagem, TipoTarefa tarefa, params object[] args) =>
            Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao(mensagem, tarefa, MensagemComunicacao.TipoMensagem.Mensagem), args);

        #endregion

        #region Data e hora, configurações, empregador

        public void EnviarDataHora(DadosEquipamento dadosEquipamento)
        {
            Executar(dadosEquipamento, (rep, config) => Validar(rep.GravarDataHora(DateTime.Now), "Falha ao enviar data e hora."));
        }

        /// <summary>
        /// Sends the daylight-saving period, or turns it off.
        /// </summary>
        public void EnviarConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            Executar(dadosEquipamento, (rep, config) =>
                Validar(rep.GravarConfigHVerao(config.HabilitarHorarioVerao, config.VeraoInicio, config.VeraoFim), "Falha ao enviar o horário de verão."));
        }

        /// <summary>
        /// Reads the serial number and the last NSR written into the configuration's serial; the NSR already received stays.
        /// </summary>
        public void ReceberConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            dadosEquipamento.Configuracao = Executar(dadosEquipamento, (rep, config) =>
            {
                Validar(rep.LerInfo(out string serial, out _, out _), "Falha ao receber configurações.");
                config.NumeroSerial = serial;
                return config.ConverterConfiguracao(config);
            });
        }

        public List<KeyValuePair<string, string>> EnviarReceberConfiguracoesAdicionais(DadosEquipamento dadosEquipamento, DadosConfiguracoesAdicionais dados)
        {
            throw new NotSupportedException();
        }

        public string BuscarNumeroSerial(DadosEquipamento dadosEquipamento)
        {
            return Configuracao(dadosEquipamento).NumeroSerial;
        }

        public void EnviarEmpregador(DadosEquipamento dadosEquipamento, DadosEmpregador dadosEmpregador)
        {
            if (dadosEmpregador == null)
                throw new ComunicacaoException("Empregador não configurado.");
            Executar(dadosEquipamento, (rep, config) => Validar(rep.GravarEmpregador(
                ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Documento),
                dadosEmpregador.TipoDeDocumento == DadosEmpregador.TipoDocumento.CPF ? 2 : 1,
                ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Cei) ?? "",
                ModuloGeral.RemoverCaracteresEspeciais(dadosEmpregador.RazaoSocial),
                ModuloGeral.RemoverCaracteresEspeciais(dadosEmpregador.Local ?? "")), "Dados do empregador inválidos."));
        }

        public DadosEmpregador ReceberEmpregador(DadosEquipamento dadosEquipamento)
        {
            return Executar(dadosEquipamento, (rep, config) =>
            {
                var retorno = rep.LerEmpregador(out string documento, out int tipo, out string cei, out string razaoSocial, out string local);
                if (retorno == Rep.ErrosRep.ErroNaoEncontrado)
                    throw new ComunicacaoException("Não há empregador no equipamento.");
                Validar(retorno, "Falha ao receber empregador.");
                return new DadosEmpregador
                {
                    EquipamentoId = dadosEquipamento.Id,
                    Documento = documento,
                    TipoDeDocumento = tipo == 2 ? DadosEmpregador.TipoDocumento.CPF : DadosEmpregador.TipoDocumento.CNPJ,
                    Cei = cei,
                    RazaoSocial = razaoSocial,
                    Local = local
                };
            });
        }

        #endregion

        #region Pessoas

        /// <summary>
        /// The bar code and RFID a person goes to the clock with: the identifier as bar code; a provisional number
        /// replaces it as bar code, or goes as RFID (decimal, or "facility,card" in the simple form).
        /// </summary>
        internal static void Codigos(DadosPessoa pessoa, ControliDRepConfiguracao config, out long barras, out long rfid)
        {
            barras = Convert.ToInt64(pessoa.NumeroIdentificador);
            rfid = 0;
            if (string.IsNullOrWhiteSpace(pessoa.NumeroProvisorio))
                return;
            if (config.NumeroProvisorio == ControliDRepConfiguracao.TipoNumeroProvisorio.ComoBarras)
                barras = Convert.ToInt64(pessoa.NumeroProvisorio);
            else if (config.NumeroProvisorio == ControliDRepConfiguracao.TipoNumeroProvisorio.ComoRfid)
            {
                var partes = pessoa.NumeroProvisorio.Split(',');
                rfid = config.EnvioRfid == ControliDRepConfiguracao.TipoEnvioRfid.Simples && partes.Length == 2
                    ? (Convert.ToInt64(partes[0]) << 16) + Convert.ToInt64(partes[1])
                    : Convert.ToInt64(pessoa.NumeroProvisorio);
            }
        }

        /// <summary>
        /// Includes or changes each person by PIS; a person deleted or not included goes off the clock. Invalid PIS or
        /// identifiers longer than the bar code digits stop the send before anything is written.
        /// </summary>
        public void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvio)
        {
            var dados = dadosEnvio.dadosEquipamento;
            var config = Configuracao(dados);
            var invalidas = dadosEnvio.listaPessoas.Where(x => !(x.Pis ?? "").ValidarPis() || (!x.Excluido
                                 && (string.IsNullOrEmpty(x.NumeroIdentificador) || !x.NumeroIdentificador.All(char.IsDigit) || x.NumeroIdentificador.Length > config.DigitosBarra))).ToList();
            if (invalidas.Any())
                throw new PessoasException("Pessoas com PIS ou Nº Identificador inválido:" + Environment.NewLine + string.Join(Environment.NewLine, invalidas.Take(11).Select(x => x.Nome)));

            Informar(dados, "Enviando {0} pessoa(s)...", dadosEnvio.tarefa, dadosEnvio.listaPessoas.Count);
            Executar(dados, (rep, cfg) =>
            {
                foreach (var pessoa in dadosEnvio.listaPessoas)
                {
                    VerificarCancelamento();
                    var pis = pessoa.Pis.TirarZerosEsquerda().PadLeft(11, '0');
                    if (pessoa.Excluido || pessoa.Estado == DadosPessoa.EstadoPessoa.NaoIncluido)
                    {
                        var retorno = rep.RemoverUsuario(pis);
                        if (retorno != Rep.ErrosRep.ErroNaoEncontrado)
                            Validar(retorno, "Falha ao apagar " + pessoa.Nome);
                        continue;
                    }
                    Codigos(pessoa, cfg, out var barras, out var rfid);
                    Validar(rep.GravarUsuario(pis, ModuloGeral.Left(ModuloGeral.RemoverCaracteresEspeciais(pessoa.Nome), 52), barras, rfid, pessoa.Senha?.ToString()),
                            "Falha ao enviar " + pessoa.Nome);
                }
            });
        }

        public List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var pessoas = Executar(dadosEquipamento, (rep, config) =>
            {
                Validar(rep.CarregarUsuarios(), "Falha ao ler pessoas.");
                var lista = new List<DadosPessoa>();
                while (rep.LerUsuario(out string pis, out string nome, out long codigo, out long rfid, out string senha))
                {
                    VerificarCancelamento();
                    lista.Add(new DadosPessoa
                    {
                        Pis = pis.TirarZerosEsquerda(),
                        Nome = nome,
                        NumeroIdentificador = codigo.ToString(),
                        Senha = int.TryParse(senha, out var valor) ? valor : default(int?),
                        Estado = DadosPessoa.EstadoPessoa.Atualizar,
                        Biometrias = new List<DadosPessoaBiometria>()
                    });
                }
                return lista;
            });
            if (pessoas.Count == 0)
                Informar(dadosEquipamento, "Não há pessoas no equipamento.", tarefa);
            return pessoas;
        }

        /// <summary>
        /// The identifiers are the PIS of the people to take off the clock; a PIS the clock does not hold is skipped.
        /// </summary>
        public void ApagarPessoas(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            if (listaIdentificadores.Count == 0)
                return;
            Informar(dadosEquipamento, "Apagando {0} pessoa(s)...", tarefa, listaIdentificadores.Count);
            Executar(dadosEquipamento, (rep, config) =>
            {
                foreach (var pis in listaIdentificadores)
                {
                    VerificarCancelamento();
                    var retorno = rep.RemoverUsuario(pis.TirarZerosEsquerda().PadLeft(11, '0'));
                    if (retorno != Rep.ErrosRep.ErroNaoEncontrado)
                        Validar(retorno, "Falha ao apagar pessoa.");
                }
            });
        }

        public List<DadosHorario> ReceberDadosHorarios()
        {
            return new List<DadosHorario>();
        }

        /// <summary>
        /// Person entries go out as a people send (a person deleted, or sent under another PIS, takes the earlier PIS off
        /// the clock); then the templates of the people sent.
        /// </summary>
        public void ProcessarListaEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvio)
        {
            var pessoas = new List<DadosPessoa>();
            foreach (var item in dadosEnvio.listaEnvios.Where(x => x.Tipo == DadosEnvioAutomatico.TipoTarefa.Pessoa))
            {
                var pisAnterior = string.IsNullOrEmpty(item.ChaveAnterior) ? null : ModuloGeral.RetornarPisChaveAnterior(item.ChaveAnterior);
                if (pisAnterior != null && (item.Excluido || pisAnterior != item.Pessoa?.Pis))
                    pessoas.Add(new DadosPessoa { Pis = pisAnterior, Nome = item.Pessoa?.Nome, Excluido = true });
                if (!item.Excluido && item.Pessoa != null)
                    pessoas.Add(item.Pessoa);
            }
            if (pessoas.Count > 0)
                EnviarPessoasHorarios(new DadosEnvioPessoas { dadosEquipamento = dadosEnvio.dadosEquipamento, listaPessoas = pessoas, tarefa = TipoTarefa.EnvioAutomaticoDados });

            var comDigitais = dadosEnvio.listaEnvios.Where(x => !x.Excluido && x.Pessoa?.Biometrias?.Count > 0).Select(x => x.Pessoa).ToList();
            if (comDigitais.Count > 0)
                EnviarDigitais(dadosEnvio.dadosEquipamento, comDigitais, TipoTarefa.EnvioAutomaticoBiometrias);
        }

        #endregion

        #region Digitais

        public TipoBiometria BuscarTipoBiometria(DadosEquipamento dadosEquipamento)
        {
            return TipoBiometria.ControlId;
        }

        /// <summary>
        /// The Control iD templates of each person replace those the clock holds for that PIS.
        /// </summary>
        public void EnviarDigitais(DadosEquipamento dadosEquipamento, List<DadosPessoa> pessoas, TipoTarefa tarefa)
        {
            var envio = pessoas.Where(x => !x.Excluido && x.Biometrias != null && x.Biometrias.Any(b => b.Tipo == TipoBiometria.ControlId)).ToList();
            if (envio.Count == 0)
                return;
            Informar(dadosEquipamento, "Enviando {0} digitais...", tarefa, envio.Sum(x => x.Biometrias.Count(b => b.Tipo == TipoBiometria.ControlId)));
            Executar(dadosEquipamento, (rep, config) =>
            {
                foreach (var pessoa in envio)
                {
                    VerificarCancelamento();
                    Validar(rep.GravarDigitais(pessoa.Pis.TirarZerosEsquerda().PadLeft(11, '0'),
                                               pessoa.Biometrias.Where(b => b.Tipo == TipoBiometria.ControlId).Select(b => Convert.ToBase64String(b.Template)).ToArray()),
                            "Falha ao enviar digitais de " + pessoa.Nome);
                }
            });
        }

        public List<DadosPessoaBiometria> ReceberDigitais(DadosEquipamento dadosEquipamento, ref List<DadosPessoa> listaPessoas, TipoTarefa tarefa)
        {
            var pessoas = listaPessoas;
            var recebidas = Executar(dadosEquipamento, (rep, config) =>
            {
                var lista = new List<DadosPessoaBiometria>();
                foreach (var pessoa in pessoas.Where(x => !string.IsNullOrEmpty(x.Pis)))
                {
                    VerificarCancelamento();
                    var pis = pessoa.Pis.TirarZerosEsquerda().PadLeft(11, '0');
                    if (rep.LerDigitais(pis, out string[] templates) != Rep.ErrosRep.OK)
                        continue;
                    lista.AddRange(templates.Select((t, i) => new DadosPessoaBiometria
                    {
                        PessoaId = pessoa.Id,
                        Tipo = TipoBiometria.ControlId,
                        Template = Convert.FromBase64String(t),
                        TemplateCodigo = $"{pessoa.Pis}-{i}"
                    }));
                }
                return lista;
            });
            Informar(dadosEquipamento, recebidas.Count > 0 ? "{0} digital(is) recebida(s)." : "Não há digitais a receber.", tarefa, recebidas.Count);
            return recebidas;
        }

        /// <summary>
        /// The identifiers are PIS; people the clock does not hold are skipped.
        /// </summary>
        public void ApagarDigitais(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            if (listaIdentificadores.Count == 0)
                return;
            Informar(dadosEquipamento, "Apagando digitais de {0} pessoa(s)...", tarefa, listaIdentificadores.Count);
            Executar(dadosEquipamento, (rep, config) =>
            {
                foreach (var pis in listaIdentificadores)
                {
                    var retorno = rep.RemoverDigitais(pis.TirarZerosEsquerda().PadLeft(11, '0'));
                    if (retorno != Rep.ErrosRep.ErroNaoEncontrado)
                        Validar(retorno, "Falha ao apagar digitais.");
                }
            });
        }

        #endregion

        #region Registros

        /// <summary>
        /// Reads the AFD from the NSR after the last one received, keeps the punches (type 3) and writes the last NSR
        /// read back into the configuration, also when the reading stops halfway.
        /// </summary>
        public void ReceberRegistros(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var recebidos = new List<DadosRegistroOffline>();
            Informar(dadosEquipamento, "Listando registro(s)...", tarefa);
            Executar(dadosEquipamento, (rep, config) =>
            {
                var ultimoNsr = Convert.ToInt32(config.UltimoNsr);
                try
                {
                    Validar(rep.BuscarAFD(ultimoNsr + 1), "Falha ao receber registros.");
                    while (rep.LerAFD(out string linha))
                    {
                        VerificarCancelamento();
                        if (linha.Substring(9, 1) == "3")
                            recebidos.Add(new DadosRegistroOffline
                            {
                                Nsr = Convert.ToInt64(linha.Substring(0, 9)),
                                DataHora = ModuloGeral.TentarFormatarDataHora(linha.Substring(10, 8), linha.Substring(18, 4)),
                                PIS = linha.Substring(22, 12).TirarZerosEsquerda(),
                                EquipamentoId = dadosEquipamento.Id,
                                Tipo = DadosRegistroOffline.TipoAcesso.Automatica,
                                Sentido = DadosRegistroOffline.TipoSentido.Ambos
                            });
                        ultimoNsr = Convert.ToInt32(linha.Substring(0, 9));
                    }
                }
                finally
                {
                    config.UltimoNsr = ultimoNsr.ToString();
                    dadosEquipamento.Configuracao = config.ConverterConfiguracao(config);
                    m_registrosOffline.AddRange(recebidos);
                }
            });
            Informar(dadosEquipamento, recebidos.Count > 0 ? "{0} registros recebido(s)." : "Não há registros a receber.", tarefa, recebidos.Count);
        }

        public List<DadosRegistroOffline> BuscarListaRegistros()
        {
            return m_registrosOffline;
        }

        public void LimparListaRegistrosOffline()
        {
            m_registrosOffline.Clear();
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

        #endregion
    }
}
