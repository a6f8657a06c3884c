/*
 * Drives Inner Rep Plus and Inner Ponto 4 clocks through an SDK object created inside this
 * process. Each public operation parses the stored settings text, gets a fresh SDK instance from
 * Conectar, and turns any nonzero SDK return code into a ComunicacaoException. Employee changes
 * never edit a single entry: the clock's list is read with LerFuncionarios, merged or filtered,
 * and then rewritten whole by GravarFuncionarios. Fingerprint work always follows the same steps:
 * clear the SDK's bio list, fill it, then run GerenciarBio. Record reading moves UltimoNsrLido
 * forward in the stored settings, so the next call resumes after the last record read.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Threading;
using Sdk_Inner_Rep;

namespace Galnelia.Comunicacao
{
    /// <summary>
    /// Inner Rep Plus and Inner Ponto 4 (Portaria 671): the vendor SDK (Sdk_Inner_Rep) runs in this process, unlike
    /// InnerRepPipe, which drives it through the helper program. Each operation opens its own SDK instance with the
    /// settings of InnerRepPlusNativoConfiguracao; employer, employees and settings go to the SDK as DadosRB1 structures.
    /// On the 671 model the employee's document is the CPF.
    /// </summary>
    public class InnerRepPlusNativoComunicacao : RepComunicacaoBase, IEquipamentoRep, IEquipamentoBiometrico, IEquipamentoRepP
    {
        public InnerRepPlusNativoComunicacao() : base("Inner Rep Plus")
        {
        }

        #region Conexão

        /// <summary>
        /// While running: connected means the SDK reaches the clock (and it answers ping every 3 s when the computer opens
        /// the connection and ICMP is on); the paper status is read on connecting and every 5 minutes.
        /// </summary>
        protected override void MonitorarComunicacao()
        {
            // The lambda captures these locals, so they keep their values between passes. Both
            // timestamps start at DateTime.MinValue, so the first pass pings and reads the paper
            // status at once.
            string bobinaAnterior = null;
            DateTime ultimoPing = default(DateTime), ultimaBobina = default(DateTime);

            Monitorar(conectado =>
            {
                // The settings are parsed again on every pass, so edits to the stored
                // configuration take effect while monitoring runs.
                var config = Configuracao(m_dadosEquipamento);
                // A ping happens only when the SDK side reports connected, ICMP is not disabled,
                // the computer opens the connection, and more than 3 s have passed since the last
                // ping.
                if (conectado && !config.DesativarIcmp && config.ModoConexao == InnerRepPlusNativoConfiguracao.TipoModoConexao.ComputadorIniciaConexao
                    && DateTime.Now.Subtract(ultimoPing).TotalSeconds > 3)
                {
                    // The ping result replaces the flag, so a failed ping forces the paper status
                    // read below.
                    conectado = ModuloGeral.Pingar(m_dadosEquipamento.Ip);
                    ultimoPing = DateTime.Now;
                }

                // The status read opens its own SDK connection. If it returns without throwing,
                // the clock is treated as reachable and the flag is set back to true.
                if (!conectado || DateTime.Now.Subtract(ultimaBobina).TotalMinutes > 5)
                {
                    var bobina = ReceberStatusBobina(m_dadosEquipamento);
                    ultimaBobina = DateTime.Now;
                    conectado = true;
                    // bobinaAnterior is passed by ref so AvisarBobina can keep the status for
                    // comparison on the next pass.
                    AvisarBobina(bobina, ref bobinaAnterior);
                }
                return conectado;
            });
        }

        /// <summary>
        /// The stored text is parsed on each call. Edits to the result only last when they are
        /// converted back into dadosEquipamento.Configuracao, as ReceberConfiguracoes and
        /// ReceberRegistros do.
        /// </summary>
        InnerRepPlusNativoConfiguracao Configuracao(DadosEquipamento dadosEquipamento) =>
            InnerRepPlusNativoConfiguracao.ConverterConfiguracao(dadosEquipamento.Configuracao, dadosEquipamento.Tipo);

        /// <summary>
        /// Callers use this to choose between CPF and PIS as the employee key and in records.
        /// </summary>
        static bool EhPortaria671(DadosEquipamento dadosEquipamento) => dadosEquipamento.Tipo == EquipamentoModelo.TipoEquipamento.TopdataInnerPonto4;

        /// <summary>
        /// A new SDK instance pointed at the clock: the computer opens the connection on PortaDoInner, or the clock
        /// connects to PortaDoComputador.
        /// </summary>
        InnerRepSdk Conectar(DadosEquipamento dadosEquipamento, InnerRepPlusNativoConfiguracao config)
        {
            // No SDK instance is kept in a field, so every operation pays for its own connection
            // setup.
            var sdk = new InnerRepSdk();
            var rb1 = DadosRB1.Configuracao.ConverterConfiguracao(config);
            // The biometric model is set before the communication parameters, and only when a
            // reader type is configured.
            if (rb1.TipoBiometria != null)
                sdk.DefineModeloBio((int)rb1.TipoBiometria.Value);

            var ret = sdk.DefineParametrosComunicacao(dadosEquipamento.Ip, config.ChaveComunicacao);
            // In the clock-initiated mode the retry interval is multiplied by 1000, so a setting
            // of 5 becomes 5000. Otherwise the computer connects to PortaDoInner.
            if (ret == 0)
                ret = rb1.ModoConexao == DadosRB1.Configuracao.TipoModoConexao.InnerIniciaConexao
                    ? sdk.DefineRepIniciaConexao(rb1.PortaDoComputador, rb1.TempoEntreTentativasConexao * 1000)
                    : sdk.DefinePortaComunicacao(rb1.PortaDoInner);
            // A failure at either step gives the same message; the SDK code is not kept.
            if (ret != 0)
                throw new ComunicacaoException("Não foi possível conectar com o equipamento.");
            return sdk;
        }

        #endregion

        #region Data e hora, configurações, empregador

        public void EnviarDataHora(DadosEquipamento dadosEquipamento)
        {
            // Uses the computer's local time.
            EnviarDataHora(dadosEquipamento, DateTime.Now);
        }

        public void EnviarDataHora(DadosEquipamento dadosEquipamento, DateTime dataHora)
        {
            var sdk = Conectar(dadosEquipamento, Configuracao(dadosEquipamento));
            // The SDK takes each date and time part as a separate integer.
            if (sdk.EnviaRelogio(dataHora.Day, dataHora.Month, dataHora.Year, dataHora.Hour, dataHora.Minute, dataHora.Second) != 0)
                throw new ComunicacaoException("Falha ao enviar data e hora.");
        }

        public DateTime ReceberDataHora(DadosEquipamento dadosEquipamento)
        {
            var sdk = Conectar(dadosEquipamento, Configuracao(dadosEquipamento));
            // The clock's text must be exactly day, month, four-digit year, hour, minute and
            // second with no separators. Any other shape makes ParseExact throw FormatException.
            return DateTime.ParseExact(sdk.LeRelogio(), "ddMMyyyyHHmmss", CultureInfo.InvariantCulture);
        }

        public int BuscarFusoHorarioId(string configuracao)
        {
            // Only parses the settings text; the device is not contacted.
            return InnerRepPlusNativoConfiguracao.ConverterConfiguracao(configuracao).FusoHorarioId;
        }

        /// <summary>
        /// Sends the settings (passwords, card format, daylight saving) after checking them; the clock's place of
        /// work stays the one it holds.
        /// </summary>
        public void EnviarConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            // Validation runs before any connection, and every error message is joined into one
            // exception.
            var config = Configuracao(dadosEquipamento);
            var erros = InnerRepPlusNativoConfiguracao.ConsistirDados(config);
            if (erros.Any())
                throw new ComunicacaoException(string.Join(Environment.NewLine, erros.Select(x => x.Mensagem)));

            var sdk = Conectar(dadosEquipamento, config);
            // The clock's current place of work is sent back unchanged. If the employer request
            // fails, an empty place is sent.
            var local = sdk.SolicitaDadosEmpregador() == 0 ? sdk.LeLocalEmpregador() : "";
            // PrepararConfiguracoes does not send anything itself. EnviaConfiguracoes must follow
            // for the values to reach the clock.
            PrepararConfiguracoes(sdk, DadosRB1.Configuracao.ConverterConfiguracao(config), local);
            if (sdk.EnviaConfiguracoes() != 0)
                throw new ComunicacaoException("Falha ao enviar configurações.");
        }

        void PrepararConfiguracoes(InnerRepSdk sdk, DadosRB1.Configuracao rb1, string local)
        {
            // Missing dates fall back to DateTime.MinValue.
            DateTime inicio = rb1.VeraoDataInicio ?? default(DateTime), fim = rb1.VeraoDataFim ?? default(DateTime);
            // With daylight saving disabled, both ends go out as day 1, month 1, year 1.
            if (!rb1.HabilitarHorarioVerao)
                inicio = fim = default(DateTime);
            // The year is sent as two digits (Year % 100, so 2024 becomes 24), and hours and
            // minutes are always 0.
            sdk.ConfiguraHorarioVerao(inicio.Day, inicio.Month, inicio.Year % 100, 0, 0, fim.Day, fim.Month, fim.Year % 100, 0, 0);

            // A null place becomes empty text, and special characters are removed before sending.
            var retorno = sdk.ConfiguraInnerRep(ModuloGeral.RemoverCaracteresEspeciais(local ?? ""), rb1.SenhaConfiguracao, rb1.SenhaPendrive, rb1.SenhaBiometria, FormatoCartao(rb1));
            // The return code indexes the message array: 1 place, 2 configuration password, 3
            // pendrive password, 4 biometric password, 5 card format. Any code above 5 gives the
            // generic message.
            if (retorno != 0)
                throw new ComunicacaoException(new[] { "", "Local inválido.", "Senha de configuração inválida.", "Senha do pendrive inválida.", "Senha de biometria inválida.", "Formato de cartão inválido." }.ElementAtOrDefault(retorno) ?? "Falha ao enviar configurações.");
        }

        /// <summary>
        /// The 16 card digit positions the reader keeps ("00" unused): with variable digits the whole card, otherwise
        /// the last QuantidadeDigitos digits.
        /// </summary>
        internal static string FormatoCartao(DadosRB1.Configuracao rb1)
        {
            // Worked example: QuantidadeDigitos 4 keeps positions 13 to 16, giving twelve "00"
            // entries and then "13 14 15 16". A value of 0 gives sixteen "00". Any value of 16 or
            // more, or variable digits, gives "01" through "16".
            var quantidade = rb1.UsarDigitosVariaveis ? 16 : rb1.QuantidadeDigitos;
            return string.Join(" ", Enumerable.Range(1, 16).Select(x => x > 16 - quantidade ? x.ToString("00") : "00"));
        }

        /// <summary>
        /// Reads the clock's serial number into the configuration.
        /// </summary>
        public void ReceberConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            var config = Configuracao(dadosEquipamento);
            // The serial is written back into the stored settings, which is where
            // BuscarNumeroSerial reads it from.
            config.NumeroSerial = Conectar(dadosEquipamento, config).LeNumeroSerialDoInnerRep();
            dadosEquipamento.Configuracao = InnerRepPlusNativoConfiguracao.ConverterConfiguracao(config);
        }

        public string BuscarNumeroSerial(DadosEquipamento dadosEquipamento)
        {
            // Returns the stored value without contacting the clock. It stays empty until
            // ReceberConfiguracoes or ReceberRegistros has stored a serial.
            return Configuracao(dadosEquipamento).NumeroSerial;
        }

        string ReceberStatusBobina(DadosEquipamento dadosEquipamento)
        {
            var sdk = Conectar(dadosEquipamento, Configuracao(dadosEquipamento));
            if (sdk.SolicitaStatusPapel() != 0)
                throw new ComunicacaoException("Falha ao solicitar o status da bobina.");
            // Any printer status other than ComPapel is reported as "Sem papel."
            return "Impressora 1: " + (sdk.LeStatusImpressora1() == (int)InnerRepPlusSDK.StatusImpressora.ComPapel ? "Com papel. " : "Sem papel. ")
                 + "Impressora 2: " + (sdk.LeStatusImpressora2() == (int)InnerRepPlusSDK.StatusImpressora.ComPapel ? "Com papel. " : "Sem papel. ");
        }

        public void EnviarEmpregador(DadosEquipamento dadosEquipamento, DadosEmpregador dadosEmpregador)
        {
            // Checked before connecting, so a missing employer opens no SDK instance.
            if (dadosEmpregador == null)
                throw new ComunicacaoException("Empregador não configurado.");
            var config = Configuracao(dadosEquipamento);
            // Only digits are kept for the document and the CEI. A null CEI result is sent as
            // empty text.
            var empresa = new DadosRB1.Empresa
            {
                RazaoSocial = ModuloGeral.RemoverCaracteresEspeciais(dadosEmpregador.RazaoSocial),
                Documento = ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Documento),
                CEI = ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Cei) ?? "",
                Identificador = dadosEmpregador.TipoDeDocumento == DadosEmpregador.TipoDocumento.CPF ? DadosRB1.Empresa.TipoIdentificador.CPF : DadosRB1.Empresa.TipoIdentificador.CNPJ
            };

            var sdk = Conectar(dadosEquipamento, config);
            // The identifier kind goes to the SDK as its enum's integer value.
            var retorno = sdk.ConfiguraEmpregador(empresa.RazaoSocial, empresa.Documento, empresa.CEI, (int)empresa.Identificador);
            if (retorno != 0)
                throw new ComunicacaoException(new[] { "", "Razão Social inválida.", "CNPJ/CPF inválido.", "CEI inválido.", "Tipo de documento inválido." }.ElementAtOrDefault(retorno) ?? "Falha ao enviar empregador.");
            // The employer's own Local is sent as the place of work, together with the configured
            // settings. EnviaConfiguracoes then sends everything.
            PrepararConfiguracoes(sdk, DadosRB1.Configuracao.ConverterConfiguracao(config), dadosEmpregador.Local);
            if (sdk.EnviaConfiguracoes() != 0)
                throw new ComunicacaoException("Falha ao enviar empregador.");
        }

        public DadosEmpregador ReceberEmpregador(DadosEquipamento dadosEquipamento)
        {
            var sdk = Conectar(dadosEquipamento, Configuracao(dadosEquipamento));
            // A nonzero answer is read as the clock having no employer stored.
            if (sdk.SolicitaDadosEmpregador() != 0)
                throw new ComunicacaoException("Não há empregador no equipamento.");
            return new DadosEmpregador
            {
                EquipamentoId = dadosEquipamento.Id,
                RazaoSocial = sdk.LeRazaoSocialEmpregador(),
                Documento = sdk.LeDocumentoEmpregador(),
                Cei = sdk.LeCeiEmpregador(),
                Local = sdk.LeLocalEmpregador(),
                TipoDeDocumento = sdk.LeTipoDocumentoEmpregador() == (int)DadosRB1.Empresa.TipoIdentificador.CPF ? DadosEmpregador.TipoDocumento.CPF : DadosEmpregador.TipoDocumento.CNPJ
            };
        }

        #endregion

        #region Pessoas

        List<DadosRB1.Funcionario> LerFuncionarios(InnerRepSdk sdk, DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            // The request must come first; the count and the per-index reads depend on it.
            if (sdk.SolicitarDadosEmpregados() != 0)
                throw new ComunicacaoException("Falha ao ler pessoas.");
            var lista = new List<DadosRB1.Funcionario>();
            var quantidade = sdk.QuantidadeEmpregadosNoRep();
            if (quantidade > 0)
                Informar(dadosEquipamento, "Conferindo lista de pessoas ({0}) ...", tarefa, quantidade);
            for (int i = 0; i < quantidade; i++)
            {
                VerificarCancelamento();
                sdk.LeDadosEmpregados(i);
                // The flag arrives as text, and anything bool.TryParse rejects becomes false.
                bool.TryParse(sdk.LeVerificarBiometria(), out var verificar);
                // On the 671 model the Pis field holds the CPF. Leading zeros are removed so
                // comparisons match values produced by Documento.
                lista.Add(new DadosRB1.Funcionario { Nome = sdk.LeNome(), Pis = sdk.LePis().TirarZerosEsquerda(), Identificador = sdk.LeCartao(), Senha = sdk.LeSenha(), VerificarBiometria = verificar });
            }
            return lista;
        }

        /// <summary>
        /// Rebuilds the clock's employee list from the list given and sends it; the employees left out leave the clock.
        /// </summary>
        void GravarFuncionarios(InnerRepSdk sdk, List<DadosRB1.Funcionario> funcionarios, InnerRepPlusNativoConfiguracao config)
        {
            // Clearing first makes the list sent exactly the list given, which is how people not
            // in it leave the clock.
            sdk.LimpaListaEmpregados();
            foreach (var item in funcionarios)
            {
                VerificarCancelamento();
                // The document is left-padded to 11 digits, so "123" becomes "00000000123".
                // Without NomeExibicao, the first 16 characters of Nome are used. The keyboard
                // setting applies to every person.
                var retorno = sdk.IncluiEmpregadoLista(item.Nome, item.Pis.PadLeft(11, '0'), item.Identificador, item.NomeExibicao ?? ModuloGeral.Left(item.Nome, 16),
                                                      config.HabilitarTeclado, item.Senha, item.VerificarBiometria);
                if (retorno != 0)
                    throw new ComunicacaoException((new[] { "", "Nome inválido.", "Documento inválido.", "Cartão inválido.", "Nome de exibição inválido.", "", "Senha inválida.", "", "Documento já existente.", "Cartão já existente." }.ElementAtOrDefault(retorno) ?? "Falha ao enviar pessoa.") + " " + item.Nome);
            }
            // Only this single send transmits the list. An exception inside the loop leaves the
            // clock's list as it was.
            if (sdk.EnviaConfiguracoes() != 0)
                throw new ComunicacaoException("Falha ao enviar pessoas.");
        }

        /// <summary>
        /// Sends the people given (their PIS, or CPF on the 671 model, as key) and keeps those only on the clock; a person
        /// deleted or not included goes off the clock. Invalid documents, identifiers or passwords stop the send.
        /// </summary>
        public override void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvio)
        {
            var dados = dadosEnvio.dadosEquipamento;
            var config = Configuracao(dados);
            var portaria671 = EhPortaria671(dados);
            // Keeps digits only, strips leading zeros, and turns null into empty text, so
            // "012.345.678-90" becomes "1234567890".
            string Documento(DadosPessoa p) => ModuloGeral.RetornarSomenteNumeros(portaria671 ? p.Cpf : p.Pis)?.TirarZerosEsquerda() ?? "";

            // Deleted people and people marked NaoIncluido are not sent, but they still count
            // below when clock entries are dropped.
            var enviar = dadosEnvio.listaPessoas.Where(x => !x.Excluido && x.Estado != DadosPessoa.EstadoPessoa.NaoIncluido).ToList();
            // A person is rejected for an invalid document, an identifier that is empty or longer
            // than 16 characters, or a password above 9999. A null password passes.
            var invalidas = enviar.Where(x => !(portaria671 ? ModuloGeral.ValidarCpf(Documento(x)) : Documento(x).ValidarPis())
                                              || string.IsNullOrEmpty(x.NumeroIdentificador) || x.NumeroIdentificador.Length > 16 || x.Senha > 9999).ToList();
            if (invalidas.Any())
                throw new PessoasException((portaria671 ? "Pessoas com CPF" : "Pessoas com PIS") + ", Nº Identificador ou senha inválidos:" + Environment.NewLine
                                           + string.Join(Environment.NewLine, invalidas.Take(11).Select(x => x.Nome)));

            var sdk = Conectar(dados, config);
            // This covers every person in the list, so a deleted or not-included person's entry is
            // dropped from the clock. People absent from the list keep their entries.
            var documentos = dadosEnvio.listaPessoas.Select(Documento).ToList();
            // Both sides have had their leading zeros stripped, so "01234" on one side matches
            // "1234" on the other.
            var funcionarios = LerFuncionarios(sdk, dados, dadosEnvio.tarefa).Where(x => !documentos.Contains(x.Pis)).ToList();
            funcionarios.AddRange(enviar.Select(x => new DadosRB1.Funcionario
            {
                Nome = ModuloGeral.Left(x.Nome, 52),
                NomeExibicao = ModuloGeral.Left(x.Nome, 16),
                Pis = Documento(x),
                Identificador = x.NumeroIdentificador,
                Senha = x.Senha?.ToString("0000") ?? "",
                VerificarBiometria = config.TipoBiometria != null && x.VerificarBiometria
            }));

            Informar(dados, "Enviando {0} pessoa(s)...", dadosEnvio.tarefa, enviar.Count);
            // The merged list replaces the clock's whole employee list.
            GravarFuncionarios(sdk, funcionarios, config);
        }

        public List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var portaria671 = EhPortaria671(dadosEquipamento);
            var sdk = Conectar(dadosEquipamento, Configuracao(dadosEquipamento));
            // Only reads the clock. The stored document goes to Cpf on the 671 model and to Pis
            // otherwise.
            return LerFuncionarios(sdk, dadosEquipamento, tarefa).Select(x => new DadosPessoa
            {
                Nome = x.Nome,
                Pis = portaria671 ? null : x.Pis,
                Cpf = portaria671 ? x.Pis : null,
                NumeroIdentificador = x.Identificador,
                Senha = int.TryParse(x.Senha, out var senha) ? senha : default(int?),
                VerificarBiometria = x.VerificarBiometria,
                Estado = DadosPessoa.EstadoPessoa.Atualizar,
                Biometrias = new List<DadosPessoaBiometria>()
            }).ToList();
        }

        /// <summary>
        /// The identifiers are the PIS (CPF on the 671 model) of the people to take off the clock, with their templates.
        /// </summary>
        public void ApagarPessoas(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            var config = Configuracao(dadosEquipamento);
            var sdk = Conectar(dadosEquipamento, config);
            // Identifiers are normalised the same way as the Pis values read from the clock.
            var documentos = listaIdentificadores.Select(x => ModuloGeral.RetornarSomenteNumeros(x).TirarZerosEsquerda()).ToList();
            var funcionarios = LerFuncionarios(sdk, dadosEquipamento, tarefa);
            var apagar = funcionarios.Where(x => documentos.Contains(x.Pis)).ToList();
            // When nothing matches, the clock is neither rewritten nor has any templates erased.
            if (apagar.Count == 0)
                return;

            Informar(dadosEquipamento, "Apagando {0} pessoa(s)...", tarefa, apagar.Count);
            // The remaining employees are written back, which removes the matched ones.
            GravarFuncionarios(sdk, funcionarios.Except(apagar).ToList(), config);
            // Templates are erased by card identifier, and only when a reader type is configured.
            if (config.TipoBiometria != null)
                ApagarDigitais(sdk, apagar.Select(x => x.Identificador).ToList());
        }

        /// <summary>
        /// A null person gives a null key.
        /// </summary>
        protected override string ChaveAtual(DadosEquipamento dadosEquipamento, DadosPessoa pessoa) => EhPortaria671(dadosEquipamento) ? pessoa?.Cpf : pessoa?.Pis;

        #endregion

        #region Digitais

        public TipoBiometria BuscarTipoBiometria(DadosEquipamento dadosEquipamento)
        {
            // With no reader type configured, Nenhum is returned.
            return Configuracao(dadosEquipamento).TipoBiometria ?? TipoBiometria.Nenhum;
        }

        /// <summary>
        /// Sends up to two templates per person, of the reader type set in the configuration, replacing those the clock held.
        /// </summary>
        public override void EnviarDigitais(DadosEquipamento dadosEquipamento, List<DadosPessoa> pessoas, TipoTarefa tarefa)
        {
            var config = Configuracao(dadosEquipamento);
            // For each person, only templates of the configured reader type are kept, at most two,
            // converted to text. A null Biometrias counts as empty, and people left with no
            // templates are dropped.
            var envio = pessoas.Select(p => new { p.NumeroIdentificador, Templates = (p.Biometrias ?? new List<DadosPessoaBiometria>()).Where(b => b.Tipo == config.TipoBiometria).Take(2).Select(b => TemplateParaTexto(b.Template)).ToList() })
                               .Where(x => x.Templates.Any()).ToList();
            // Nothing to send means no connection is opened.
            if (envio.Count == 0)
                return;

            var sdk = Conectar(dadosEquipamento, config);
            // The clock's existing templates for these identifiers are erased first, so the sent
            // ones replace them.
            ApagarDigitais(sdk, envio.Select(x => x.NumeroIdentificador).ToList());
            Informar(dadosEquipamento, "Enviando {0} digitais...", tarefa, envio.Sum(x => x.Templates.Count));
            sdk.LimpaListaBio();
            foreach (var item in envio)
            {
                VerificarCancelamento();
                // When a person has only one template, the second argument is null.
                var retorno = sdk.IncluiUsuarioListaBio(item.NumeroIdentificador, item.Templates[0], item.Templates.ElementAtOrDefault(1));
                if (retorno != 0)
                    throw new ComunicacaoException("Falha ao incluir digitais na lista: " + (InnerRepSdk.InclusaoUsuarioListaBio)retorno);
            }
            // Operation 1 sends the queued list.
            GerenciarBio(sdk, 1, "Falha ao enviar digitais.");
        }

        public List<DadosPessoaBiometria> ReceberDigitais(DadosEquipamento dadosEquipamento, ref List<DadosPessoa> listaPessoas, TipoTarefa tarefa)
        {
            var config = Configuracao(dadosEquipamento);
            var recebidas = new List<DadosPessoaBiometria>();
            var sdk = Conectar(dadosEquipamento, config);

            // Operation 4 fills the bio list with every identifier that has templates, read back
            // by position.
            GerenciarBio(sdk, 4, "Falha ao listar pessoas com digitais.");
            var comDigitais = Enumerable.Range(0, sdk.LeituraTamanhoListaBio()).Select(i => { sdk.DefinePosicaoLeituraListaBio(i); return sdk.LeIdBiometria(); }).ToList();
            // Only people in the given list whose identifier the clock reported are requested.
            var pessoas = listaPessoas.Where(x => comDigitais.Contains(x.NumeroIdentificador)).ToList();
            if (pessoas.Count == 0)
            {
                Informar(dadosEquipamento, "Não há digitais a receber.", tarefa);
                return recebidas;
            }

            Informar(dadosEquipamento, "Recebendo digitais de {0} pessoas...", tarefa, pessoas.Count);
            sdk.LimpaListaBio();
            pessoas.ForEach(x => sdk.IncluiIdUsuarioNaListaBio(x.NumeroIdentificador));
            // Operation 2 replaces the requested identifiers in the bio list with their templates.
            GerenciarBio(sdk, 2, "Falha ao receber digitais.");
            // The list size is read again on every iteration.
            for (int i = 0; i < sdk.LeituraTamanhoListaBio(); i++)
            {
                VerificarCancelamento();
                sdk.DefinePosicaoLeituraListaBio(i);
                // First throws if the clock returns an identifier that was not requested.
                var pessoa = pessoas.First(x => x.NumeroIdentificador == sdk.LeIdBiometria());
                var templates = new[] { sdk.LeTemplate1(), sdk.LeTemplate2() };
                // Empty templates are skipped. Each kept one gets a code such as "1234-1" or
                // "1234-2" and is stored as the ASCII bytes of its text.
                for (int t = 0; t < 2; t++)
                    if (!string.IsNullOrEmpty(templates[t]))
                        recebidas.Add(new DadosPessoaBiometria
                        {
                            PessoaId = pessoa.Id,
                            TemplateCodigo = $"{pessoa.NumeroIdentificador}-{t + 1}",
                            Template = Encoding.ASCII.GetBytes(templates[t]),
                            Tipo = config.TipoBiometria.Value
                        });
            }
            return recebidas;
        }

        public void ApagarDigitais(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            // An empty list opens no connection.
            if (listaIdentificadores.Count == 0)
                return;
            Informar(dadosEquipamento, "Apagando digitais de {0} pessoa(s)...", tarefa, listaIdentificadores.Count);
            ApagarDigitais(Conectar(dadosEquipamento, Configuracao(dadosEquipamento)), listaIdentificadores);
        }

        /// <summary>
        /// Shared by ApagarPessoas, EnviarDigitais and the public overload; the caller supplies the
        /// open SDK instance.
        /// </summary>
        void ApagarDigitais(InnerRepSdk sdk, List<string> identificadores)
        {
            sdk.LimpaListaBio();
            identificadores.ForEach(x => sdk.IncluiIdUsuarioNaListaBio(x));
            GerenciarBio(sdk, 3, "Falha ao apagar digitais.");
        }

        /// <summary>
        /// Runs a template operation (1 send, 2 read, 3 erase, 4 list ids), asking again while the clock answers busy (4).
        /// </summary>
        void GerenciarBio(InnerRepSdk sdk, int operacao, string erro)
        {
            int retorno;
            // Keeps asking while the clock answers 4, pausing 100 ms and checking for cancellation
            // on each pass.
            while ((retorno = sdk.GerenciamentoBio(operacao)) == 4)
            {
                VerificarCancelamento();
                Thread.Sleep(100);
            }
            if (retorno != 0)
                throw new ComunicacaoException(erro);
        }

        /// <summary>
        /// A 404-byte template goes as hex text, any other as ASCII text.
        /// </summary>
        static string TemplateParaTexto(byte[] template) =>
            template.Length == 404 ? BitConverter.ToString(template).Replace("-", "") : Encoding.ASCII.GetString(template);

        #endregion

        #region Registros

        /// <summary>
        /// Reads the clock's records from the NSR after the last one read, keeps the punches (type 3), and writes the
        /// last NSR read and the serial number back into the configuration, also when the reading stops halfway.
        /// </summary>
        public void ReceberRegistros(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            // The same settings object is updated during the loop and saved in the finally block.
            var config = Configuracao(dadosEquipamento);
            var portaria671 = EhPortaria671(dadosEquipamento);
            var recebidos = new List<DadosRegistroOffline>();
            var sdk = Conectar(dadosEquipamento, config);
            try
            {
                Informar(dadosEquipamento, "Listando registro(s)...", tarefa);
                while (true)
                {
                    VerificarCancelamento();
                    // Asks for the record after the last one read: with UltimoNsrLido 120, NSR 121
                    // is requested.
                    if (sdk.SolicitaRegistroDoNsr(config.UltimoNsrLido + 1) != 0)
                        throw new ComunicacaoException("Falha ao receber registros.");

                    int status;
                    // Status 1 means still waiting, so it is polled every 100 ms.
                    while ((status = sdk.RecebeStatusLeitura()) == 1)
                    {
                        VerificarCancelamento();
                        Thread.Sleep(100);
                    }
                    // Status 4 ends the loop before any record is read.
                    if (status == 4)
                        break;
                    // The finally block still saves the progress made before this point.
                    if (sdk.RecebeResultadoLeitura() != 0)
                        throw new ComunicacaoException("NSR solicitado não existe na memória do equipamento.");

                    var linha = sdk.LeLinhaDoRegistro();
                    // Record layout: a 9-digit NSR at 0–8, the type at 9, ddMMyyyyHHmm at 10–21,
                    // and a 12-digit document at 22–33. Only type "3" records are kept.
                    if (linha.Substring(9, 1) == "3")
                    {
                        var documento = linha.Substring(22, 12).TirarZerosEsquerda();
                        recebidos.Add(new DadosRegistroOffline
                        {
                            Nsr = Convert.ToInt64(linha.Substring(0, 9)),
                            DataHora = DateTime.ParseExact(linha.Substring(10, 12), "ddMMyyyyHHmm", CultureInfo.InvariantCulture),
                            EquipamentoId = dadosEquipamento.Id,
                            PIS = portaria671 ? null : documento,
                            CPF = portaria671 ? documento : null,
                            RegistroPortaria671 = portaria671,
                            FusoHorarioId = portaria671 ? config.FusoHorarioId : default(int?),
                            Tipo = DadosRegistroOffline.TipoAcesso.Automatica,
                            Sentido = DadosRegistroOffline.TipoSentido.Ambos
                        });
                    }
                    // The counter moves forward for every record, not only for punches, so other
                    // record types are never requested again.
                    config.UltimoNsrLido++;
                    // Status 3 ends the loop after the current record has been processed.
                    if (status == 3)
                        break;
                }
                // The serial is only read when the loop ends normally.
                config.NumeroSerial = sdk.LeNumeroSerialDoInnerRep();
            }
            finally
            {
                // Whether the loop ends normally, by cancellation or by an exception, reading is
                // finished, progress is saved, and the records collected so far are added to
                // m_registrosOffline.
                sdk.FinalizaLeitura();
                dadosEquipamento.Configuracao = InnerRepPlusNativoConfiguracao.ConverterConfiguracao(config);
                m_registrosOffline.AddRange(recebidos);
            }

            // This summary is only reported when no exception was thrown.
            if (recebidos.Count > 0)
                Informar(dadosEquipamento, "{0} registros recebido(s).", tarefa, recebidos.Count);
            else
                Informar(dadosEquipamento, "Não há registros a receber.", tarefa);
        }

        public int BuscarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento)
        {
            // Returns the stored counter without contacting the clock.
            return Configuracao(dadosEquipamento).UltimoNsrLido;
        }

        public string AtualizarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento, int ultimoNSR)
        {
            var config = Configuracao(dadosEquipamento);
            config.UltimoNsrLido = ultimoNSR;
            // The updated settings text is returned and not assigned, so the caller must store it
            // for the new value to last.
            return InnerRepPlusNativoConfiguracao.ConverterConfiguracao(config);
        }

        #endregion
    }
}
