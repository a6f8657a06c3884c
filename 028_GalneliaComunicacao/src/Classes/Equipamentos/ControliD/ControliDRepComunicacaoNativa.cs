/*
 * Drives a REP time clock through its HTTP JSON API. Every operation that reaches the device goes
 * through Executar, which, under the shared lock, logs in, hands the operation a function that
 * POSTs to an endpoint inside that session, and then logs out. Enviar does the HTTP work and turns
 * every failure into a ComunicacaoException. People, templates and removals are keyed by
 * Documento, which picks the PIS or, on the 671 model, the CPF. ReceberRegistros resumes the AFD
 * after UltimoNsr and stores the updated configuration string back on the equipment data.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace Galnelia.Comunicacao.Classes.Equipamentos.ControliD
{
    /// <summary>
    /// Control iD REP iDClass (and iDClass 671) through the device's own HTTP JSON API, as ControliDAcessoComunicacao
    /// reaches the access devices: POST JSON to http://ip:PortaTcp/*.fcgi inside a session opened by login.fcgi with the
    /// user and password of ControliDRepConfiguracao. Users are keyed by PIS, or by CPF on the 671 model, whose changes
    /// carry the responsible CPF of the configuration.
    /// </summary>
    public class ControliDRepComunicacaoNativa : ControliDRepComunicacaoBase<Func<string, object, JToken>>, IEquipamentoRep, IEquipamentoBiometrico, IEquipamentoRepP
    {
        /// <summary>
        /// BuscarFusoHorarioId returns this time zone id for any configuration, and every record
        /// read from a 671-model device carries it.
        /// </summary>
        const int FUSO_HORARIO_PADRAO = ModuloGeral.ID_FUSO_HORARIO_BRASILIA;

        public ControliDRepComunicacaoNativa() : base("Control iD iDClass")
        {
        }

        #region Conexão

        /// <summary>
        /// The model decides whether people, templates and records are keyed by CPF instead of PIS,
        /// and which of the two JSON fields carries the key.
        /// </summary>
        static bool EhPortaria671(DadosEquipamento dadosEquipamento) => dadosEquipamento.Tipo == EquipamentoModelo.TipoEquipamento.ControlIdIdClass671;

        /// <summary>
        /// Opens a session, runs the operation with a function that posts to the device inside that session, and closes
        /// it; one operation at a time per device.
        /// </summary>
        protected override T Executar<T>(DadosEquipamento dadosEquipamento, Func<Func<string, object, JToken>, ControliDRepConfiguracao, T> operacao)
        {
            // The configuration and base URL are built before the lock is taken, so only the
            // conversation with the device is serialised.
            var config = Configuracao(dadosEquipamento);
            var url = $"http://{dadosEquipamento.Ip}:{config.PortaTcp}/";
            lock (m_bloqueio)
            {
                // The session token from login is used by every later call of this operation. A
                // refused login throws before the try block, so no logout is attempted.
                var sessao = Enviar(url + "login.fcgi", new { login = config.Usuario, password = config.SenhaUsuario }).Value<string>("session");
                try
                {
                    // The operation gets a function that adds the endpoint name and the session to
                    // the base URL. Implementations only give the .fcgi name and the body.
                    return operacao((operacaoDispositivo, conteudo) => Enviar(url + operacaoDispositivo + "?session=" + sessao, conteudo), config);
                }
                finally
                {
                    // Logout errors are swallowed, so a failed logout neither hides the
                    // operation's result nor replaces the exception it threw. The lock is released
                    // only after logout.
                    try { Enviar(url + "logout.fcgi?session=" + sessao, null); } catch (ComunicacaoException) { }
                }
            }
        }

        /// <summary>
        /// POSTs the content as JSON (HTTP/1.0, as the access devices take it) and gives back the JSON answer, or the
        /// text of a non-JSON answer; a refused login, an error answer or no answer becomes a ComunicacaoException.
        /// </summary>
        static JToken Enviar(string url, object conteudo)
        {
            // Each call sends its own request, using HTTP/1.0 without keep-alive and with a 20
            // second timeout.
            var requisicao = (HttpWebRequest)WebRequest.Create(url);
            requisicao.Method = "POST";
            requisicao.ContentType = "application/json";
            requisicao.KeepAlive = false;
            requisicao.Timeout = 20000;
            requisicao.ProtocolVersion = HttpVersion.Version10;
            try
            {
                // A null body is written as an empty string. Null properties inside an object are
                // dropped by NullValueHandling.Ignore, which is how the unused one of pis and cpf
                // disappears from the JSON.
                using (var escrita = new StreamWriter(requisicao.GetRequestStream()))
                    escrita.Write(conteudo == null ? "" : JsonConvert.SerializeObject(conteudo, new JsonSerializerSettings { NullValueHandling = NullValueHandling.Ignore }));
                using (var resposta = (HttpWebResponse)requisicao.GetResponse())
                using (var leitura = new StreamReader(resposta.GetResponseStream()))
                {
                    var texto = leitura.ReadToEnd();
                    // An answer is parsed only when its content type mentions json and its body is
                    // not empty. Anything else comes back as a JValue holding the raw text, and
                    // ReceberRegistros reads the get_afd answer as such a string.
                    return resposta.ContentType?.Contains("json") == true && texto.Length > 0 ? JToken.Parse(texto) : new JValue(texto);
                }
            }
            catch (WebException ex) when (ex.Response is HttpWebResponse resposta)
            {
                // For an error answer, 401 means the credentials were refused. Otherwise the
                // message is the body's error field when the text contains a quoted error key, and
                // a generic message when it does not.
                if (resposta.StatusCode == HttpStatusCode.Unauthorized)
                    throw new ComunicacaoException("Usuário ou Senha incorretos.");
                string texto;
                using (var leitura = new StreamReader(resposta.GetResponseStream()))
                    texto = leitura.ReadToEnd();
                throw new ComunicacaoException(texto.Contains("\"error\"") ? JObject.Parse(texto).Value<string>("error") : "Houve um erro na comunicação.");
            }
            catch (WebException)
            {
                // A WebException without an HTTP response, such as a refused connection or a
                // timeout, becomes the connection message.
                throw new ComunicacaoException("Não foi possível conectar com o equipamento.");
            }
        }

        /// <summary>
        /// MonitorarComunicacao polls this paper flag from get_info.fcgi. The same endpoint also
        /// gives the time and the serial number.
        /// </summary>
        protected override bool LerPapel(Func<string, object, JToken> sessao) => sessao("get_info.fcgi", null).Value<bool>("paper");

        /// <summary>
        /// The key of a person on the device: the PIS, or the CPF on the 671 model, digits only and 11 long.
        /// </summary>
        static string Documento(DadosEquipamento dadosEquipamento, string pis, string cpf) =>
            (ModuloGeral.RetornarSomenteNumeros(EhPortaria671(dadosEquipamento) ? cpf : pis) ?? "").TirarZerosEsquerda().PadLeft(11, '0');

        /// <summary>
        /// Builds the body for the template calls: the key goes in cpf on the 671 model and in pis
        /// otherwise. The cast lets the conditional choose between two anonymous types. When
        /// templates are left null, Enviar's serializer drops them, so the load and remove calls
        /// send only the key.
        /// </summary>
        static object Usuario(DadosEquipamento dadosEquipamento, string documento, IEnumerable<string> templates = null) => EhPortaria671(dadosEquipamento)
            ? (object)new { cpf = documento, templates } : new { pis = documento, templates };

        #endregion

        #region Data e hora, configurações, empregador

        /// <summary>
        /// Uses the local clock of this computer.
        /// </summary>
        public void EnviarDataHora(DadosEquipamento dadosEquipamento)
        {
            EnviarDataHora(dadosEquipamento, DateTime.Now);
        }

        /// <summary>
        /// The DateTime's fields are sent as they are, with no time zone conversion.
        /// </summary>
        public void EnviarDataHora(DadosEquipamento dadosEquipamento, DateTime dataHora)
        {
            Executar(dadosEquipamento, (sessao, config) => sessao("set_system_time.fcgi",
                new { day = dataHora.Day, month = dataHora.Month, year = dataHora.Year, hour = dataHora.Hour, minute = dataHora.Minute, second = dataHora.Second }));
        }

        public DateTime ReceberDataHora(DadosEquipamento dadosEquipamento)
        {
            // The time field from get_info is in Unix seconds and is converted to this machine's
            // local time.
            var unix = Executar(dadosEquipamento, (sessao, config) => sessao("get_info.fcgi", null).Value<long>("time"));
            return DateTimeOffset.FromUnixTimeSeconds(unix).LocalDateTime;
        }

        /// <summary>
        /// The Control iD default time zone: the REP configuration holds none.
        /// </summary>
        public int BuscarFusoHorarioId(string configuracao)
        {
            return FUSO_HORARIO_PADRAO;
        }

        /// <summary>
        /// Sends the daylight-saving period (or turns it off) after checking the configuration.
        /// </summary>
        public void EnviarConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            var config = Configuracao(dadosEquipamento);
            // If ConsistirDados reports any error, nothing is sent. All the messages are joined
            // into the exception, one per line.
            var erros = config.ConsistirDados(config);
            if (erros.Any())
                throw new ComunicacaoException(string.Join(Environment.NewLine, erros.Select(x => x.Mensagem)));
            // The daylight-saving dates are sent as yyyy-MM-dd. The enabled flag turns them on or
            // off, but start and end are sent either way.
            Executar(dadosEquipamento, (sessao, cfg) => sessao("set_configuration.fcgi", new
            {
                dst = new { enabled = cfg.HabilitarHorarioVerao, start = cfg.VeraoInicio.ToString("yyyy-MM-dd"), end = cfg.VeraoFim.ToString("yyyy-MM-dd") }
            }));
        }

        /// <summary>
        /// Read by ReceberConfiguracoes in the base class, inside the same session as the
        /// operation.
        /// </summary>
        protected override string LerNumeroSerial(Func<string, object, JToken> sessao) => sessao("get_info.fcgi", null).Value<string>("serial");

        public void EnviarEmpregador(DadosEquipamento dadosEquipamento, DadosEmpregador dadosEmpregador)
        {
            // A missing employer fails before any session is opened.
            if (dadosEmpregador == null)
                throw new ComunicacaoException("Empregador não configurado.");
            // document_type is 2 for a CPF and 1 for anything else. A null CEI is sent as an empty
            // string, and the responsible CPF comes from the configuration.
            Executar(dadosEquipamento, (sessao, config) => sessao("set_company.fcgi", new
            {
                document_type = dadosEmpregador.TipoDeDocumento == DadosEmpregador.TipoDocumento.CPF ? 2 : 1,
                document = ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Documento),
                cei = ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Cei) ?? "",
                name = ModuloGeral.RemoverCaracteresEspeciais(dadosEmpregador.RazaoSocial),
                local = ModuloGeral.RemoverCaracteresEspeciais(dadosEmpregador.Local ?? ""),
                responsible_cpf = config.Cpf
            }));
        }

        public DadosEmpregador ReceberEmpregador(DadosEquipamento dadosEquipamento)
        {
            // An answer that is not a JSON object, or that lacks document, means there is no
            // employer. When mapping back, document_type 2 becomes CPF and any other value becomes
            // CNPJ.
            var empresa = Executar(dadosEquipamento, (sessao, config) => sessao("load_company.fcgi", null));
            if (empresa.Type != JTokenType.Object || empresa["document"] == null)
                throw new ComunicacaoException("Não há empregador no equipamento.");
            return new DadosEmpregador
            {
                EquipamentoId = dadosEquipamento.Id,
                TipoDeDocumento = empresa.Value<int>("document_type") == 2 ? DadosEmpregador.TipoDocumento.CPF : DadosEmpregador.TipoDocumento.CNPJ,
                Documento = empresa.Value<string>("document"),
                Cei = empresa.Value<string>("cei"),
                RazaoSocial = empresa.Value<string>("name"),
                Local = empresa.Value<string>("local")
            };
        }

        #endregion

        #region Pessoas

        /// <summary>
        /// Includes or changes each person; a person deleted or not included goes off the device. Invalid documents or
        /// identifiers longer than the bar code digits stop the send before anything is written.
        /// </summary>
        public override void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvio)
        {
            var dados = dadosEnvio.dadosEquipamento;
            var config = Configuracao(dados);
            var portaria671 = EhPortaria671(dados);
            // Every person's key must be a valid CPF (671 model) or a valid PIS. Anyone not
            // deleted also needs a digits-only identifier no longer than DigitosBarra; for
            // example, with DigitosBarra 4 the identifier 12345 is invalid. Deleted people skip
            // the identifier check.
            var invalidas = dadosEnvio.listaPessoas.Where(x => !(portaria671 ? ModuloGeral.ValidarCpf(Documento(dados, x.Pis, x.Cpf)) : Documento(dados, x.Pis, x.Cpf).ValidarPis())
                                 || (!x.Excluido && (string.IsNullOrEmpty(x.NumeroIdentificador) || !x.NumeroIdentificador.All(char.IsDigit) || x.NumeroIdentificador.Length > config.DigitosBarra))).ToList();
            // Only the first 11 invalid names go into the message, and nothing has been sent yet.
            if (invalidas.Any())
                throw new PessoasException((portaria671 ? "Pessoas com CPF" : "Pessoas com PIS") + " ou Nº Identificador inválido:" + Environment.NewLine
                                           + string.Join(Environment.NewLine, invalidas.Take(11).Select(x => x.Nome)));

            // Deleted people and those in state NaoIncluido are removed, and everyone else is sent
            // through add_users.
            var remover = dadosEnvio.listaPessoas.Where(x => x.Excluido || x.Estado == DadosPessoa.EstadoPessoa.NaoIncluido).ToList();
            var incluir = dadosEnvio.listaPessoas.Except(remover).ToList();
            // The count reported covers the whole list, removals included.
            Informar(dados, "Enviando {0} pessoa(s)...", dadosEnvio.tarefa, dadosEnvio.listaPessoas.Count);
            Executar(dados, (sessao, cfg) =>
            {
                // Removals go first in a single call, then inclusions in lots of 100. Cancellation
                // is checked before each call, so a cancel can leave earlier lots already written.
                if (remover.Count > 0)
                {
                    VerificarCancelamento();
                    sessao("remove_users.fcgi", new { responsible_cpf = cfg.Cpf, users = remover.Select(x => Documento(dados, x.Pis, x.Cpf)) });
                }
                foreach (var lote in ModuloGeral.DividirLista(incluir, 100))
                {
                    VerificarCancelamento();
                    sessao("add_users.fcgi", new
                    {
                        responsible_cpf = cfg.Cpf,
                        users = lote.Select(x =>
                        {
                            ControliDRepComunicacao.Codigos(x, cfg, out var barras, out var rfid);
                            var documento = Documento(dados, x.Pis, x.Cpf);
                            // Only one of pis and cpf is set, and the null one is left out of the
                            // JSON. Names lose special characters and are cut to 52 characters,
                            // and a missing password is sent as an empty string.
                            return new { pis = portaria671 ? null : documento, cpf = portaria671 ? documento : null, name = ModuloGeral.Left(ModuloGeral.RemoverCaracteresEspeciais(x.Nome), 52), registration = barras, rfid, password = x.Senha?.ToString() ?? "" };
                        })
                    });
                }
            });
        }

        public List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var portaria671 = EhPortaria671(dadosEquipamento);
            // load_users returns all users in one answer, under users.
            var usuarios = Executar(dadosEquipamento, (sessao, config) => sessao("load_users.fcgi", null)["users"]);
            // The registration is read as a number and turned back into text. A password that is
            // not an integer becomes null. Templates are not loaded here, so Biometrias starts
            // empty.
            var pessoas = usuarios.Select(x => new DadosPessoa
            {
                Pis = portaria671 ? null : x.Value<string>("pis").TirarZerosEsquerda(),
                Cpf = portaria671 ? x.Value<string>("cpf") : null,
                Nome = x.Value<string>("name"),
                NumeroIdentificador = x.Value<long>("registration").ToString(),
                Senha = int.TryParse(x.Value<string>("password"), out var senha) ? senha : default(int?),
                Estado = DadosPessoa.EstadoPessoa.Atualizar,
                Biometrias = new List<DadosPessoaBiometria>()
            }).ToList();
            if (pessoas.Count == 0)
                Informar(dadosEquipamento, "Não há pessoas no equipamento.", tarefa);
            return pessoas;
        }

        /// <summary>
        /// The identifiers are the PIS (CPF on the 671 model) of the people to take off the device.
        /// </summary>
        protected override void RemoverPessoas(Func<string, object, JToken> sessao, ControliDRepConfiguracao config, DadosEquipamento dadosEquipamento, List<string> listaIdentificadores)
        {
            // Each identifier is passed as both PIS and CPF, so Documento uses it whichever field
            // the model is keyed on.
            sessao("remove_users.fcgi", new { responsible_cpf = config.Cpf, users = listaIdentificadores.Select(x => Documento(dadosEquipamento, x, x)) });
        }

        /// <summary>
        /// Gives the person's value in the field the model is keyed on; a null person gives null.
        /// </summary>
        protected override string ChaveAtual(DadosEquipamento dadosEquipamento, DadosPessoa pessoa) => EhPortaria671(dadosEquipamento) ? pessoa?.Cpf : pessoa?.Pis;

        #endregion

        #region Digitais

        /// <summary>
        /// The templates replace those the device holds for that person.
        /// </summary>
        protected override void GravarDigitais(Func<string, object, JToken> sessao, DadosEquipamento dadosEquipamento, DadosPessoa pessoa, IEnumerable<string> templates)
        {
            sessao("add_templates.fcgi", Usuario(dadosEquipamento, Documento(dadosEquipamento, pessoa.Pis, pessoa.Cpf), templates));
        }

        public List<DadosPessoaBiometria> ReceberDigitais(DadosEquipamento dadosEquipamento, ref List<DadosPessoa> listaPessoas, TipoTarefa tarefa)
        {
            // A ref parameter cannot be captured by a lambda, so the list is copied to a local
            // first.
            var pessoas = listaPessoas;
            var recebidas = Executar(dadosEquipamento, (sessao, config) =>
            {
                var lista = new List<DadosPessoaBiometria>();
                foreach (var pessoa in pessoas)
                {
                    VerificarCancelamento();
                    var documento = Documento(dadosEquipamento, pessoa.Pis, pessoa.Cpf);
                    // Makes one load_templates call per person. Each Base64 template is decoded
                    // and coded from the key after TirarZerosEsquerda plus its position in the
                    // answer; for a key reduced to 12345, two templates become 12345-0 and
                    // 12345-1.
                    lista.AddRange(sessao("load_templates.fcgi", Usuario(dadosEquipamento, documento))["templates"].Select((t, i) => new DadosPessoaBiometria
                    {
                        PessoaId = pessoa.Id,
                        Tipo = TipoBiometria.ControlId,
                        Template = Convert.FromBase64String(t.Value<string>()),
                        TemplateCodigo = $"{documento.TirarZerosEsquerda()}-{i}"
                    }));
                }
                return lista;
            });
            Informar(dadosEquipamento, recebidas.Count > 0 ? "{0} digital(is) recebida(s)." : "Não há digitais a receber.", tarefa, recebidas.Count);
            return recebidas;
        }

        /// <summary>
        /// The identifiers are PIS (CPF on the 671 model).
        /// </summary>
        protected override void RemoverDigitais(Func<string, object, JToken> sessao, DadosEquipamento dadosEquipamento, string identificador)
        {
            // The identifier fills both places, as in RemoverPessoas. Templates stay null, so only
            // the key is sent.
            sessao("remove_templates.fcgi", Usuario(dadosEquipamento, Documento(dadosEquipamento, identificador, identificador)));
        }

        #endregion

        #region Registros

        /// <summary>
        /// Reads the AFD from the NSR after the last one received, keeps the punches (type 3; on the 671 model by CPF,
        /// with the time zone) and writes the last NSR read back into the configuration.
        /// </summary>
        public void ReceberRegistros(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var portaria671 = EhPortaria671(dadosEquipamento);
            var recebidos = new List<DadosRegistroOffline>();
            Informar(dadosEquipamento, "Listando registro(s)...", tarefa);
            dadosEquipamento.Configuracao = Executar(dadosEquipamento, (sessao, config) =>
            {
                // Reading starts after the stored NSR, so UltimoNsr 41 asks for initial_nsr 42.
                // The answer is used as plain text.
                var afd = sessao("get_afd.fcgi", new { initial_nsr = Convert.ToInt32(config.UltimoNsr) + 1 }).Value<string>();
                // Lines may end in CRLF or LF, and blank lines are dropped.
                foreach (var linha in afd.Split(new[] { "\r\n", "\n" }, StringSplitOptions.RemoveEmptyEntries))
                {
                    VerificarCancelamento();
                    // Each line uses fixed positions: the NSR in 0-8, the record type at 9, the
                    // date in 10-17, the time in 18-21 and a 12-character document from 22. Only
                    // type 3 lines become records.
                    if (linha.Substring(9, 1) == "3")
                    {
                        var documento = linha.Substring(22, 12).TirarZerosEsquerda();
                        recebidos.Add(new DadosRegistroOffline
                        {
                            Nsr = Convert.ToInt64(linha.Substring(0, 9)),
                            DataHora = ModuloGeral.TentarFormatarDataHora(linha.Substring(10, 8), linha.Substring(18, 4)),
                            PIS = portaria671 ? null : documento,
                            CPF = portaria671 ? documento : null,
                            RegistroPortaria671 = portaria671,
                            FusoHorarioId = portaria671 ? FUSO_HORARIO_PADRAO : default(int?),
                            EquipamentoId = dadosEquipamento.Id,
                            Tipo = DadosRegistroOffline.TipoAcesso.Automatica,
                            Sentido = DadosRegistroOffline.TipoSentido.Ambos
                        });
                    }
                    // UltimoNsr advances on every line, not only on punches, so the next read
                    // starts after the last line of any type.
                    config.UltimoNsr = Convert.ToInt32(linha.Substring(0, 9)).ToString();
                }
                // The configuration is stored on the equipment only if the whole read succeeds. A
                // cancellation or error inside leaves both the configuration and
                // m_registrosOffline unchanged.
                return config.ConverterConfiguracao(config);
            });
            // The records are handed over only after the session has been closed.
            m_registrosOffline.AddRange(recebidos);
            Informar(dadosEquipamento, recebidos.Count > 0 ? "{0} registros recebido(s)." : "Não há registros a receber.", tarefa, recebidos.Count);
        }

        #endregion
    }
}
