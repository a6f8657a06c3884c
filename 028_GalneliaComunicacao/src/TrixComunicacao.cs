/*
 * Drives a time clock through the zkemkeeper COM SDK. Every public operation goes through
 * Executar, which opens its own CZKEM session, runs one action on it and disconnects in a finally
 * block. A background task started by IniciarComunicacao reuses the same Executar as a bare
 * connect test every 3 s and raises EstadoConexao on changes. PausarComunicacao waits for that
 * loop to acknowledge, ContinuarComunicacao resumes it and clears a pending Cancelar. Settings and
 * the employer are stored as named system options and people are keyed by PIS. Punch records are
 * numbered by their place in the log, gathered in m_registrosOffline, and the highest NSR read is
 * kept in the configuration string.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;
using zkemkeeper;

namespace Galnelia.Comunicacao
{
    /// <summary>
    /// Driver for the Trix XRep-520 REP through the ZK SDK (zkemkeeper), the way 005 drives Trix
    /// clocks. People are keyed by PIS; a punch record's NSR is its place in the clock's log; the
    /// employer and the reader settings live in the clock's system options. The SDK has no
    /// paper-roll query, so EstadoBobina is never raised.
    /// </summary>
    public class TrixComunicacao : IEquipamentoRep
    {
        public event EquipamentoMensagemEventHandler Mensagem;
        public event EquipamentoEstadoConexaoEventHandler EstadoConexao;
        /// <summary>
        /// Adding and removing handlers are accepted and ignored; no handler list exists for this
        /// event.
        /// </summary>
        public event EquipamentoEstadoBobinaEventHandler EstadoBobina { add { } remove { } }

        /// <summary>
        /// Passed as the machine number to each SDK call.
        /// </summary>
        private const int MAQUINA = 1;
        /// <summary>
        /// The order here is the order in which EnviarEmpregador writes the options and
        /// ReceberEmpregador reads them. Index 0 is the document type and index 1 the document;
        /// ReceberEmpregador treats an empty document as no employer.
        /// </summary>
        private static readonly string[] OPCOES_EMPREGADOR = { "EmpregadorTipo", "EmpregadorDocumento", "EmpregadorCei", "EmpregadorRazaoSocial", "EmpregadorLocal" };

        /// <summary>
        /// Filled by ReceberRegistros and kept across calls until LimparListaRegistrosOffline. It
        /// is also used to skip NSRs that are already held.
        /// </summary>
        private readonly List<DadosRegistroOffline> m_registrosOffline = new List<DadosRegistroOffline>();
        private DadosEquipamento m_dadosEquipamento;
        private Task m_tarefaComunicacao;
        /// <summary>
        /// These are volatile because the monitor task reads the stop and pause flags and writes
        /// m_comunicacaoParado, while callers on other threads set them.
        /// </summary>
        private volatile bool m_pararComunicacao, m_pausarComunicacao, m_comunicacaoParado, m_cancelar;

        /// <summary>
        /// Parses the device's configuration string into a fresh object on each call. Changes made
        /// to the result reach the device only when converted back and assigned to Configuracao.
        /// </summary>
        private static TrixConfiguracao Configuracao(DadosEquipamento dados) => new TrixConfiguracao().ConverterConfiguracao(dados.Configuracao);

        private static void Exigir(bool resultado, string mensagem)
        {
            if (!resultado)
                throw new ComunicacaoException(mensagem);
        }

        /// <summary>
        /// Checked between items, so a Cancelar from another thread stops the loop. The throw
        /// passes through Executar's finally, which still disconnects.
        /// </summary>
        private void VerificarCancelamento()
        {
            if (m_cancelar)
                throw new ComunicacaoException("Comunicação cancelada pelo usuário.");
        }

        /// <summary>
        /// One SDK session per job, closed at the end, so the monitor loop never shares it.
        /// </summary>
        private T Executar<T>(DadosEquipamento dados, Func<CZKEM, T> acao)
        {
            // This also repoints m_dadosEquipamento, which the monitor loop passes back in on its
            // next check.
            m_dadosEquipamento = dados;
            if (string.IsNullOrWhiteSpace(dados.Ip))
                throw new ComunicacaoException("IP não informado");

            // Connect_Net returns false on failure; Exigir then throws before the try, so
            // Disconnect is not called for a session that never opened.
            CZKEM zk = new CZKEMClass();
            Exigir(zk.Connect_Net(dados.Ip, Configuracao(dados).Porta), "Não foi possível conectar com o equipamento");
            try
            {
                return acao(zk);
            }
            finally
            {
                // Runs on success, on a failed check and on cancellation alike.
                zk.Disconnect();
            }
        }

        /// <summary>
        /// Adapts an action to the generic overload by returning a dummy 0.
        /// </summary>
        private void Executar(DadosEquipamento dados, Action<CZKEM> acao) => Executar(dados, zk => { acao(zk); return 0; });

        /// <summary>
        /// Checks the link every 3 s and reports only changes.
        /// </summary>
        private void MonitorarEquipamento()
        {
            // MinValue makes the first pass after the pause check connect at once.
            var ultimaVerificacao = DateTime.MinValue;
            // informado starts false, so a device that is down from the start raises nothing until
            // it first connects.
            bool conectado, informado = false;

            while (!m_pararComunicacao)
            {
                // The 100 ms tick keeps stop and pause responsive, while connection checks happen
                // only every 3 s.
                Thread.Sleep(100);

                if (m_pausarComunicacao)
                {
                    // Acknowledges the pause for PausarComunicacao; the flag stays set until
                    // ContinuarComunicacao clears it.
                    m_comunicacaoParado = true;
                    continue;
                }

                if (DateTime.Now.Subtract(ultimaVerificacao).TotalSeconds < 3)
                    continue;

                ultimaVerificacao = DateTime.Now;
                try
                {
                    // An empty action just opens and closes a session, so a successful connect is
                    // the whole test. Any exception, such as a missing IP or a refused connect,
                    // counts as down.
                    Executar(m_dadosEquipamento, zk => { });
                    conectado = true;
                }
                catch (Exception)
                {
                    conectado = false;
                }

                // Example: down, down, up raises one event with true; a further up raises nothing.
                if (conectado != informado)
                {
                    EstadoConexao?.Invoke(m_dadosEquipamento.Id, conectado);
                    informado = conectado;
                }
            }
        }

        public void IniciarComunicacao(DadosEquipamento dadosEquipamento)
        {
            m_dadosEquipamento = dadosEquipamento;
            // Reset before starting, so a loop started after PararComunicacao does not exit at
            // once.
            m_pararComunicacao = false;
            // The loop runs on a thread-pool task.
            m_tarefaComunicacao = Task.Run(() => MonitorarEquipamento());
        }

        public void PararComunicacao()
        {
            m_pararComunicacao = true;
            // Waits at most 5 s and returns even if the loop is still inside a connect attempt.
            m_tarefaComunicacao?.Wait(TimeSpan.FromSeconds(5));
        }

        /// <summary>
        /// Returns once the monitor loop has stopped touching the clock.
        /// </summary>
        public void PausarComunicacao()
        {
            m_pausarComunicacao = true;
            // The loop answers only at the top of a pass. A connect check already under way must
            // finish before m_comunicacaoParado is set, and no timeout applies here.
            while (!m_comunicacaoParado)
                Thread.Sleep(100);
        }

        public void ContinuarComunicacao()
        {
            // Clearing the acknowledgement first makes a later PausarComunicacao wait for a fresh
            // one. Clearing m_cancelar keeps an earlier Cancelar from aborting the next job.
            m_comunicacaoParado = false;
            m_pausarComunicacao = false;
            m_cancelar = false;
        }

        public void Cancelar()
        {
            // Takes effect only at the next VerificarCancelamento inside a loop over people or
            // records; single-call operations do not check it.
            m_cancelar = true;
        }

        public void EnviarDataHora(DadosEquipamento dadosEquipamento)
        {
            // SetDeviceTime sets the clock to this computer's current time.
            Executar(dadosEquipamento, zk => Exigir(zk.SetDeviceTime(MAQUINA), "Falha ao enviar data e hora."));
        }

        /// <summary>
        /// One map serves both to write the options and, through its keys, to decide which options
        /// to read back. Booleans go out as "1" or "0" and enums as their byte value.
        /// </summary>
        private static Dictionary<string, string> OpcoesConfiguracao(TrixConfiguracao configuracao) => new Dictionary<string, string>
        {
            { "LeitorCodigoBarras", configuracao.LeitorCodigoBarras ? "1" : "0" },
            { "LeitorProximidade", configuracao.LeitorProximidade ? "1" : "0" },
            { "LeitorTeclado", configuracao.LeitorTeclado ? "1" : "0" },
            { "LeitorBiometria", configuracao.LeitorBiometria ? "1" : "0" },
            { "ModoBiometria", ((byte)configuracao.Biometria).ToString() },
            // Empty: the clock reads bar codes of its standard length.
            { "TamanhoCodigoBarras", configuracao.HabilitarConfiguracoesAvancadas && !configuracao.TamanhoCodigoBarrasPadrao ? configuracao.TamanhoCodigoBarras.ToString() : "" },
            { "Guilhotina", ((byte)configuracao.Guilhotina).ToString() }
        };

        public void EnviarConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            // Parsed before connecting, so a bad configuration string fails without opening a
            // session.
            var opcoes = OpcoesConfiguracao(Configuracao(dadosEquipamento));
            Executar(dadosEquipamento, zk =>
            {
                // Stops at the first option the clock refuses; options already written stay
                // written.
                foreach (var opcao in opcoes)
                    Exigir(zk.SetSysOption(MAQUINA, opcao.Key, opcao.Value), "Falha ao enviar configurações.");
            });
        }

        /// <summary>
        /// Serial, firmware and the settings the clock holds go back into the configuration line.
        /// </summary>
        public void ReceberConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            // Starting from the stored configuration means fields the clock does not hold, such as
            // Porta and UltimoNSRLido, survive the round trip.
            var configuracao = Configuracao(dadosEquipamento);
            Executar(dadosEquipamento, zk =>
            {
                Exigir(zk.GetSerialNumber(MAQUINA, out string serial), "Falha ao receber configurações.");
                // Seeded with the stored version and passed by ref, with the call's result
                // ignored, so a failed read keeps the old version.
                string versao = configuracao.VersaoFirmware;
                zk.GetFirmwareVersion(MAQUINA, ref versao);
                configuracao.NumeroSerial = serial;
                configuracao.VersaoFirmware = versao;

                var lidas = new Dictionary<string, string>();
                // Options the clock does not return, or returns as null, are left out, and the
                // matching fields keep their stored values.
                foreach (var nome in OpcoesConfiguracao(configuracao).Keys)
                    if (zk.GetSysOption(MAQUINA, nome, out string valor) && valor != null)
                        lidas[nome] = valor;

                // Any value other than "1" reads as off.
                if (lidas.TryGetValue("LeitorCodigoBarras", out string v)) configuracao.LeitorCodigoBarras = v == "1";
                if (lidas.TryGetValue("LeitorProximidade", out v)) configuracao.LeitorProximidade = v == "1";
                if (lidas.TryGetValue("LeitorTeclado", out v)) configuracao.LeitorTeclado = v == "1";
                if (lidas.TryGetValue("LeitorBiometria", out v)) configuracao.LeitorBiometria = v == "1";
                // byte.Parse throws on a non-numeric value. The exception leaves Executar after
                // the disconnect, and the configuration is then not reassigned.
                if (lidas.TryGetValue("ModoBiometria", out v)) configuracao.Biometria = (TrixConfiguracao.TipoBiometria)byte.Parse(v);
                // An empty value maps back to null, the standard length, which mirrors the empty
                // string OpcoesConfiguracao writes.
                if (lidas.TryGetValue("TamanhoCodigoBarras", out v)) configuracao.TamanhoCodigoBarras = string.IsNullOrEmpty(v) ? (byte?)null : byte.Parse(v);
                if (lidas.TryGetValue("Guilhotina", out v)) configuracao.Guilhotina = (TrixConfiguracao.TipoGuilhotina)byte.Parse(v);
            });

            // Assigned only after the session has ended without error.
            dadosEquipamento.Configuracao = configuracao.ConverterConfiguracao(configuracao);
        }

        public List<KeyValuePair<string, string>> EnviarReceberConfiguracoesAdicionais(DadosEquipamento dadosEquipamento, DadosConfiguracoesAdicionais dados)
        {
            return new List<KeyValuePair<string, string>>();
        }

        public void EnviarEmpregador(DadosEquipamento dadosEquipamento, DadosEmpregador dadosEmpregador)
        {
            // Invalid employer data throws here, before any connection is made.
            ValidacaoRep.ConsistirEmpregador(dadosEmpregador);
            // The values follow the order of OPCOES_EMPREGADOR. Documents are reduced to digits,
            // names are stripped of accents, and an absent CEI or Local is sent as an empty
            // string.
            var valores = new[]
            {
                ((byte)dadosEmpregador.TipoDeDocumento).ToString(),
                ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Documento),
                string.IsNullOrWhiteSpace(dadosEmpregador.Cei) ? "" : ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Cei),
                ModuloGeral.TirarAcentos(dadosEmpregador.RazaoSocial),
                ModuloGeral.TirarAcentos(dadosEmpregador.Local ?? "")
            };

            Executar(dadosEquipamento, zk =>
            {
                for (int i = 0; i < OPCOES_EMPREGADOR.Length; i++)
                    Exigir(zk.SetSysOption(MAQUINA, OPCOES_EMPREGADOR[i], valores[i]), "Falha ao enviar empregador.");
            });
        }

        public DadosEmpregador ReceberEmpregador(DadosEquipamento dadosEquipamento)
        {
            return Executar(dadosEquipamento, zk =>
            {
                // An option that fails to read becomes null. byte.Parse on index 0 requires the
                // type option to be numeric.
                var valores = OPCOES_EMPREGADOR.Select(nome => zk.GetSysOption(MAQUINA, nome, out string valor) ? valor : null).ToArray();
                if (string.IsNullOrEmpty(valores[1]))
                    throw new ComunicacaoException("Não há empregador cadastrado no equipamento.");

                return new DadosEmpregador
                {
                    EquipamentoId = dadosEquipamento.Id,
                    TipoDeDocumento = (DadosEmpregador.TipoDocumento)byte.Parse(valores[0]),
                    Documento = valores[1],
                    Cei = valores[2],
                    RazaoSocial = valores[3],
                    Local = valores[4]
                };
            });
        }

        /// <summary>
        /// The serial of the configuration, or the clock's own when none was received yet.
        /// </summary>
        public string BuscarNumeroSerial(DadosEquipamento dadosEquipamento)
        {
            // The stored serial, filled by ReceberConfiguracoes, saves a connection.
            string serial = Configuracao(dadosEquipamento).NumeroSerial;
            if (!string.IsNullOrEmpty(serial))
                return serial;

            return Executar(dadosEquipamento, zk =>
            {
                Exigir(zk.GetSerialNumber(MAQUINA, out string lido), "Falha ao receber o número serial.");
                return lido;
            });
        }

        public int BuscarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento)
        {
            // Read from the stored configuration only; the clock is not contacted.
            return Configuracao(dadosEquipamento).UltimoNSRLido;
        }

        public string AtualizarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento, int ultimoNSR)
        {
            // Returns the new configuration string; nothing is assigned to dadosEquipamento here.
            var configuracao = Configuracao(dadosEquipamento);
            configuracao.UltimoNSRLido = ultimoNSR;
            return configuracao.ConverterConfiguracao(configuracao);
        }

        /// <summary>
        /// A person who is blocked, inactive or excluded stays on the clock disabled, so the clock
        /// refuses their punches.
        /// </summary>
        public void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvio)
        {
            // false selects PIS checks. Blocked and excluded people are exempt, and any invalid
            // person aborts the whole send before connecting.
            ValidacaoRep.ConsistirDocumentos(dadosEnvio.listaPessoas, false);
            // Names of rejected people are collected so the rest are still sent. After the session
            // closes, one PessoasException lists them all.
            var falhas = new List<string>();
            int total = dadosEnvio.listaPessoas.Count;

            Executar(dadosEnvio.dadosEquipamento, zk =>
            {
                for (int i = 0; i < total; i++)
                {
                    VerificarCancelamento();
                    var pessoa = dadosEnvio.listaPessoas[i];
                    // Example: Estado Inativo with Excluido false gives ativa false, so the person
                    // is written disabled.
                    bool ativa = pessoa.Estado != DadosPessoa.EstadoPessoa.Bloqueado && pessoa.Estado != DadosPessoa.EstadoPessoa.Inativo && !pessoa.Excluido;

                    // Sets the card number that the next SSR_SetUserInfo stores. It is set for
                    // every person, empty when there is none, so a card never carries over to the
                    // next person.
                    zk.SetStrCardNumber(pessoa.NumeroIdentificador ?? "");
                    // The PIS reduced to digits is the user id and privilege is 0. A failed write
                    // is recorded rather than thrown.
                    if (!zk.SSR_SetUserInfo(MAQUINA, ModuloGeral.RetornarSomenteNumeros(pessoa.Pis), ModuloGeral.TirarAcentos(pessoa.Nome ?? ""), pessoa.Senha?.ToString() ?? "", 0, ativa))
                        falhas.Add(pessoa.Nome);

                    // Progress is reported after each person, whether written or not, as i + 1 of
                    // total.
                    Mensagem?.Invoke(dadosEnvio.dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", dadosEnvio.tarefa, i + 1, total), i + 1, total);
                }
            });

            if (falhas.Count > 0)
                throw new PessoasException("Falha ao processar pessoas: " + string.Join(", ", falhas));
        }

        private static List<DadosPessoa> LerPessoas(CZKEM zk)
        {
            // ReadAllUserID loads the user table, and SSR_GetAllUserInfo then yields one user per
            // call until it returns false. A disabled user comes back as Bloqueado, so Inativo and
            // excluded people are not told apart. A non-numeric password becomes null.
            var pessoas = new List<DadosPessoa>();
            Exigir(zk.ReadAllUserID(MAQUINA), "Falha ao receber pessoas.");
            while (zk.SSR_GetAllUserInfo(MAQUINA, out string pis, out string nome, out string senha, out int privilegio, out bool ativa))
            {
                pessoas.Add(new DadosPessoa
                {
                    Pis = pis,
                    Nome = nome,
                    Senha = int.TryParse(senha, out int numero) ? numero : (int?)null,
                    Estado = ativa ? DadosPessoa.EstadoPessoa.Livre : DadosPessoa.EstadoPessoa.Bloqueado
                });
            }
            return pessoas;
        }

        public List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            // Disabled users are dropped here; ApagarPessoas removes people by disabling them.
            var pessoas = Executar(dadosEquipamento, LerPessoas).Where(x => x.Estado == DadosPessoa.EstadoPessoa.Livre).ToList();
            // The empty list is still returned, along with a message whose arguments are null.
            if (pessoas.Count == 0)
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há pessoas no equipamento.", tarefa, MensagemComunicacao.TipoMensagem.Normal), null);
            return pessoas;
        }

        /// <summary>
        /// The identifiers are PIS numbers. The SDK removes no single person, so each one found
        /// is disabled; PIS numbers not on the clock are skipped.
        /// </summary>
        public void ApagarPessoas(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            // Reduced to digits to match the user ids written by EnviarPessoasHorarios.
            var pis = listaIdentificadores.Select(x => ModuloGeral.RetornarSomenteNumeros(x)).ToList();
            Executar(dadosEquipamento, zk =>
            {
                // All users are read first and matched against the list. A person who is already
                // disabled is written disabled again.
                foreach (var pessoa in LerPessoas(zk).Where(x => pis.Contains(x.Pis)))
                {
                    VerificarCancelamento();
                    // Clears the card so the disabled user no longer holds it.
                    zk.SetStrCardNumber("");
                    // Name and password are written back as read; only the enabled flag changes,
                    // to false.
                    Exigir(zk.SSR_SetUserInfo(MAQUINA, pessoa.Pis, pessoa.Nome, pessoa.Senha?.ToString() ?? "", 0, false), "Falha ao apagar pessoas.");
                }
            });
        }

        /// <summary>
        /// Reads the log after the last NSR of the configuration; the highest NSR read goes back
        /// into the configuration, also when the read stops midway.
        /// </summary>
        public void ReceberRegistros(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var configuracao = Configuracao(dadosEquipamento);
            // Records at or below this NSR were received in an earlier run.
            int ultimoNsr = configuracao.UltimoNSRLido;

            try
            {
                Executar(dadosEquipamento, zk =>
                {
                    // A failed log read is treated as having no records; the finally block then
                    // reports the count already held.
                    if (!zk.ReadAllGLogData(MAQUINA))
                        return;

                    // Counts entries from 1 in the order the SDK returns them, and that position
                    // is used as the NSR.
                    int nsr = 0;
                    // Passed by ref on every call because the SDK signature needs it; its value is
                    // not used.
                    int codigoTrabalho = 0;
                    while (zk.SSR_GetGeneralLogData(MAQUINA, out string pis, out int verificacao, out int sentido, out int ano, out int mes, out int dia, out int hora, out int minuto, out int segundo, ref codigoTrabalho))
                    {
                        // A cancel throws here and ends the read; the finally block still saves
                        // what was collected.
                        VerificarCancelamento();
                        // Example: with ultimoNsr 120 and a log of 125 entries, entries 1–120 are
                        // skipped and 121–125 are added. A second call without clearing skips all
                        // five through Any.
                        if (++nsr <= ultimoNsr || m_registrosOffline.Any(x => x.Nsr == nsr))
                            continue;

                        m_registrosOffline.Add(new DadosRegistroOffline
                        {
                            Nsr = nsr,
                            DataHora = new DateTime(ano, mes, dia, hora, minuto, segundo),
                            PIS = pis,
                            EquipamentoId = dadosEquipamento.Id
                        });
                    }
                });
            }
            finally
            {
                // Runs on success, on cancellation and on failure, so records collected before a
                // break still advance UltimoNSRLido before the exception continues to the caller.
                if (m_registrosOffline.Count == 0)
                {
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há registros para receber.", tarefa, MensagemComunicacao.TipoMensagem.Normal), null);
                }
                else
                {
                    // The count includes records left over from earlier calls that were not yet
                    // cleared.
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} registros recebido(s).", tarefa, MensagemComunicacao.TipoMensagem.Normal), m_registrosOffline.Count);
                    // Taking the Max with ultimoNsr keeps the stored value from going backwards.
                    // With records 121–125 it becomes 125.
                    configuracao.UltimoNSRLido = Math.Max(ultimoNsr, (int)m_registrosOffline.Max(x => x.Nsr));
                    // Written straight into the device's configuration string, unlike
                    // AtualizarUltimoRegistroRecebido, which only returns it.
                    dadosEquipamento.Configuracao = configuracao.ConverterConfiguracao(configuracao);
                }
            }
        }

        public List<DadosRegistroOffline> BuscarListaRegistros()
        {
            // Returns the live list, so LimparListaRegistrosOffline also empties what callers
            // hold.
            return m_registrosOffline;
        }

        public void LimparListaRegistrosOffline()
        {
            m_registrosOffline.Clear();
        }

        public List<DadosHorario> ReceberDadosHorarios()
        {
            // No schedules are read from this clock.
            return new List<DadosHorario>();
        }

        /// <summary>
        /// People queued for sending go out as in a normal send; excluded ones, and the PIS a
        /// person had before (ChaveAnterior), are disabled.
        /// </summary>
        public void ProcessarListaEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvio)
        {
            // Only person entries that carry a person are used; entries of other types, and
            // entries without Pessoa, are ignored.
            var envios = dadosEnvio.listaEnvios.Where(x => x.Tipo == DadosEnvioAutomatico.TipoTarefa.Pessoa && x.Pessoa != null).ToList();
            // The list holds the PIS of excluded people plus each previous key's PIS that no kept
            // person still uses. Example: a person moved from PIS A to B, with ChaveAnterior A,
            // has A disabled and B sent. If another kept entry has PIS A, A is left alone.
            var apagar = envios.Where(x => x.Excluido).Select(x => x.Pessoa.Pis)
                .Concat(envios.Where(x => !string.IsNullOrEmpty(x.ChaveAnterior)).Select(x => ModuloGeral.RetornarPisChaveAnterior(x.ChaveAnterior))
                    .Where(x => !envios.Any(y => !y.Excluido && ModuloGeral.RetornarSomenteNumeros(y.Pessoa.Pis) == ModuloGeral.RetornarSomenteNumeros(x))))
                .ToList();

            // Disabling runs before sending, so a PIS that is both excluded and resent in the same
            // batch ends up enabled.
            if (apagar.Count > 0)
                ApagarPessoas(dadosEnvio.dadosEquipamento, apagar, TipoTarefa.EnviarAutomaticoPessoas);

            // ApagarPessoas and EnviarPessoasHorarios each open and close their own session.
            var enviar = envios.Where(x => !x.Excluido).Select(x => x.Pessoa).ToList();
            if (enviar.Count > 0)
            {
                EnviarPessoasHorarios(new DadosEnvioPessoas
                {
                    dadosEquipamento = dadosEnvio.dadosEquipamento,
                    dadosEmpregador = dadosEnvio.dadosEmpregador,
                    listaPessoas = enviar,
                    tarefa = TipoTarefa.EnviarAutomaticoPessoas
                });
            }
        }
    }
}
