/*
 * Every public operation goes through Executar, which opens a new Sessao (connect and log in),
 * runs its exchanges and disconnects, so no connection is held between calls. The settings, the
 * serial and the last collected NSR live in the equipment's configuration text. That text is
 * parsed again on each call and changes only when a method writes the converted text back into
 * DadosEquipamento.Configuracao. A background task started by IniciarComunicacao polls the clock
 * and shares volatile stop, pause and cancel flags with the foreground calls. Received records
 * pile up in one list across calls until LimparListaRegistrosOffline empties it.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using Brarerix.Net;
using Brarerix.Net.Protocolo;

namespace Galnelia.Comunicacao
{
    /// <summary>
    /// Driver for the Brarerix REPs (Brinorix 373 II, Rep 2, Rep 3) over the Brarerix packets of
    /// 009 (ProtocoloPacotes on ClienteTCP), the transport of the Brarerix communicators in 001:
    /// each session logs in with the serial and the communication password, then sends one
    /// request at a time and waits for its answer. The clock listens on port 1001 unless the
    /// device address says "ip:port".
    /// </summary>
    public class BrarerixRepComunicacao : IEquipamentoRep
    {
        /// <summary>
        /// Mensagem carries counts and outcomes of the foreground calls. EstadoConexao and
        /// EstadoBobina are raised only from the monitoring task.
        /// </summary>
        public event EquipamentoMensagemEventHandler Mensagem;
        public event EquipamentoEstadoConexaoEventHandler EstadoConexao;
        public event EquipamentoEstadoBobinaEventHandler EstadoBobina;

        /// <summary>
        /// The values are the command codes sent in each packet. Login is 1, so LerHora is 2
        /// through SubstituirFuncionarios at 7, and Bobina restarts at 11 up to GravarConfiguracao
        /// at 15.
        /// </summary>
        private enum Comando : short
        {
            Login = 1, LerHora, AjustarHora, Registros, EnviarFuncionarios, LerFuncionarios, SubstituirFuncionarios,
            Bobina = 11, LerEmpregador, GravarEmpregador, LerConfiguracao, GravarConfiguracao
        }

        private const int PORTA_PADRAO = 1001;
        /// <summary>
        /// The clock time is sent as 14 digits, day first, for example 31 December at 23:59:00 as
        /// 31122xxx... built by DateTime.ToString with the invariant culture.
        /// </summary>
        private const string FORMATO_HORA = "ddMMyyyyHHmmss";
        private const string FORMATO_DATA = "dd/MM/yyyy";
        /// <summary>
        /// In seconds, compared against the time of the last check in MonitorarEquipamento.
        /// </summary>
        private const int INTERVALO_MONITORAMENTO = 30;

        /// <summary>
        /// Shared by every ReceberRegistros call and deduplicated by NSR. BuscarListaRegistros
        /// hands out this same instance.
        /// </summary>
        private readonly List<DadosRegistroOffline> m_registrosOffline = new List<DadosRegistroOffline>();
        /// <summary>
        /// Overwritten by every Executar call, so the monitor polls whichever equipment a call used
        /// last.
        /// </summary>
        private DadosEquipamento m_dadosEquipamento;
        private Task m_tarefaComunicacao;
        /// <summary>
        /// Written by callers and read by the monitoring thread, hence volatile.
        /// </summary>
        private volatile bool m_pararComunicacao, m_pausarComunicacao, m_comunicacaoParado, m_cancelar;

        /// <summary>
        /// One logged-in session. The clock answers each request with a packet (data) or a single
        /// ACK; NAK, BSY and DNY refuse it.
        /// </summary>
        private sealed class Sessao : IDisposable
        {
            private readonly ProtocoloPacotes m_pacotes = new ProtocoloPacotes();
            private readonly AutoResetEvent m_chegou = new AutoResetEvent(false);
            /// <summary>
            /// Written by the receive callbacks, then read by Pedir after m_chegou wakes it.
            /// </summary>
            private byte[] m_resposta;
            private PacoteRetornos m_retorno;

            public Sessao(string endereco, string serial, string senha)
            {
                // A data packet counts as ACK with its payload. A bare return code leaves an empty
                // payload, so a plain ACK gives "".
                m_pacotes.OnRecebePacote += (protocolo, dados) => { m_resposta = dados; m_retorno = PacoteRetornos.ACK; m_chegou.Set(); };
                m_pacotes.OnRecebeRetorno += retorno => { m_resposta = new byte[0]; m_retorno = retorno; m_chegou.Set(); };

                // "host:2000" connects to port 2000, and a bare host uses PORTA_PADRAO. The port
                // is parsed inside the try, so a bad port also surfaces as "Não foi possível
                // conectar".
                string[] partes = endereco.Split(':');
                try
                {
                    m_pacotes.Conectar(partes[0], partes.Length > 1 ? int.Parse(partes[1]) : PORTA_PADRAO, 5000);
                }
                catch (Exception ex)
                {
                    throw new ComunicacaoException("Não foi possível conectar com o equipamento", ex);
                }

                try
                {
                    // Login sends "serial;senha". If it fails, the connection is closed here,
                    // because the caller's using block never receives the object.
                    Pedir(Comando.Login, serial + ";" + senha);
                }
                catch
                {
                    Dispose();
                    throw;
                }
            }

            public string Pedir(Comando comando, string texto)
            {
                // The event is reset before sending, so a signal left from an earlier exchange
                // cannot satisfy this wait.
                m_chegou.Reset();
                m_pacotes.EnviarPacote((short)comando, Encoding.UTF8.GetBytes(texto));

                // Each request gets 10 s to answer.
                if (!m_chegou.WaitOne(10000))
                    throw new ComunicacaoException("O equipamento não respondeu.");

                switch (m_retorno)
                {
                    case PacoteRetornos.ACK:
                        return Encoding.UTF8.GetString(m_resposta);
                    case PacoteRetornos.DNY:
                        // DNY on Login means wrong credentials. On any other command it is a
                        // refusal.
                        throw new ComunicacaoException(comando == Comando.Login ? "Número serial ou senha de comunicação inválidos." : "Acesso negado pelo equipamento.");
                    case PacoteRetornos.BSY:
                        throw new ComunicacaoException("Equipamento ocupado.");
                    // Covers NAK and any other return code.
                    default:
                        throw new ComunicacaoException("O equipamento recusou o comando.");
                }
            }

            public void Dispose()
            {
                m_pacotes.Desconectar();
            }
        }

        /// <summary>
        /// Parses the configuration text on each call. Changes to the returned object are lost
        /// unless converted back and stored.
        /// </summary>
        private static BrarerixRepConfiguracao Configuracao(DadosEquipamento dados) => new BrarerixRepConfiguracao().ConverterConfiguracao(dados.Configuracao, dados.Tipo);

        /// <summary>
        /// "a\r\nb\n" gives ["a","b"], and an empty answer gives an empty array.
        /// </summary>
        private static string[] Linhas(string texto) => texto.Split(new[] { '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries);

        /// <summary>
        /// The session is disposed, and so disconnected, even when the action throws.
        /// </summary>
        private T Executar<T>(DadosEquipamento dados, Func<Sessao, T> acao)
        {
            m_dadosEquipamento = dados;
            if (string.IsNullOrWhiteSpace(dados.Ip))
                throw new ComunicacaoException("IP não informado");

            var configuracao = Configuracao(dados);
            using (var sessao = new Sessao(dados.Ip, configuracao.NumeroSerial, configuracao.SenhaComunicacao))
                return acao(sessao);
        }

        /// <summary>
        /// Lets actions without a result share the same session handling.
        /// </summary>
        private void Executar(DadosEquipamento dados, Action<Sessao> acao) => Executar(dados, sessao => { acao(sessao); return 0; });

        /// <summary>
        /// Checked only between record batches in ReceberRegistros and before the employee list is
        /// replaced. ContinuarComunicacao clears the flag.
        /// </summary>
        private void VerificarCancelamento()
        {
            if (m_cancelar)
                throw new ComunicacaoException("Comunicação cancelada pelo usuário.");
        }

        /// <summary>
        /// Every 30 s (the first pass at once) a session reads the paper roll; its success or
        /// failure is the connection state, reported only when it changes.
        /// </summary>
        private void MonitorarEquipamento()
        {
            var ultimaVerificacao = DateTime.MinValue;
            bool conectado, informado = false;

            while (!m_pararComunicacao)
            {
                // The 100 ms tick lets stop and pause be noticed quickly between checks.
                Thread.Sleep(100);

                // Acknowledges the pause for PausarComunicacao and skips contacting the clock
                // until it is resumed.
                if (m_pausarComunicacao)
                {
                    m_comunicacaoParado = true;
                    continue;
                }

                if (DateTime.Now.Subtract(ultimaVerificacao).TotalSeconds < INTERVALO_MONITORAMENTO)
                    continue;

                ultimaVerificacao = DateTime.Now;
                string bobina = null;
                try
                {
                    // Connect, login and the roll request must all succeed. Any exception counts
                    // as disconnected.
                    bobina = Executar(m_dadosEquipamento, sessao => sessao.Pedir(Comando.Bobina, ""));
                    conectado = true;
                }
                catch (Exception)
                {
                    conectado = false;
                }

                // informado starts false, so a first check that fails reports nothing and a first
                // check that succeeds reports true.
                if (conectado != informado)
                {
                    EstadoConexao?.Invoke(m_dadosEquipamento.Id, conectado);
                    informado = conectado;
                }

                if (bobina != null)
                    EstadoBobina?.Invoke(m_dadosEquipamento.Id, bobina + " tickets restantes");
            }
        }

        public void IniciarComunicacao(DadosEquipamento dadosEquipamento)
        {
            m_dadosEquipamento = dadosEquipamento;
            m_pararComunicacao = false;
            m_tarefaComunicacao = Task.Run(() => MonitorarEquipamento());
        }

        public void PararComunicacao()
        {
            m_pararComunicacao = true;
            // Waits at most 5 s. A pass can still be connecting (5 s) or waiting for an answer (10
            // s) when this returns.
            m_tarefaComunicacao?.Wait(TimeSpan.FromSeconds(5));
        }

        public void PausarComunicacao()
        {
            m_pausarComunicacao = true;
            // Returns only after the monitoring loop sets m_comunicacaoParado, so it needs that
            // loop running.
            while (!m_comunicacaoParado)
                Thread.Sleep(100);
        }

        public void ContinuarComunicacao()
        {
            // The acknowledgement is cleared too, so the next pause waits for a fresh one. The
            // cancel flag is reset here as well.
            m_comunicacaoParado = false;
            m_pausarComunicacao = false;
            m_cancelar = false;
        }

        public void Cancelar()
        {
            m_cancelar = true;
        }

        public void EnviarDataHora(DadosEquipamento dadosEquipamento)
        {
            // The clock is set to this machine's local time.
            Executar(dadosEquipamento, sessao => sessao.Pedir(Comando.AjustarHora, DateTime.Now.ToString(FORMATO_HORA, CultureInfo.InvariantCulture)));
        }

        /// <summary>
        /// Becomes "KEY=value" lines for GravarConfiguracao. Enums are sent as their numbers and
        /// flags as "1" or "0". HORARIO_VERAO is "0" or "start-end" in FORMATO_DATA.
        /// </summary>
        private static Dictionary<string, string> Ajustes(BrarerixRepConfiguracao c) => new Dictionary<string, string>
        {
            { "SENHA_MENU", c.SenhaMenu },
            { "BIO_CADASTRAMENTO", c.BioCadastramento },
            { "DIGITOS", c.Digitos.ToString() },
            { "LEITOR", ((int)c.TipoDeLeitor).ToString() },
            { "BARRAS", ((int)c.TipoDeBarras).ToString() },
            { "DIGITO_VERIFICADOR", ((int)c.DigitoVerificador).ToString() },
            { "VALIDAR_DIGITOS", c.ValidarQuantidadeDigitosCrachas ? "1" : "0" },
            { "DIGITACAO_CRACHA", c.HabilitarDigitacaoCracha ? "1" : "0" },
            { "MARCACAO_BIOMETRIA", c.HabilitarMarcacaoBiometria ? "1" : "0" },
            { "HORARIO_VERAO", c.HabilitarHorarioVerao ? c.VeraoPeriodoInicial.ToString(FORMATO_DATA) + "-" + c.VeraoPeriodoFinal.ToString(FORMATO_DATA) : "0" },
            { "MARGEM_SUPERIOR", c.MargemSuperior.ToString() },
            { "MARGEM_INFERIOR", c.MargemInferior.ToString() }
        };

        public void EnviarConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            var configuracao = Configuracao(dadosEquipamento);
            // The first validation error aborts before any connection is made.
            var erro = configuracao.ConsistirDados(configuracao).FirstOrDefault();
            if (erro != null)
                throw new ComunicacaoException(erro.Mensagem);

            string linhas = string.Join("\n", Ajustes(configuracao).Select(x => x.Key + "=" + x.Value));
            Executar(dadosEquipamento, sessao => sessao.Pedir(Comando.GravarConfiguracao, linhas));
        }

        /// <summary>
        /// The settings the clock holds replace those of the configuration line; settings it lacks
        /// stay as they were.
        /// </summary>
        public void ReceberConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            var c = Configuracao(dadosEquipamento);
            // Each line is split on the first '=' only, so values may contain '='. Lines without
            // '=' are dropped, and a repeated key makes ToDictionary throw.
            var lidos = Linhas(Executar(dadosEquipamento, sessao => sessao.Pedir(Comando.LerConfiguracao, "")))
                .Select(x => x.Split(new[] { '=' }, 2)).Where(x => x.Length == 2).ToDictionary(x => x[0], x => x[1]);
            string v;

            if (lidos.TryGetValue("SENHA_MENU", out v)) c.SenhaMenu = v;
            if (lidos.TryGetValue("BIO_CADASTRAMENTO", out v)) c.BioCadastramento = v;
            // A non-numeric value throws FormatException and nothing is written back.
            if (lidos.TryGetValue("DIGITOS", out v)) c.Digitos = int.Parse(v);
            if (lidos.TryGetValue("LEITOR", out v)) c.TipoDeLeitor = (BrarerixRepConfiguracao.TipoLeitor)int.Parse(v);
            if (lidos.TryGetValue("BARRAS", out v)) c.TipoDeBarras = (BrarerixRepConfiguracao.TipoBarras)int.Parse(v);
            if (lidos.TryGetValue("DIGITO_VERIFICADOR", out v)) c.DigitoVerificador = (BrarerixRepConfiguracao.TipoDigitoVerificador)int.Parse(v);
            if (lidos.TryGetValue("VALIDAR_DIGITOS", out v)) c.ValidarQuantidadeDigitosCrachas = v == "1";
            if (lidos.TryGetValue("DIGITACAO_CRACHA", out v)) c.HabilitarDigitacaoCracha = v == "1";
            if (lidos.TryGetValue("MARCACAO_BIOMETRIA", out v)) c.HabilitarMarcacaoBiometria = v == "1";
            if (lidos.TryGetValue("MARGEM_SUPERIOR", out v)) c.MargemSuperior = int.Parse(v);
            if (lidos.TryGetValue("MARGEM_INFERIOR", out v)) c.MargemInferior = int.Parse(v);
            // "0" turns summer time off with both dates at MinValue. Otherwise the text is split
            // on '-' into the start and end dates.
            if (lidos.TryGetValue("HORARIO_VERAO", out v))
            {
                c.HabilitarHorarioVerao = v != "0";
                c.VeraoPeriodoInicial = c.HabilitarHorarioVerao ? DateTime.ParseExact(v.Split('-')[0], FORMATO_DATA, CultureInfo.InvariantCulture) : DateTime.MinValue;
                c.VeraoPeriodoFinal = c.HabilitarHorarioVerao ? DateTime.ParseExact(v.Split('-')[1], FORMATO_DATA, CultureInfo.InvariantCulture) : DateTime.MinValue;
            }

            dadosEquipamento.Configuracao = c.ConverterConfiguracao(c);
        }

        public List<KeyValuePair<string, string>> EnviarReceberConfiguracoesAdicionais(DadosEquipamento dadosEquipamento, DadosConfiguracoesAdicionais dados)
        {
            // Sends nothing and always returns an empty list.
            return new List<KeyValuePair<string, string>>();
        }

        /// <summary>
        /// Employer record: "type;document;CEI;company name;place", type 1 for CNPJ and 2 for CPF.
        /// </summary>
        private static string RegistroEmpregador(DadosEmpregador dadosEmpregador)
        {
            ValidacaoRep.ConsistirEmpregador(dadosEmpregador);
            // Example: a CNPJ employer with no CEI gives "1;<digits>;;<name>;<place>". The name
            // and place are stripped of accents and special characters.
            return string.Join(";", new[]
            {
                dadosEmpregador.TipoDeDocumento == DadosEmpregador.TipoDocumento.CNPJ ? "1" : "2",
                ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Documento),
                string.IsNullOrWhiteSpace(dadosEmpregador.Cei) ? "" : ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Cei),
                ModuloGeral.RemoverCaracteresEspeciais(ModuloGeral.TirarAcentos(dadosEmpregador.RazaoSocial)),
                ModuloGeral.RemoverCaracteresEspeciais(ModuloGeral.TirarAcentos(dadosEmpregador.Local ?? ""))
            });
        }

        public void EnviarEmpregador(DadosEquipamento dadosEquipamento, DadosEmpregador dadosEmpregador)
        {
            string registro = RegistroEmpregador(dadosEmpregador);
            Executar(dadosEquipamento, sessao => sessao.Pedir(Comando.GravarEmpregador, registro));
        }

        public DadosEmpregador ReceberEmpregador(DadosEquipamento dadosEquipamento)
        {
            // At least five ';' fields are needed. The fields are stored exactly as received.
            string[] campos = Executar(dadosEquipamento, sessao => sessao.Pedir(Comando.LerEmpregador, "")).Split(';');
            if (campos.Length < 5)
                throw new ComunicacaoException("Não há empregador cadastrado no equipamento.");

            return new DadosEmpregador
            {
                EquipamentoId = dadosEquipamento.Id,
                TipoDeDocumento = campos[0] == "1" ? DadosEmpregador.TipoDocumento.CNPJ : DadosEmpregador.TipoDocumento.CPF,
                Documento = campos[1],
                Cei = campos[2],
                RazaoSocial = campos[3],
                Local = campos[4]
            };
        }

        /// <summary>
        /// The serial is the clock's login, so it always comes from the configuration.
        /// </summary>
        public string BuscarNumeroSerial(DadosEquipamento dadosEquipamento)
        {
            return Configuracao(dadosEquipamento).NumeroSerial;
        }

        public int BuscarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento)
        {
            // Comes from the stored configuration, not from the clock.
            return Configuracao(dadosEquipamento).UltimoNsrColetado;
        }

        public string AtualizarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento, int ultimoNSR)
        {
            var configuracao = Configuracao(dadosEquipamento);
            configuracao.UltimoNsrColetado = ultimoNSR;
            // Returns the updated text without storing it. The caller must put it into
            // Configuracao.
            return configuracao.ConverterConfiguracao(configuracao);
        }

        /// <summary>
        /// Employee record: "PIS;name;badge". These models take the employer with the people.
        /// Blocked people leave the clock and the others are added or updated; with todas, the
        /// clock keeps only the people given.
        /// </summary>
        private void GravarFuncionarios(DadosEquipamento dados, DadosEmpregador empregador, List<DadosPessoa> pessoas, bool todas)
        {
            ValidacaoRep.ConsistirDocumentos(pessoas, false);
            // The employer record is built and validated before connecting, and written in the
            // same session as the people.
            string registroEmpregador = empregador == null ? null : RegistroEmpregador(empregador);

            Executar(dados, sessao =>
            {
                if (registroEmpregador != null)
                    sessao.Pedir(Comando.GravarEmpregador, registroEmpregador);

                // Without todas, the clock's current list is read and keyed by the first field
                // (PIS). A PIS listed twice makes ToDictionary throw.
                var funcionarios = todas ? new Dictionary<string, string>() : Linhas(sessao.Pedir(Comando.LerFuncionarios, "")).ToDictionary(x => x.Split(';')[0]);
                foreach (var pessoa in pessoas)
                {
                    // Keys use digits only, so a PIS with punctuation matches the clock's
                    // digit-only entry.
                    string pis = ModuloGeral.RetornarSomenteNumeros(pessoa.Pis);
                    if (pessoa.Estado == DadosPessoa.EstadoPessoa.Bloqueado || pessoa.Excluido)
                        funcionarios.Remove(pis);
                    else
                        funcionarios[pis] = string.Join(";", pis, ModuloGeral.RemoverCaracteresEspeciais(ModuloGeral.TirarAcentos(pessoa.Nome ?? "")), pessoa.NumeroIdentificador ?? "");
                }

                // This is the last cancel point. By then the employer may already be written, but
                // the people are not.
                VerificarCancelamento();
                // The whole list is replaced in one request, and an empty dictionary sends "".
                sessao.Pedir(Comando.SubstituirFuncionarios, string.Join("\n", funcionarios.Values));
            });
        }

        public void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvio)
        {
            GravarFuncionarios(dadosEnvio.dadosEquipamento, dadosEnvio.dadosEmpregador, dadosEnvio.listaPessoas, false);
            // The count is every person given, including the blocked ones that were removed.
            Mensagem?.Invoke(dadosEnvio.dadosEquipamento.Id, new MensagemComunicacao("{0} pessoa(s) enviada(s).", dadosEnvio.tarefa, MensagemComunicacao.TipoMensagem.Normal), dadosEnvio.listaPessoas.Count);
        }

        public List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var pessoas = Linhas(Executar(dadosEquipamento, sessao => sessao.Pedir(Comando.LerFuncionarios, "")))
                .Select(x => x.Split(';'))
                .Select(x => new DadosPessoa { Pis = x[0], Nome = x.Length > 1 ? x[1] : "", NumeroIdentificador = x.Length > 2 ? x[2] : "", Estado = DadosPessoa.EstadoPessoa.Livre })
                .ToList();

            if (pessoas.Count == 0)
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há pessoas no equipamento.", tarefa, MensagemComunicacao.TipoMensagem.Normal), null);
            return pessoas;
        }

        /// <summary>
        /// The identifiers are PIS numbers.
        /// </summary>
        public void ApagarPessoas(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            var pis = listaIdentificadores.Select(x => ModuloGeral.RetornarSomenteNumeros(x)).ToList();
            Executar(dadosEquipamento, sessao =>
            {
                var funcionarios = Linhas(sessao.Pedir(Comando.LerFuncionarios, ""));
                // The given identifiers are reduced to digits, while the clock's first field is
                // compared as stored.
                var restantes = funcionarios.Where(x => !pis.Contains(x.Split(';')[0])).ToList();
                // The list is written back only when at least one person was removed.
                if (restantes.Count != funcionarios.Length)
                    sessao.Pedir(Comando.SubstituirFuncionarios, string.Join("\n", restantes));
            });
        }

        /// <summary>
        /// Record: NSR (9), type (1), ddMMyyyy, HHmm, PIS (12). Reads from the NSR after the last
        /// one received, or every record of the chosen dates; the clock answers in batches and an
        /// empty one ends. The highest NSR read goes back into the configuration.
        /// </summary>
        public void ReceberRegistros(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var configuracao = Configuracao(dadosEquipamento);
            bool porData = configuracao.TipoDeColeta == BrarerixRepConfiguracao.TipoColeta.DataEspecifica;
            // DataEspecifica reads from NSR 1 and filters by date. Otherwise it resumes after the
            // stored NSR, so a stored 250 asks from 251.
            long desde = porData ? 1 : configuracao.UltimoNsrColetado + 1;

            try
            {
                Executar(dadosEquipamento, sessao =>
                {
                    // The next start is the last line's 9-digit NSR plus one, so a batch ending at
                    // 300 asks next from 301. The loop ends on an empty batch.
                    for (string[] lote; (lote = Linhas(sessao.Pedir(Comando.Registros, desde.ToString()))).Length > 0; desde = long.Parse(lote.Last().Substring(0, 9)) + 1)
                    {
                        VerificarCancelamento();
                        foreach (string registro in lote)
                        {
                            // Fixed positions: 0–8 NSR, 9 record type (not read), 10–21 date and
                            // time, 22–33 PIS.
                            var dataHora = DateTime.ParseExact(registro.Substring(10, 12), "ddMMyyyyHHmm", CultureInfo.InvariantCulture);
                            long nsr = long.Parse(registro.Substring(0, 9));
                            // The period is inclusive and compares dates only.
                            if (porData && (dataHora.Date < configuracao.ColetaPeriodoInicio.Date || dataHora.Date > configuracao.ColetaPeriodoFim.Date))
                                continue;
                            // Skips NSRs already held, including those from earlier calls that
                            // were not cleared.
                            if (m_registrosOffline.Any(x => x.Nsr == nsr))
                                continue;

                            m_registrosOffline.Add(new DadosRegistroOffline
                            {
                                Nsr = nsr,
                                DataHora = dataHora,
                                PIS = ModuloGeral.TirarZerosEsquerda(registro.Substring(22, 12)),
                                EquipamentoId = dadosEquipamento.Id
                            });
                        }
                    }
                });
            }
            finally
            {
                // Runs even after a failure or cancellation, so records already read are reported
                // and their NSR is kept. The count includes records held from earlier calls.
                if (m_registrosOffline.Count == 0)
                {
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há registros para receber.", tarefa, MensagemComunicacao.TipoMensagem.Normal), null);
                }
                else
                {
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} registros recebido(s).", tarefa, MensagemComunicacao.TipoMensagem.Normal), m_registrosOffline.Count);
                    // Math.Max stops the stored NSR from moving backwards, for example after a
                    // by-date collection.
                    configuracao.UltimoNsrColetado = Math.Max(configuracao.UltimoNsrColetado, (int)m_registrosOffline.Max(x => x.Nsr));
                    dadosEquipamento.Configuracao = configuracao.ConverterConfiguracao(configuracao);
                }
            }
        }

        public List<DadosRegistroOffline> BuscarListaRegistros()
        {
            // The internal list itself, so changes made by the caller affect later collections.
            return m_registrosOffline;
        }

        public void LimparListaRegistrosOffline()
        {
            m_registrosOffline.Clear();
        }

        public List<DadosHorario> ReceberDadosHorarios()
        {
            // This driver returns no schedules.
            return new List<DadosHorario>();
        }

        /// <summary>
        /// This model's automatic send carries every person of the clock (listaPessoas), so the
        /// clock ends up holding exactly those who are not blocked.
        /// </summary>
        public void ProcessarListaEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvio)
        {
            // A null list becomes empty, and with todas that replaces the clock's list with
            // nothing.
            GravarFuncionarios(dadosEnvio.dadosEquipamento, dadosEnvio.dadosEmpregador, dadosEnvio.listaPessoas ?? new List<DadosPessoa>(), true);
        }
    }
}
