/*
 * Drives a Control iD REP clock through the RepCid SDK to set its time and daylight saving, write
 * and read the employer, manage people and fingerprint templates, and read AFD punch records. Each
 * public method does its device work inside Executar, which parses the communication key, connects
 * while holding m_bloqueio, runs a lambda and disconnects in a finally block. Validar turns any
 * SDK return code other than OK into a ComunicacaoException. People are addressed on the clock by
 * PIS, stripped of leading zeros and left-padded to 11 digits. Received punches go into
 * m_registrosOffline, and the last NSR read is written back into the equipment's configuration.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Rep = RepCid.RepCid;

namespace Galnelia.Comunicacao.Classes.Equipamentos.ControliD
{
    /// <summary>
    /// Control iD REP iDX through the maker's REP SDK (RepCid): each operation connects to Ip:PortaTcp with the
    /// communication key of ControliDRepConfiguracao and disconnects at the end. Users are keyed by PIS; the bar code is
    /// the person's identifier, or the provisional number where the configuration sends it as bar code or RFID.
    /// </summary>
    public class ControliDRepComunicacao : ControliDRepComunicacaoBase<Rep>, IEquipamentoRep, IEquipamentoBiometrico
    {
        public ControliDRepComunicacao() : base("Control iD REP")
        {
        }

        #region Conexão

        /// <summary>
        /// Connects, runs the operation and disconnects; one operation at a time per device.
        /// </summary>
        protected override T Executar<T>(DadosEquipamento dadosEquipamento, Func<Rep, ControliDRepConfiguracao, T> operacao)
        {
            // The key must parse as an unsigned integer, so a malformed key fails here before any
            // network connection is tried.
            var config = Configuracao(dadosEquipamento);
            if (!uint.TryParse(config.ChaveComunicacao, out var chave))
                throw new ComunicacaoException("Chave de comunicação inválida.");

            // The lock is held across connect, operation and disconnect, so no other caller using
            // m_bloqueio can open a session in between.
            lock (m_bloqueio)
            {
                var rep = new Rep();
                var retorno = rep.Conectar(dadosEquipamento.Ip, config.PortaTcp, chave);
                // The authentication code is checked before the generic Validar, so a wrong key
                // gets its own message instead of the connection failure text.
                if (retorno == Rep.ErrosRep.ErroAutenticacao)
                    throw new ComunicacaoException("Chave de comunicação incorreta.");
                Validar(retorno, "Não foi possível conectar com o equipamento.");
                // The finally block disconnects even when the operation throws, including the
                // exception a cancellation check raises partway through a loop.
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

        /// <summary>
        /// Any code other than OK becomes a ComunicacaoException carrying only the given message;
        /// which SDK error occurred is not kept.
        /// </summary>
        static void Validar(Rep.ErrosRep retorno, string mensagem)
        {
            if (retorno != Rep.ErrosRep.OK)
                throw new ComunicacaoException(mensagem);
        }

        protected override bool LerPapel(Rep rep)
        {
            // LerInfo also returns the serial number and a second value, both discarded here; only
            // the paper flag is returned.
            Validar(rep.LerInfo(out _, out _, out bool comPapel), "Falha ao ler o estado do equipamento.");
            return comPapel;
        }

        #endregion

        #region Data e hora, configurações, empregador

        public void EnviarDataHora(DadosEquipamento dadosEquipamento)
        {
            // Sends the host machine's local time, not UTC.
            Executar(dadosEquipamento, (rep, config) => Validar(rep.GravarDataHora(DateTime.Now), "Falha ao enviar data e hora."));
        }

        /// <summary>
        /// Sends the daylight-saving period, or turns it off.
        /// </summary>
        public void EnviarConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            // The enable flag and both dates go to the clock as they are; the clock's response
            // decides whether the period is accepted.
            Executar(dadosEquipamento, (rep, config) =>
                Validar(rep.GravarConfigHVerao(config.HabilitarHorarioVerao, config.VeraoInicio, config.VeraoFim), "Falha ao enviar o horário de verão."));
        }

        protected override string LerNumeroSerial(Rep rep)
        {
            Validar(rep.LerInfo(out string serial, out _, out _), "Falha ao receber configurações.");
            return serial;
        }

        public void EnviarEmpregador(DadosEquipamento dadosEquipamento, DadosEmpregador dadosEmpregador)
        {
            // Checked before connecting, so a missing employer never opens a session.
            if (dadosEmpregador == null)
                throw new ComunicacaoException("Empregador não configurado.");
            // Document type is encoded as 2 for CPF and 1 for anything else; ReceberEmpregador
            // maps 2 back to CPF and any other value to CNPJ, so the two agree. The ?? "" keeps a
            // null CEI result from reaching the SDK, and a null Local is replaced before its
            // characters are stripped.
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
                // A missing employer is reported with its own message before the generic check.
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
            // Convert.ToInt64 throws on non-digit text; EnviarPessoasHorarios checks the
            // identifier of each person it sends before this is reached.
            barras = Convert.ToInt64(pessoa.NumeroIdentificador);
            rfid = 0;
            // With no provisional number, the identifier stays as the bar code and RFID stays 0.
            if (string.IsNullOrWhiteSpace(pessoa.NumeroProvisorio))
                return;
            if (config.NumeroProvisorio == ControliDRepConfiguracao.TipoNumeroProvisorio.ComoBarras)
                barras = Convert.ToInt64(pessoa.NumeroProvisorio);
            else if (config.NumeroProvisorio == ControliDRepConfiguracao.TipoNumeroProvisorio.ComoRfid)
            {
                var partes = pessoa.NumeroProvisorio.Split(',');
                // In the simple form "12,345" becomes (12 << 16) + 345 = 786432 + 345 = 786777; in
                // other cases the whole string is parsed as one decimal number.
                rfid = config.EnvioRfid == ControliDRepConfiguracao.TipoEnvioRfid.Simples && partes.Length == 2
                    ? (Convert.ToInt64(partes[0]) << 16) + Convert.ToInt64(partes[1])
                    : Convert.ToInt64(pessoa.NumeroProvisorio);
            }
        }

        /// <summary>
        /// Includes or changes each person by PIS; a person deleted or not included goes off the clock. Invalid PIS or
        /// identifiers longer than the bar code digits stop the send before anything is written.
        /// </summary>
        public override void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvio)
        {
            var dados = dadosEnvio.dadosEquipamento;
            var config = Configuracao(dados);
            // Runs before connecting. Every person, deleted or not, needs a valid PIS, and those
            // not deleted also need a digits-only identifier no longer than DigitosBarra.
            var invalidas = dadosEnvio.listaPessoas.Where(x => !(x.Pis ?? "").ValidarPis() || (!x.Excluido
                                 && (string.IsNullOrEmpty(x.NumeroIdentificador) || !x.NumeroIdentificador.All(char.IsDigit) || x.NumeroIdentificador.Length > config.DigitosBarra))).ToList();
            if (invalidas.Any())
                throw new PessoasException("Pessoas com PIS ou Nº Identificador inválido:" + Environment.NewLine + string.Join(Environment.NewLine, invalidas.Take(11).Select(x => x.Nome)));

            Informar(dados, "Enviando {0} pessoa(s)...", dadosEnvio.tarefa, dadosEnvio.listaPessoas.Count);
            // The lambda uses cfg from Executar; the config read above serves only the validation.
            Executar(dados, (rep, cfg) =>
            {
                foreach (var pessoa in dadosEnvio.listaPessoas)
                {
                    VerificarCancelamento();
                    // For example "00123" becomes "123" and then "00000000123", the same form
                    // RemoverPessoas, GravarDigitais and ReceberDigitais use.
                    var pis = pessoa.Pis.TirarZerosEsquerda().PadLeft(11, '0');
                    // Removal tolerates a PIS the clock does not hold, so deleting someone never
                    // sent is not an error.
                    if (pessoa.Excluido || pessoa.Estado == DadosPessoa.EstadoPessoa.NaoIncluido)
                    {
                        var retorno = rep.RemoverUsuario(pis);
                        if (retorno != Rep.ErrosRep.ErroNaoEncontrado)
                            Validar(retorno, "Falha ao apagar " + pessoa.Nome);
                        continue;
                    }
                    Codigos(pessoa, cfg, out var barras, out var rfid);
                    // The name is stripped of special characters and cut to 52 characters; a null
                    // password is passed as null.
                    Validar(rep.GravarUsuario(pis, ModuloGeral.Left(ModuloGeral.RemoverCaracteresEspeciais(pessoa.Nome), 52), barras, rfid, pessoa.Senha?.ToString()),
                            "Falha ao enviar " + pessoa.Nome);
                }
            });
        }

        public List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var pessoas = Executar(dadosEquipamento, (rep, config) =>
            {
                // CarregarUsuarios has to succeed before LerUsuario can be looped until it returns
                // false.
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
            // The empty-list message is the only progress report this method gives.
            if (pessoas.Count == 0)
                Informar(dadosEquipamento, "Não há pessoas no equipamento.", tarefa);
            return pessoas;
        }

        /// <summary>
        /// The identifiers are the PIS of the people to take off the clock; a PIS the clock does not hold is skipped.
        /// </summary>
        protected override void RemoverPessoas(Rep rep, ControliDRepConfiguracao config, DadosEquipamento dadosEquipamento, List<string> listaIdentificadores)
        {
            foreach (var pis in listaIdentificadores)
            {
                VerificarCancelamento();
                // Same padding as the sending path; a PIS not found is skipped, while any other
                // failure stops the loop.
                var retorno = rep.RemoverUsuario(pis.TirarZerosEsquerda().PadLeft(11, '0'));
                if (retorno != Rep.ErrosRep.ErroNaoEncontrado)
                    Validar(retorno, "Falha ao apagar pessoa.");
            }
        }

        #endregion

        #region Digitais

        /// <summary>
        /// The templates replace those the clock holds for the person's PIS.
        /// </summary>
        protected override void GravarDigitais(Rep rep, DadosEquipamento dadosEquipamento, DadosPessoa pessoa, IEnumerable<string> templates)
        {
            // The templates are handed over as strings exactly as given.
            Validar(rep.GravarDigitais(pessoa.Pis.TirarZerosEsquerda().PadLeft(11, '0'), templates.ToArray()), "Falha ao enviar digitais de " + pessoa.Nome);
        }

        public List<DadosPessoaBiometria> ReceberDigitais(DadosEquipamento dadosEquipamento, ref List<DadosPessoa> listaPessoas, TipoTarefa tarefa)
        {
            // Copied into a local because a lambda cannot capture a ref parameter.
            var pessoas = listaPessoas;
            var recebidas = Executar(dadosEquipamento, (rep, config) =>
            {
                var lista = new List<DadosPessoaBiometria>();
                // People without a PIS cannot be looked up on the clock and are left out.
                foreach (var pessoa in pessoas.Where(x => !string.IsNullOrEmpty(x.Pis)))
                {
                    VerificarCancelamento();
                    var pis = pessoa.Pis.TirarZerosEsquerda().PadLeft(11, '0');
                    // Any result other than OK, not only not-found, skips the person silently,
                    // unlike the other reads here.
                    if (rep.LerDigitais(pis, out string[] templates) != Rep.ErrosRep.OK)
                        continue;
                    // Each template is Base64-decoded, which throws on malformed text.
                    // TemplateCodigo uses the PIS as given plus the index, for example "123-0" and
                    // "123-1".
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
        protected override void RemoverDigitais(Rep rep, DadosEquipamento dadosEquipamento, string pis)
        {
            // A person with no templates on the clock is not treated as a failure.
            var retorno = rep.RemoverDigitais(pis.TirarZerosEsquerda().PadLeft(11, '0'));
            if (retorno != Rep.ErrosRep.ErroNaoEncontrado)
                Validar(retorno, "Falha ao apagar digitais.");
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
                // Convert.ToInt32 of a null string gives 0, so a configuration with no NSR starts
                // reading at NSR 1.
                var ultimoNsr = Convert.ToInt32(config.UltimoNsr);
                try
                {
                    // Asks for the AFD starting just after the last NSR stored, so records already
                    // received are not read again.
                    Validar(rep.BuscarAFD(ultimoNsr + 1), "Falha ao receber registros.");
                    while (rep.LerAFD(out string linha))
                    {
                        VerificarCancelamento();
                        // AFD lines carry the NSR in characters 0 to 8 and the record type in
                        // character 9; only type 3 lines are kept as punches.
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
                        // Every line advances the NSR, not only punches, so other record types are
                        // not fetched again next time.
                        ultimoNsr = Convert.ToInt32(linha.Substring(0, 9));
                    }
                }
                finally
                {
                    // In the finally block, so after a cancellation or a bad line the NSR reached
                    // and the punches already parsed are still saved, and the next run resumes
                    // after the last line read.
                    config.UltimoNsr = ultimoNsr.ToString();
                    // The updated configuration is written back into the equipment data so the new
                    // NSR is kept.
                    dadosEquipamento.Configuracao = config.ConverterConfiguracao(config);
                    m_registrosOffline.AddRange(recebidos);
                }
            });
            // Reports the number of punches kept, not the number of AFD lines read.
            Informar(dadosEquipamento, recebidos.Count > 0 ? "{0} registros recebido(s)." : "Não há registros a receber.", tarefa, recebidos.Count);
        }

        #endregion
    }
}
